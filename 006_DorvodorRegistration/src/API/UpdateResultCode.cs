/*
 * Holds the outcome of an update check as a result code from a fixed set and a message, both set
 * once in a constructor and then read-only. The single-argument constructor stores an empty
 * string, so MajorUpgradeMessage is never null when that constructor is used.
 */
using System;
using System.Windows.Forms;

namespace Dorvodor.Registration.API
{
    public class UpdateResult
    {
        /// <summary>  
        ///  Enum for constraining values of update result codes.
        /// </summary>
        public enum UpdateResultCode
        {
            /// <summary>
            /// None is the zero value, so a default-initialized UpdateResultCode reads as None.
            /// </summary>
            None = 0,
            NotConnected = 1,
            ReadyToDownload = 2,
            ReadyToInstall = 3,
            MajorUpgradeAvailable = 4,
            Fail = 5
        }

        public UpdateResult(UpdateResultCode updateResultCode)
        {
            this.resultCode = updateResultCode;
            this.majorUpgradeMessage = string.Empty;
        }

        public UpdateResult(UpdateResultCode updateResultCode, string majorUpgradeMessage)
        {
            this.resultCode = updateResultCode;
            this.majorUpgradeMessage = majorUpgradeMessage;
        }

        private readonly UpdateResultCode resultCode;

        /// <summary>
        /// Represents constraining values of update result codes.
        /// </summary>
        public UpdateResultCode ResultCode
        {
            get { return this.resultCode; }
        }

        private readonly string majorUpgradeMessage;

        /// <summary>
        /// major upgrade recommended message
        /// </summary>
        public string MajorUpgradeMessage
        {
            get { return this.majorUpgradeMessage; }
        }
    }
}
