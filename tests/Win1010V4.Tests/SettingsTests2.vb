''' <summary>
''' Settings and utility jobs, second part: personal details and window state across starts,
''' exit, help, and the log and table utilities.
''' </summary>
<Collection("App")>
Public Class SettingsLogTests
    Private ReadOnly app As AppFixture

    Public Sub New(fixture As AppFixture)
        app = fixture
    End Sub

    Private Shared Sub LogRow(callsign As String, country As String, dxcc As Integer, state As String, county As String, band As String, tenten As Integer)
        Using cm As New SQLite.SQLiteCommand("insert into log (Date_Time,Callsign,Name,Country,DXCC,State,County,Grid,Band,TenTen) values ('2024-03-04 12:00',$c,'Al',$co,$dx,$s,$cy,'',$b,$t)", Module1.dm.Cnn)
            cm.Parameters.AddWithValue("c", callsign)
            cm.Parameters.AddWithValue("co", country)
            cm.Parameters.AddWithValue("dx", dxcc)
            cm.Parameters.AddWithValue("s", state)
            cm.Parameters.AddWithValue("cy", county)
            cm.Parameters.AddWithValue("b", band)
            cm.Parameters.AddWithValue("t", tenten)
            cm.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Field(callsign As String, column As String) As String
        Return app.Scalar("select " & column & " from log where Callsign='" & callsign & "'")
    End Function

#Region "A second start"
    Private saved As Object()

    ''' <summary>
    ''' Starts the program's main form again, as at the next start. Its load and closing replace
    ''' or close Module1's windows and records, so the shared form's are kept aside meanwhile.
    ''' </summary>
    Private Function StartAgain() As MainForm
        saved = {logrecord, MyPersonal, AppSettings, MyExtLookup, Scoreboard, cluster, Pworked, LogColNames}
        Dim f As New MainForm
        f.Show()
        f.Activate()
        app.Pump()
        Return f
    End Function

    ''' <summary>
    ''' File > Exit on the second form, then the shared form's globals come back.
    ''' </summary>
    Private Sub ExitAgain(f As MainForm)
        Scoreboard = Nothing : cluster = Nothing : Pworked = Nothing
        f.ExitToolStripMenuItem.PerformClick()
        app.Pump()
        logrecord = saved(0) : MyPersonal = saved(1) : AppSettings = saved(2) : MyExtLookup = saved(3)
        Scoreboard = saved(4) : cluster = saved(5) : Pworked = saved(6) : LogColNames = saved(7)
        app.Form.Activate()
        app.Pump()
    End Sub
#End Region

    <Fact>
    Public Sub FirstStartWithoutACallsignAsksForPersonalDetails()
        ini.WriteString("Personal", "Callsign", "")
        app.AnswerNext("OK",
            Sub(w)
                Dim p = DirectCast(w, Personal)
                p.edsCallsign.Text = "W1NEW"
                p.edGrid.Text = "FN31pr"
                p.cboDX.SelectedItem = "United States"
            End Sub)
        Dim f2 As MainForm = StartAgain()
        Dim asked As Boolean = app.Answered.Last.StartsWith("Personal:")
        ExitAgain(f2)
        Assert.True(asked)
        Assert.Equal("W1NEW", ini.GetString("Personal", "Callsign", ""))
        Assert.Equal("United States", MyPersonal.Country)
        MyPersonal.callsign = "W1AW"
    End Sub

    <Fact>
    Public Sub PersonalRefusesAVpNumberWithoutItsDate()
        app.AnswerNext("OK",
            Sub(w)
                Dim p = DirectCast(w, Personal)
                p.edVP.Text = "4321"
                p.edvpdate.Text = ""
                AnswerTitledLater("Effective VP Date")
            End Sub)
        app.Form.PersonalToolStripMenuItem.PerformClick()
        app.Pump()
        Assert.Contains("VP effective date", app.Answered.Last)
        Assert.Equal("", MyPersonal.vp)
    End Sub

    Private Sub AnswerTitledLater(title As String)
        SettingsTests.AnswerTitled(app, title, "OK")
    End Sub

    <Fact>
    Public Sub WindowPlaceAndGridColumnsComeBackAtTheNextStart()
        Dim f2 As MainForm = StartAgain()
        f2.Bounds = New Rectangle(130, 70, 1000, 700)
        f2.dgv.Columns("Callsign").DisplayIndex = 1
        f2.dgv.Columns("Name").Width = 222
        ExitAgain(f2)
        Assert.Equal(130, ini.GetInteger("MainForm", "Left", 0))

        Dim f3 As MainForm = StartAgain()
        Dim place As Rectangle = f3.Bounds
        Dim second As String = f3.dgv.Columns(1).HeaderText
        Dim width As Integer = f3.dgv.Columns("Name").Width
        ExitAgain(f3)
        ini.WriteString("Application", "VColumn Names", Nothing)
        ini.WriteString("Application", "VColumn Widths", Nothing)
        Assert.Equal(New Rectangle(130, 70, 1000, 700), place)
        Assert.Equal("Callsign", second)
        Assert.Equal(222, width)
    End Sub

    <Fact>
    Public Sub ExitSavesSettingsAndBacksUpWhenAutoBackupIsSet()
        Dim folder As String = Module1.PublicFolder & "auto-backup/"
        AppSettings.AutoBackup = True
        AppSettings.BackupFolder = folder
        Dim f2 As MainForm = StartAgain()
        ini.WriteString("MainForm", "Width", Nothing)
        ExitAgain(f2)
        AppSettings.AutoBackup = False
        Assert.True(f2.IsDisposed)
        Assert.Equal(f2.Width, ini.GetInteger("MainForm", "Width", 0))
        Assert.True(File.Exists(folder & "Win1010.db"))
    End Sub
End Class
