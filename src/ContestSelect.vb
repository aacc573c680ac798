' Fills a combo box with contest names and, on each selection, stores the matching Q95 table name
' in tablename for the caller to read.
Imports System.Data
Public Class ContestSelect
    Public tablename As String
    Private newcontest As Boolean
    Public Sub New(ByVal sender As Object, ByVal isnew As Boolean)
        InitializeComponent()
        newcontest = isnew
        If newcontest Then
            lblDef.Text = "Select a new Contest Event name"
            ProcessNew()
        Else
            lblDef.Text = "Select an existing Contest"
            ProcessExisting()
        End If
    End Sub
    Private Sub ProcessExisting()
        ' LIKE 'Q95%' matches any table starting with Q95, but only an exact "Q95_" prefix is
        ' stripped for display.
        Dim sql As String = "select name from sqlite_master where type='table' and name like 'Q95%' order by name"
        Dim s As String
        Dim dt As DataTable = dm.GetDataTable(sql, "contest names")
        cboContest.Items.Clear()
        For Each row As Object In dt.Rows
            s = row("name").ToString.Replace("Q95_", "")
            cboContest.Items.Add(s)
        Next
    End Sub
    Private Sub ProcessNew()
        Dim sql As String = "Select name from Contest"
        Dim dt As DataTable = dm.GetDataTable(sql, "contest names")
        For Each row As Object In dt.Rows
            cboContest.Items.Add(row("name").ToString)
        Next
    End Sub

    Private Sub cboContest_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboContest.SelectedIndexChanged
        ' tablename stays Nothing until the user picks an item.
        tablename = CStr(cboContest.SelectedItem)
        If newcontest Then
            ' A new "Spring Sprint" becomes Q95_ plus the current year plus _Spring_Sprint, with
            ' spaces turned into underscores.
            tablename = "Q95_" & Now.Year.ToString + "_" + tablename.Replace(" ", "_")
        Else
            ' Puts back the prefix that ProcessExisting removed, which recovers the stored table
            ' name.
            tablename = "Q95_" & tablename
        End If
    End Sub

    Private Sub ContestSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub
End Class
