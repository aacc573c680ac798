''' <summary>
''' Previously worked window. MainForm fills dgv with the log rows of the callsign just entered.
''' Closing it only hides it, so the window can be filled and shown again.
''' </summary>
Public Class PrevWork

    Private Sub PrevWork_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateFontsColors(Me)
        Dim handle As IntPtr = dgv.Handle    ' Mono rebuilds a bound grid's columns when its handle is made: made first, MainForm's column sizes hold.
        ' Read back from the keys written in PrevWork_FormClosing.
        Top = ini.GetInteger("PrevWork", "Top", Top)
        Left = ini.GetInteger("PrevWork", "Left", Left)
        Height = ini.GetInteger("PrevWork", "Height", Height)
        Width = ini.GetInteger("PrevWork", "Width", Width)
    End Sub

    Private Sub PrevWork_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not WindowState = FormWindowState.Normal Then
            WindowState = FormWindowState.Normal
        End If
        ini.WriteInteger("PrevWork", "Top", Top)
        ini.WriteInteger("PrevWork", "Left", Left)
        ini.WriteInteger("PrevWork", "Height", Height)
        ini.WriteInteger("PrevWork", "Width", Width)
        ' The user's close only hides it; MainForm disposes it when the program ends.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
