<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_DVD
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Name = "J_DVD"
        Me.Text = "J_DVD"
        Me.ResumeLayout(False)
    End Sub
End Class
