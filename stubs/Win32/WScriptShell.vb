' Stand-in for the Windows Script Host "WScript.Shell" COM object that CreateDesktopShortcut in
' MODULE1.vb makes with CreateObject: there is no COM here. Under Mono, CreateObject finds this
' class by its ProgId.
Imports System.IO
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("WScript.Shell")>
Public Class WScriptShell

    ''' <summary>
    ''' The folder of a special name such as "Desktop".
    ''' </summary>
    Public Function SpecialFolders(ByVal name As String) As String
        Dim folder As Environment.SpecialFolder
        If Not [Enum].TryParse(name, True, folder) Then Return ""
        Return Environment.GetFolderPath(folder)
    End Function

    Public Function CreateShortcut(ByVal path As String) As WScriptShortcut
        Return New WScriptShortcut(path)
    End Function

End Class

''' <summary>
''' A link file: Save writes it as a desktop entry that points at TargetPath.
''' </summary>
Public Class WScriptShortcut
    Private ReadOnly fullName As String
    Public Arguments As String = ""
    Public Description As String = ""
    Public TargetPath As String = ""
    Public WindowStyle As Integer = 1
    Public WorkingDirectory As String = ""

    Public Sub New(ByVal path As String)
        fullName = path.Replace("\", "/")
    End Sub

    Public Sub Save()
        Dim folder As String = Path.GetDirectoryName(fullName)
        If folder <> "" Then Directory.CreateDirectory(folder)
        Dim target As String = TargetPath.Replace("\", "/")
        File.WriteAllLines(fullName, {"[Desktop Entry]", "Type=Link",
            "Name=" & Path.GetFileNameWithoutExtension(fullName), "Comment=" & Description,
            "URL=file://" & target, "Path=" & WorkingDirectory.Replace("\", "/"),
            "Exec=" & (target & " " & Arguments).Trim})
    End Sub
End Class
