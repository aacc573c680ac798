''' <summary>
''' Starts the program's main form once for all tests, on a fresh PublicFolder in a temporary
''' folder, with a callsign in the ini so the first-start Personal dialog stays closed.
''' </summary>
Public Class AppFixture
    Implements IDisposable

    Public ReadOnly Form As MainForm
    Public ReadOnly Root As String
    ''' <summary>
    ''' Exceptions that reached the message loop: a form's event handler that threw.
    ''' </summary>
    Public ReadOnly Errors As New List(Of Exception)

    Public Sub New()
        Root = Path.Combine(Path.GetTempPath(), "w1010-" & Guid.NewGuid.ToString("N")) & "/"
        Module1.PublicFolder = Root
        Module1.AwardsFolder = Root & "Award Documents/"
        Module1.AwardsSource = Module1.AwardsFolder & "Source/"
        Module1.ContestFolder = Root & "Contest Documents/"
        Directory.CreateDirectory(Root)
        File.WriteAllLines(Root & "Win1010V4.ini", {"[Personal]", "Callsign=W1AW", "Grid=FN31pr", "Country=United States"})
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Module1.ApplicationFolder = Environment.CurrentDirectory & "/"
        AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
        Form = New MainForm
        Form.Show()
        Form.Activate()
        Pump()
        If Errors.Count > 0 Then Throw New Exception("start failed", Errors(0))
    End Sub

    ''' <summary>
    ''' Lets the form's events run, as the message loop would between a user's actions.
    ''' </summary>
    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
        If Errors.Count > 0 Then
            Dim ex As Exception = Errors(0)
            Errors.Clear()
            Throw New Exception("an event handler threw", ex)
        End If
    End Sub

    Public Function Scalar(sql As String) As String
        Return Module1.dm.ExecuteScalar(sql)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
    End Sub
End Class

<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class
