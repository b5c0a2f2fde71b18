/*
 * Wraps a COM ActiveX HTML viewer as a Windows Forms control by deriving from AxHost, which
 * creates the COM object from the class id passed to the base constructor. Once AxHost calls
 * AttachInterfaces, the ocx field holds the object's _DctHtml interface. Nearly every property and
 * method forwards to ocx, throwing AxHost.InvalidActiveXStateException while it is still null.
 * CreateSink connects an event multicaster to the object's _DctHtmlEvents interface through a
 * ConnectionPointCookie, and DetachSink disconnects it again. Events reach subscribers through the
 * internal RaiseOn methods, which invoke the private delegate fields behind each public event; the
 * delegate types and argument classes at the end carry each event's values.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace AxCTHTMLLib
{
	/// <summary>
	/// This class contains the wrapper code for the ActiveX control.
	/// </summary>

	[AxHost.ClsidAttribute("{1747cfa6-a126-11d2-8383-8a93dac50ec4}")]
	[DesignTimeVisible(true)]
	[DefaultEvent("AfterNavigate")]
	public class AxctHtml : AxHost
	{
		/// <summary>
		/// Default constructor
		/// </summary>

		public AxctHtml() : base("1747cfa6-a126-11d2-8383-8a93dac50ec4")
		{
			// Registers AboutBox with AxHost so the designer's About command calls through to the
			// COM object; that call throws if it happens before ocx is attached.
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}

		/// <summary>
		/// The underlying Ocx object
		/// </summary>

		private CTHTMLLib._DctHtml ocx;

		/// <summary>
		/// The event multicaster object
		/// </summary>

		private AxctHtmlEventMulticaster eventMulticaster;

		/// <summary>
		/// Connection point cookie for the event
		/// </summary>

		private ConnectionPointCookie cookie;

		/// <summary>
		/// Enabled and BackColor override AxHost's own properties, so unlike the members below they
		/// never throw when ocx is null and fall back to the base control's value instead.
		/// </summary>
		[DispId(-514)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(true)]
		public override bool Enabled
		{
			get
			{
				// PropsValid is AxHost's check that the COM object's properties can be read; until
				// both it and ocx are ready, the getter reports the value held by the base
				// control.
				if ((ocx != null) && PropsValid())
					return ocx.Enabled;
				else
					return base.Enabled;
			}
			set
			{
				// The base value is set first, so the getter has something to return while ocx is
				// null or its properties are not yet valid.
				base.Enabled = value;
				// The setter does not check PropsValid: the value goes to the COM object as soon
				// as ocx is attached.
				if (ocx != null)
					ocx.Enabled = value;
			}
		}

		[DispId(-501)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(true)]
		[ComAliasName("System.UInt32")]
		public override System.Drawing.Color BackColor
		{
			get
			{
				// The COM property holds an OLE color as an unsigned integer, as the ComAliasName
				// marks, so GetColorFromOleColor turns it back into a Color.
				if ((ocx != null) && PropsValid())
					return GetColorFromOleColor(ocx.BackColor);
				else
					return base.BackColor;
			}
			set
			{
				base.BackColor = value;
				// GetOleColorFromColor converts the Color into the OLE color value that the COM
				// property expects.
				if (ocx != null)
					ocx.BackColor = GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// From here on each property reads or writes the COM property directly with no fallback,
		/// so touching it before AttachInterfaces has set ocx throws InvalidActiveXStateException
		/// naming the property and whether a get or set was tried. Hidden serialization keeps these
		/// values out of designer-generated code.
		/// </summary>
		[DispId(1)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ViewVisible
		{
			get
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("ViewVisible", AxHost.ActiveXInvokeKind.PropertyGet));
				}
				return ocx.ViewVisible;
			}
			set
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("ViewVisible", AxHost.ActiveXInvokeKind.PropertySet));
				}
				ocx.ViewVisible = value;
			}
		}

		[DispId(2)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual CTHTMLLib.enumBorder BorderType
		{
			get
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("BorderType", AxHost.ActiveXInvokeKind.PropertyGet));
				}
				return ocx.BorderType;
			}
			set
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("BorderType", AxHost.ActiveXInvokeKind.PropertySet));
				}
				ocx.BorderType = value;
			}
		}

		[DispId(3)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color BorderColor
		{
			get
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertyGet));
				}
				// Same color conversion as BackColor, but without the base fallback, so a null ocx
				// throws rather than returning a default color.
				return GetColorFromOleColor(ocx.BorderColor);
			}
			set
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertySet));
				}
				ocx.BorderColor = GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// Browsable(false) keeps this handle out of the property grid, unlike the other custom
		/// properties.
		/// </summary>
		[DispId(4)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("System.Int32")]
		public virtual int hWnd
		{
			get
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet));
				}
				return ocx.hWnd;
			}
			set
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertySet));
				}
				// The integer goes straight to the COM object; the wrapper does no range or
				// validity check on it.
				ocx.hWnd = value;
			}
		}

		[DispId(5)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Offline
		{
			get
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("Offline", AxHost.ActiveXInvokeKind.PropertyGet));
				}
				return ocx.Offline;
			}
			set
			{
				if (ocx == null)
				{
					throw(new AxHost.InvalidActiveXStateException("Offline", AxHost.ActiveXInvokeKind.PropertySet));
				}
				ocx.Offline = value;
			}
		}

		/// <summary>
		/// Occurs when some part of the text of the status bar has changed
		/// </summary>

		private _DctHtmlEvents_StatusTextChangeEventHandler StatusTextChangeEvent;
		/// <summary>
		/// Each public event wraps a private delegate field with explicit accessors; Synchronized
		/// makes add and remove lock on this instance, so handlers added or removed from different
		/// threads cannot overwrite one another's changes.
		/// </summary>
		public event _DctHtmlEvents_StatusTextChangeEventHandler StatusTextChange
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { StatusTextChangeEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { StatusTextChangeEvent -= value; }
		}

		/// <summary>
		/// Occurs when a property has been changed on the server (in DHTML)
		/// </summary>

		private _DctHtmlEvents_PropertyChangeEventHandler PropertyChangeEvent;
		/// <summary>
		/// The backing field stays null until the first handler is added, which is why the matching
		/// RaiseOn method checks it before invoking.
		/// </summary>
		public event _DctHtmlEvents_PropertyChangeEventHandler PropertyChange
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { PropertyChangeEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { PropertyChangeEvent -= value; }
		}

		/// <summary>
		/// Occurs when the enabled state of a command changes
		/// </summary>

		private _DctHtmlEvents_CommandStateChangeEventHandler CommandStateChangeEvent;
		public event _DctHtmlEvents_CommandStateChangeEventHandler CommandStateChange
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { CommandStateChangeEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { CommandStateChangeEvent -= value; }
		}

		/// <summary>
		/// Occurs when the title text of the active document has been retrieved or changed
		/// </summary>

		private _DctHtmlEvents_TitleChangeEventHandler TitleChangeEvent;
		public event _DctHtmlEvents_TitleChangeEventHandler TitleChange
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { TitleChangeEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { TitleChangeEvent -= value; }
		}

		/// <summary>
		/// Occurs when the document is about to be displayed in whatever scripting, containing application, in cases where this display implies that the document has been completely downloaded
		/// </summary>

		private _DctHtmlEvents_DocumentCompleteEventHandler DocumentCompleteEvent;
		public event _DctHtmlEvents_DocumentCompleteEventHandler DocumentComplete
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { DocumentCompleteEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { DocumentCompleteEvent -= value; }
		}

		/// <summary>
		/// Occurs when the document is signalling the Document Host Interface (DocHostUI Handler) that it is ready to be drawn
		/// </summary>

		private EventHandler FirstDrawEvent;
		/// <summary>
		/// FirstDraw, DownloadComplete and DownloadBegin use the plain EventHandler, so their raise
		/// methods take System.EventArgs and pass no values from the COM object.
		/// </summary>
		public event EventHandler FirstDraw
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { FirstDrawEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { FirstDrawEvent -= value; }
		}

		/// <summary>
		/// Occurs when the document download has just completed
		/// </summary>

		private EventHandler DownloadCompleteEvent;
		public event EventHandler DownloadComplete
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { DownloadCompleteEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { DownloadCompleteEvent -= value; }
		}

		/// <summary>
		/// Occurs when the document download is just beginning
		/// </summary>

		private EventHandler DownloadBeginEvent;
		public event EventHandler DownloadBegin
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { DownloadBeginEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { DownloadBeginEvent -= value; }
		}

		/// <summary>
		/// Occurs when the download progress is updated
		/// </summary>

		private _DctHtmlEvents_ProgressChangeEventHandler ProgressChangeEvent;
		/// <summary>
		/// Both progress values reach handlers unchanged; the wrapper does no division, so a
		/// subscriber computing a ratio must handle an nProgressMax of zero itself.
		/// </summary>
		public event _DctHtmlEvents_ProgressChangeEventHandler ProgressChange
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { ProgressChangeEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { ProgressChangeEvent -= value; }
		}

		/// <summary>
		/// event BeforeNavigate (String strURL)
		/// </summary>

		private _DctHtmlEvents_BeforeNavigateEventHandler BeforeNavigateEvent;
		/// <summary>
		/// The argument carries only the target strURL, and nothing in it is read back after the
		/// handlers run.
		/// </summary>
		public event _DctHtmlEvents_BeforeNavigateEventHandler BeforeNavigate
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { BeforeNavigateEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { BeforeNavigateEvent -= value; }
		}

		/// <summary>
		/// Occurs when the control is navigated to new location.
		/// </summary>

		private _DctHtmlEvents_AfterNavigateEventHandler AfterNavigateEvent;
		public event _DctHtmlEvents_AfterNavigateEventHandler AfterNavigate
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { AfterNavigateEvent += value; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { AfterNavigateEvent -= value; }
		}

		/// <summary>
		/// Displays the about box
		/// </summary>
		public virtual void AboutBox()
		{
			// Methods share the guard used by the non-ambient properties: with ocx null they throw
			// InvalidActiveXStateException with MethodInvoke, otherwise they call the COM method
			// of the same name and return its result unchanged.
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}

		/// <summary>
		/// Sets the font size
		/// </summary>
		public virtual void TextSize(short nIndex)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("TextSize", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// nIndex is passed through as a short with no range check; which values are accepted
			// is decided by the COM object.
			ocx.TextSize(nIndex);
		}

		/// <summary>
		/// Highlights specified text in document
		/// </summary>
		public virtual short HighlightText(string strText, int nFlags)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("HighlightText", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// Both the meaning of nFlags and the short that comes back belong to the COM object;
			// the wrapper adds no interpretation.
			return ocx.HighlightText(strText, nFlags);
		}

		/// <summary>
		/// Clears current text selection in document
		/// </summary>
		public virtual void ClearText()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ClearText", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.ClearText();
		}

		/// <summary>
		/// Finds a specified text in the HTML document
		/// </summary>
		public virtual bool FindText(string strText, int nFlags)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FindText", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The bool comes straight from the COM object, with nFlags forwarded unchanged as in
			// HighlightText.
			return ocx.FindText(strText, nFlags);
		}

		/// <summary>
		/// Sets a double value
		/// </summary>
		public virtual void PutPropertyDouble(string strProperty, double dValue)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("PutPropertyDouble", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The PutProperty methods differ only in the value type, matching the COM parameter
			// for each one.
			ocx.PutPropertyDouble(strProperty, dValue);
		}

		/// <summary>
		/// Sets a string value
		/// </summary>
		public virtual void PutPropertyString(string strProperty, string strValue)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("PutPropertyString", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.PutPropertyString(strProperty, strValue);
		}

		/// <summary>
		/// Sets a long value
		/// </summary>
		public virtual void PutPropertyLong(string strProperty, int nValue)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("PutPropertyLong", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// Although named Long to match the COM signature, this takes a 32-bit C# int, while
			// PutPropertyInteger below takes a 16-bit short.
			ocx.PutPropertyLong(strProperty, nValue);
		}

		/// <summary>
		/// Sets an integer value
		/// </summary>
		public virtual void PutPropertyInteger(string strProperty, short nValue)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("PutPropertyInteger", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.PutPropertyInteger(strProperty, nValue);
		}

		/// <summary>
		/// Returns readyState
		/// </summary>
		public virtual int ReadyState()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ReadyState", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The int comes back from the COM object unchanged; the wrapper does not map it to any
			// enumeration.
			return ocx.ReadyState();
		}

		/// <summary>
		/// Prints the displayed page
		/// </summary>
		public virtual void PrintPage()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("PrintPage", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.PrintPage();
		}

		/// <summary>
		/// Reloads the displayed page
		/// </summary>
		public virtual void RefreshPage()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RefreshPage", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.RefreshPage();
		}

		/// <summary>
		/// Cancels current asynchronous navigation
		/// </summary>
		public virtual void CancelNavigate()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("CancelNavigate", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.CancelNavigate();
		}

		/// <summary>
		/// Returns the document type
		/// </summary>
		public virtual string Type()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Type", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Type();
		}

		/// <summary>
		/// Returns the location name
		/// </summary>
		public virtual string LocationName()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("LocationName", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.LocationName();
		}

		/// <summary>
		/// Same guard as the other methods; the bool is returned exactly as the COM object reports
		/// it.
		/// </summary>
		public virtual bool Busy()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Busy", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Busy();
		}

		/// <summary>
		/// Returns the location url
		/// </summary>
		public virtual string LocationURL()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("LocationURL", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.LocationURL();
		}

		/// <summary>
		/// Stops the current download
		/// </summary>
		public virtual void Stop()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Stop", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.Stop();
		}

		/// <summary>
		/// Navigates backwards in the navigation stack
		/// </summary>
		public virtual void GoBack()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("GoBack", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.GoBack();
		}

		/// <summary>
		/// Navigates forwards in the navigation stack
		/// </summary>
		public virtual void GoForward()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("GoForward", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.GoForward();
		}

		/// <summary>
		/// Navigates the control to a new document
		/// </summary>
		public virtual void NavigateTo(string strText)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("NavigateTo", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// strText is handed to the COM object unchanged; the wrapper neither validates it nor
			// raises any navigation event itself.
			ocx.NavigateTo(strText);
		}

		/// <summary>
		/// AxHost calls this once the COM object is running; it builds the multicaster around this
		/// control and hands it to the object's connection point for the _DctHtmlEvents interface.
		/// </summary>
		protected override void CreateSink()
		{
			// Any failure here is swallowed, so a failed connection leaves cookie null while
			// properties and methods keep working.
			try
			{
				eventMulticaster = new AxctHtmlEventMulticaster(this);
				cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(CTHTMLLib._DctHtmlEvents));
			}
			catch (Exception)
			{
			}
		}

		protected override void DetachSink()
		{
			try
			{
				// If CreateSink never set cookie, this call throws NullReferenceException, which
				// the empty catch absorbs, so DetachSink still returns normally.
				cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// CreateSink relies on this having run first, since it passes ocx to
		/// ConnectionPointCookie.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				// GetOcx returns the COM object that AxHost created; if the cast to _DctHtml
				// fails, the exception is dropped and ocx stays null, so the guarded members keep
				// throwing and Enabled and BackColor keep using the base values.
				ocx = (CTHTMLLib._DctHtml) GetOcx();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Each raise method checks its delegate for null because the field is null while no
		/// handler is subscribed; sender and e go to subscribers exactly as given, so the caller
		/// decides what sender is.
		/// </summary>
		internal void RaiseOnStatusTextChange(object sender, _DctHtmlEvents_StatusTextChangeEvent e)
		{
			if (StatusTextChangeEvent != null)
			{
				StatusTextChangeEvent(sender, e);
			}
		}

		internal void RaiseOnPropertyChange(object sender, _DctHtmlEvents_PropertyChangeEvent e)
		{
			if (PropertyChangeEvent != null)
			{
				PropertyChangeEvent(sender, e);
			}
		}

		internal void RaiseOnCommandStateChange(object sender, _DctHtmlEvents_CommandStateChangeEvent e)
		{
			if (CommandStateChangeEvent != null)
			{
				CommandStateChangeEvent(sender, e);
			}
		}

		internal void RaiseOnTitleChange(object sender, _DctHtmlEvents_TitleChangeEvent e)
		{
			if (TitleChangeEvent != null)
			{
				TitleChangeEvent(sender, e);
			}
		}

		internal void RaiseOnDocumentComplete(object sender, _DctHtmlEvents_DocumentCompleteEvent e)
		{
			if (DocumentCompleteEvent != null)
			{
				DocumentCompleteEvent(sender, e);
			}
		}

		/// <summary>
		/// The plain EventArgs raise methods forward whatever argument object the caller supplies;
		/// this class builds none of its own.
		/// </summary>
		internal void RaiseOnFirstDraw(object sender, System.EventArgs e)
		{
			if (FirstDrawEvent != null)
			{
				FirstDrawEvent(sender, e);
			}
		}

		internal void RaiseOnDownloadComplete(object sender, System.EventArgs e)
		{
			if (DownloadCompleteEvent != null)
			{
				DownloadCompleteEvent(sender, e);
			}
		}

		internal void RaiseOnDownloadBegin(object sender, System.EventArgs e)
		{
			if (DownloadBeginEvent != null)
			{
				DownloadBeginEvent(sender, e);
			}
		}

		internal void RaiseOnProgressChange(object sender, _DctHtmlEvents_ProgressChangeEvent e)
		{
			if (ProgressChangeEvent != null)
			{
				ProgressChangeEvent(sender, e);
			}
		}

		internal void RaiseOnBeforeNavigate(object sender, _DctHtmlEvents_BeforeNavigateEvent e)
		{
			if (BeforeNavigateEvent != null)
			{
				BeforeNavigateEvent(sender, e);
			}
		}

		internal void RaiseOnAfterNavigate(object sender, _DctHtmlEvents_AfterNavigateEvent e)
		{
			if (AfterNavigateEvent != null)
			{
				// Handlers run synchronously on the calling thread in subscription order, and an
				// exception from one stops the rest and propagates back to the caller.
				AfterNavigateEvent(sender, e);
			}
		}
	}

	/// <summary>
	/// One delegate type per event that carries data, each taking sender and the matching argument
	/// class defined below.
	/// </summary>
	public delegate void _DctHtmlEvents_StatusTextChangeEventHandler(object sender, _DctHtmlEvents_StatusTextChangeEvent e);

	public delegate void _DctHtmlEvents_PropertyChangeEventHandler(object sender, _DctHtmlEvents_PropertyChangeEvent e);

	public delegate void _DctHtmlEvents_CommandStateChangeEventHandler(object sender, _DctHtmlEvents_CommandStateChangeEvent e);

	public delegate void _DctHtmlEvents_TitleChangeEventHandler(object sender, _DctHtmlEvents_TitleChangeEvent e);

	public delegate void _DctHtmlEvents_DocumentCompleteEventHandler(object sender, _DctHtmlEvents_DocumentCompleteEvent e);

	public delegate void _DctHtmlEvents_ProgressChangeEventHandler(object sender, _DctHtmlEvents_ProgressChangeEvent e);

	public delegate void _DctHtmlEvents_BeforeNavigateEventHandler(object sender, _DctHtmlEvents_BeforeNavigateEvent e);

	public delegate void _DctHtmlEvents_AfterNavigateEventHandler(object sender, _DctHtmlEvents_AfterNavigateEvent e);

	/// <summary>
	/// The argument classes do not derive from EventArgs; they expose their values as public
	/// mutable fields filled in by the constructor, so a handler can change what later handlers
	/// see.
	/// </summary>
	public class _DctHtmlEvents_StatusTextChangeEvent
	{
		public _DctHtmlEvents_StatusTextChangeEvent(System.String strText)
		{
			this.strText = strText;
		}

		public System.String strText;
	}

	public class _DctHtmlEvents_PropertyChangeEvent
	{
		public _DctHtmlEvents_PropertyChangeEvent(System.String strProperty)
		{
			this.strProperty = strProperty;
		}

		public System.String strProperty;
	}

	public class _DctHtmlEvents_CommandStateChangeEvent
	{
		public _DctHtmlEvents_CommandStateChangeEvent(System.Int32 nCommand,System.Boolean bEnabled)
		{
			this.nCommand = nCommand;
			this.bEnabled = bEnabled;
		}

		/// <summary>
		/// The command number and its new enabled flag are stored exactly as passed to the
		/// constructor, with no check that the number is known.
		/// </summary>
		public System.Int32 nCommand;
		public System.Boolean bEnabled;
	}

	public class _DctHtmlEvents_TitleChangeEvent
	{
		public _DctHtmlEvents_TitleChangeEvent(System.String strText)
		{
			this.strText = strText;
		}

		public System.String strText;
	}

	public class _DctHtmlEvents_DocumentCompleteEvent
	{
		public _DctHtmlEvents_DocumentCompleteEvent(System.String strURL)
		{
			this.strURL = strURL;
		}

		public System.String strURL;
	}

	public class _DctHtmlEvents_ProgressChangeEvent
	{
		/// <summary>
		/// Stored as passed, with no check that nProgress lies between zero and nProgressMax.
		/// </summary>
		public _DctHtmlEvents_ProgressChangeEvent(System.Int32 nProgress,System.Int32 nProgressMax)
		{
			this.nProgress = nProgress;
			this.nProgressMax = nProgressMax;
		}

		public System.Int32 nProgress;
		public System.Int32 nProgressMax;
	}

	/// <summary>
	/// Same single-string shape as the DocumentComplete and AfterNavigate arguments; strURL is kept
	/// as given and may be null.
	/// </summary>
	public class _DctHtmlEvents_BeforeNavigateEvent
	{
		public _DctHtmlEvents_BeforeNavigateEvent(System.String strURL)
		{
			this.strURL = strURL;
		}

		public System.String strURL;
	}

	/// <summary>
	/// Holds the strURL of the location reached, as passed to the constructor.
	/// </summary>
	public class _DctHtmlEvents_AfterNavigateEvent
	{
		public _DctHtmlEvents_AfterNavigateEvent(System.String strURL)
		{
			this.strURL = strURL;
		}

		public System.String strURL;
	}
}
