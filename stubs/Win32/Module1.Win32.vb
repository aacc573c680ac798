' Stand-in for the shell32 ShellExecute and user32 SetWindowLong functions that MODULE1.vb
' declared: Windows DLLs do not exist here. Same names and signatures.
Partial Module Module1

    ''' <summary>
    ''' Hands the file, folder or link to xdg-open, the desktop's opener. Returns 42 (above 32, success)
    ''' when it starts, 2 (file not found) when it does not.
    ''' </summary>
    Public Function ShellExecute(ByVal hWnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long
        Try
            Dim target As String = lpFile
            If Not target.Contains("://") Then target = target.Replace("\", "/")
            Process.Start(New ProcessStartInfo("xdg-open", QuotedStr(target)) With {.UseShellExecute = False})
            Return 42
        Catch ex As Exception
            Return 2
        End Try
    End Function

    ''' <summary>
    ''' Window styles are the windowing system's business here: nothing changes and 0 comes back.
    ''' </summary>
    Public Function SetWindowLong(ByVal hwnd As Long, ByVal nIndex As Long, ByVal dwNewLong As Long) As Long
        Return 0
    End Function

End Module
