''' <summary>
''' Lets the user tick up to three items, shows a running total, and on Button3 opens a browser at a
''' payment page whose item number and amount come from that selection. Each checkbox change runs
''' subCalcTotal, which rebuilds dblTotal and enables Button3 only while at least one box is ticked.
''' Button3_Click reads dblTotal, so it depends on subCalcTotal having run. At load, any box whose
''' fncLicenseOption result is -1 is disabled. Closing the form clears frm_Purchase.
''' </summary>
Public Class frmPurchase

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error GoTo L0
        ' dblTotal stays 0 until a checkbox is ticked, so the empty-selection message covers a
        ' fresh form.
        If dblTotal > 0 Then
            Dim strAddress As String = "https://www.paypal.com/cgi-bin/webscr?cmd=_xclick&business=sales%40telrenix%2ecom&item_name=Zensavo%20Calculator&item_number={RegCode}&amount={Price}&no_shipping=0&no_note=1&currency_code=USD&bn=PP%2dBuyNowBF&charset=UTF%2d8"
            Dim strNewPrice As String
            ' The registration code is the fncGetHDSerial value plus one digit per checkbox, where
            ' a box counts as 1 if it is ticked or disabled. For example, with only CheckBox2
            ' ticked and CheckBox3 disabled, the suffix is "011".
            Dim strCode As String = fncGetHDSerial()
            If (CheckBox1.Checked = True) Or (CheckBox1.Enabled = False) Then
                strCode = strCode & "1"
            Else
                strCode = strCode & "0"
            End If
            If (CheckBox2.Checked = True) Or (CheckBox2.Enabled = False) Then
                strCode = strCode & "1"
            Else
                strCode = strCode & "0"
            End If
            If (CheckBox3.Checked = True) Or (CheckBox3.Enabled = False) Then
                strCode = strCode & "1"
            Else
                strCode = strCode & "0"
            End If
            ' Invariant culture keeps the decimal separator a period on any locale, and the period
            ' is then URL-encoded, so 4.95 becomes "4%2e95".
            strNewPrice = Replace(dblTotal.ToString(System.Globalization.CultureInfo.InvariantCulture), ".", "%2e")
            strAddress = Replace(strAddress, "{RegCode}", strCode)
            strAddress = Replace(strAddress, "{Price}", strNewPrice)
            ' Failure to start the browser goes to L0 through On Error, so the form stays open.
            Process.Start("IExplore.exe", strAddress)
            Me.Close()
        Else
            MsgBox("Please Select An Item To Purchase!", MsgBoxStyle.Information)
        End If
        Exit Sub
' Any runtime error in the handler lands here and shows the serial value so the user can still
' quote it.
L0:
        Dim serialCode As String
        serialCode = fncGetHDSerial()
        MsgBox("There Was A Problem Sending Your License Request!" & vbCrLf & vbCrLf & "You Can Contact Support at support@calc-help.example." & vbCrLf & vbCrLf & "Your License Number Is: " & serialCode, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' The total is rebuilt from zero on every call: box 1 is 4.95, box 2 is 4.95 and box 3 is
    ''' 9.95, so all three give 19.85. Disabled boxes add nothing here. The label uses the current
    ''' culture's currency format.
    ''' </summary>
    Private Sub subCalcTotal()
        Dim strTemp As String
        dblTotal = 0
        If CheckBox1.Checked = True Then dblTotal = 4.95
        If CheckBox2.Checked = True Then dblTotal = dblTotal + 4.95
        If CheckBox3.Checked = True Then dblTotal = dblTotal + 9.95
        strTemp = Format(dblTotal, "Currency")
        Me.Label3.Text = "Total: " & strTemp
        If (Me.CheckBox1.Checked = False) And (Me.CheckBox2.Checked = False) And (Me.CheckBox3.Checked = False) Then
            Button3.Enabled = False
        Else
            Button3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Set by subCalcTotal and read by Button3_Click.
    ''' </summary>
    Private dblTotal As Double

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        subCalcTotal()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        subCalcTotal()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        subCalcTotal()
    End Sub

    Private Sub frmPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check Individual Products
        If fncLicenseOption("CalculatorEnabled", False, 1) = -1 Then
            Me.CheckBox1.Enabled = False
        End If
        If fncLicenseOption("BrowserEnabled", False, 1) = -1 Then
            Me.CheckBox2.Enabled = False
        End If
        If fncLicenseOption("ToolboxEnabled", False, 1) = -1 Then
            Me.CheckBox3.Enabled = False
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Catching the exception reports a failed launch in a message instead of letting it escape
        ' the event handler.
        Try
            System.Diagnostics.Process.Start("http://www.telrenix.com")
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.telrenix.com")
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.telrenix.com")
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmPurchase_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        ' Once the form closes, frm_Purchase no longer points at it.
        frm_Purchase = Nothing
    End Sub
End Class
