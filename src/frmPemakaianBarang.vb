''' <summary>
''' Pemakaian Barang: per item of a code range, the goods one outlet used over a period
''' (spRptBrgTerpakai), shown as rptBrgTerpakai; the List Inventory screen with that procedure
''' and report.
''' </summary>
Public Class frmPemakaianBarang
    Inherits frmDaftarInventory

    Public Sub New()
        MyBase.New()
        ' By its own name: the main menu keys its tabs by the form's name.
        Name = "frmPemakaianBarang"
        Text = "Pemakaian Barang"
        Label1.Text = "PEMAKAIAN BARANG"
        strProc = "spRptBrgTerpakai"
    End Sub

    Protected Overrides Function NewReport() As CrystalDecisions.CrystalReports.Engine.ReportClass
        Return New rptBrgTerpakai
    End Function

    Protected Overrides Sub SetMoreParameters(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportClass)
        rpt.SetParameterValue("@OutletName", txtNamaOut.Text)
    End Sub
End Class
