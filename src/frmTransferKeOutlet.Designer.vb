<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferKeOutlet
    Inherits frmTransferPerlengkapan

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmTransferKeOutlet
        '
        Me.Name = "frmTransferKeOutlet"
        Me.Text = "Transfer Ke Outlet"
        Me.ResumeLayout(False)

    End Sub
End Class
