' Stand-in for the kernel32 profile (ini file) functions that IniFiles.vb declared: Windows DLLs do
' not exist here. Same names and signatures; they read and write the ini file itself, section and
' key names without regard to case.
Imports System.IO

Partial Public Class IniFiles

    Private Shared ReadOnly IniLock As New Object

    ''' <summary>
    ''' Returns the lines of the file, or an empty list when it does not exist yet.
    ''' </summary>
    Private Shared Function ReadIniLines(ByVal lpFileName As String) As List(Of String)
        If File.Exists(lpFileName) Then Return New List(Of String)(File.ReadAllLines(lpFileName))
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' Finds the line of a section header ([name]); -1 when the section is missing.
    ''' </summary>
    Private Shared Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            Dim t As String = lines(i).Trim
            If t.StartsWith("[") AndAlso t.EndsWith("]") AndAlso
                String.Equals(t.Substring(1, t.Length - 2).Trim, section, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Finds the line of key=value inside the section that starts at line start; -1 when missing.
    ''' </summary>
    Private Shared Function FindKey(ByVal lines As List(Of String), ByVal start As Integer, ByVal key As String) As Integer
        For i As Integer = start + 1 To lines.Count - 1
            Dim t As String = lines(i).Trim
            If t.StartsWith("[") Then Exit For
            Dim eq As Integer = t.IndexOf("="c)
            If eq > 0 AndAlso String.Equals(t.Substring(0, eq).Trim, key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Private Shared Function ReadValue(ByVal Section As String, ByVal Key As String, ByVal FileName As String) As String
        SyncLock IniLock
            Dim lines As List(Of String) = ReadIniLines(FileName)
            Dim s As Integer = FindSection(lines, Section)
            If s < 0 Then Return Nothing
            Dim k As Integer = FindKey(lines, s, Key)
            If k < 0 Then Return Nothing
            Dim t As String = lines(k)
            Return t.Substring(t.IndexOf("="c) + 1).Trim
        End SyncLock
    End Function

    Private Shared Function GetPrivateProfileString(
    ByVal lpApplicationName As String,
    ByVal lpKeyName As String,
    ByVal lpDefault As String,
    ByVal lpReturnedString As System.Text.StringBuilder,
    ByVal nSize As Integer,
    ByVal lpFileName As String) As Integer
        Dim value As String = ReadValue(lpApplicationName, lpKeyName, lpFileName)
        If value Is Nothing Then value = If(lpDefault, "")
        ' Like the Windows call, the text is cut to the buffer less its terminator.
        If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(0, nSize - 1))
        lpReturnedString.Length = 0
        lpReturnedString.Append(value)
        Return value.Length
    End Function

    Private Shared Function WritePrivateProfileString(
    ByVal lpApplicationName As String,
    ByVal lpKeyName As String,
    ByVal lpString As String,
    ByVal lpFileName As String) As Integer
        SyncLock IniLock
            Dim lines As List(Of String) = ReadIniLines(lpFileName)
            Dim s As Integer = FindSection(lines, lpApplicationName)
            If s < 0 Then
                lines.Add("[" & lpApplicationName & "]")
                s = lines.Count - 1
            End If
            Dim k As Integer = FindKey(lines, s, lpKeyName)
            If lpString Is Nothing Then
                ' A null string removes the key.
                If k >= 0 Then lines.RemoveAt(k)
            ElseIf k >= 0 Then
                lines(k) = lpKeyName & "=" & lpString
            Else
                ' A new key goes after the section's last non-blank line.
                Dim last As Integer = s
                For i As Integer = s + 1 To lines.Count - 1
                    If lines(i).Trim.StartsWith("[") Then Exit For
                    If lines(i).Trim <> "" Then last = i
                Next
                lines.Insert(last + 1, lpKeyName & "=" & lpString)
            End If
            File.WriteAllLines(lpFileName, lines)
        End SyncLock
        Return 1
    End Function

    Private Shared Function GetPrivateProfileInt(
    ByVal lpApplicationName As String,
    ByVal lpKeyName As String,
    ByVal nDefault As Integer,
    ByVal lpFileName As String) As Integer
        Dim value As String = ReadValue(lpApplicationName, lpKeyName, lpFileName)
        If value Is Nothing Then Return nDefault
        ' The leading signed whole number counts; text without one reads as 0.
        Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(value, "^[-+]?\d+")
        Dim result As Integer
        If m.Success AndAlso Integer.TryParse(m.Value, result) Then Return result
        Return 0
    End Function

    ''' <summary>
    ''' Every write above goes straight to the file, so there is nothing to flush.
    ''' </summary>
    Private Shared Function FlushPrivateProfileString(
    ByVal lpApplicationName As Integer,
    ByVal lpKeyName As Integer,
    ByVal lpString As Integer,
    ByVal lpFileName As String) As Integer
        Return 1
    End Function

End Class
