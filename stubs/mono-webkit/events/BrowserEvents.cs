// Part of the page engine stand-in (../WebBrowser.vb). Visual Basic cannot declare an event whose
// delegate returns a value, as IWebBrowser.CreateNewWindow does, nor override events, so this
// base class holds IWebBrowser's events; the engine in Visual Basic does all the rest.
using System;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    public abstract class BrowserEvents : IWebBrowser
    {
        /// <summary>
        /// Only the four load events have raise methods below, and C# lets only the declaring class
        /// raise an event, so subclasses can never fire the rest (Focus, Alert, NavigationRequested
        /// and the others), unlike the Mono Mozilla engine, which raises them from page callbacks.
        /// </summary>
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

        protected void OnLoadStarted (LoadStartedEventArgs e) { if (LoadStarted != null) LoadStarted (this, e); }
        protected void OnLoadCommited (LoadCommitedEventArgs e) { if (LoadCommited != null) LoadCommited (this, e); }
        protected void OnProgressChanged (ProgressChangedEventArgs e) { if (ProgressChanged != null) ProgressChanged (this, e); }
        protected void OnLoadFinished (LoadFinishedEventArgs e) { if (LoadFinished != null) LoadFinished (this, e); }

        public abstract bool Load (IntPtr handle, int width, int height);
        public abstract void Shutdown ();
        public abstract void FocusIn (FocusOption focus);
        public abstract void FocusOut ();
        public abstract void Activate ();
        public abstract void Deactivate ();
        public abstract void Resize (int width, int height);
        public abstract void Render (byte[] data);
        public abstract void Render (string html);
        public abstract void Render (string html, string uri, string contentType);
        public abstract void ExecuteScript (string script);
        public abstract bool Initialized { get; }
        public abstract IWindow Window { get; }
        public abstract IDocument Document { get; }
        public abstract bool Offline { get; set; }
        public abstract INavigation Navigation { get; }
    }
}
