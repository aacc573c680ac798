Public Class Revert
  ''' <summary>
  ''' Defaults match the Tag 0 case, so the table name and log column stay paired before any radio
  ''' button is clicked.
  ''' </summary>
  Dim tablename As String = "[10x_bar]"
  Dim barind = "BAR"
  Dim _date As String
  Dim table As DataTable
  Private Sub Revert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.BackColor = Module1.FormColor
    Me.ForeColor = Module1.LabelColor
    dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
  End Sub

  ''' <summary>
  ''' All eight radio buttons share this handler. The Tag picks a bar table and the log column with
  ''' the same prefix, and a Tag outside 0 to 7 keeps the previous pair.
  ''' </summary>
  Private Sub rb10xbar_Click(sender As Object, e As EventArgs) Handles rb10xbar.Click, rbcwbar.Click, rbdxcountry.Click, rbPrefix.Click, rbcounty.Click, rbDigital.Click, rbMobile.Click, rbvp.Click
    Dim barat As RadioButton = sender
    Me.cbodate.Items.Clear()
    ' Cleared so Process cannot act on rows loaded from the previously chosen table.
    table = Nothing
    Select Case barat.Tag
      Case 0
        tablename = "[10x_bar]"
        barind = "BAR"
      Case 1
        tablename = "[co_bar]"
        barind = "COBAR"
      Case 2
        tablename = "[cw_bar]"
        barind = "CW"
      Case 3
        tablename = "[dig_bar]"
        barind = "DIGBAR"
      Case 4
        tablename = "[dx_bar]"
        barind = "DXBAR"
      Case 5
        tablename = "[m_bar]"
        barind = "MBAR"
      Case 6
        tablename = "[pfx_bar]"
        barind = "PXBAR"
      Case 7
        tablename = "[vp_bar]"
        barind = "VPBAR"
    End Select
    Dim sql = "select distinct submitdate from " & tablename & " where submitdate > '2023-12-01'"
    Dim dt As DataTable = dm.GetDataTable(sql, "dates")
    For Each dr As DataRow In dt.Rows
      Dim da As Date = dr(0)
      ' The yyyy-MM-dd text is later compared with submitdate as a quoted string in both the
      ' select and the delete.
      cbodate.Items.Add(da.ToString("yyyy-MM-dd"))
    Next
  End Sub

  Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
    ' Process does nothing until a date has been picked for the current table.
    If table Is Nothing Then Return
    dm.ExecuteNonQuery("Begin Transaction")
    Dim ckey As String
    ' Each displayed row's reckey is a log pkey whose flag column is reset to 'N' before that
    ' date's rows are deleted.
    For Each dr As DataRow In table.Rows
      ckey = dr.Item("reckey").ToString
      Dim sql = "update log set " & barind & "='N' where pkey=" & ckey
      dm.ExecuteNonQuery(sql)
    Next
    Dim sqla = "delete from " & tablename & " where submitdate='" & cbodate.SelectedItem & "'"
    dm.ExecuteNonQuery(sqla)
    ' The updates and the delete share the transaction opened above and are committed together.
    dm.ExecuteNonQuery("Commit Transaction")
    Scoreboard.Refreshme()
    MessageBox.Show(Me, "Revert process completed", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
  End Sub

  Private Sub cbodate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodate.SelectedIndexChanged
    _date = CStr(cbodate.SelectedItem)
    Dim sql = "select * from " & tablename & " where submitdate='" & _date & "'"
    ' Replaces table, so Process acts only on the rows now shown in the grid.
    table = dm.GetDataTable(sql, "reveresed")
    dgv.DataSource = table
  End Sub
End Class
