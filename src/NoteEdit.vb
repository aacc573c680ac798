' Edits notes for one callsign, kept as a .not file in PublicFolder; the constructor loads the
' file, OK writes the lines back, and Delete removes it.
Imports System.IO

Public Class NoteEdit
    Public Filename As String = ""
    Private Sub NoteEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = FormColor
        ForeColor = LabelColor

    End Sub
    Public Sub New(callsign As String)
        InitializeComponent()

        ' Slashes become underscores, so W1AW/3 maps to one file named W1AW_3.not, not a
        ' subfolder.
        Filename = PublicFolder & callsign.ToUpper.Replace("/", "_") & ".not"
        If File.Exists(Filename) Then

            RichTextBox1.Lines = File.ReadAllLines(Filename)
        End If
        lblNote.Text = "Notes for: " & callsign.ToUpper
    End Sub


    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If File.Exists(Filename) Then
            File.Delete(Filename)
            Me.DialogResult = DialogResult.Cancel
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        File.WriteAllLines(Filename, RichTextBox1.Lines)
        Me.DialogResult = DialogResult.OK

    End Sub
End Class
