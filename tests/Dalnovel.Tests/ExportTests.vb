''' <summary>Export to Excel, as every screen's Export button calls it.</summary>
Public Class ExportTests

    <Fact>
    Public Sub ExportWritesTheGridRowsAndClosesItsProgressBox()
        Dim dt As New DataTable
        dt.Columns.Add("Kode")
        dt.Columns.Add("Nama")
        dt.Rows.Add("001", "HO")
        dt.Rows.Add("002", "Outlet A")
        Dim file As String = IO.Path.GetTempFileName()
        Using host As New Form
            host.Show()
            gParentForm = host
            Assert.True(ExportToExcell(file, dt))
            ' The box's own thread may take a while to show it under load; it must close once shown.
            For i = 1 To 50
                Threading.Thread.Sleep(100)
                Application.DoEvents()
                If Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text = "Proses" AndAlso f.Visible) Then Exit For
            Next
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Text = "Proses" AndAlso f.Visible)
        End Using
        gParentForm = Nothing
        Assert.Equal({"Kode" & vbTab & "Nama", "001" & vbTab & "HO", "002" & vbTab & "Outlet A"}, IO.File.ReadAllLines(file))
    End Sub
End Class
