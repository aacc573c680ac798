<Collection("App")>
Public Class LoggingTests
    Private ReadOnly app As AppFixture

    Public Sub New(fixture As AppFixture)
        app = fixture
    End Sub

    <Fact>
    Public Sub StartLoadsTheLogAndAddPutsARowIntoLog()
        Dim f As MainForm = app.Form
        Assert.True(File.Exists(Module1.PublicFolder & "Win1010.db"))
        Assert.True(File.Exists(Module1.PublicFolder & "Win1010V4.ini"))
        Assert.True(f.dgv.Columns.Contains("Callsign"))
        Dim before As Integer = CInt(app.Scalar("select count(*) from log"))

        f.rbDX.Checked = True
        f.log_callsign.Text = "DL1ABC"
        f.log_name.Text = "Hans"
        f.log_qth.SelectedItem = "Germany"
        f.log_btnadd.PerformClick()
        app.Pump()

        Assert.Equal(before + 1, CInt(app.Scalar("select count(*) from log")))
        Assert.Equal("Germany", app.Scalar("select country from log where callsign='DL1ABC'"))
        Assert.Equal(before + 1, f.dgv.Rows.Count - If(f.dgv.AllowUserToAddRows, 1, 0))
        Assert.Equal("", f.log_callsign.Text)
    End Sub
End Class
