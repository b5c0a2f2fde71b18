/*
 * Implements the _DctHtmlEvents callback interface and relays each callback to the owning AxctHtml
 * wrapper. Every method packs its arguments into a matching event-argument object, or a plain
 * EventArgs when there are none, and calls the parent's corresponding Raise method. No state is
 * kept besides the parent reference.
 */
namespace AxCTHTMLLib
{
    using System;
    using System.Windows.Forms;

    public class AxctHtmlEventMulticaster : CTHTMLLib._DctHtmlEvents
    {
        /// <summary>
        /// Set once by the constructor and used by every callback; a null parent makes each
        /// callback throw NullReferenceException.
        /// </summary>
        private AxctHtml parent;

        public AxctHtmlEventMulticaster(AxctHtml parent)
        {
            this.parent = parent;
        }

        public virtual void StatusTextChange(string strText)
        {
            _DctHtmlEvents_StatusTextChangeEvent e = new _DctHtmlEvents_StatusTextChangeEvent(strText);
            // The parent, not this relay object, is passed as sender, so handlers see the wrapper
            // control as the source.
            parent.RaiseOnStatusTextChange(parent, e);
        }

        public virtual void PropertyChange(string strProperty)
        {
            _DctHtmlEvents_PropertyChangeEvent e = new _DctHtmlEvents_PropertyChangeEvent(strProperty);
            parent.RaiseOnPropertyChange(parent, e);
        }

        public virtual void CommandStateChange(int nCommand, bool bEnabled)
        {
            // The command number and enabled flag are forwarded unchanged, with no range check.
            _DctHtmlEvents_CommandStateChangeEvent e = new _DctHtmlEvents_CommandStateChangeEvent(nCommand, bEnabled);
            parent.RaiseOnCommandStateChange(parent, e);
        }

        public virtual void TitleChange(string strText)
        {
            _DctHtmlEvents_TitleChangeEvent e = new _DctHtmlEvents_TitleChangeEvent(strText);
            parent.RaiseOnTitleChange(parent, e);
        }

        public virtual void DocumentComplete(string strURL)
        {
            _DctHtmlEvents_DocumentCompleteEvent e = new _DctHtmlEvents_DocumentCompleteEvent(strURL);
            parent.RaiseOnDocumentComplete(parent, e);
        }

        public virtual void FirstDraw()
        {
            // Callbacks without payload get a fresh EventArgs on each call.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnFirstDraw(parent, e);
        }

        public virtual void DownloadComplete()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDownloadComplete(parent, e);
        }

        public virtual void DownloadBegin()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDownloadBegin(parent, e);
        }

        public virtual void ProgressChange(int nProgress, int nProgressMax)
        {
            // Both values pass through as given; nothing checks that nProgressMax is nonzero or
            // not below nProgress, so handlers computing a ratio must guard against that.
            _DctHtmlEvents_ProgressChangeEvent e = new _DctHtmlEvents_ProgressChangeEvent(nProgress, nProgressMax);
            parent.RaiseOnProgressChange(parent, e);
        }

        public virtual void BeforeNavigate(string strURL)
        {
            _DctHtmlEvents_BeforeNavigateEvent e = new _DctHtmlEvents_BeforeNavigateEvent(strURL);
            // The URL string is passed through unchanged, including null or empty values.
            parent.RaiseOnBeforeNavigate(parent, e);
        }

        public virtual void AfterNavigate(string strURL)
        {
            _DctHtmlEvents_AfterNavigateEvent e = new _DctHtmlEvents_AfterNavigateEvent(strURL);
            parent.RaiseOnAfterNavigate(parent, e);
        }
    }
}
