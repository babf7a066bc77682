/*
 * Builds small HTML pages whose body background matches the colour named in the app config.
 * Instruction pages put plain lines first, each followed by a line break, then an optional
 * bulleted list. The connection-failure page fills these with fixed strings.
 */
using System.Collections.Generic;
using System.Drawing;
using Dorvodor.Registration.API;
namespace Dorvodor.Registration.Gui
{
    public class HTMLBuilder
    {
        /// <summary>
        /// Returns only the opening html and body tags, with no content.
        /// </summary>
        public static string BlankHTML
        {
            get
            {
                return string.Format("<html><body style=\"background-color:{0};\">", BackgroundColor);
            }
        }

        private static string BackgroundColor
        {
            get
            {
                Color backColor = Color.FromName(AppConfig.Instance.BackColor);
                // ToArgb packs alpha before red, green and blue, so dropping the first two hex
                // digits leaves RGB; opaque red 0xFFFF0000 gives "FFFF0000", then "#FF0000".
                return string.Format("#{0}", backColor.ToArgb().ToString("X6").Substring(2));
            }
        }

        public static string BuildInstructionHTML(List<string> lines,
            List<string> bulletPoints)
        {
            // Zero padding and margin place the text at the page edge.
            string html = string.Format("<html><body style=\"padding: 0; margin: 0; font-family: sans-serif; font-size:8.25pt; background-color:{0};\">", BackgroundColor);

            html += BuildLines(lines);
            html += BuildBulletPoints(bulletPoints);

            html += "</font></body></html>";

            return html;
        }

        public static string BuildConnectionFailureInstructions()
        {
            var lines = new List<string>();
            lines.Add(Strings.UnableConnect);
            // The empty entry becomes a lone line break, leaving a blank line before the
            // checklist.
            lines.Add(string.Empty);
            lines.Add(Strings.PleaseCheckFollowing);

            var bulletPoints = new List<string>();
            bulletPoints.Add(Strings.PCConnectedToInternet);
            bulletPoints.Add(Strings.FirewallNotBlocking);
            bulletPoints.Add(Strings.AntivirusNotBlocking);

            return BuildInstructionHTML(lines, bulletPoints);
        }

        private static string BuildLines(List<string> lines)
        {
            string text = string.Empty;
            foreach (string line in lines)
            {
                text += line + "<br/>";
            }
            return text;
        }

        private static string BuildBulletPoints(List<string> bulletPoints)
        {
            // A null or empty list adds nothing, so no empty list element is written.
            if (bulletPoints != null && bulletPoints.Count > 0)
            {
                string text = "<ul>";

                foreach (string line in bulletPoints)
                {
                    text += string.Format("<li>{0}</li>", line);
                }

                text += "</ul>";

                return text;

            }
            return string.Empty;
        }
    }
}
