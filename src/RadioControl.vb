' A Windows Forms panel that controls a radio through the OmniRig COM engine. It shows the radio's
' frequency, mode, RX/TX state and model, and sends frequency, mode and band changes back to the
' radio. RadioEnable starts or stops control. StartOmniRig picks rig 1 or 2 through SelectRig and
' reads the rig's state, and after that the engine's change events reach ShowRigParams,
' ShowRigStatus and ShowRigType through Invoke. Setting CurrentFreq reformats the frequency label
' and, through UpdateRadioBand, chooses BandIndex and highlights one band button. The per-band
' frequencies and modes in arrBand and arrMode are loaded on Load and saved on FormClosing.
Imports OmniRig

Public Class RadioControl


    ''' <summary>
    ''' Raised from FormClosed, after FormClosing has saved the settings and released the rig
    ''' objects.
    ''' </summary>
    Public Event IsClosed()
    ''' <summary>
    ''' Raised at the end of StartOmniRig, once the rig's frequency and mode have been read into
    ''' CurrentFreq and CurrentMode.
    ''' </summary>
    Public Event IsActive()

    ' OmniRig COM server instance
    Private WithEvents OmniRigEngine As OmniRigX
    ''' <summary>
    ''' The rig being controlled. It is Nothing while control is off, and every handler that acts on
    ''' the radio checks for that first.
    ''' </summary>
    Private Rig As RigX
    ''' <summary>
    ''' Either 1 or 2. The engine events use it to ignore reports about the other rig slot.
    ''' </summary>
    Private OurRigNo As Integer = 1

    ''' <summary>
    ''' These delegates wrap the display methods so that the engine event handlers can run them on
    ''' the form's thread through Invoke.
    ''' </summary>
    Public Delegate Sub ShowRigParamsDelegate()
    Public Delegate Sub ShowRigTypeDelegate()
    Public Delegate Sub ShowRigStatusDelegate()

    Dim modes(7) As Label
    ''' <summary>
    ''' Slot n of bands is the button for band index n, the same index used by arrBand, arrMode and
    ''' UpdateRadioBand.
    ''' </summary>
    Dim bands(14) As Button
    ''' <summary>
    ''' The last-used frequency in Hz for each band, in the same order as bands. For example, slot 5
    ''' (btn20) starts at 14200000. The band click handler overwrites a slot with the rig's
    ''' frequency when leaving that band.
    ''' </summary>
    Public arrBand As New List(Of Integer)(New Integer() {1900000, 3850000, 5500000, 7250000, 10100000, 14200000, 18100000, 21200000, 24950000, 28400000, 52500000, 146000000, 222500000, 444000000, 9650000})
    ''' <summary>
    ''' The last-used mode for each band, in parallel with arrBand. Slots 0 to 4 start as LSB, 5 to
    ''' 10 as USB, 11 to 13 as FM, and 14 (the general button) as AM.
    ''' </summary>
    Public arrMode As New List(Of Integer)(New Integer() {RigParamX.PM_SSB_L, RigParamX.PM_SSB_L, RigParamX.PM_SSB_L, RigParamX.PM_SSB_L, RigParamX.PM_SSB_L, RigParamX.PM_SSB_U, RigParamX.PM_SSB_U, RigParamX.PM_SSB_U, RigParamX.PM_SSB_U, RigParamX.PM_SSB_U, RigParamX.PM_SSB_U, RigParamX.PM_FM, RigParamX.PM_FM, RigParamX.PM_FM, RigParamX.PM_AM})

    ''' <summary>
    ''' Selects the slot in arrBand and arrMode and the highlighted button. It must stay within 0 to
    ''' 14.
    ''' </summary>
    Public BandIndex As Integer = 8
    Dim mRadioEnable As Boolean = False
    ''' <summary>
    ''' The frequency is held in Hz. The property setter compares against this value, so the label
    ''' is only refreshed on a change.
    ''' </summary>
    Dim mCurrentFreq As Integer = 28400000
    Dim mCurrentMode As ULong = RigParamX.PM_SSB_U

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim i As Integer

        For i = 0 To 7
            modes(i) = New Label
        Next

        For i = 0 To 14
            bands(i) = New Button
        Next

        modes(0) = md_am
        modes(1) = md_fm
        modes(2) = md_usb
        modes(0) = md_lsb
        modes(0) = md_cwn
        modes(0) = md_cwr
        modes(0) = md_datu
        modes(0) = md_datl

        ' The order of these assignments fixes the meaning of every band index. It has to agree
        ' with arrBand, arrMode and the ranges in UpdateRadioBand.
        bands(0) = btn160
        bands(1) = btn80
        bands(2) = btn60
        bands(3) = btn40
        bands(4) = btn30
        bands(5) = btn20
        bands(6) = btn17
        bands(7) = btn15
        bands(8) = btn12
        bands(9) = btn10
        bands(10) = btn6
        bands(11) = btn2
        bands(12) = btn125
        bands(13) = btn70
        bands(14) = btnGen

    End Sub

    ''' <summary>
    ''' Turning control on colours the button green and starts the engine link. Turning it off drops
    ''' the rig and shows "No Radio" in the frequency label.
    ''' </summary>
    Public Property RadioEnable() As Boolean
        Get
            Return mRadioEnable
        End Get
        Set(ByVal value As Boolean)
            mRadioEnable = value
            If mRadioEnable Then
                btnEnable.ForeColor = Color.LimeGreen
                StartOmniRig()
            Else
                btnEnable.ForeColor = Color.Black
                StopOmniRig()
                lblFreq.Text = "No Radio"
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter only acts when the value differs. It then shows the frequency in MHz with six
    ''' decimals, so 14074000 becomes "14.074000", and it re-derives the band.
    ''' </summary>
    Public Property CurrentFreq() As Integer
        Get
            Return mCurrentFreq
        End Get
        Set(ByVal value As Integer)
            If Not value = mCurrentFreq Then
                mCurrentFreq = value
                lblFreq.Text = (mCurrentFreq / 1000000).ToString("0.000000")
                UpdateRadioBand()
            End If
        End Set
    End Property

    Public Property CurrentMode() As ULong
        Get
            Return mCurrentMode
        End Get
        Set(ByVal value As ULong)
            mCurrentMode = value
        End Set
    End Property

    ''' <summary>
    ''' The method first paints every band button in the form's own colours. It then swaps the fore
    ''' and back colours on the one button whose range holds CurrentFreq, and that case also sets
    ''' BandIndex.
    ''' </summary>
    Private Sub UpdateRadioBand()
        Dim saveForeColor As Color
        Dim saveBackColor As Color

        saveForeColor = ForeColor
        saveBackColor = BackColor

        For i As Integer = 0 To 14
            bands(i).BackColor = BackColor
            bands(i).ForeColor = ForeColor
        Next

        ' The ranges are inclusive. For example, 14074000 falls in 14000000 To 14500000, which
        ' gives BandIndex 5 (btn20). A frequency outside every listed range, such as 9650000, goes
        ' to index 14, the general button.
        Select Case CurrentFreq
            Case 1800000 To 2000000
                BandIndex = 0
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 3500000 To 4000000
                BandIndex = 1
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 5000000 To 5500000
                BandIndex = 2
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 7000000 To 7300000
                BandIndex = 3
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 10000000 To 10500000
                BandIndex = 4
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 14000000 To 14500000
                BandIndex = 5
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 18000000 To 18500000
                BandIndex = 6
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 21000000 To 21500000
                BandIndex = 7
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 24800000 To 25000000
                BandIndex = 8
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 28000000 To 30000000
                BandIndex = 9
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 50000000 To 54000000
                BandIndex = 10
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 144000000 To 148000000
                BandIndex = 11
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 222000000 To 225000000
                BandIndex = 12
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case 440000000 To 450000000
                BandIndex = 13
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
            Case Else
                BandIndex = 14
                bands(BandIndex).BackColor = saveForeColor
                bands(BandIndex).ForeColor = saveBackColor
        End Select

    End Sub
    ' -------------------------------------------------------------------------

    Private Sub StopOmniRig()
        ' stop OmniRig engine
        Rig = Nothing
        ' With Rig cleared, the band, mode, frequency-edit and ExtFreq handlers all return without
        ' acting. The engine object is kept, so the next StartOmniRig reuses it.
        MainForm.RadioEnabled = False
    End Sub

    ' -------------------------------------------------------------------------

    Private Sub StartOmniRig()
        ' start OmniRig immediately

        If OmniRigEngine Is Nothing Then OmniRigEngine = New OmniRigX
        ' Forget the last frequency, so that the rig's is shown even when it is the same.
        mCurrentFreq = 0

        ' set current rig type
        SelectRig(OurRigNo)

        ' get current state of Rig
        CurrentFreq = Rig.GetRxFrequency()

        ' The mode is read and its label is shown in black, as ShowRigParams does.
        CurrentMode = Rig.Mode()
        Select Case CurrentMode
            Case RigParamX.PM_AM
                md_am.ForeColor = Color.Black
            Case RigParamX.PM_FM
                md_fm.ForeColor = Color.Black
            Case RigParamX.PM_SSB_U
                md_usb.ForeColor = Color.Black
            Case RigParamX.PM_SSB_L
                md_lsb.ForeColor = Color.Black
            Case RigParamX.PM_CW_U
                md_cwn.ForeColor = Color.Black
            Case RigParamX.PM_CW_L
                md_cwr.ForeColor = Color.Black
            Case RigParamX.PM_DIG_U
                md_datu.ForeColor = Color.Black
            Case RigParamX.PM_DIG_L
                md_datl.ForeColor = Color.Black

        End Select
        RaiseEvent IsActive()

    End Sub

    ' -------------------------------------------------------------------------

    Private Sub SelectRig(NewRigNo As Integer)
        ' select current rig type (1 or 2)

        If OmniRigEngine Is Nothing Then
            ' With no engine there is nothing to select, so Rig and OurRigNo are both left
            ' unchanged.
            Exit Sub
        End If

        ' get Rig interface
        OurRigNo = NewRigNo
        ' A number other than 1 or 2 still updates OurRigNo but leaves Rig as it was.
        Select Case NewRigNo
            Case 1 : Rig = OmniRigEngine.Rig1
            Case 2 : Rig = OmniRigEngine.Rig2
        End Select

        ' update on-screen info
        Call ShowRigStatus()
        ' The status is shown before the parameters, so the caption reflects the newly selected
        ' rig even when ShowRigParams finds no change.
        Call ShowRigParams()

    End Sub

    ' -------------------------------------------------------------------------

    Private Sub ShowRigParams()
        ' update on-screen info

        If Rig Is Nothing Then
            Exit Sub
        End If
        ' The label is only refreshed when the rig's frequency differs from the stored one. Going
        ' through the CurrentFreq setter also updates the band highlight.
        If Not (Rig.Freq = CurrentFreq) Then
            CurrentFreq = Rig.GetRxFrequency()
            lblFreq.Text = (CurrentFreq / 1000000).ToString("0.000000")
        End If
        ' These two labels show RX or TX according to the rig's transmit state. For any other
        ' state both are hidden.
        lblRX.Visible = (Rig.Tx = RigParamX.PM_RX)
        lblTX.Visible = (Rig.Tx = RigParamX.PM_TX)
        lblModel.Text = Rig.RigType
        ' Only when the mode has changed are all eight mode labels reset to white and the active
        ' one turned black. A mode outside the eight cases leaves every label white.
        If Not (Rig.Mode = CurrentMode) Then
            CurrentMode = Rig.Mode()
            md_am.ForeColor = Color.White
            md_fm.ForeColor = Color.White
            md_usb.ForeColor = Color.White
            md_lsb.ForeColor = Color.White
            md_cwn.ForeColor = Color.White
            md_cwr.ForeColor = Color.White
            md_datu.ForeColor = Color.White
            md_datl.ForeColor = Color.White

            Select Case CurrentMode
                Case RigParamX.PM_AM
                    md_am.ForeColor = Color.Black
                Case RigParamX.PM_FM
                    md_fm.ForeColor = Color.Black
                Case RigParamX.PM_SSB_U
                    md_usb.ForeColor = Color.Black
                Case RigParamX.PM_SSB_L
                    md_lsb.ForeColor = Color.Black
                Case RigParamX.PM_CW_U
                    md_cwn.ForeColor = Color.Black
                Case RigParamX.PM_CW_L
                    md_cwr.ForeColor = Color.Black
                Case RigParamX.PM_DIG_U
                    md_datu.ForeColor = Color.Black
                Case RigParamX.PM_DIG_L
                    md_datl.ForeColor = Color.Black

            End Select

        End If
    End Sub

    ' -------------------------------------------------------------------------

    Private Sub ShowRigStatus()
        ' update on-screen info

        If Rig IsNot Nothing Then
            ' The form caption carries the engine's status text for the selected rig.
            Text = "Rig Controller: " + Rig.StatusStr
        End If

    End Sub

    ' -------------------------------------------------------------------------

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close raises FormClosing and FormClosed, which save the settings and raise IsClosed,
        ' before the form is disposed.
        Me.Close()
        MyBase.Dispose()
    End Sub

    ' -------------------------------------------------------------------------

    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click

        If OmniRigEngine Is Nothing Then
            ' The engine is created late-bound by its COM ProgID here, so the configuration dialog
            ' can open even if Load has not run.
            OmniRigEngine = CreateObject("OmniRig.OmniRigX")
        End If
        ' This shows OmniRig's own settings dialog, where the rig types and ports for slots 1 and
        ' 2 are chosen.
        OmniRigEngine.DialogVisible = True
    End Sub

    ' -------------------------------------------------------------------------

    Private Sub OmniRigEngine_ParamsChange(ByVal RigNumber As Integer, ByVal Params As Integer) Handles OmniRigEngine.ParamsChange

        If RigNumber <> OurRigNo Then
            Exit Sub
        End If
        ' Invoke runs ShowRigParams on the thread that owns the form's controls and waits for it
        ' to finish. The Params bit set itself is not examined.
        Invoke(New ShowRigParamsDelegate(AddressOf ShowRigParams))

    End Sub

    ' -------------------------------------------------------------------------

    Private Sub OmniRigEngine_RigTypeChange(ByVal RigNumber As Integer) Handles OmniRigEngine.RigTypeChange

        If RigNumber <> OurRigNo Then
            Exit Sub
        End If
        ' Only the model label is refreshed here, on the form's thread.
        Invoke(New ShowRigTypeDelegate(AddressOf ShowRigType))

    End Sub

    ' -------------------------------------------------------------------------
    Private Sub ShowRigType()
        If Rig IsNot Nothing Then
            lblModel.Text = Rig.RigType
        End If

    End Sub

    ' -------------------------------------------------------------------------

    Private Sub OmniRigEngine_StatusChange(ByVal RigNumber As Integer) Handles OmniRigEngine.StatusChange

        If RigNumber <> OurRigNo Then
            Exit Sub
        End If
        ' Only the caption is refreshed here.
        Invoke(New ShowRigStatusDelegate(AddressOf ShowRigStatus))

    End Sub

    ' -------------------------------------------------------------------------

    Private Sub btnEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnable.Click

        ' Going through the property means the start or stop logic in its setter always runs.
        RadioEnable = Not RadioEnable

    End Sub

    Private Sub rbRig_CheckedChanged(sender As Object, e As EventArgs) Handles rbRig1.CheckedChanged, rbRig2.CheckedChanged
        ' Both radio buttons share this handler, and switching fires it for each of them. Every
        ' call reads rbRig2, so the outcome does not depend on the order in which they fire. While
        ' control is off, the number is simply stored for the next StartOmniRig.
        OurRigNo = If(rbRig2.Checked, 2, 1)
        If RadioEnable Then SelectRig(OurRigNo)
    End Sub

    ''' <summary>
    ''' One handler serves all fifteen band buttons. Each button's Tag must hold its own index, from
    ''' 0 to 14, in the bands order.
    ''' </summary>
    Private Sub btn160_Click(sender As Object, e As EventArgs) Handles btn160.Click, btnGen.Click, btn60.Click, btn40.Click,
                btn30.Click, btn20.Click, btn17.Click, btn15.Click, btn12.Click, btn10.Click,
                btn6.Click, btn2.Click, btn125.Click, btn70.Click, btn80.Click
        Dim btn As Button

        If Rig Is Nothing Then Exit Sub
        btn = sender
        ' Before leaving, the rig's current frequency and mode are saved into the slot of the band
        ' being left, so that returning to that band restores them.
        arrBand(BandIndex) = Rig.GetRxFrequency()
        arrMode(BandIndex) = Rig.Mode
        BandIndex = btn.Tag
        Rig.Freq = arrBand(BandIndex)
        ' Setting CurrentFreq reruns UpdateRadioBand, which re-derives BandIndex from the stored
        ' frequency. The mode lookup on the next line uses that index. For example, a stored
        ' 9650000 in slot 14 resolves back to 14.
        CurrentFreq = arrBand(BandIndex)
        Rig.Mode = arrMode(BandIndex)

    End Sub

    Private Sub lblFreq_DoubleClick(sender As Object, e As EventArgs) Handles lblFreq.DoubleClick
        Dim f As RadioEdit
        ' The dialog starts from the shown values. The mode is turned into text by Int2Mode, and
        ' an unrecognised mode gives an empty string.
        Dim mode As String = Int2Mode(CurrentMode)
        Dim freq As String = lblFreq.Text
        Dim x As Integer
        Dim y As Integer

        If Rig Is Nothing Then Exit Sub
        f = New RadioEdit
        f.Frequency = freq
        f.Mode = mode
        If f.ShowDialog(Me) = DialogResult.OK Then
            ' Mode text the dialog returns that matches none of the eight names becomes
            ' PM_UNKNOWN.
            y = Mode2Int(f.Mode)
            ' The dialog text is in MHz, so it is scaled to Hz. For example, "14.074000" gives
            ' 14074000. Text that the current culture can't read as a number, or a frequency
            ' above what an Integer holds in Hz (about 2147.48 MHz), is refused.
            Dim mhz As Double
            If Not Double.TryParse(f.Frequency, mhz) OrElse mhz * 1000000 > Integer.MaxValue Then
                MessageBox.Show(Me, "Frequency entered is not a valid value", "Frequency Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Assigning the Double to an Integer rounds to the nearest whole hertz. Only the rig
            ' is written here; the labels change when ParamsChange brings ShowRigParams around.
            x = mhz * 1000000
            Rig.Freq = x
            Rig.Mode = y
        End If


    End Sub

    ''' <summary>
    ''' This is the inverse of Int2Mode for the eight named modes. "CW" and "CWR" map to upper and
    ''' lower CW, and "DIG-U" and "DIG-L" map to upper and lower digital.
    ''' </summary>
    Private Function Mode2Int(mode As String) As Integer
        Select Case mode
            Case "AM"
                Mode2Int = RigParamX.PM_AM
            Case "FM"
                Mode2Int = RigParamX.PM_FM
            Case "CW"
                Mode2Int = RigParamX.PM_CW_U
            Case "CWR"
                Mode2Int = RigParamX.PM_CW_L
            Case "USB"
                Mode2Int = RigParamX.PM_SSB_U
            Case "LSB"
                Mode2Int = RigParamX.PM_SSB_L
            Case "DIG-U"
                Mode2Int = RigParamX.PM_DIG_U
            Case "DIG-L"
                Mode2Int = RigParamX.PM_DIG_L
            Case Else
                Mode2Int = RigParamX.PM_UNKNOWN
        End Select
    End Function

    ''' <summary>
    ''' Converting with Int2Mode and then back with Mode2Int returns the same value for each of the
    ''' eight modes. For example, PM_CW_L gives "CWR", which gives PM_CW_L again.
    ''' </summary>
    Private Function Int2Mode(mode As Integer) As String
        Select Case mode
            Case RigParamX.PM_AM
                Int2Mode = "AM"
            Case RigParamX.PM_FM
                Int2Mode = "FM"
            Case RigParamX.PM_CW_U
                Int2Mode = "CW"
            Case RigParamX.PM_CW_L
                Int2Mode = "CWR"
            Case RigParamX.PM_SSB_U
                Int2Mode = "USB"
            Case RigParamX.PM_SSB_L
                Int2Mode = "LSB"
            Case RigParamX.PM_DIG_U
                Int2Mode = "DIG-U"
            Case RigParamX.PM_DIG_L
                Int2Mode = "DIG-L"
            Case Else
                Int2Mode = ""
        End Select
    End Function


    Private Sub RadioControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OmniRigEngine = New OmniRigX
        ' Each read passes the current value as the default, so a missing settings entry keeps the
        ' built-in position, band tables or index.
        Me.Top = ini.GetInteger("Radio", "Top", Me.Top)
        Me.Left = ini.GetInteger("Radio", "Left", Me.Left)
        arrBand = ini.GetIntegerArray("Radio", "BandFreq", arrBand)
        arrMode = ini.GetIntegerArray("Radio", "BandMode", arrMode)
        BandIndex = ini.GetInteger("Radio", "BandIndex", BandIndex)
        ' UpdateRadioBand paints the band buttons from these two form colours, so they have to be
        ' set before any frequency arrives.
        BackColor = FormColor
        ForeColor = LabelColor
    End Sub

    Private Sub RadioControl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ini.WriteInteger("Radio", "Top", Me.Top)
        ini.WriteInteger("Radio", "Left", Me.Left)
        ' The band tables and the index are written back, so the next Load restores the per-band
        ' memory.
        ini.WriteIntegerArray("Radio", "BandFreq", arrBand)
        ini.WriteIntegerArray("Radio", "BandMode", arrMode)
        ini.WriteInteger("Radio", "BandIndex", BandIndex)
        MainForm.mnuRadioContgrol.Checked = False
        ' Both COM references are dropped here, so nothing further is sent to the radio after
        ' closing.
        Rig = Nothing
        OmniRigEngine = Nothing
    End Sub

    Private Sub RadioControl_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RaiseEvent IsClosed()
    End Sub

    Private Sub md_am_Click(sender As Object, e As EventArgs) Handles md_am.Click
        ' Each mode label only writes the mode to the rig. Its colour changes when ShowRigParams
        ' sees the new mode.
        If Rig IsNot Nothing Then Rig.Mode = RigParamX.PM_AM
    End Sub

    Private Sub md_fm_Click(sender As Object, e As EventArgs) Handles md_fm.Click
        If Rig IsNot Nothing Then Rig.Mode = RigParamX.PM_FM
    End Sub

    Private Sub md_usb_Click(sender As Object, e As EventArgs) Handles md_usb.Click
        If Rig IsNot Nothing Then Rig.Mode = RigParamX.PM_SSB_U
    End Sub

    Private Sub md_lsb_Click(sender As Object, e As EventArgs) Handles md_lsb.Click
        If Rig IsNot Nothing Then Rig.Mode = RigParamX.PM_SSB_L
    End Sub

    Private Sub md_cwn_Click(sender As Object, e As EventArgs) Handles md_cwn.Click
        If Rig IsNot Nothing Then Rig.Mode = RigParamX.PM_CW_U
    End Sub

    Private Sub md_cwr_Click(sender As Object, e As EventArgs) Handles md_cwr.Click
        If Rig IsNot Nothing Then Rig.Mode = RigParamX.PM_CW_L
    End Sub

    Private Sub md_datu_Click(sender As Object, e As EventArgs) Handles md_datu.Click
        If Rig IsNot Nothing Then Rig.Mode = RigParamX.PM_DIG_U
    End Sub


    Private Sub md_datl_Click(sender As Object, e As EventArgs) Handles md_datl.Click
        If Rig IsNot Nothing Then Rig.Mode = RigParamX.PM_DIG_L
    End Sub

    ''' <summary>
    ''' Lets other code tune the radio. It is ignored while control is off, and the display follows
    ''' through ParamsChange.
    ''' </summary>
    Public Sub ExtFreq(freq As Integer)
        If Rig IsNot Nothing Then Rig.Freq = freq
    End Sub
End Class
