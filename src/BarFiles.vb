''' <summary>
''' Shows a database table in a grid and saves it as a CSV file for a spreadsheet. ShowTable fetches
''' every row in sorted order, binds them to the grid with pkey hidden and shows the row count. It
''' then writes the CSV and shows the form owned by MainForm. Load only sets the colours and bolds
''' the column headers.
''' </summary>
Public Class BarFiles
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
    Private Sub BarFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = FormColor
        ForeColor = LabelColor
        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
    End Sub
    Sub ShowTable(ByVal table As String)
        MainForm.Cursor = Cursors.WaitCursor                        'set the cursor
        Dim fname As String = "C:\Win1010\" & table.Replace("[", "").Replace("]", "") & ".csv"
        Dim sql As String
        If table.Contains("vp") Then
            sql = "select * from " & table & " order by vp"
        Else
            sql = "select * from " & table & " order by tenten"
        End If
        Dim VDt As DataTable = dm.GetDataTable(sql, table)
        Dim handle As IntPtr = dgv.Handle    ' Mono rebuilds a bound grid's columns when its handle is made: made first, the settings below hold.
        dgv.DataSource = VDt
        dgv.Columns("pkey").Visible = False
        dgv.AutoResizeColumns()
        lblRecords.Text = "Total Records: " & VDt.Rows.Count.ToString
        TableToCSV(VDt.Copy(), fname)
        lblFileName.Text = "A File " & fname & " has been createfor import into a spreadsheet"
        Me.Show(MainForm)
        MainForm.Cursor = Cursors.Default
    End Sub
End Class
