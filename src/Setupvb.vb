' A settings dialog that offers four date formats, opens frmDataUtility on the modes table, and
' copies the database file into a folder the user picks. The chosen format lives in fFormatIndex.
' Setting FormatIndex stores the value and also checks the matching radio button, while a click on
' a button only updates the field. BackupDatabase is Shared, so it can be called without opening
' the dialog.
Public Partial Class Setupvb
    Dim fFormatIndex As Integer = 0

    Property FormatIndex As Integer
        Get
            Return fFormatIndex
        End Get
        Set(Value As Integer)
            fFormatIndex = Value
            ' A value outside 0 to 3 is stored but checks no button, so the earlier selection
            ' stays visible.
            Select Case fFormatIndex
                Case 0
                    rbFormat0.Checked = True
                Case 1
                    rbFormat1.Checked = True
                Case 2
                    rbFormat2.Checked = True
                Case 3
                    rbformat3.Checked = True
            End Select
        End Set
    End Property

    Private Sub Setupvb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateFontsColors(Me)
        ' Each caption previews the current time in its own format, and DateFormat index i pairs
        ' with button i and with FormatIndex value i.
        rbFormat0.Text = Now.ToString(DateFormat(0) + TimeFormat)
        rbFormat1.Text = Now.ToString(DateFormat(1) + TimeFormat)
        rbFormat2.Text = Now.ToString(DateFormat(2) + TimeFormat)
        rbformat3.Text = Now.ToString(DateFormat(3) + TimeFormat)
    End Sub

    Private Sub rbFormat0_Click(sender As Object, e As EventArgs) Handles rbFormat0.Click
        ' The click writes the field directly, since the control has already checked itself.
        fFormatIndex = 0
    End Sub

    Private Sub rbFormat1_Click(sender As Object, e As EventArgs) Handles rbFormat1.Click
        fFormatIndex = 1
    End Sub

    Private Sub rbFormat2_Click(sender As Object, e As EventArgs) Handles rbFormat2.Click
        fFormatIndex = 2
    End Sub

    Private Sub rbformat3_Click(sender As Object, e As EventArgs) Handles rbformat3.Click
        fFormatIndex = 3
    End Sub


    Private Sub btnConfigure_Click(sender As Object, e As EventArgs) Handles btnConfigure.Click
        Using f As New frmDataUtility()
            Dim sql = "Select * from modes"
            f.Execute(sql, "Mode Table")
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' The dialog opens at the folder already typed, and the text box changes only when the
        ' user confirms with OK.
        Using dlg As New FolderBrowserDialog With {.SelectedPath = edFilename.Text}
            If dlg.ShowDialog(Me) = DialogResult.OK Then edFilename.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click
        BackupDatabase(edFilename.Text.Trim)
    End Sub

    ''' <summary>
    ''' Copies the database into the folder, replacing an earlier copy there. MainForm's closing
    ''' calls this too when Auto Backup is set.
    ''' </summary>
    Public Shared Sub BackupDatabase(folder As String)
        ' The target is the database's own file name joined to the folder; File.Copy throws if the
        ' folder does not exist, and nothing here catches it.
        IO.File.Copy(DatabaseName, IO.Path.Combine(folder, IO.Path.GetFileName(DatabaseName)), True)
    End Sub

End Class
