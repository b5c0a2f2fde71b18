Imports System.IO

Public Class WindowsTests

    <Fact>
    Public Sub ToolboxGetsTheShownResult()
        Dim form As Form1 = StartCalculator()
        fncLicenseOption("ToolboxEnabled", True, 1)
        ' With ToolboxEnabled set, MenuItem31 opens the toolbox and keeps it in the module field
        ' frm_Toolbox.
        form.MenuItem31.PerformClick()
        Dim solver As SolverBox = frm_Toolbox.SolverBox1
        Assert.True(frm_Toolbox.Visible)

        Press(form, form.Button2, form.ButtonPlus, form.Button3, form.ButtonEquals)
        solver.Button1.PerformClick()
        ' Button1 copies the displayed result without the "=" prefix: 2 + 3 gives 5".
        Assert.Equal("5""", Trim(solver.TextBox1.Text))
        ' Without a result on show, Get keeps the old value.
        Press(form, form.Button7)
        solver.Button1.PerformClick()
        Assert.Equal("5""", Trim(solver.TextBox1.Text))
        solver.Button2.PerformClick()
        ' Button2 clears the solver's box.
        Assert.Equal("", solver.TextBox1.Text)

        frm_Toolbox.Close()
        ' Closing the toolbox resets the field to Nothing, and the menu then opens a new one.
        Assert.Null(frm_Toolbox)
        form.MenuItem31.PerformClick()
        Assert.True(frm_Toolbox.Visible)
        frm_Toolbox.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub UnlicensedModulesAreNotOpened()
        Dim form As Form1 = StartCalculator()
        Dim messages As List(Of String) = Answering(
            Sub()
                form.MenuItem31.PerformClick()
                form.MenuItem32.PerformClick()
            End Sub)
        ' Neither module is licensed on a fresh start, so each menu item shows the same message
        ' and no form field is set.
        Assert.Equal({"This Feature Is Currently Under Construction", "This Feature Is Currently Under Construction"}, messages)
        Assert.Null(frm_Toolbox)
        Assert.Null(frm_Browser)
        form.Close()
    End Sub

    <Fact>
    Public Sub PurchaseTotalsTheTickAndSendsTheRequest()
        Dim form As Form1 = StartCalculator()
        Dim strLog As String = Path.Combine(Path.GetTempPath(), "IExplore.log")
        ' The request address is read from IExplore.log in the temp folder. The file is deleted
        ' first so that a file left from an earlier run cannot pass the check. It is then polled
        ' for up to 5 seconds, 50 times 100 ms, because it appears after the click returns.
        File.Delete(strLog)
        Dim strTotal As String = ""
        Answering(Sub() form.MenuItem39.PerformClick(),
                  Sub(f)
                      Dim purchase As frmPurchase = TryCast(f, frmPurchase)
                      If purchase Is Nothing Then Return
                      purchase.CheckBox1.Checked = True
                      strTotal = purchase.Label3.Text
                      purchase.Button3.PerformClick()
                  End Sub)
        ' Ticking CheckBox1 gives a total of 4.95, with any currency symbol in front.
        Assert.Matches("^Total: \D*4\.95$", strTotal)
        Assert.Null(frm_Purchase)
        For i As Integer = 1 To 50
            If File.Exists(strLog) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim strAddress As String = File.ReadAllText(strLog).Trim()
        ' The item number is the disk serial followed by 111. The dot in the amount is URL-encoded
        ' as %2e.
        Assert.Contains("&item_number=" & fncGetHDSerial() & "111&amount=4%2e95&", strAddress)
        form.Close()
    End Sub

    <Fact>
    Public Sub FailedRequestShowsTheLicenceNumber()
        Dim form As Form1 = StartCalculator()
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        Dim bolStillOpen As Boolean
        ' A PATH that points nowhere makes launching the request fail. The old PATH is put back in
        ' Finally.
        Environment.SetEnvironmentVariable("PATH", "/nonexistent")
        Dim messages As List(Of String)
        Try
            messages = Answering(Sub() form.MenuItem39.PerformClick(),
                                 Sub(f)
                                     Dim purchase As frmPurchase = TryCast(f, frmPurchase)
                                     If purchase Is Nothing Then Return
                                     purchase.CheckBox1.Checked = True
                                     purchase.Button3.PerformClick()
                                     bolStillOpen = Not purchase.IsDisposed
                                     purchase.Button1.PerformClick()
                                 End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
        Assert.EndsWith("Your License Number Is: " & fncGetHDSerial(), Assert.Single(messages))
        ' After the failure, the purchase form stays open until Button1 closes it.
        Assert.True(bolStillOpen)
        Assert.Null(frm_Purchase)
        form.Close()
    End Sub

    <Fact>
    Public Sub ViewerEventsReachTheBrowserWindow()
        Dim browser As New frmBrowser()
        ' The multicaster raises the viewer's events directly. ProgressChange sets the progress
        ' bar's maximum and value, and StatusTextChange sets the status bar text.
        Dim events As New AxCTHTMLLib.AxctHtmlEventMulticaster(browser.AxctHtml1)
        events.ProgressChange(3, 10)
        events.StatusTextChange("Done")
        Assert.Equal(10, browser.ProgressBar1.Maximum)
        Assert.Equal(3, browser.ProgressBar1.Value)
        Assert.Equal("Done", browser.StatusBar1.Text)
        browser.Dispose()
    End Sub

End Class
