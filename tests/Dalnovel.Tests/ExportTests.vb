''' <summary>Export to Excel, as every screen's Export button calls it.</summary>
Public Class ExportTests

    <Fact>
    Public Sub ExportsInARowWriteTheGridRowsAndLeaveNoProgressBoxOrItsThread()
        Dim dt As New DataTable
        dt.Columns.Add("Kode")
        dt.Columns.Add("Nama")
        dt.Rows.Add("001", "HO")
        dt.Rows.Add("002", "Outlet A")
        Dim file As String = IO.Path.GetTempFileName()
        Dim threads As Integer = Process.GetCurrentProcess().Threads.Count
        Using host As New Form
            host.Show()
            gParentForm = host
            ' A box that shows closes with the export that started it; one whose thread comes late is not shown.
            For i = 1 To 5
                Assert.True(ExportToExcell(file, dt))
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Text = "Proses")
            Next
        End Using
        gParentForm = Nothing
        ' A box thread that came late ends without a window; nothing here pumps the UI thread.
        For i = 1 To 20
            If Process.GetCurrentProcess().Threads.Count <= threads Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.InRange(Process.GetCurrentProcess().Threads.Count, 0, threads)
        Assert.Equal({"Kode" & vbTab & "Nama", "001" & vbTab & "HO", "002" & vbTab & "Outlet A"}, IO.File.ReadAllLines(file))
    End Sub
End Class
