/*
 * Carries an asynchronous update check's result: the update file list, alongside the error,
 * cancellation flag and user state kept by the base class.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace Dorvodor.Toolbox.Updates
{
    public class CheckForUpdatesEventArgs : AsyncCompletedEventArgs
    {
        public CheckForUpdatesEventArgs(List<ToolboxUpdateFile> updateFiles, Exception error, bool cancelled, object userState)
            : base(error, cancelled, userState)
        {
            UpdateFiles = updateFiles;
        }

        public List<ToolboxUpdateFile> UpdateFiles { get; private set; }
    }
}
