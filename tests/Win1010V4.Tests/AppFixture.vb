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
        ' The program reaches its main form as MainForm's default instance, as My.MyApplication
        ' starts it.
        Dim forms As Object = GetType(MainForm).Assembly.GetType("Win1010V4.My.MyProject").
            GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Form = forms.MainForm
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

    ''' <summary>
    ''' Answers the next modal window that opens (a message box or a dialog) as a user would:
    ''' onShown may fill it in, then the button with this text is clicked. The text of every window
    ''' answered is kept in Answered.
    ''' </summary>
    Public Sub AnswerNext(buttonText As String, Optional onShown As Action(Of Form) = Nothing)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                For Each w As Form In Application.OpenForms
                    If Not w.Modal OrElse Not w.Visible Then Continue For
                    Dim b As Button = FindButton(w, buttonText)
                    If b Is Nothing Then Continue For
                    t.Stop()
                    t.Dispose()
                    ' Mono's message box draws its text: it is read from the box's own field.
                    Dim message = w.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Answered.Add(w.Text & ": " & If(message?.GetValue(w), "") & " " & String.Join(" ", AllText(w)))
                    If onShown IsNot Nothing Then onShown(w)
                    b.PerformClick()
                    Return
                Next
            End Sub
        t.Start()
    End Sub

    Public ReadOnly Answered As New List(Of String)

    Private Shared Function FindButton(c As Control, text As String) As Button
        For Each child As Control In c.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then Return DirectCast(child, Button)
            Dim b As Button = FindButton(child, text)
            If b IsNot Nothing Then Return b
        Next
        Return Nothing
    End Function

    Private Shared Iterator Function AllText(c As Control) As IEnumerable(Of String)
        For Each child As Control In c.Controls
            If child.Text <> "" Then Yield child.Text
            For Each t As String In AllText(child)
                Yield t
            Next
        Next
    End Function

    Public Function Scalar(sql As String) As String
        Return Module1.dm.ExecuteScalar(sql)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
        Try
            Directory.Delete(Root, True)
        Catch ex As IOException
        End Try
    End Sub
End Class

<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class
