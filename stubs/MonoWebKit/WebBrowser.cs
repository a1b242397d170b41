// Stand-in for the browser engine that Mono's WebBrowser loads when MONO_BROWSER_ENGINE=webkit,
// as Debian ships none. It renders no HTML: it keeps the document's text, raises LoadFinished
// when that text is replaced and paints it in the control. Members that nothing calls do nothing.
using System;
using System.Drawing;
using System.Reflection;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Windows.Forms;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser
    {
        Control control;
        Document document;

        public bool Load(IntPtr handle, int width, int height)
        {
            control = Control.FromHandle(handle);
            document = new Document(this);
            control.Paint += (sender, e) =>
            {
                e.Graphics.Clear(Color.White);
                TextRenderer.DrawText(e.Graphics, document.Text, control.Font, control.ClientRectangle, Color.Black,
                    TextFormatFlags.WordBreak);
            };
            return true;
        }

        internal void Changed(bool replaced)
        {
            control.Invalidate();
            if (replaced)
                LoadFinished?.Invoke(this, new LoadFinishedEventArgs("about:blank"));
        }

        public IDocument Document => (IDocument)document.GetTransparentProxy();
        public bool Initialized => document != null;
        public IWindow Window => null;
        public INavigation Navigation => (INavigation)document.GetTransparentProxy();
        public bool Offline { get; set; }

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

        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown,
            MouseEnter, MouseLeave, MouseMove, MouseUp;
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

    /// <summary>
    /// The document, which is also its own document element and the browser's navigation: a proxy
    /// answers every member of IDocument, IElement and INavigation, keeping the text in OuterHTML
    /// and adding to it on Write.
    /// </summary>
    class Document : RealProxy, IRemotingTypeInfo
    {
        internal string Text = "";
        readonly WebBrowser browser;

        public Document(WebBrowser browser) : base(typeof(IDocument))
        {
            this.browser = browser;
        }

        public string TypeName { get; set; }

        public bool CanCastTo(Type type, object o) => type.IsAssignableFrom(typeof(IDocument)) || type == typeof(IElement) || type == typeof(INavigation);

        public override IMessage Invoke(IMessage msg)
        {
            var call = (IMethodCallMessage)msg;
            var returnType = ((MethodInfo)call.MethodBase).ReturnType;
            // Members not handled below return null, or the zero value of a value type, whereas a
            // real DOM document works them out, so lookups, child lists and attributes come back
            // null or zero here.
            object result = returnType.IsValueType && returnType != typeof(void) ? Activator.CreateInstance(returnType) : null;
            switch (call.MethodName)
            {
                // The document element is the document itself in this stub, while a real DOM has a
                // separate html element under the document, so OuterHTML read or set on it acts on
                // the whole stored text.
                case "get_DocumentElement":
                    result = GetTransparentProxy();
                    break;
                case "get_OuterHTML":
                    result = Text;
                    break;
                case "set_OuterHTML":
                    Text = (string)call.Args[0];
                    browser.Changed(true);
                    break;
                case "Write":
                    Text += (string)call.Args[0];
                    browser.Changed(false);
                    break;
            }
            return new ReturnMessage(result, null, 0, call.LogicalCallContext, call);
        }
    }
}
