' Loads a country and prefix CSV into a grid for review, then replaces the contents of the country
' and prefix tables with the grid's rows. Button1 parses the file into a DataTable with ten fixed
' columns and binds it to DataGridView1. btnUpdate reads only that grid, so it writes nothing
' useful until a file has been imported. The update deletes both tables and runs every insert
' through dm inside one transaction, so a failure part-way leaves the tables unchanged.
Imports System.Data.SQLite
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class UpdateCountry
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        OpenFileDialog1.Filter = "CSV Files (*.csv)|*.csv|All Files (*.*)|*.*"
        OpenFileDialog1.FileName = "" ' Clear previous selection

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim csvFilePath As String = OpenFileDialog1.FileName


            ' Create a DataTable
            Dim dt As New DataTable()

            Try
                ' Use TextFieldParser to properly parse the CSV file
                Using parser As New TextFieldParser(csvFilePath)
                    parser.SetDelimiters(",")
                    parser.HasFieldsEnclosedInQuotes = True ' Handles quoted fields

                    ' Read column headers
                    Dim headers As String() = New String() {"Prefix", "Country", "DXCC", "CONT", "Zone", "CQ_Zone", "Latitude", "Longitude", "Offset", "Prefixs"}
                    ' The column names come from this list, not from the file, so the file's
                    ' fields must appear in this order.
                    For Each header As String In headers
                        dt.Columns.Add(New DataColumn(header))
                    Next

                    ' Read data rows
                    While Not parser.EndOfData
                        Dim fields As String() = parser.ReadFields()

                        ' Ensure the number of fields matches the number of columns
                        If fields.Length = dt.Columns.Count Then
                            ' Fields map to columns by position. A line with ten fields fills
                            ' Prefix through Prefixs in file order. A line with any other count
                            ' shows one warning for that line and is not added.
                            dt.Rows.Add(fields)
                        Else
                            MessageBox.Show("Warning: Skipping a row due to inconsistent number of fields.", "Data Import Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End While
                End Using

                ' Bind the DataTable to the DataGridView
                DataGridView1.DataSource = dt

                ' Optional: Adjust DataGridView column sizes for better display
                DataGridView1.AutoResizeColumns()
            Catch ex As Exception
                ' The grid is bound only after the whole file has parsed, so an error here leaves
                ' the previous grid contents in place.
                MessageBox.Show("Error importing CSV file: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnDismiss_Click(sender As Object, e As EventArgs) Handles btnDismiss.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Opens the help PDF from the application folder with the shell's default viewer.
        ShellExecute(Me.Handle, "open", ApplicationFolder + "CountryUpdate.pdf", vbNullString, "C:\", vbNormalFocus)
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim strsql As String
        ' The deletes and every insert in the loop run between this and the commit after it.
        dm.ExecuteNonQuery("Begin Transaction")
        Try
            ' Both tables are emptied first so the grid fully replaces their contents rather than
            ' merging with them.
            strsql = "delete from country"
            dm.ExecuteNonQuery(strsql)
            strsql = "delete from prefix"
            dm.ExecuteNonQuery(strsql)
            ' Loop over the rows of the DataGridView to populate the variables.
            Dim row As DataGridViewRow
            ' Rows with no Prefix value, such as the grid's blank new-entry row, are skipped.
            For Each row In DataGridView1.Rows
                ' Check that the row is not empty.
                If row.Cells("Prefix").Value Is Nothing OrElse IsDBNull(row.Cells("Prefix").Value) Then Continue For

                ' Store the Prefix value of the current row.
                Dim prefix As String = row.Cells("Prefix").Value.ToString()
                Dim name As String = row.Cells("Country").Value.ToString().Replace("'", "''")
                ' These assignments convert the cell text implicitly. A non-numeric value throws,
                ' which triggers the rollback below.
                Dim dxcc As Integer = row.Cells("DXCC").Value
                Dim cont As String = row.Cells("CONT").Value.ToString()
                Dim zone As Integer = row.Cells("Zone").Value
                Dim lat As Single = row.Cells("Latitude").Value
                ' The sign is flipped, so 75.5 in the file is stored as -75.5.
                Dim lon As Single = row.Cells("Longitude").Value * -1.0
                Dim prefixes As New List(Of String)
                ' For "K W N(5) AA[6];", removing the semicolon and splitting on spaces gives K,
                ' W, N(5) and AA[6]. The loop below cuts each item at a bracket, giving K, W, N
                ' and AA.
                Dim prefixStrings As String() = row.Cells("prefixs").Value.ToString().Replace(";", "").Split(" "c)

                For Each item As String In prefixStrings
                    If item.Contains("(") Then
                        prefixes.Add(item.Substring(0, item.IndexOf("(")))
                    ElseIf item.Contains("[") Then
                        prefixes.Add(item.Substring(0, item.IndexOf("[")))
                    Else
                        prefixes.Add(item)
                    End If
                Next

                For Each item As String In prefixes
                    ' Each listed prefix is stored as an old value mapped to the row's Prefix as
                    ' the new value. Quotes are doubled so the text stays a valid SQL literal.
                    strsql = "insert into prefix (new,old) values ('" & prefix.Replace("'", "''") & "','" & item.Replace("'", "''") & "')"
                    dm.ExecuteNonQuery(strsql)
                Next

                strsql = "insert into country (prefix,name,zone,cont,latitude,longitude,dxcc,deleted) values("
                strsql &= "'" & prefix.Replace("'", "''") & "','" & name & "'," & zone.ToString() & ",'" & cont.Replace("'", "''") & "',"
                strsql &= lat.ToString(Globalization.CultureInfo.InvariantCulture) & "," & lon.ToString(Globalization.CultureInfo.InvariantCulture) & "," & dxcc.ToString() & ",'N')"
                dm.ExecuteNonQuery(strsql)
                ' The row is highlighted and made current so progress is visible as each row is
                ' written.
                row.DefaultCellStyle.BackColor = Color.Yellow
                DataGridView1.CurrentCell = row.Cells(0)
            Next

            dm.ExecuteNonQuery("commit")
        Catch
            ' The rollback restores both tables. The exception is then rethrown, so the completion
            ' message is not shown.
            dm.ExecuteNonQuery("rollback")
            Throw
        End Try
        MessageBox.Show(Me, "Update is complete")
    End Sub
End Class
