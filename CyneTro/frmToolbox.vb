''' <summary>
''' Tool window that hosts the SolverBox, opened from Tools > Toolbox.
''' </summary>
Public Class frmToolbox

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmToolbox_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears the shared reference, so the menu makes a new toolbox next time.
        frm_Toolbox = Nothing
    End Sub

End Class
