/*
 * Relays the eleven _DctHtmlEvents callbacks to matching delegate fields, so that a caller
 * implementing that interface can reach ordinary .NET handlers. Each callback method reads its own
 * delegate, and only when it is set passes the arguments through unchanged. When it is unset, the
 * callback does nothing. The delegates and the cookie are public fields assigned from outside the
 * class, and the constructor starts them all out empty.
 */
using System;
using System.Runtime.InteropServices;

namespace CTHTMLLib {
    /// <summary>_DctHtmlEvents_SinkHelper</summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DctHtmlEvents_SinkHelper : _DctHtmlEvents {
        /// <summary>
        /// One field per callback. A field may hold a multicast delegate, and then each combined
        /// handler runs in the order it was added.
        /// </summary>
        public _DctHtmlEvents_StatusTextChangeEventHandler m_StatusTextChangeDelegate;
        public _DctHtmlEvents_PropertyChangeEventHandler m_PropertyChangeDelegate;
        public _DctHtmlEvents_CommandStateChangeEventHandler m_CommandStateChangeDelegate;
        public _DctHtmlEvents_TitleChangeEventHandler m_TitleChangeDelegate;
        public _DctHtmlEvents_DocumentCompleteEventHandler m_DocumentCompleteDelegate;
        public _DctHtmlEvents_FirstDrawEventHandler m_FirstDrawDelegate;
        public _DctHtmlEvents_DownloadCompleteEventHandler m_DownloadCompleteDelegate;
        public _DctHtmlEvents_DownloadBeginEventHandler m_DownloadBeginDelegate;
        public _DctHtmlEvents_ProgressChangeEventHandler m_ProgressChangeDelegate;
        public _DctHtmlEvents_BeforeNavigateEventHandler m_BeforeNavigateDelegate;
        public _DctHtmlEvents_AfterNavigateEventHandler m_AfterNavigateDelegate;
        /// <summary>
        /// Starts at 0 and is neither read nor changed anywhere in this class.
        /// </summary>
        public int m_dwCookie;

        public void StatusTextChange(System.String text) {
            // Invoking a null delegate would throw NullReferenceException, so this check turns a
            // callback with no subscriber into a no-op.
            if (m_StatusTextChangeDelegate != null) m_StatusTextChangeDelegate(text);
        }
        public void PropertyChange(System.String propertyName) {
            if (m_PropertyChangeDelegate != null) m_PropertyChangeDelegate(propertyName);
        }
        public void CommandStateChange(System.Int32 command, System.Boolean enable) {
            if (m_CommandStateChangeDelegate != null) m_CommandStateChangeDelegate(command, enable);
        }
        public void TitleChange(System.String title) {
            if (m_TitleChangeDelegate != null) m_TitleChangeDelegate(title);
        }
        public void DocumentComplete(System.String url) {
            if (m_DocumentCompleteDelegate != null) m_DocumentCompleteDelegate(url);
        }
        public void FirstDraw() {
            if (m_FirstDrawDelegate != null) m_FirstDrawDelegate();
        }
        public void DownloadComplete() {
            if (m_DownloadCompleteDelegate != null) m_DownloadCompleteDelegate();
        }
        public void DownloadBegin() {
            if (m_DownloadBeginDelegate != null) m_DownloadBeginDelegate();
        }
        public void ProgressChange(System.Int32 progress, System.Int32 progressMax) {
            // Both numbers go through as received with no scaling. For example, a call with 30 and
            // 120 reaches the handler as exactly 30 and 120.
            if (m_ProgressChangeDelegate != null) m_ProgressChangeDelegate(progress, progressMax);
        }
        public void BeforeNavigate(System.String url) {
            if (m_BeforeNavigateDelegate != null) m_BeforeNavigateDelegate(url);
        }
        public void AfterNavigate(System.String url) {
            if (m_AfterNavigateDelegate != null) m_AfterNavigateDelegate(url);
        }

        /// <summary>
        /// Because the constructor is internal, only code in this assembly can create the helper.
        /// </summary>
        internal _DctHtmlEvents_SinkHelper() {
            m_dwCookie = 0;
            m_StatusTextChangeDelegate = null;
            m_PropertyChangeDelegate = null;
            m_CommandStateChangeDelegate = null;
            m_TitleChangeDelegate = null;
            m_DocumentCompleteDelegate = null;
            m_FirstDrawDelegate = null;
            m_DownloadCompleteDelegate = null;
            m_DownloadBeginDelegate = null;
            m_ProgressChangeDelegate = null;
            m_BeforeNavigateDelegate = null;
            m_AfterNavigateDelegate = null;
        }
    }
}
