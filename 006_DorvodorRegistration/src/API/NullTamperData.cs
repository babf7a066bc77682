/*
 * Stands in for tamper tracking when subscription checks are off: registration checks always pass,
 * no clock fault is reported, the tamper limit is never exceeded, and load, save and resets do
 * nothing.
 */
namespace Dorvodor.Registration.API
{
    public class NullTamperData : ITamperData
    {
        public bool ClockFault
        {
            get { return false; }
        }

        public bool IsRegistrationValid(int appId, string activationCode)
        {
            // Accepts any app id and activation code, including null or empty ones.
            return true;
        }

        public bool IncrementStartupClockTamperCount()
        {
            return false;
        }

        public void Load()
        {
        }

        public void Save()
        {
        }

        public void ResetStartupClockTamperCount()
        {
        }

        public void Register(int appId, string activationCode)
        {
        }

        public void ResetClockFault()
        {
        }

        public void Unregister()
        {
        }

        public void SetClockFault()
        {
        }
                                                
    }
}
