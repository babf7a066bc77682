namespace Dorvodor.Registration.Gui
{
    /// <summary>One step of a registration wizard.</summary>
    internal interface IWizardView
    {
        /// <summary>Shows the step and returns the next one to show; null ends the wizard.</summary>
        IWizardView ShowView();
    }
}
