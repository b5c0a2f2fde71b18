/*
 * Declares the managed side of a COM HTML viewer control: a dispatch interface of properties and
 * methods, a dispatch interface of callbacks, their .NET event and delegate forms, a border enum
 * and the creatable class. Calls made through ctHtmlClass or the ctHtml interface reach the
 * control by IDispatch, matched by DispId, with strings marshalled as BSTRs. Callbacks run the
 * other way: the control raises the _DctHtmlEvents methods, which appear to .NET code as the
 * events of _DctHtmlEvents_Event, each with a delegate of matching parameters. None of these types
 * holds managed state, and every member body lives in the COM object.
 */
namespace CTHTMLLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Because the interface is InterfaceIsIDispatch, members bind by DispId rather than by their
    /// order here. Changing a DispId sends calls to a different member of the control, or to none,
    /// while reordering declarations changes nothing. FHidden marks the interface hidden in the
    /// type library.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport, Guid("1747CFA4-A126-11D2-8383-8A93DAC50EC4"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DctHtml
    {
        /// <summary>
        /// The properties use the stock ids for Enabled (-514) and BackColor (-501) and the
        /// control's own ids 1 to 5; colours travel as OLE colours.
        /// </summary>
        [DispId(-514)]
        bool Enabled { get; set; }
        [DispId(-501)]
        uint BackColor { get; set; }
        [DispId(1)]
        bool ViewVisible { get; set; }
        /// <summary>
        /// BorderType crosses as the int value of enumBorder, so setting BorderRaised sends 2 to
        /// the control.
        /// </summary>
        [DispId(2)]
        enumBorder BorderType { get; set; }
        [DispId(3)]
        uint BorderColor { get; set; }
        /// <summary>
        /// hWnd is typed as a 32-bit int, so it cannot carry a value wider than 32 bits in either
        /// direction.
        /// </summary>
        [DispId(4)]
        int hWnd { get; set; }
        [DispId(5)]
        bool Offline { get; set; }
        /// <summary>
        /// NavigateTo passes its string as a BSTR, and a null string crosses as a null BSTR.
        /// </summary>
        [DispId(6)]
        
        void NavigateTo([MarshalAs(UnmanagedType.BStr)] string strText);
        [DispId(7)]
        void GoForward();
        [DispId(8)]
        void GoBack();
        [DispId(9)]
        void Stop();
        /// <summary>
        /// LocationURL, LocationName and Type are methods rather than properties, so each call asks
        /// the control afresh for the current value.
        /// </summary>
        [DispId(10)][return: MarshalAs(UnmanagedType.BStr)]
        string LocationURL();
        [DispId(11)]
        bool Busy();
        [DispId(12)][return: MarshalAs(UnmanagedType.BStr)]
        string LocationName();
        [DispId(13)][return: MarshalAs(UnmanagedType.BStr)]
        string Type();
        [DispId(14)]
        void CancelNavigate();
        [DispId(15)]
        void RefreshPage();
        /// <summary>
        /// The method ids mix notations: 0x10 to 0x13 are 16 to 19, the decimal 20 comes next, and
        /// 0x15 to 0x19 are 21 to 25. The twenty methods therefore take the distinct ids 6 to 25.
        /// </summary>
        [DispId(0x10)]
        void PrintPage();
        [DispId(0x11)]
        int ReadyState();
        /// <summary>
        /// The four PutProperty methods differ only in the value's type: short, int, string or
        /// double. A caller must pick the one whose type holds the value. For example, 40000 does
        /// not fit PutPropertyInteger's short and needs PutPropertyLong.
        /// </summary>
        [DispId(0x12)]
        void PutPropertyInteger([MarshalAs(UnmanagedType.BStr)] string strProperty, short nValue);
        [DispId(0x13)]
        void PutPropertyLong([MarshalAs(UnmanagedType.BStr)] string strProperty, int nValue);
        [DispId(20)]
        void PutPropertyString([MarshalAs(UnmanagedType.BStr)] string strProperty, [MarshalAs(UnmanagedType.BStr)] string strValue);
        [DispId(0x15)]
        void PutPropertyDouble([MarshalAs(UnmanagedType.BStr)] string strProperty, double dValue);
        /// <summary>
        /// FindText returns the control's bool answer, and nFlags passes through unchanged, so its
        /// meaning is set by the control.
        /// </summary>
        [DispId(0x16)]
        bool FindText([MarshalAs(UnmanagedType.BStr)] string strText, int nFlags);
        [DispId(0x17)]
        void ClearText();
        /// <summary>
        /// HighlightText returns a short produced by the control, and its nFlags is passed as
        /// given, just as in FindText.
        /// </summary>
        [DispId(0x18)]
        short HighlightText([MarshalAs(UnmanagedType.BStr)] string strText, int nFlags);
        /// <summary>
        /// TextSize takes its index as a short, so values outside -32768 to 32767 cannot be
        /// expressed.
        /// </summary>
        [DispId(0x19)]
        void TextSize(short nIndex);
        /// <summary>
        /// -552 is the stock DispId for AboutBox.
        /// </summary>
        [DispId(-552)]
        void AboutBox();
    }
    /// <summary>
    /// Outgoing interface: the control calls these methods, by DispIds 1 to 11, on a sink supplied
    /// by the program. ctHtmlClass names it as its event source.
    /// </summary>
    [ComImport, Guid("1747CFA5-A126-11D2-8383-8A93DAC50EC4"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DctHtmlEvents
    {
        [DispId(1)]
        void AfterNavigate([MarshalAs(UnmanagedType.BStr)] string strURL);
        [DispId(2)]
        void BeforeNavigate([MarshalAs(UnmanagedType.BStr)] string strURL);
        /// <summary>
        /// ProgressChange reports a current and a maximum value. For example, 30 of 120 is a
        /// quarter done. A handler that divides must check that nProgressMax is nonzero first.
        /// </summary>
        [DispId(3)]
        void ProgressChange(int nProgress, int nProgressMax);
        [DispId(4)]
        void DownloadBegin();
        [DispId(5)]
        void DownloadComplete();
        [DispId(6)]
        void FirstDraw();
        [DispId(7)]
        void DocumentComplete([MarshalAs(UnmanagedType.BStr)] string strURL);
        [DispId(8)]
        void TitleChange([MarshalAs(UnmanagedType.BStr)] string strText);
        /// <summary>
        /// CommandStateChange passes a command number and whether that command is now enabled. The
        /// numbers are defined by the control.
        /// </summary>
        [DispId(9)]
        void CommandStateChange(int nCommand, bool bEnabled);
        [DispId(10)]
        void PropertyChange([MarshalAs(UnmanagedType.BStr)] string strProperty);
        [DispId(11)]
        void StatusTextChange([MarshalAs(UnmanagedType.BStr)] string strText);
    }

    /// <summary>
    /// The events of _DctHtmlEvents as .NET events, one per callback, with the delegates below.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DctHtmlEvents_Event
    {
        /// <summary>
        /// Each event carries the same name and parameters as the _DctHtmlEvents method it stands
        /// for. Keep the two lists in step when either one changes.
        /// </summary>
        event _DctHtmlEvents_AfterNavigateEventHandler AfterNavigate;
        event _DctHtmlEvents_BeforeNavigateEventHandler BeforeNavigate;
        event _DctHtmlEvents_ProgressChangeEventHandler ProgressChange;
        event _DctHtmlEvents_DownloadBeginEventHandler DownloadBegin;
        event _DctHtmlEvents_DownloadCompleteEventHandler DownloadComplete;
        event _DctHtmlEvents_FirstDrawEventHandler FirstDraw;
        event _DctHtmlEvents_DocumentCompleteEventHandler DocumentComplete;
        event _DctHtmlEvents_TitleChangeEventHandler TitleChange;
        event _DctHtmlEvents_CommandStateChangeEventHandler CommandStateChange;
        event _DctHtmlEvents_PropertyChangeEventHandler PropertyChange;
        event _DctHtmlEvents_StatusTextChangeEventHandler StatusTextChange;
    }

    /// <summary>
    /// The coclass interface: the viewer's methods, properties and events under one name, created
    /// as ctHtmlClass.
    /// </summary>
    [ComImport, Guid("1747CFA4-A126-11D2-8383-8A93DAC50EC4"), CoClass(typeof(ctHtmlClass))]
    public interface ctHtml : _DctHtml, _DctHtmlEvents_Event
    {
    }

    /// <summary>
    /// Each delegate mirrors the parameters of the _DctHtmlEvents method of the same name, so a
    /// handler receives what the control passes, with BSTRs as strings. ComVisible(false) keeps
    /// these types out of COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_AfterNavigateEventHandler([MarshalAs(UnmanagedType.BStr)] string strURL);
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_BeforeNavigateEventHandler([MarshalAs(UnmanagedType.BStr)] string strURL);
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_CommandStateChangeEventHandler(int nCommand, bool bEnabled);
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_DocumentCompleteEventHandler([MarshalAs(UnmanagedType.BStr)] string strURL);
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_DownloadBeginEventHandler();
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_DownloadCompleteEventHandler();
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_FirstDrawEventHandler();
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_ProgressChangeEventHandler(int nProgress, int nProgressMax);
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_PropertyChangeEventHandler([MarshalAs(UnmanagedType.BStr)] string strProperty);
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_StatusTextChangeEventHandler([MarshalAs(UnmanagedType.BStr)] string strText);
    [ComVisible(false)]
    public delegate void _DctHtmlEvents_TitleChangeEventHandler([MarshalAs(UnmanagedType.BStr)] string strText);

    /// <summary>
    /// The members take the default values 0 to 3 in declaration order, and that number is what the
    /// control receives. Inserting or reordering members changes which border the control draws.
    /// </summary>
    public enum enumBorder
    {
        BorderRegular,
        BorderNone,
        BorderRaised,
        BorderLowered
    }
    
    /// <summary>
    /// The class has no managed code. ClassInterfaceType.None gives it no class interface of its
    /// own. ComSourceInterfaces lists _DctHtmlEvents by full name, ending in the two null
    /// characters that close that list. The type library flags mark the class creatable and
    /// licensed. Its Guid differs from that of ctHtml, which reuses the Guid of _DctHtml.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("CTHTMLLib._DctHtmlEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed), Guid("1747CFA6-A126-11D2-8383-8A93DAC50EC4")]
    public class ctHtmlClass : _DctHtml, ctHtml, _DctHtmlEvents_Event
    {
        /// <summary>
        /// Every member below is extern with InternalCall, so the runtime routes each call to the
        /// COM object. These DispIds repeat those of _DctHtml and must stay equal to them.
        /// </summary>
        [DispId(-514)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-501)]
        public virtual extern uint BackColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1)]
        public virtual extern bool ViewVisible { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(2)]
        public virtual extern enumBorder BorderType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(3)]
        public virtual extern uint BorderColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        public virtual extern int hWnd { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        public virtual extern bool Offline { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The eleven events match _DctHtmlEvents_Event one for one. Their add and remove accessors
        /// are supplied by the runtime, not by managed code.
        /// </summary>
        public virtual extern event _DctHtmlEvents_AfterNavigateEventHandler AfterNavigate;
        public virtual extern event _DctHtmlEvents_BeforeNavigateEventHandler BeforeNavigate;
        public virtual extern event _DctHtmlEvents_ProgressChangeEventHandler ProgressChange;
        public virtual extern event _DctHtmlEvents_DownloadBeginEventHandler DownloadBegin;
        public virtual extern event _DctHtmlEvents_DownloadCompleteEventHandler DownloadComplete;
        public virtual extern event _DctHtmlEvents_FirstDrawEventHandler FirstDraw;
        public virtual extern event _DctHtmlEvents_DocumentCompleteEventHandler DocumentComplete;
        public virtual extern event _DctHtmlEvents_TitleChangeEventHandler TitleChange;
        public virtual extern event _DctHtmlEvents_CommandStateChangeEventHandler CommandStateChange;
        public virtual extern event _DctHtmlEvents_PropertyChangeEventHandler PropertyChange;
        public virtual extern event _DctHtmlEvents_StatusTextChangeEventHandler StatusTextChange;
        /// <summary>
        /// PreserveSig keeps each method's signature exactly as declared here, with no HRESULT
        /// return added.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void NavigateTo([MarshalAs(UnmanagedType.BStr)] string strText);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern void GoForward();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        public virtual extern void GoBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        public virtual extern void Stop();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string LocationURL();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        public virtual extern bool Busy();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string LocationName();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Type();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        public virtual extern void CancelNavigate();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern void RefreshPage();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        public virtual extern void PrintPage();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)]
        public virtual extern int ReadyState();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)]
        public virtual extern void PutPropertyInteger([MarshalAs(UnmanagedType.BStr)] string strProperty, short nValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13)]
        public virtual extern void PutPropertyLong([MarshalAs(UnmanagedType.BStr)] string strProperty, int nValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
        public virtual extern void PutPropertyString([MarshalAs(UnmanagedType.BStr)] string strProperty, [MarshalAs(UnmanagedType.BStr)] string strValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)]
        public virtual extern void PutPropertyDouble([MarshalAs(UnmanagedType.BStr)] string strProperty, double dValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16)]
        public virtual extern bool FindText([MarshalAs(UnmanagedType.BStr)] string strText, int nFlags);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        public virtual extern void ClearText();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
        public virtual extern short HighlightText([MarshalAs(UnmanagedType.BStr)] string strText, int nFlags);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
        public virtual extern void TextSize(short nIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
    }
}
