''' <summary>
''' Transfer Ke Outlet: stock goods sent from the head office to an outlet. The screen and its job
''' are frmTransferPerlengkapan's; only the kind recorded on the transfer ('TRANSFER OUT', which
''' also picks the COA mapping of its journal) and the list of that kind differ.
''' </summary>
Public Class frmTransferKeOutlet

    Public Sub New()
        InitializeComponent()
        strJenis = "TRANSFER OUT"
        strView = "vwTransferKeOutlet"
    End Sub

End Class
