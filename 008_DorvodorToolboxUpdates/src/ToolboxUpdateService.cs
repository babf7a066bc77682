/*
 * Fetches the toolbox's update manifest from the service and turns each manifest item into a
 * ToolboxUpdateFile, with its modified date in local time. A nonzero status or a missing item
 * array yields null rather than an empty list, so callers must check for null.
 */
using System;
using System.Collections.Generic;
using Dorvodor.Toolbox.Updates.IqWebService;

namespace Dorvodor.Toolbox.Updates
{
    // Asks the update service (endpoint "IqWebService.IIQService" in the program's configuration)
    // for the toolbox's manifest.
    public class ToolboxUpdateService
    {
        private const int ToolboxProductId = 1;

        public List<ToolboxUpdateFile> GetAvailableUpdates()
        {
            manifestItem[] items;
            int result;

            IQServiceClient client = new IQServiceClient();
            try
            {
                result = client.GetManifest(out items, ToolboxProductId, DateTime.MinValue);
                client.Close();
            }
            catch
            {
                // Abort rather than Close after a failure, since a faulted channel can't be closed
                // gracefully. The exception is then rethrown unchanged.
                client.Abort();
                throw;
            }

            if (result != 0 || items == null)
            {
                return null;
            }

            List<ToolboxUpdateFile> updateFiles = new List<ToolboxUpdateFile>();
            foreach (manifestItem item in items)
            {
                // Error is left null here.
                updateFiles.Add(new ToolboxUpdateFile
                {
                    Link = item.link,
                    Filename = item.filename,
                    Destination = item.destination,
                    ModifiedDate = item.modifiedDate.ToLocalTime()
                });
            }

            return updateFiles;
        }
    }
}
