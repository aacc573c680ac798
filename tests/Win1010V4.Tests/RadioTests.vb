Imports System.Reflection

<Collection("App")>
Public Class RadioTests
    ''' <summary>
    ''' Same "App" collection fixture as the other test classes.
    ''' </summary>
    Private ReadOnly app As AppFixture

    Public Sub New(fixture As AppFixture)
        app = fixture
    End Sub

    ''' <summary>
    ''' Clicks or double-clicks a control that has no PerformClick, as the mouse would.
    ''' </summary>
    Private Sub Raise(c As Object, handler As String, e As EventArgs)
        ' Finds a non-public instance method named handler that takes one argument of e's runtime
        ' type, e.g. OnClick(EventArgs) for EventArgs.Empty. If none exists, GetMethod gives
        ' Nothing and Invoke throws.
        c.GetType.GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType}, Nothing).Invoke(c, {e})
        app.Pump()
    End Sub

    ''' <summary>
    ''' Options > Show Radio Control, then Enable; the window is closed again by CloseRadio.
    ''' </summary>
    Private Function OpenRadio() As RadioControl
        ' The menu item toggles the window: CloseRadio clicks the same item. So it is clicked only
        ' when no window exists, and btnEnable, also a toggle, only when the radio is off.
        If app.Form.radio Is Nothing Then app.Form.mnuRadioContgrol.PerformClick()
        app.Pump()
        If Not app.Form.radio.RadioEnable Then app.Form.radio.btnEnable.PerformClick()
        app.Pump()
        Return app.Form.radio
    End Function

    Private Sub CloseRadio()
        app.Form.mnuRadioContgrol.PerformClick()
        app.Pump()
    End Sub

    ''' <summary>
    ''' A mode label that isn't white is the lit mode. With exactly one lit the result is one name
    ''' such as "USB"; two lit would read "USB LSB" and fail the asserts.
    ''' </summary>
    Private Function DarkModes(r As RadioControl) As String
        Return String.Join(" ", From l In {r.md_am, r.md_fm, r.md_usb, r.md_lsb, r.md_cwn, r.md_cwr, r.md_datu, r.md_datl}
                                Where l.ForeColor <> Color.White Select l.Text)
    End Function

    <Fact>
    Public Sub EnableBandsModesEditCloseAndReopen()
        Dim r As RadioControl = OpenRadio()
        Assert.True(app.Form.RadioEnabled)
        ' The radio starts at 28.400000 in USB, on band index 9, which is btn10 in
        ' FrequencyGivesItsBand's button order.
        Assert.Equal("28.400000", r.lblFreq.Text)
        Assert.Equal(9, r.BandIndex)
        Assert.Equal("USB", DarkModes(r))

        ' Each band keeps its own frequency and mode. 40 m starts at 7.250000 LSB; CW-N chosen
        ' there is still in force after a trip to 10 m and back.
        r.btn40.PerformClick()
        Assert.Equal("7.250000", r.lblFreq.Text)
        Assert.Equal("LSB", DarkModes(r))
        Raise(r.md_cwn, "OnClick", EventArgs.Empty)
        Assert.Equal("CW-N", DarkModes(r))
        r.btn10.PerformClick()
        Assert.Equal("28.400000", r.lblFreq.Text)
        Assert.Equal("USB", DarkModes(r))
        r.btn40.PerformClick()
        Assert.Equal("CW-N", DarkModes(r))

        ' Double-clicking the frequency opens RadioEdit. OK with 7.074000 changes only the
        ' frequency; the band's CW-N stays.
        app.AnswerNext("OK", Sub(w) DirectCast(w, RadioEdit).txtFreq.Text = "7.074000")
        Raise(r.lblFreq, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("7.074000", r.lblFreq.Text)
        Assert.Equal("CW-N", DarkModes(r))

        ' Off and on again at the same frequency.
        r.btnEnable.PerformClick()
        ' Off shows "No Radio"; turning it on again shows the frequency it had before.
        Assert.Equal("No Radio", r.lblFreq.Text)
        Assert.False(app.Form.RadioEnabled)
        r.btnEnable.PerformClick()
        Assert.Equal("7.074000", r.lblFreq.Text)
        Assert.True(app.Form.RadioEnabled)

        CloseRadio()
        Assert.False(app.Form.RadioEnabled)
        Assert.False(app.Form.mnuRadioContgrol.Checked)
        ' After closing and reopening, 40 m still has CW-N but is back at 7.250000, not the edited
        ' 7.074000.
        r = OpenRadio()
        Assert.True(app.Form.mnuRadioContgrol.Checked)
        r.btn40.PerformClick()
        Assert.Equal("7.250000", r.lblFreq.Text)
        Assert.Equal("CW-N", DarkModes(r))
        CloseRadio()
    End Sub

    <Fact>
    Public Sub AnUnreadableFrequencyIsRefusedAndClicksWhileTheRadioIsOffChangeNothing()
        Dim r As RadioControl = OpenRadio()
        Dim shown As String = r.lblFreq.Text
        ' The error box opens while RadioEdit is still up, so it is answered by title and
        ' registered before the double-click that leads to it.
        SettingsTests.AnswerTitled(app, "Frequency Error", "OK")
        app.AnswerNext("OK", Sub(w) DirectCast(w, RadioEdit).txtFreq.Text = "7.07x")
        Raise(r.lblFreq, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(shown, r.lblFreq.Text)
        ' The last answered text begins with the error window's title.
        Assert.StartsWith("Frequency Error", app.Answered(app.Answered.Count - 1))

        ' The radio is now off. The band click, mode click and ExtFreq that follow must all leave
        ' "No Radio" in place.
        r.btnEnable.PerformClick()
        r.btn40.PerformClick()
        Raise(r.md_cwn, "OnClick", EventArgs.Empty)
        r.ExtFreq(14074000)
        app.Pump()
        Assert.Equal("No Radio", r.lblFreq.Text)
        CloseRadio()
    End Sub

    ''' <summary>
    ''' Edges: 1.8 MHz is band 0. Exactly 30 MHz is still band 9 (btn10), and one hertz more falls
    ''' to band 14, btnGen.
    ''' </summary>
    <Theory>
    <InlineData(1800000, 0)>
    <InlineData(7150000, 3)>
    <InlineData(30000000, 9)>
    <InlineData(30000001, 14)>
    Public Sub FrequencyGivesItsBand(freq As Integer, band As Integer)
        Dim r As RadioControl = OpenRadio()
        r.ExtFreq(freq)
        app.Pump()
        Assert.Equal(band, r.BandIndex)
        Dim buttons = {r.btn160, r.btn80, r.btn60, r.btn40, r.btn30, r.btn20, r.btn17, r.btn15, r.btn12, r.btn10, r.btn6, r.btn2, r.btn125, r.btn70, r.btnGen}
        ' Exactly one button has BackColor equal to the window's ForeColor, and its index is the
        ' band.
        Assert.Equal({band}, Enumerable.Range(0, 15).Where(Function(i) buttons(i).BackColor = r.ForeColor).ToArray)
        CloseRadio()
    End Sub

    ''' <summary>
    ''' The edit dialog's mode name goes to the rig's RigParamX mode and back again.
    ''' </summary>
    <Theory>
    <InlineData("AM", "AM")>
    <InlineData("FM", "FM")>
    <InlineData("CW", "CW-N")>
    <InlineData("CWR", "CW-R")>
    <InlineData("USB", "USB")>
    <InlineData("LSB", "LSB")>
    <InlineData("DIG-U", "DAT-U")>
    <InlineData("DIG-L", "DAT-L")>
    Public Sub EditedModeReachesTheRigAndComesBack(mode As String, label As String)
        ' The edit dialog and the labels name modes differently: "CW" is lit as "CW-N", "DIG-U" as
        ' "DAT-U".
        Dim r As RadioControl = OpenRadio()
        app.AnswerNext("OK", Sub(w) DirectCast(w, RadioEdit).cboMode.SelectedItem = mode)
        Raise(r.lblFreq, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(label, DarkModes(r))
        Dim shown As String = Nothing
        ' Reopening with Cancel changes nothing, but shows the mode name the dialog maps back from
        ' the rig.
        app.AnswerNext("Cancel", Sub(w) shown = DirectCast(w, RadioEdit).cboMode.Text)
        Raise(r.lblFreq, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(mode, shown)
        CloseRadio()
    End Sub

    <Fact>
    Public Sub RigTwoIsSelectable()
        Dim r As RadioControl = OpenRadio()
        ' Set while rig 1 is selected. ExtFreq changes only the selected rig, and each rig keeps
        ' its own frequency: rig 2 shows its starting 28.400000, then takes 14074000 while
        ' selected.
        r.ExtFreq(7150000)
        r.rbRig2.Checked = True
        app.Pump()
        Assert.Equal("28.400000", r.lblFreq.Text)
        r.ExtFreq(14074000)
        r.rbRig1.Checked = True
        app.Pump()
        Assert.Equal("7.150000", r.lblFreq.Text)
        r.rbRig2.Checked = True
        app.Pump()
        Assert.Equal("14.074000", r.lblFreq.Text)
        CloseRadio()
    End Sub
End Class
