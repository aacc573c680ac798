''' <summary>
''' Stores and reads settings in one INI-style file whose path is fixed at construction, through the
''' private-profile string and integer calls that take that path. Typed getters and setters for
''' strings, integers, booleans and comma-joined lists all go through those calls. Booleans are
''' written as integers, and lists become a single comma-separated value. Every write reaches
''' WriteString, which calls Flush so the change is pushed to the physical file straight away.
''' </summary>
Public Class IniFiles

    'Variables
    Private strFilename As String


    'Constructor, accepting a filename
    Public Sub New(ByVal Filename As String)
        strFilename = Filename
    End Sub


    'Read-only filename property
    Public ReadOnly Property FileName() As String
        Get
            Return strFilename
        End Get
    End Property


    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal [Default] As String) As String

        ' The 256-character buffer limits how much text one read can return, since its Capacity is
        ' passed as the size limit.
        Dim RetVal As New System.Text.StringBuilder(256)
        Dim v As Integer
        v = GetPrivateProfileString(Section, Key, [Default], RetVal, RetVal.Capacity, strFilename)

        ' v is the count of characters copied, so it is 0 only when the found value, or the
        ' default used in its place, is empty.
        If v > 0 Then
            Return Left(RetVal.ToString, v)
        Else
            Return ""
        End If

    End Function

    Public Function GetInteger(ByVal Section As String, ByVal Key As String, ByVal [Default] As Integer) As Integer
        Return GetPrivateProfileInt(Section, Key, [Default], strFilename)
    End Function


    Public Function GetBoolean(ByVal Section As String, ByVal Key As String, ByVal [Default] As Boolean) As Boolean
        ' Any nonzero stored number reads as True, and a True default arrives as -1.
        Return (GetPrivateProfileInt(Section, Key, [Default], strFilename) <> 0)
    End Function


    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)

        WritePrivateProfileString(Section, Key, Value, strFilename)
        Flush()

    End Sub

    Public Sub WriteInteger(ByVal Section As String, ByVal Key As String, ByVal Value As Integer)

        ' The Integer is implicitly converted to text, so 42 is stored as "42".
        WriteString(Section, Key, Value)
        Flush()

    End Sub


    Public Sub WriteBoolean(ByVal Section As String, ByVal Key As String, ByVal Value As Boolean)

        ' CInt(True) is -1 and CInt(False) is 0, so "-1" or "0" is stored, and GetBoolean reads
        ' these back correctly.
        WriteString(Section, Key, CInt(Value))
        Flush()

    End Sub


    Public Sub WriteIntegerArray(ByVal Section As String, ByVal Key As String,
                                     ByVal value As Generic.List(Of Integer))

        Dim strValue As String = ""
        For Each number As Integer In value
            strValue = strValue & number & ","
        Next
        ' Each number is followed by a comma, so [4, 7] builds "4,7," and this trims it to "4,7";
        ' an empty list writes an empty value.
        If strValue.Length > 0 Then
            strValue = strValue.Substring(0, strValue.Length - 1)
        End If

        WriteString(Section, Key, strValue)

    End Sub


    Public Sub WriteStringArray(ByVal Section As String, ByVal Key As String,
                                     ByVal value As Generic.List(Of String))

        Dim eachstring As String = ""
        Dim strValue As String = ""
        For Each eachstring In value
            strValue = strValue & eachstring & ","
        Next
        ' This trims the trailing comma in the same way, so ["a", "b"] is stored as "a,b".
        If strValue.Length > 0 Then
            strValue = strValue.Substring(0, strValue.Length - 1)
        End If

        WriteString(Section, Key, strValue)

    End Sub


    Public Function GetIntegerArray(ByVal Section As String, ByVal Key As String,
                                     ByVal value As Generic.List(Of Integer)) _
                                    As Generic.List(Of Integer)

        Dim strValue As String = ""
        Dim intArray As New List(Of Integer)

        strValue = GetString(Section, Key, "")

        ' A missing or empty value returns the caller's list object itself, not a copy.
        If strValue = "" Then
            intArray = value
        Else
            ' "4,7" splits into "4" and "7", and each piece is converted with CInt.
            Dim arrayvalue() As String = strValue.Split(",")
            For Each number As String In arrayvalue
                intArray.Add(CInt(number))
            Next
        End If
        Return intArray

    End Function


    Public Function GetStringArray(ByVal Section As String, ByVal Key As String,
                                     ByVal value As Generic.List(Of String)) _
                                    As Generic.List(Of String)

        Dim strValue As String = ""
        Dim strArray As New List(Of String)

        strValue = GetString(Section, Key, "")

        If strValue = "" Then
            strArray = value
        Else
            Dim arrayvalue() As String = strValue.Split(",")
            For Each element As String In arrayvalue
                strArray.Add(element)
            Next
        End If
        Return strArray

    End Function

    Public Sub Flush()
        'The changes of the INI file are cached in memory
        '(until the next call to [WritePrivateProfileString()])
        'We call this to force the flush, i.e. make the changes reflect
        'in the physical file:
        FlushPrivateProfileString(Nothing, Nothing, Nothing, strFilename)
    End Sub

End Class
