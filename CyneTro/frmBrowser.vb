''' <summary>
''' A browser window that hosts the AxctHtml1 HTML control and drives it from its menu. Most menu
''' items send the control to a fixed web address, two step back and forward through its history,
''' and one closes the form. While a page loads, the control's progress and status events are shown
''' in ProgressBar1 and StatusBar1. Window size and position are read from the "TelreNix" "Browser"
''' settings on Load and written back on Closing, and Closed then clears the shared frm_Browser
''' reference.
''' </summary>
Public Class frmBrowser

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
        InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        ' Each navigation item passes a fixed address to NavigateTo. The control's ProgressChange
        ' and StatusTextChange events then report that page's loading through the handlers further
        ' down.
        Call Me.AxctHtml1.NavigateTo("http://www.us.hilti.com/holus/modules/prcat/prca_main.jsp")

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        Call Me.AxctHtml1.NavigateTo("http://www.mcmaster.com/")

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        Call Me.AxctHtml1.NavigateTo("http://www.gripstrut.com/catalog/default.htm")

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

        Call Me.AxctHtml1.NavigateTo("http://www.wagnercompanies.com/Home.aspx")

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        ' Close raises Closing first, which saves the window size and position, and then Closed,
        ' which clears frm_Browser.
        Call Me.Close()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

        ' Back and forward use the control's own navigation history; this form keeps no list of
        ' visited pages.
        Call Me.AxctHtml1.GoBack()

    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        Call Me.AxctHtml1.GoForward()

    End Sub

    Private Sub AxctHtml1_ProgressChange(ByVal sender As System.Object, ByVal e As AxCTHTMLLib._DctHtmlEvents_ProgressChangeEvent) Handles AxctHtml1.ProgressChange

        ' Maximum is set before Value because a ProgressBar rejects a Value above its current
        ' Maximum. A new page's total could exceed the previous one.
        Me.ProgressBar1.Maximum = e.nProgressMax
        Me.ProgressBar1.Value = e.nProgress

    End Sub

    Private Sub AxctHtml1_StatusTextChange(ByVal sender As System.Object, ByVal e As AxCTHTMLLib._DctHtmlEvents_StatusTextChangeEvent) Handles AxctHtml1.StatusTextChange

        Me.StatusBar1.Text = e.strText

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click

        Call Me.AxctHtml1.NavigateTo("http://www.grainger.com/Grainger/wwg/start.shtml")

    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click

        Call Me.AxctHtml1.NavigateTo("http://www.aisc.org/")

    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click

        Call Me.AxctHtml1.NavigateTo("http://www.aecinfo.com/")

    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click

        Call Me.AxctHtml1.NavigateTo("http://www.aws.org/")

    End Sub

    Private Sub frmBrowser_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' reset global just in case the user doesn't re-open!

        frm_Browser = Nothing

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click

        Call Me.AxctHtml1.NavigateTo("http://www.nisd.org")

    End Sub

    Private Sub frmBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' define the size

        savedSize.Width = CInt(GetSetting("TelreNix", "Browser", "SizeWidth", "0"))
        savedSize.Height = CInt(GetSetting("TelreNix", "Browser", "SizeHeight", "0"))

        ' Both keys default to "0", so a sum of zero means nothing was saved and the designer size
        ' stays. For example, a first run reads 0 and 0, and Size is left untouched.
        If savedSize.Width + savedSize.Height > 0 Then

            Me.Size = savedSize

        End If

        savedLocation.X = CInt(GetSetting("TelreNix", "Browser", "LocationX", "0"))
        savedLocation.Y = CInt(GetSetting("TelreNix", "Browser", "LocationY", "0"))

        ' The same sum test applies to the location. A saved position whose coordinates add up to
        ' zero or less, such as X = -8 and Y = 0, is not restored, and the default location is
        ' kept.
        If savedLocation.X + savedLocation.Y > 0 Then

            Me.Location = savedLocation

        End If

    End Sub

    ''' <summary>
    ''' Closing runs before Closed, while Size and Location still hold the window's last values;
    ''' Load reads these same four keys back. A minimized window keeps the values saved before.
    ''' </summary>
    Private Sub frmBrowser_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' SaveSetting stores each Integer as text, which Load's CInt parses back into a number.
        Call SaveSetting("TelreNix", "Browser", "SizeWidth", Me.Size.Width)
        Call SaveSetting("TelreNix", "Browser", "SizeHeight", Me.Size.Height)

        Call SaveSetting("TelreNix", "Browser", "LocationX", Me.Location.X)
        Call SaveSetting("TelreNix", "Browser", "LocationY", Me.Location.Y)

    End Sub

End Class
