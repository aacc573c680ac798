''' <summary>
''' File > Update Databases. Downloads the file at the address given into PublicFolder through
''' frmFileDonwloader.
''' </summary>
Public Class DataUpdate

    Private Sub DataUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateFontsColors(Me)
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Dim url As String = txtURL.Text.Trim
        If url = "" Then
            MessageBox.Show(Me, "Please enter the address of the file to download.", "Update Databases", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' execute shows the downloader and returns at once; the file arrives in the background.
        Dim f As New frmFileDonwloader
        f.execute(url, PublicFolder)
    End Sub
End Class
