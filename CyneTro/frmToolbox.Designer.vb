Partial Class frmToolbox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SolverBox1 As SolverBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SolverBox1 = New SolverBox
        Me.SuspendLayout()
        '
        'SolverBox1
        '
        Me.SolverBox1.Location = New System.Drawing.Point(0, 0)
        Me.SolverBox1.Name = "SolverBox1"
        Me.SolverBox1.Size = New System.Drawing.Size(240, 32)
        Me.SolverBox1.TabIndex = 0
        '
        'frmToolbox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(240, 32)
        Me.Controls.Add(Me.SolverBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmToolbox"
        Me.ShowInTaskbar = False
        Me.Text = "Toolbox"
        Me.ResumeLayout(False)

    End Sub

End Class
