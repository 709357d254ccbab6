// Stand-in for the browser engine of Mono's WebBrowser control, which Debian does not ship. It is
// C#, because Visual Basic cannot implement IWebBrowser: the delegate of its event CreateNewWindow
// returns Boolean (BC31084). With MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser's Manager loads this
// assembly (mono-webkit) and creates Mono.WebKit.WebBrowser. It renders no page and runs no
// script: it writes each address it is sent to and each script it is asked to run to a list in
// the control and to standard output. Every other member is empty.
using System;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Windows.Forms;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser, INavigation
    {
        ListBox list = new ListBox { Dock = DockStyle.Fill };
        string url;

        public bool Load (IntPtr handle, int width, int height)
        {
            Control.FromHandle (handle).Controls.Add (list);
            return true;
        }

        void Write (string line)
        {
            list.Items.Add (line);
            Console.WriteLine (line);
        }

        public void Go (string url)
        {
            this.url = url;
            list.Items.Clear ();
            Write ("Navigate " + url);
            LoadStarted?.Invoke (this, new LoadStartedEventArgs (url, ""));
            LoadCommited?.Invoke (this, new LoadCommitedEventArgs (url));
            LoadFinished?.Invoke (this, new LoadFinishedEventArgs (url));
        }

        public void Reload () { Go (url); }
        public void Reload (ReloadOption option) { Go (url); }

        // IDocument has some seventy members and only InvokeScript is called: a proxy answers it.
        class ScriptDocument : RealProxy
        {
            WebBrowser browser;

            public ScriptDocument (WebBrowser browser) : base (typeof (IDocument)) { this.browser = browser; }

            public override IMessage Invoke (IMessage message)
            {
                var call = (IMethodCallMessage) message;
                if (call.MethodName == "InvokeScript")
                    browser.Write ((string) call.GetArg (0));
                return new ReturnMessage (null, null, 0, call.LogicalCallContext, call);
            }
        }

        public IDocument Document => (IDocument) new ScriptDocument (this).GetTransparentProxy ();
        public INavigation Navigation => this;
        public bool Initialized => true;
        public bool Offline { get; set; }
        public IWindow Window => null;
        public bool CanGoBack => false;
        public bool CanGoForward => false;
        public int HistoryCount => 0;

        public bool Back () { return false; }
        public bool Forward () { return false; }
        public void Go (int index) { }
        public void Go (int index, bool relative) { }
        public void Go (string url, LoadFlags flags) { Go (url); }
        public void Home () { }
        public void Stop () { }
        public void Activate () { }
        public void Deactivate () { }
        public void ExecuteScript (string script) { }
        public void FocusIn (FocusOption focus) { }
        public void FocusOut () { }
        public void Render (byte [] data) { }
        public void Render (string html) { }
        public void Render (string html, string uri, string contentType) { }
        public void Resize (int width, int height) { }
        public void Shutdown () { }

        public event AlertEventHandler Alert;
        public event ContextMenuEventHandler ContextMenuShown;
        public event CreateNewWindowEventHandler CreateNewWindow;
        public event EventHandler Focus;
        public event NodeEventHandler KeyDown, KeyPress, KeyUp;
        public event LoadCommitedEventHandler LoadCommited;
        public event LoadFinishedEventHandler LoadFinished;
        public event LoadStartedEventHandler LoadStarted;
        public event NodeEventHandler MouseClick, MouseDoubleClick, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
        public event NavigationRequestedEventHandler NavigationRequested;
        public event ProgressChangedEventHandler ProgressChanged;
        public event SecurityChangedEventHandler SecurityChanged;
        public event StatusChangedEventHandler StatusChanged;
    }
}
