Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Helpers for local text files and for zipping a folder. Errors go to a message box; none are
''' rethrown.
''' </summary>
Module mdlFileCustom

    ' CREATE Text File....
    Public Function CreateFile(ByVal pstrNamaFile As String) As Boolean
        Dim objCreteText As StreamWriter
        Dim objFile As FileInfo
        Try
            objFile = New FileInfo(pstrNamaFile)
            ' An existing file is left untouched, so the result is True both when the file was
            ' created and when it already existed.
            If objFile.Exists = False Then
                objCreteText = File.CreateText(pstrNamaFile)
                objCreteText.Flush()
                objCreteText.Dispose()
            End If
            objFile = Nothing
            CreateFile = True
        Catch ex As Exception
            CreateFile = False
            MessageBox.Show(ex.ToString, "Gagal Create file", MessageBoxButtons.OK)
        End Try
    End Function

    ' WRITE text 
    Public Sub WriteFile(ByVal pstrNamaFile As String, ByVal textToWrite As String)
        Dim file As FileInfo
        Try
            file = New FileInfo(pstrNamaFile)
            ' AppendText creates the file if it is missing and writes at its end, so each call
            ' adds exactly one line.
            Dim fileOut = file.AppendText()
            fileOut.WriteLine(textToWrite)
            fileOut.AutoFlush = True
            fileOut.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Gagal  di WriteFile", MessageBoxButtons.OK)
        Finally
            file = Nothing
        End Try
    End Sub

    Public Sub GenerateZIPFile(ByVal pstrPathTarget As String, ByVal pstrNamaTarget As String)
        Dim strPathZIP As String = pstrPathTarget & "\" & pstrNamaTarget & ".zip"
        Try
            ' The last argument is False, so the folder's contents sit at the archive root without
            ' the folder name.
            Dim strPathTemp As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
            ZipFile.CreateFromDirectory(pstrPathTarget, strPathTemp, CompressionLevel.Optimal, False)
            File.Move(strPathTemp, strPathZIP)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Gagal GenerateZIPFile", MessageBoxButtons.OK)
        End Try

    End Sub


End Module
