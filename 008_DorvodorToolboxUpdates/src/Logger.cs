/*
 * Writes each message to the Trace listeners, prefixed with the local time to the second.
 */
using System;
using System.Diagnostics;

namespace Dorvodor.Toolbox.Updates
{
    public static class Logger
    {
        public static void Log(string message)
        {
            Trace.WriteLine(string.Format("{0:yyyy-MM-dd HH:mm:ss} {1}", DateTime.Now, message));
        }
    }
}
