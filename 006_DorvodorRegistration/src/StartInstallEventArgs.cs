/*
 * Carries whether starting an install succeeded to InstallStarted handlers, such as the presenter,
 * which passes it to the view.
 */
using System; namespace Dorvodor.Registration.API {
public class StartInstallEventArgs : EventArgs
{
    private readonly bool startedSuccessfully;

    public StartInstallEventArgs(bool startedSuccessfully)
    {
        this.startedSuccessfully = startedSuccessfully;
    }

    public bool StartedSuccessfully { get { return startedSuccessfully; } }
}
}
