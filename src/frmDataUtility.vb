Imports System.Data.SQLite

Public Class frmDataUtility
    Dim isActive As Boolean = False
    Dim tablename As String = ""
    Public isshowing = False
    Dim WithEvents da As SQLite.SQLiteDataAdapter
    Dim ds As DataSet
    Dim cmd As SQLiteCommand
    Private Sub frmDataUtility_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' The colors are applied only on the first activation.
        If isActive = False Then
            Me.BackColor = FormColor
            Me.ForeColor = LabelColor
            isActive = True
        End If
    End Sub
    Sub Execute(ByVal sql As String, name As String)
        ' note that field names must be predefined for this to work
        MainForm.Cursor = Cursors.AppStarting
        ' This lets the AppStarting cursor paint before the fill blocks the UI thread. The Shown
        ' handler restores the default cursor.
        Application.DoEvents()
        tablename = name
        lblName.Text = tablename
        cmd = New SQLiteCommand(sql)
        da = New SQLiteDataAdapter(cmd)
        ' The builder generates the insert, update and delete commands that da.Update uses on
        ' close. It depends on the select returning a primary key column.
        Dim cb As New SQLiteCommandBuilder(da)
        ds = New DataSet
        ' This replaces the connectionless command above with one bound to cn, which Fill and the
        ' builder need.
        da.SelectCommand = New SQLite.SQLiteCommand(sql, cn)
        da.Fill(ds, tablename)
        bs1.DataSource = ds.Tables(tablename)
        BindingNavigator1.BindingSource = bs1
        Dim handle As IntPtr = dgv.Handle    ' Mono rebuilds a bound grid's columns when its handle is made: made first, the settings below hold.
        dgv.DataSource = bs1
        ' Every query passed in must return a pkey column. A missing column gives Nothing here and
        ' throws.
        dgv.Columns("pkey").Visible = False    ' hide the pkey column
        Label1.Visible = tablename.Contains("Country")
        ' Table names are matched by substring, and the first matching branch wins. Each width
        ' array sets columns 0 to its upper bound, so the grid must have at least that many
        ' columns.
        If tablename.Contains("Contest") Then
            search.Visible = False
            btnSearch.Visible = False
            lblSearch.Text = ""
            Dim i As Integer
            For i = 0 To wdContest.GetUpperBound(0)
                dgv.Columns(i).Width = wdContest(i)
            Next
        ElseIf tablename.Contains("Country") Then
            search.Visible = True
            btnSearch.Visible = True
            lblSearch.Text = "Country Name"
            dgv.AutoResizeColumns()
        ElseIf tablename.Contains("County") Then
            search.Visible = True
            btnSearch.Visible = True
            lblSearch.Text = "County Name"
            dgv.AutoResizeColumns()
        ElseIf tablename.Contains("EPC") Then
            search.Visible = True
            btnSearch.Visible = True
            lblSearch.Text = "Callsign"
            Dim i As Integer
            For i = 0 To wdEPC.GetUpperBound(0)
                dgv.Columns(i).Width = wdEPC(i)
            Next
        ElseIf tablename.Contains("P070") Then
            search.Visible = True
            btnSearch.Visible = True
            lblSearch.Text = "Callsign"
            Dim i As Integer
            For i = 0 To wd070.GetUpperBound(0)
                dgv.Columns(i).Width = wd070(i)
            Next
        ElseIf tablename.Contains("State") Then
            search.Visible = False
            btnSearch.Visible = False
            lblSearch.Text = ""
            Dim i As Integer
            For i = 0 To wdState.GetUpperBound(0)
                dgv.Columns(i).Width = wdState(i)
            Next
        ElseIf tablename.Contains("User") Then
            search.Visible = True
            btnSearch.Visible = True
            lblSearch.Text = "Callsign or Ten-Ten"
            Dim i As Integer
            For i = 0 To wdDB95.GetUpperBound(0)
                dgv.Columns(i).Width = wdDB95(i)
            Next
        ElseIf tablename.Contains("Mode") Then
            search.Visible = False
            btnSearch.Visible = False
            lblSearch.Text = ""
            Dim i As Integer
            For i = 0 To wdModes.GetUpperBound(0)
                dgv.Columns(i).Width = wdModes(i)
            Next
        ElseIf tablename.Contains("Prefix") Then
            search.Visible = True
            btnSearch.Visible = True
            lblSearch.Text = "Prefix"
            Dim i As Integer
            For i = 0 To wdPrefix.GetUpperBound(0)
                dgv.Columns(i).Width = wdPrefix(i)
            Next
            ' Prefix queries must return a dummy column.
            dgv.Columns("dummy").Visible = False    ' hide the dummy column
        ElseIf tablename.Contains("Zip") Then
            search.Visible = True
            btnSearch.Visible = True
            lblSearch.Text = "@Zicode, !City, #County"
            Dim i As Integer
            For i = 0 To wdzips.GetUpperBound(0)
                dgv.Columns(i).Width = wdzips(i)
            Next
            ' Zip queries must return a Country column.
            dgv.Columns("country").Visible = False    ' hide the country column
        Else
            dgv.AutoResizeColumns()
        End If
        If name.Contains("County") Then
            btnUpdate.Visible = True
            btnUpdate.Enabled = True
        Else
            btnUpdate.Visible = False
        End If
    End Sub

    Private Sub frmDataUtility_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' make header(RasterHeader) bold
        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
    End Sub

    Private Sub btnDismiss_Click(sender As Object, e As EventArgs) Handles btnDismiss.Click
        Me.Close()
    End Sub

    Private Sub frmDataUtility_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        MainForm.Cursor = Cursors.Default
    End Sub

#Region "Column widths"
    ' 5 is a column's narrowest width (its MinimumWidth); a width below it throws under Mono.
    Dim wdContest() As Integer = {138, 275, 5}
    Dim wdCountry() As Integer = {59, 247, 43, 40, 62, 76, 40, 61, -1}
    Dim wdCounty() As Integer = {43, 154, 100, 100, 150, -1}
    Dim wdEPC() As Integer = {110, 65, 5}
    Dim wdModes() As Integer = {105, 5, 55, 55}
    Dim wd070() As Integer = {86, 65, 5}
    Dim wdState() As Integer = {36, 122, 76, 5}
    Dim wdPrefix() As Integer = {5, 59, 153, 5}
    Dim wdDB95() As Integer = {70, 100, 150, 200, 5}
    Dim wdzips() As Integer = {56, 350, 68, 200, 150, 150, 88, 68}

#End Region

#Region "Search"

    Private Sub Search_Users()
        Dim searchfor As String = search.Text.ToUpper
        Dim srch As String
        ' Numeric input searches TENTEN exactly, for example "123" gives TENTEN = 123. Other input
        ' matches a callsign prefix, for example "w1" gives CALLSIGN LIKE 'W1%'. Empty input
        ' clears the filter.
        If Not IsNumeric(searchfor) Then
            ' Single quotes are doubled so the text stays inside the filter's string literal.
            srch = "CALLSIGN LIKE '" + searchfor.Replace("'", "''") + "%'"
        Else
            srch = "TENTEN = " + searchfor
        End If
        If searchfor <> "" Then
            bs1.Filter = srch
        Else
            search.Text = ""
            bs1.Filter = ""
        End If
    End Sub

    Private Sub Search_Country()
        Dim searchfor As String = search.Text.ToUpper
        Dim srch As String
        srch = "name like '" + searchfor.Replace("'", "''") + "%'"
        If searchfor <> "" Then
            bs1.Filter = srch
        Else
            search.Text = ""
            bs1.Filter = ""
        End If
    End Sub

    Private Sub Search_State()
        Dim searchfor As String = search.Text.ToUpper
        Dim srch As String
        srch = "name like '" + searchfor.Replace("'", "''") + "%'"
        If searchfor <> "" Then
            bs1.Filter = srch
        Else
            search.Text = ""
            bs1.Filter = ""
        End If
    End Sub

    Private Sub Search_Like(column As String)
        Dim searchfor As String = search.Text.ToUpper
        If searchfor <> "" Then
            bs1.Filter = column + " like '" + searchfor.Replace("'", "''") + "%'"
        Else
            search.Text = ""
            bs1.Filter = ""
        End If
    End Sub
#End Region

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If tablename.Contains("User") Then
            Search_Users()
        ElseIf tablename.Contains("Country") Then
            Search_Country()
        ElseIf tablename.Contains("County") Then
            ' County tables reuse the name-prefix search.
            Search_State()
        ElseIf tablename.Contains("Zip") Then
            Search_Zip()
        ElseIf tablename.Contains("EPC") Or tablename.Contains("P070") Then
            Search_Like("callsign")
        ElseIf tablename.Contains("Prefix") Then
            ' The old prefix is the one a callsign starts with, which the country look-up matches.
            Search_Like("old")
        End If
        ' The rows found are kept by their pkey, so an edit never takes a row out of the view: Mono's
        ' grid breaks rows when one leaves it. Rows added and not yet saved have no pkey.
        If bs1.Filter <> "" Then
            bs1.Filter = "pkey IN (0" & String.Concat(ds.Tables(tablename).Select("(" & bs1.Filter & ") AND pkey IS NOT NULL").Select(Function(r) "," & r("pkey").ToString)) & ")"
        End If
    End Sub
    Private Sub Search_Zip()
        Dim srch As String = ""
        Dim searchfor As String = search.Text
        ' The first character picks the column, for example "@021" gives ZIP like '021%'. Text
        ' without a prefix leaves srch empty, so the filter is cleared. No search sorts: Mono's grid
        ' breaks rows when an edit moves a row in a sorted view, so the rows keep their order.
        If searchfor.StartsWith("@") Then
            srch = "ZIP like '" + searchfor.Substring(1).Replace("'", "''") + "%'"
        ElseIf searchfor.StartsWith("!") Then
            srch = "CITY LIKE '" + searchfor.Substring(1).Replace("'", "''") + "%'"
        ElseIf searchfor.StartsWith("#") Then
            srch = "COUNTY LIKE '" + searchfor.Substring(1).Replace("'", "''") + "%'"
        End If
        If searchfor <> "" Then
            bs1.Filter = srch

        Else
            search.Text = ""
            bs1.Filter = ""
            bs1.Sort = ""
        End If
    End Sub


    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' The row goes straight into the table and its first cell is made current for typing, the
        ' search's filter cleared: under Mono the grid's own new row and BindingSource.AddNew save blank or doubled rows.
        bs1.RemoveFilter()
        ds.Tables(tablename).Rows.Add()
        dgv.CurrentCell = dgv.Rows(dgv.RowCount - 1).Cells(dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
        dgv.Focus()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        ' Runs before the navigator's own Delete: a cell left in edit under a removed row breaks Mono's grid.
        ' The edit goes with its row, so text the column can't take doesn't keep the cell in edit.
        dgv.CancelEdit()
        dgv.EndEdit()
    End Sub

    Private Sub bs1_ListChanged(sender As Object, e As ComponentModel.ListChangedEventArgs) Handles bs1.ListChanged
        ' After a Delete, Mono's grid leaves the navigator one row past the row it lights: the lit row is made current.
        If e.ListChangedType = ComponentModel.ListChangedType.ItemDeleted AndAlso dgv.CurrentRow IsNot Nothing Then bs1.Position = dgv.CurrentRow.Index
    End Sub

    Private Sub da_RowUpdated(sender As Object, e As Common.RowUpdatedEventArgs) Handles da.RowUpdated
        ' A row added in this visit is read back as saved (its new pkey, and the defaults of the columns
        ' left empty), so a later update or delete of it finds the row.
        If e.StatementType = StatementType.Insert Then
            Dim saved As New DataTable
            Call New SQLiteDataAdapter(New SQLiteCommand("select * from (" & da.SelectCommand.CommandText & ") where pkey = last_insert_rowid()", cn)).Fill(saved)
            e.Row.ItemArray = saved.Rows(0).ItemArray
        End If
    End Sub

    Private Sub dgv_KeyUp(sender As Object, e As KeyEventArgs) Handles dgv.KeyUp
        ' if we're on a 'deleted' country record, then show its notes
        If tablename.Contains("Country") AndAlso e.KeyCode = Keys.D AndAlso e.Modifiers = Keys.Control AndAlso dgv.SelectedRows.Count > 0 AndAlso dgv.SelectedRows.Item(0).Cells("deleted").Value.ToString = "Y" Then
            Dim msg As String = dgv.SelectedRows.Item(0).Cells("Notes").Value.ToString
            MessageBox.Show(Me, msg, "Delete Country")
        End If
    End Sub

    ''' <summary>
    ''' Execute must have run before the form closes, because ds and da are set only there. Edits
    ''' reach the database through the commands generated by the builder attached in Execute, on
    ''' closing and on the Update button. EndEdit first ends the edit of the current row, which
    ''' HasChanges does not see before.
    ''' </summary>
    Private Sub frmDataUtility_FormClosing(sender As Object, e As EventArgs) Handles MyBase.FormClosing, btnUpdate.Click
        bs1.EndEdit()
        ' A row added and left empty is not saved.
        For Each r As DataRow In ds.Tables(tablename).Select("", "", DataViewRowState.Added)
            If String.Concat(r.ItemArray) = "" Then r.Delete()
        Next
        If ds.HasChanges Then
            da.Update(ds, tablename)
        End If

    End Sub

End Class
