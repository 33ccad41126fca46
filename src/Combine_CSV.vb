Option Explicit On
Imports System.IO
Imports System.Windows.Forms
Module Combine_CSV
    ''' <summary>
    ''' The output file is written to the desktop and is never read back as an input.
    ''' </summary>
    Dim OUTpath As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, "OUTcsv.csv")

    Public Sub ag()
        Dim pathstring As String = ""
        Dim BROW As New FolderBrowserDialog
        With BROW
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = "c:\"
            .Description = "Select the defalt public directory"
            If .ShowDialog() = DialogResult.OK Then
                pathstring = .SelectedPath
                If .SelectedPath.Substring(.SelectedPath.Length - 1, 1) <> "\" Then
                    pathstring = .SelectedPath & "\"
                Else
                    pathstring = .SelectedPath
                End If
            End If
        End With
        ' Empty only when the dialog was not confirmed with OK.
        If pathstring = "" Then Return
        Dim l = System.IO.Directory.GetFiles(pathstring, "*.csv").ToList()
        l.RemoveAll(Function(p) String.Equals(Path.GetFullPath(p), Path.GetFullPath(OUTpath), StringComparison.OrdinalIgnoreCase))
        If l.Count = 0 Then Return
        Dim OUTl = File.ReadAllLines(l(0)).ToList()
        l.RemoveAt(0)

        For Each f In l
            Dim i As Integer = 0
            For Each record In File.ReadAllLines(f)
                Dim a = Split(record, ",")
                ' Rows pair by position: rows past the end of the first file are skipped, and a
                ' shorter one leaves the later rows unchanged.
                If i >= OUTl.Count Then Exit For
                OUTl(i) = OUTl(i) & "," & a(a.Length - 1)
                i = i + 1
            Next
        Next
        File.WriteAllLines(OUTpath, OUTl)
        End
    End Sub

End Module
