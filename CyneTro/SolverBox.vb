''' <summary>
''' Copies frm.TextBox1's text into this box without its "=  " prefix, and clears the box on
''' request.
''' </summary>
Public Class SolverBox

#Region "Events"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Strings.Left(frm.TextBox1.Text, 3) = "=  " Then
            ' Replace removes every "=  " occurrence, not just the leading one; text without the
            ' prefix leaves the box unchanged.
            Me.TextBox1.Text = Replace(frm.TextBox1.Text, "=  ", "")
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.TextBox1.Text = ""
    End Sub

#End Region

End Class
