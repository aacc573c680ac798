' Moves SQLite log tables between three modes: deletion, archiving and un-archiving. Clicking a
' mode radio button lists the matching table names in Source. Double-clicking a name moves it into
' dest, and OK applies the checked mode to every name in dest. Archiving adds "A" to the front of
' a table name and un-archiving drops the first character, so an archived table leaves the Q95
' listing and shows under AQ95 instead. Each completed action empties dest and disables OK.
Imports System.Data
Public Class ArchiveContest

    Private Sub ArchiveContest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = FormColor
        ForeColor = LabelColor
    End Sub

    ''' <summary>
    ''' idx comes from the clicked radio button's Tag: 0 and 1 list live Q95 tables, and 2 lists
    ''' archived AQ95 tables. Both lists are cleared first, so switching modes drops any earlier
    ''' picks.
    ''' </summary>
    Private Sub PopulateTable(ByVal idx As Integer)
        Dim sSQL As String = ""
        Source.Items.Clear()
        dest.Items.Clear()
        Select Case idx
            Case 0
                gdDest.Text = "Log tables to Delete"
                sSQL = "select name from sqlite_master where type='table' and name like 'Q95%' order by name"
            Case 1
                gdDest.Text = "Log tables to Archive"
                sSQL = "select name from sqlite_master where type='table' and name like 'Q95%' order by name"
            Case 2
                gdDest.Text = "Log tables to Un-Archive"
                sSQL = "select name from sqlite_master where type='table' and name like 'AQ95%' order by name"
        End Select
        Dim dt As DataTable = dm.GetDataTable(sSQL, "logs")
        For Each r As DataRow In dt.Rows
            Source.Items.Add(r("name").ToString)
        Next
        ' dest was just cleared, so this leaves OK disabled until a name is moved across.
        btnOK.Enabled = dest.Items.Count > 0
    End Sub

    Private Shared Function QuoteName(ByVal name As String) As String
        ' Wraps the name in double quotes and doubles any quote inside it, so a table named Q95"x
        ' becomes "Q95""x" and SQLite reads it as one identifier.
        Return """" & name.Replace("""", """""") & """"
    End Function

    Private Sub ArchiveItems()
        Dim sSQL As String
        For Each s As String In dest.Items
            ' For example, Q95ABC is renamed to AQ95ABC.
            sSQL = "alter table " & QuoteName(s) & " rename to " & QuoteName("A" & s)
            dm.ExecuteNonQuery(sSQL)
        Next
        dest.Items.Clear()
        btnOK.enabled=false
        MessageBox.Show(Me, "Archive Operation Complete")
    End Sub
    Private Sub DeleteItems()
        Dim slogs As String = "This action will remove these logs from the database.  Are you sure"
        If MessageBox.Show(Me, slogs, "Delete Operations", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Dim sSQL As String
            For Each s As String In dest.Items
                sSQL = "Drop table " & QuoteName(s)
                dm.ExecuteNonQuery(sSQL)
            Next
        Else
            ' Answering No keeps dest and the enabled OK button as they were.
            Return
        End If
        dest.Items.Clear()
        btnOK.Enabled = False
        MessageBox.Show(Me, "Delete Operation Complete")
    End Sub
    Private Sub UnArchiveItems()
        Dim sSQL As String
        For Each s As String In dest.Items
            ' Substring(1) removes the leading A, so AQ95ABC returns to Q95ABC.
            sSQL = "Alter table " & QuoteName(s) & " rename to " & QuoteName(s.Substring(1))
            dm.ExecuteNonQuery(sSQL)
        Next
        dest.Items.Clear()
        btnOK.Enabled = False
        MessageBox.Show(Me, "Unarchive Operation Complete")
    End Sub
    
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles rbDelete.Click, rbArcive.Click, rbUnArchive.Click
        Dim rb As RadioButton = CType(sender, RadioButton)
        PopulateTable(CInt(rb.Tag))
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If rbDelete.Checked Then
            DeleteItems()
            Return
        End If
        If rbArcive.Checked Then
            ArchiveItems()
            Return
        End If
        If rbUnArchive.Checked Then
            UnArchiveItems()
            Return
        End If

    End Sub

    Private Sub Source_DoubleClick(sender As Object, e As EventArgs) Handles Source.DoubleClick
        If Source.SelectedItem Is Nothing Then Return
        dest.Items.Add(Source.SelectedItem)
        ' The name leaves Source so it cannot be added to dest twice.
        Source.Items.Remove(Source.SelectedItem)
        btnOK.Enabled = dest.Items.Count > 0
    End Sub
End Class
