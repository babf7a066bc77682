// Example of the toolbox host's part: checks for toolbox updates once with CheckForUpdates and
// once with CheckForUpdatesAsync, and prints the files each returns. The update service's
// address is in App.config.
using System;
using System.Collections.Generic;
using System.Threading;
using Dorvodor.Toolbox.Updates;

static class Program
{
    static void Main()
    {
        ToolboxUpdater updater = new ToolboxUpdater();
        Print("CheckForUpdates", updater.CheckForUpdates());

        ManualResetEvent completed = new ManualResetEvent(false);
        updater.CheckForUpdatesCompleted += (sender, e) =>
        {
            if (e.Error != null)
                Console.WriteLine("CheckForUpdatesAsync failed: {0}", e.Error.Message);
            else
                Print("CheckForUpdatesAsync", e.UpdateFiles);
            completed.Set();
        };
        updater.CheckForUpdatesAsync();
        completed.WaitOne();
    }

    static void Print(string call, List<ToolboxUpdateFile> updateFiles)
    {
        Console.WriteLine("{0}: {1} file(s)", call, updateFiles.Count);
        foreach (ToolboxUpdateFile file in updateFiles)
        {
            Console.WriteLine("  {0} (destination '{1}', modified {2}){3}", file.Filename, file.Destination, file.ModifiedDate,
                file.Error == null ? "" : " failed: " + file.Error.Message);
        }
    }
}
