Imports System.IO

Public Class ExtLookup

    Private Sub ExtLookup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each drive In IO.DriveInfo.GetDrives()
            RacPath.Items.Add(drive.Name)
        Next


        UpdateFontsColors(Me)

        ' LookupType is already set before the form loads, and this only ticks the matching radio
        ' button. The click handlers below write the user's later choice back to LookupType.
        Select Case LookupType
            Case TLookupType.NONE
                rbNone.Checked = True
            Case TLookupType.QRZXML
                rbQRZ.Checked = True
            Case TLookupType.HAMQTH
                rbHamQTH.Checked = True
            Case TLookupType.HAMCALL
                rbHamCall.Checked = True
            Case TLookupType.FCCLOOK
                rbFCC.Checked = True
            Case TLookupType.CALLSEARCH
                rbCS.Checked = True
            Case TLookupType.RAC
                rbRAC.Checked = True
        End Select

        ' Missing keys load as empty fields. The RAC drive falls back to C:\ instead.
        qrzuser.Text = ini.GetString("Lookup", "QRZUSER", "")
        qrzpass.Text = ini.GetString("Lookup", "QRZPASS", "")
        hamqthuser.Text = ini.GetString("Lookup", "HAMQTHUSER", "")
        hamqthpass.Text = ini.GetString("Lookup", "HAMQTHPASS", "")
        hamcalluser.Text = ini.GetString("Lookup", "HAMCALLUSER", "")
        hamcallpass.Text = ini.GetString("Lookup", "HAMCALLPASS", "")
        fccpath.Text = ini.GetString("Lookup", "FCCLOOKPATH", "")
        cspath.Text = ini.GetString("Lookup", "CALLSEARCHPATH", "")
        RacPath.SelectedItem = ini.GetString("Lookup", "RACDRIVE", "C:\")

    End Sub

    Private Sub ExtLookup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Settings are saved only when the dialog ends with OK, so cancelling leaves the stored
        ' values untouched. LookupType, however, has already been changed in memory by the radio
        ' handlers.
        If Me.DialogResult = DialogResult.OK Then
            ' The lookup choice is stored as its integer enum value under the Type key. The other
            ' settings are stored as text.
            ini.WriteInteger("Lookup", "Type", LookupType)
            ini.WriteString("Lookup", "QRZUSER", qrzuser.Text)
            ini.WriteString("Lookup", "QRZPASS", qrzpass.Text)
            ini.WriteString("Lookup", "HAMQTHUSER", hamqthuser.Text)
            ini.WriteString("Lookup", "HAMQTHPASS", hamqthpass.Text)
            ini.WriteString("Lookup", "HAMCALLUSER", hamcalluser.Text)
            ini.WriteString("Lookup", "HAMCALLPASS", hamcallpass.Text)
            ini.WriteString("Lookup", "FCCLOOKPATH", fccpath.Text)
            ini.WriteString("Lookup", "CALLSEARCHPATH", cspath.Text)
            ini.WriteString("Lookup", "RACDRIVE", RacPath.SelectedItem)
            ' Flush follows all the writes so the whole set of lookup settings is saved together.
            ini.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Each radio handler changes LookupType as soon as the button is clicked. It does not wait for
    ''' the dialog to close.
    ''' </summary>
    Private Sub rbNone_Click(sender As Object, e As EventArgs) Handles rbNone.Click
        LookupType = TLookupType.NONE
    End Sub

    Private Sub rbQRZ_Click(sender As Object, e As EventArgs) Handles rbQRZ.Click
        LookupType = TLookupType.QRZXML
    End Sub

    Private Sub rbFCC_Click(sender As Object, e As EventArgs) Handles rbFCC.Click
        LookupType = TLookupType.FCCLOOK
    End Sub

    Private Sub rbHamCall_Click(sender As Object, e As EventArgs) Handles rbHamCall.Click
        LookupType = TLookupType.HAMCALL
    End Sub

    Private Sub rbHamQTH_Click(sender As Object, e As EventArgs) Handles rbHamQTH.Click
        LookupType = TLookupType.HAMQTH
    End Sub

    Private Sub rbCS_CheckedChanged(sender As Object, e As EventArgs) Handles rbCS.CheckedChanged
        LookupType = TLookupType.CALLSEARCH
    End Sub

    Private Sub rbRAC_Click(sender As Object, e As EventArgs) Handles rbRAC.Click
        LookupType = TLookupType.RAC
    End Sub

    ''' <summary>
    ''' One handler serves the form and all three password boxes. F2 in any of them toggles masking
    ''' on every password field at once.
    ''' </summary>
    Private Sub hamqthpass_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp, qrzpass.KeyUp, hamqthpass.KeyUp, hamcallpass.KeyUp
        Dim tb As TextBox = CType(sender, TextBox)

        If e.KeyCode = Keys.F2 Then
            ' Only qrzpass's current mask is checked, and all three boxes are then set to the same
            ' state. This keeps them showing or hiding together.
            If qrzpass.PasswordChar = "*" Then
                qrzpass.PasswordChar = ""
                hamqthpass.PasswordChar = ""
                hamcallpass.PasswordChar = ""
            Else
                qrzpass.PasswordChar = "*"
                hamqthpass.PasswordChar = "*"
                hamcallpass.PasswordChar = "*"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user browse for the FCC lookup file. The file dialog opens in the folder of the
    ''' path already entered, or in the public documents folder if the field is empty.
    ''' </summary>
    Private Sub btnFCC_Click(sender As Object, e As EventArgs) Handles btnFCC.Click

        Dim fd As OpenFileDialog
        fd = New OpenFileDialog

        fd.Multiselect = False
        If fccpath.Text <> "" Then
            ' Splitting the saved path pre-fills the file name and opens the dialog in that file's
            ' own folder.
            fd.FileName = Path.GetFileName(fccpath.Text)
            fd.InitialDirectory = Path.GetDirectoryName(fccpath.Text)
        Else
            fd.InitialDirectory = PublicDocumentsFolder
        End If

        ' The path field changes only when the user confirms a file. Cancelling keeps the old
        ' value.
        If fd.ShowDialog(Me) = DialogResult.OK Then fccpath.Text = fd.FileName
    End Sub


    ''' <summary>
    ''' Same browse logic as btnFCC_Click, but it fills the call-search path field instead.
    ''' </summary>
    Private Sub btnCS_Click(sender As Object, e As EventArgs) Handles btnCS.Click
        Dim fd As OpenFileDialog
        fd = New OpenFileDialog

        fd.Multiselect = False
        If cspath.Text <> "" Then
            fd.FileName = Path.GetFileName(cspath.Text)
            fd.InitialDirectory = Path.GetDirectoryName(cspath.Text)
        Else
            fd.InitialDirectory = PublicDocumentsFolder
        End If
        If fd.ShowDialog(Me) = DialogResult.OK Then cspath.Text = fd.FileName
    End Sub

End Class
