''' <summary>
''' Fills a state picker from the state table with "ALL" first, and each selection then queries
''' co_bar, binds the rows through bs1 to dgv, sizes columns and hides Submitted. Load adds every
''' item before setting index 0, which runs the first query.
''' </summary>
Public Class ShowCoBar
    Private Sub ShowCoBar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = appIcon
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)

        ' Added before the state IDs so index 0 always means every row.
        cboState.Items.Add("ALL")
        Dim sql As String
        sql = "select ID from state order by ID"
        Dim dt As DataTable = dm.GetDataTable(sql, "states")
        For Each drt As DataRow In dt.Rows
            cboState.Items.Add(drt("ID").ToString)
        Next
        Dim handle As IntPtr = dgv.Handle    ' Mono rebuilds a bound grid's columns when its handle is made: made first, the settings below hold.
        cboState.SelectedIndex = 0 ' load datagridview

    End Sub

    Private Sub cboState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboState.SelectedIndexChanged
        Dim myState As String = cboState.SelectedItem
        Dim sql As String = ""
        If myState = "ALL" Then
            sql = "select * from co_bar order by state,county"
        Else
            ' Apostrophes are doubled so the ID stays inside the SQL literal.
            sql = "select * from co_bar where state='" & Replace(myState, "'", "''") & "' order by county"
        End If

        Dim dt As DataTable = dm.GetDataTable(sql, "county")

        bs1.DataSource = dt
        dgv.DataSource = bs1
        ' Runs after binding so widths fit the new rows.
        dgv.AutoResizeColumns()

        dgv.Columns("Submitted").Visible = False
    End Sub
End Class
