Public Class Score
    ''' <summary>
    ''' Keeps Score_Activated from reapplying the saved position and colours each time the form
    ''' regains focus, so this happens only on first activation.
    ''' </summary>
    Dim isActive As Boolean = False
    Private Sub Score_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If isActive = False Then
            ' Each GetInteger call passes the current coordinate as its default, so the form stays
            ' where it is when nothing has been stored yet.
            Me.Top = ini.GetInteger("Scoreboard", "top", Me.Top)
            Me.Left = ini.GetInteger("Scorboard", "left", Me.Left)
            Refreshme()
            Me.BackColor = FormColor
            Me.ForeColor = LabelColor
            isActive = True
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Refreshme()
    End Sub

    ''' <summary>
    ''' Fills eight groups of labels in the same way. x counts log rows whose flag column is 'Y' or
    ''' 'YY', y counts rows flagged 'N' (some groups add a filter), and z = x + y. For example, 12
    ''' submitted and 30 available give a total of 42. Rows with any other flag value fall into
    ''' neither count. A scalar that Convert.ToInt32 cannot convert throws, and every later label
    ''' keeps its old text.
    ''' </summary>
    Public Sub Refreshme()
        Dim sql As String = "select count(*) from log where BAR='Y' or BAR='YY'"
        Dim x As Integer = Convert.ToInt32(dm.ExecuteScalar(sql))
        ' This available count also needs tenten above zero, so an 'N' row with tenten of zero is
        ' left out of both numbers.
        sql = "select count(*) from log where tenten>0 and BAR='N'"
        Dim y As Integer = Convert.ToInt32(dm.ExecuteScalar(sql))
        Dim z = x + y
        submit_10x.Text = x.ToString
        Avail_10X.Text = y.ToString
        total_10x.Text = z.ToString

        sql = "select count(*) from log where VPBAR='Y' or VPBAR='YY'"
        x = Convert.ToInt32(dm.ExecuteScalar(sql))
        sql = "select count(*) from log where tenten>0 and VPBAR='N'"
        y = Convert.ToInt32(dm.ExecuteScalar(sql))
        z = x + y
        submit_vp.Text = x.ToString
        Avail_vp.Text = y.ToString
        total_vp.Text = z.ToString

        sql = "select count(*) from log where CW='Y' or CW='YY'"
        x = Convert.ToInt32(dm.ExecuteScalar(sql))
        ' This available count has no extra filter, so every 'N' row is counted.
        sql = "select count(*) from log where CW='N'"
        y = Convert.ToInt32(dm.ExecuteScalar(sql))
        z = x + y
        submit_cw.Text = x.ToString
        Avail_cw.Text = y.ToString
        total_cw.Text = z.ToString

        sql = "select count(*) from log where DXBAR='Y' or DXBAR='YY'"
        x = Convert.ToInt32(dm.ExecuteScalar(sql))
        sql = "select count(*) from log where DXBAR='N'"
        y = Convert.ToInt32(dm.ExecuteScalar(sql))
        z = x + y
        submit_dx.Text = x.ToString
        avail_dx.Text = y.ToString
        total_dx.Text = z.ToString

        sql = "select count(*) from log where COBAR='Y' or COBAR='YY'"
        x = Convert.ToInt32(dm.ExecuteScalar(sql))
        ' This available count also leaves out rows whose county equals the literal in the query.
        sql = "select count(*) from log where COBAR='N' and county != '  '"
        y = Convert.ToInt32(dm.ExecuteScalar(sql))
        z = x + y
        submit_county.Text = x.ToString
        avail_county.Text = y.ToString
        total_county.Text = z.ToString

        sql = "select count(*) from log where PXBAR='Y' or PXBAR='YY'"
        x = Convert.ToInt32(dm.ExecuteScalar(sql))
        sql = "select count(*) from log where PXBAR='N'"
        y = Convert.ToInt32(dm.ExecuteScalar(sql))
        z = x + y
        submit_pfx.Text = x.ToString
        avail_pfx.Text = y.ToString
        total_pfx.Text = z.ToString

        sql = "select count(*) from log where MBAR='Y' or MBAR='YY'"
        x = Convert.ToInt32(dm.ExecuteScalar(sql))
        sql = "select count(*) from log where MBAR='N'"
        y = Convert.ToInt32(dm.ExecuteScalar(sql))
        z = x + y
        submit_mobile.Text = x.ToString
        avail_mobile.Text = y.ToString
        total_mobile.Text = z.ToString

        sql = "select count(*) from log where DIGBAR='Y' or DIGBAR='YY'"
        x = Convert.ToInt32(dm.ExecuteScalar(sql))
        sql = "select count(*) from log where DIGBAR='N'"
        y = Convert.ToInt32(dm.ExecuteScalar(sql))
        z = x + y
        submit_digi.Text = x.ToString
        avail_digi.Text = y.ToString
        total_digi.Text = z.ToString

    End Sub

    Private Sub Score_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps the form object alive, so it can be shown again with its
        ' labels and isActive flag intact.
        e.Cancel = True
        ' Restoring the Normal state first means Top and Left below are saved as normal-window
        ' coordinates, not those of a minimized or maximized window.
        If Not Me.WindowState = FormWindowState.Normal Then
            WindowState = FormWindowState.Normal
        End If
        ' Each write uses the same section and key as the matching read in Score_Activated.
        ini.WriteInteger("Scoreboard", "top", Me.Top)
        ini.WriteInteger("Scorboard", "left", Me.Left)
        Me.Hide()
    End Sub

    Private Sub Score_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
