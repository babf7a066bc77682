using System;

namespace Dorvodor.Toolbox.Updates
{
    public class ToolboxUpdateFile
    {
        public string Link { get; set; }

        public string Filename { get; set; }

        // A folder relative to the update root (CommonApplicationData\<company>).
        public string Destination { get; set; }

        public DateTime ModifiedDate { get; set; }

        public Exception Error { get; set; }
    }
}
