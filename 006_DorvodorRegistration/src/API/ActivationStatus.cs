namespace Dorvodor.Registration.API
{
    /// <summary>
    /// Licence state as the registration service last reported it. Failed comes first, so a
    /// record the service never answered reads as not activated.
    /// </summary>
    public enum ActivationStatus
    {
        Failed,
        Expired,
        ExpirationWarning,
        Valid
    }
}
