''' <summary>
''' Contest jobs: File > New Contest, File > Open Existing Contest, logging in the Contest window,
''' Contest > Process Contest and Contest > Archive/Delete Contest.
''' </summary>
<Collection("App")>
Public Class ContestTests
    Private ReadOnly app As AppFixture

    Public Sub New(fixture As AppFixture)
        app = fixture
        ' The contest window hides and shows the program's main form through its default instance,
        ' which in the program is the form started first: here that is the fixture's form.
        Dim forms As Object = GetType(MainForm).Assembly.GetType("Win1010V4.My.MyProject").
            GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        forms.GetType.GetField("m_MainForm").SetValue(forms, app.Form)
    End Sub

    ''' <summary>Picks a name in the next ContestSelect and clicks a File menu item.</summary>
    Private Function OpenContest(item As ToolStripMenuItem, name As String) As Contest
        app.AnswerNext("OK", Sub(f) DirectCast(f, ContestSelect).cboContest.SelectedItem = name)
        item.PerformClick()
        app.Pump()
        Module1.cts.Activate()
        app.Pump()
        Return Module1.cts
    End Function

    <Fact>
    Public Sub NewContestMakesTheYearTableAndOpensTheContestWindow()
        Dim table As String = "Q95_" & Now.Year & "_Winter_Phone"
        Dim c As Contest = OpenContest(app.Form.NewContestToolStripMenuItem, "Winter Phone")
        Assert.Equal(table, app.Scalar("select name from sqlite_master where name='" & table & "'"))
        Assert.Equal("Contest = " & Now.Year & "_Winter_Phone", c.Text)
        Assert.False(app.Form.Visible)
        c.Close()
        app.Pump()
        Assert.True(app.Form.Visible)
    End Sub

    <Fact>
    Public Sub LogAddsRowsScoresThemAndRefusesADupe()
        Dim c As Contest = OpenContest(app.Form.NewContestToolStripMenuItem, "Summer Phone")
        AppSettings.CheckDB95 = True
        c.ct_callsign.Text = "K5ABC"
        c.ct_callsign.Focus()
        c.ct_name.Focus()
        app.Pump()
        Assert.Equal("10001", c.ct_tenten.Text)
        Assert.Equal("TX", c.ct_qth.SelectedItem)
        c.btnLog.PerformClick()
        app.Pump()
        c.ct_callsign.Text = "DL1XYZ"
        c.ct_rbdx.Checked = True
        c.ct_qth.SelectedItem = "Germany"
        c.ct_vp.Text = "5"
        c.btnLog.PerformClick()
        app.Pump()
        Dim table As String = "Q95_" & Now.Year & "_Summer_Phone"
        Assert.Equal("2", app.Scalar("select points from " & table & " where callsign='K5ABC'"))
        Assert.Equal("5", app.Scalar("select vp from " & table & " where callsign='DL1XYZ'"))
        Assert.Equal("3", c.lblpoints.Text)
        app.AnswerNext("OK")
        c.ct_callsign.Text = "K5ABC"
        c.ct_callsign.Focus()
        c.ct_name.Focus()
        app.Pump()
        Assert.Equal("", c.ct_callsign.Text)
        c.Close()
        app.Pump()
    End Sub
End Class
