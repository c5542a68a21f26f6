''' <summary>
''' The pages of a print job as the PDF printer (CUPS-PDF) makes them in ~/PDF, read back as laid out
''' text (ASCII7 spells out the PDF's ligatures).
''' </summary>
Friend Module PrintedPages

    Private ReadOnly Folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Public Sub Clear()
        If IO.Directory.Exists(Folder) Then
            For Each printed As String In IO.Directory.GetFiles(Folder, "*.pdf")
                IO.File.Delete(printed)
            Next
        End If
    End Sub

    Public Function Read() As String
        Dim text As String = ""
        Ui.WaitFor(Function()
                       If Not IO.Directory.Exists(Folder) Then Return False
                       For Each printed As String In IO.Directory.GetFiles(Folder, "*.pdf")
                           Dim reader As Process = Process.Start(New ProcessStartInfo("pdftotext", "-enc ASCII7 -layout """ & printed & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                           text = reader.StandardOutput.ReadToEnd()
                           reader.WaitForExit()
                           If reader.ExitCode = 0 AndAlso text.Trim() <> "" Then Return True
                       Next
                       Return False
                   End Function, 60, "the printed PDF")
        Return text
    End Function

End Module
