// Stand-in for the HTML engine of Mono's WebBrowser control (Mono.WebBrowser.IWebBrowser, whose
// Gecko engine, libgluezilla, can't be had here; without it Mono drops every page). 007's product
// key step shows its instructions and the registration service's answers as HTML through
// WebBrowser.DocumentText. This engine keeps the page as the document's OuterHTML and shows it as
// plain text (lines, bullet points, background colour) in a label on the control. Navigation,
// scripts and the rest of the DOM are not supported.
using System;
using System.Drawing;
using System.Net;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser
    {
        private Label page;
        private string html = "<html><body></body></html>";
        private readonly IDocument document;
        private readonly INavigation navigation;

#pragma warning disable 0067
        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
        public event EventHandler Focus;
        public event CreateNewWindowEventHandler CreateNewWindow;
        public event AlertEventHandler Alert;
        public event LoadStartedEventHandler LoadStarted;
        public event LoadCommitedEventHandler LoadCommited;
        public event Mono.WebBrowser.ProgressChangedEventHandler ProgressChanged;
        public event LoadFinishedEventHandler LoadFinished;
        public event StatusChangedEventHandler StatusChanged;
        public event SecurityChangedEventHandler SecurityChanged;
        public event ContextMenuEventHandler ContextMenuShown;
        public event NavigationRequestedEventHandler NavigationRequested;
#pragma warning restore 0067

        public WebBrowser()
        {
            document = (IDocument)new Node(typeof(IDocument), this).GetTransparentProxy();
            navigation = (INavigation)new Node(typeof(INavigation), this).GetTransparentProxy();
        }

        public bool Initialized { get { return page != null; } }

        public IDocument Document { get { return page != null ? document : null; } }

        public IWindow Window { get { throw new NotSupportedException(); } }

        public INavigation Navigation { get { return navigation; } }

        public bool Offline { get; set; }

        /// <summary>Puts the page's label on the WebBrowser control whose window this is.</summary>
        public bool Load(IntPtr handle, int width, int height)
        {
            Control host = Control.FromHandle(handle);
            page = new Label() { Dock = DockStyle.Fill, Font = new Font(FontFamily.GenericSansSerif, 8.25F) };
            host.Controls.Add(page);
            return true;
        }

        public void Render(string html)
        {
            this.html = html;
            Match color = Regex.Match(html, "background-color:\\s*(#[0-9A-Fa-f]{6})");
            if (color.Success)
            {
                page.BackColor = ColorTranslator.FromHtml(color.Groups[1].Value);
            }
            string text = Regex.Replace(html, "<br\\s*/?>|</li>|</p>", Environment.NewLine, RegexOptions.IgnoreCase);
            text = Regex.Replace(text, "<li>", "\u2022 ", RegexOptions.IgnoreCase);
            page.Text = WebUtility.HtmlDecode(Regex.Replace(text, "<[^>]*>", string.Empty));
        }

        public void Render(string html, string uri, string contentType)
        {
            Render(html);
        }

        public void Render(byte[] data)
        {
            Render(System.Text.Encoding.UTF8.GetString(data));
        }

        public void Shutdown()
        {
        }

        public void Activate()
        {
        }

        public void Deactivate()
        {
        }

        public void FocusIn(FocusOption focus)
        {
        }

        public void FocusOut()
        {
        }

        public void Resize(int width, int height)
        {
        }

        public void ExecuteScript(string script)
        {
            throw new NotSupportedException();
        }

        /// <summary>
        /// The document and its root element: DocumentElement, and OuterHTML, which reads and
        /// replaces the page; and the navigation's Reload (the control refreshes on every enabling
        /// change). Any other DOM or navigation call is not supported.
        /// </summary>
        private class Node : RealProxy
        {
            private readonly WebBrowser browser;

            public Node(Type type, WebBrowser browser)
                : base(type)
            {
                this.browser = browser;
            }

            public override IMessage Invoke(IMessage message)
            {
                IMethodCallMessage call = (IMethodCallMessage)message;
                object result = null;
                switch (call.MethodName)
                {
                    case "get_DocumentElement":
                        result = new Node(typeof(IElement), browser).GetTransparentProxy();
                        break;
                    case "get_OuterHTML":
                        result = browser.html;
                        break;
                    case "set_OuterHTML":
                        browser.Render((string)call.InArgs[0]);
                        break;
                    case "Reload":
                        browser.Render(browser.html);
                        break;
                    default:
                        return new ReturnMessage(new NotSupportedException(call.MethodName), call);
                }
                return new ReturnMessage(result, null, 0, call.LogicalCallContext, call);
            }
        }
    }
}
