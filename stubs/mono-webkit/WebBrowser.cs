// Stand-in for a browser engine: not a real engine. Mono's WebBrowser control loads it with
// MONO_BROWSER_ENGINE=webkit. It renders nothing: Navigation.Go fetches the page over HTTP with
// WebClient (which follows http_proxy) and keeps its <title>, which the control's DocumentTitle
// then answers. A page that can't be had leaves the title empty. Members nothing calls stay empty.
using System;
using System.Net;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

#pragma warning disable 67 // events that nothing raises

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser, INavigation
    {
        IntPtr handle;
        IDocument document;
        string current;

        public bool Load(IntPtr handle, int width, int height)
        {
            this.handle = handle;
            return true;
        }

        public void Go(string url)
        {
            current = url;
            // Started on the control's thread, so the answer comes back on it too.
            WebClient client = new WebClient();
            client.DownloadStringCompleted += delegate (object sender, DownloadStringCompletedEventArgs e) {
                Control control = Control.FromHandle(handle);
                Match title = Regex.Match(e.Error == null ? e.Result : "", "<title>(.*?)</title>", RegexOptions.IgnoreCase | RegexOptions.Singleline);
                if (title.Success && control != null && !control.IsDisposed)
                    Finish(url, title.Groups[1].Value.Trim(), control);
            };
            client.DownloadStringAsync(new Uri(url));
        }

        void Finish(string url, string title, Control control)
        {
            document = (IDocument)new TitleOnly(title).GetTransparentProxy();
            LoadFinished?.Invoke(this, new LoadFinishedEventArgs(url));
            // The control answers DocumentTitle only once its Document has been read.
            _ = ((System.Windows.Forms.WebBrowser)control).Document;
        }

        // Answers the document's Title; nothing else of IDocument is read.
        class TitleOnly : RealProxy
        {
            readonly string title;

            public TitleOnly(string title) : base(typeof(IDocument))
            {
                this.title = title;
            }

            public override IMessage Invoke(IMessage message)
            {
                IMethodCallMessage call = (IMethodCallMessage)message;
                return new ReturnMessage(call.MethodName == "get_Title" ? title : null, null, 0, call.LogicalCallContext, call);
            }
        }

        public IDocument Document { get { return document; } }
        public INavigation Navigation { get { return this; } }
        public bool Initialized { get { return handle != IntPtr.Zero; } }

        public void Go(string url, LoadFlags flags) { Go(url); }
        public void Shutdown() { }
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }
        public void Activate() { }
        public void Deactivate() { }
        public void Resize(int width, int height) { }
        public void Render(byte[] data) { }
        public void Render(string html) { }
        public void Render(string html, string uri, string contentType) { }
        public void ExecuteScript(string script) { }
        public IWindow Window { get { return null; } }
        public bool Offline { get; set; }
        public bool CanGoBack { get { return false; } }
        public bool CanGoForward { get { return false; } }
        public bool Back() { return false; }
        public bool Forward() { return false; }
        public void Home() { }
        // The control's Refresh, which Windows Forms also calls when the form is refreshed, drops
        // the document and asks for the page again.
        public void Reload() { Reload(ReloadOption.None); }
        public void Reload(ReloadOption option) { if (current != null) Go(current); }
        public void Stop() { }
        public void Go(int offset) { }
        public void Go(int offset, bool relative) { }
        public int HistoryCount { get { return 0; } }

        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
        public event EventHandler Focus;
        public event CreateNewWindowEventHandler CreateNewWindow;
        public event AlertEventHandler Alert;
        public event LoadStartedEventHandler LoadStarted;
        public event LoadCommitedEventHandler LoadCommited;
        public event ProgressChangedEventHandler ProgressChanged;
        public event LoadFinishedEventHandler LoadFinished;
        public event StatusChangedEventHandler StatusChanged;
        public event SecurityChangedEventHandler SecurityChanged;
        public event ContextMenuEventHandler ContextMenuShown;
        public event NavigationRequestedEventHandler NavigationRequested;
    }
}
