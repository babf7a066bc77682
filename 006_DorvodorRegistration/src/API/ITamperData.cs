/*
 * Contract for the stored tamper and activation record: Load and Save move it to and from storage,
 * Register and Unregister set what IsRegistrationValid checks, and the clock members track
 * setbacks.
 */
namespace Dorvodor.Registration.API
{
    /// <summary>
    /// The tamper/activation record: TamperData for subscription licences, NullTamperData otherwise.
    /// </summary>
    public interface ITamperData
    {
        bool ClockFault { get; }

        bool IsRegistrationValid(int appId, string activationCode);

        bool IncrementStartupClockTamperCount();

        void Load();

        void Save();

        void ResetStartupClockTamperCount();

        void Register(int appId, string activationCode);

        void ResetClockFault();

        void Unregister();

        void SetClockFault();
    }
}
