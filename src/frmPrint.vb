''' <summary>
''' Report window opened as an MDI child by the transaction screens. Callers either set
''' CrystalReportViewer1.ReportSource themselves or pass the report's table and values to one of
''' the SetReport* methods, which fill the matching report class.
''' </summary>
Public Class frmPrint

    Private Sub frmPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupReport(CrystalReportViewer1)
    End Sub

    ''' <summary>Closes the report shown here when the window closes; every caller gives it a report of its own.</summary>
    Private Sub frmPrint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        If rpt IsNot Nothing Then
            rpt.Close()
            rpt.Dispose()
        End If
    End Sub

    ''' <summary>General journal (rptJurnalUmum); the journal number fills both KdJurnal and Kd_Jurnal.</summary>
    Public Sub SetReportGL(ByVal dt As DataTable, ByVal noJurnal As String, ByVal ketJurnal As String, ByVal debet As String, ByVal kredit As String, ByVal tglJurnal As String)
        ShowJurnal(New rptJurnalUmum, dt, noJurnal, ketJurnal, debet, kredit, tglJurnal)
    End Sub

    ''' <summary>Cash journal (rptJurnalKas), same parameters as SetReportGL.</summary>
    Public Sub SetReportKAS(ByVal dt As DataTable, ByVal noJurnal As String, ByVal ketJurnal As String, ByVal debet As String, ByVal kredit As String, ByVal tglJurnal As String)
        ShowJurnal(New rptJurnalKas, dt, noJurnal, ketJurnal, debet, kredit, tglJurnal)
    End Sub

    ''' <summary>Bank out voucher (rptBankOutBukti); the payee goes to Kepada.</summary>
    Public Sub SetReportGLBukti(ByVal dt As DataTable, ByVal noJurnal As String, ByVal ketJurnal As String, ByVal payment As String, ByVal tglJurnal As String)
        ShowBukti(New rptBankOutBukti, dt, noJurnal, ketJurnal, payment, tglJurnal)
    End Sub

    ''' <summary>Cash out voucher (rptKasOutBukti), same parameters as SetReportGLBukti.</summary>
    Public Sub SetReportKASBukti(ByVal dt As DataTable, ByVal noJurnal As String, ByVal ketJurnal As String, ByVal payment As String, ByVal tglJurnal As String)
        ShowBukti(New rptKasOutBukti, dt, noJurnal, ketJurnal, payment, tglJurnal)
    End Sub

    ''' <summary>AP payment (rptBayarAP); viewType is the report title.</summary>
    Public Sub SetReportAP(ByVal dt As DataTable, ByVal viewType As String)
        Dim rpt As New rptBayarAP
        rpt.SetDataSource(dt)
        rpt.SetParameterValue("@PrintedBy", gStrLoginName)
        rpt.SetParameterValue("@Title", viewType)
        ShowReport(rpt)
    End Sub

    Private Sub ShowJurnal(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportClass, ByVal dt As DataTable, ByVal noJurnal As String, ByVal ketJurnal As String, ByVal debet As String, ByVal kredit As String, ByVal tglJurnal As String)
        rpt.SetDataSource(dt)
        rpt.SetParameterValue("@KdJurnal", noJurnal)
        rpt.SetParameterValue("@KetJurnal", ketJurnal)
        rpt.SetParameterValue("@Kd_Jurnal", noJurnal)
        rpt.SetParameterValue("@DebetTotal", debet)
        rpt.SetParameterValue("@KreditTotal", kredit)
        rpt.SetParameterValue("@TglJurnal", tglJurnal)
        ShowReport(rpt)
    End Sub

    Private Sub ShowBukti(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportClass, ByVal dt As DataTable, ByVal noJurnal As String, ByVal ketJurnal As String, ByVal payment As String, ByVal tglJurnal As String)
        rpt.SetDataSource(dt)
        rpt.SetParameterValue("@KdJurnal", noJurnal)
        rpt.SetParameterValue("@Kepada", payment)
        rpt.SetParameterValue("@TglJurnal", tglJurnal)
        rpt.SetParameterValue("@KetJurnal", ketJurnal)
        rpt.SetParameterValue("@Kd_Jurnal", noJurnal)
        ShowReport(rpt)
    End Sub

    Private Sub ShowReport(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportClass)
        CrystalReportViewer1.ReportSource = rpt
        CrystalReportViewer1.Refresh()
    End Sub

End Class
