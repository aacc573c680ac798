''' <summary>
''' Fills a list with the pairs of ten numbers stored in OMXYL, lets the user search it and, when a
''' row is selected, shows when each number was last logged. The load handler runs a separate
''' members or log query for every field of each pair, then colors each half of the row by whether
''' the number is in the log and whether its member has status 2. btnSearch_Click stores the search
''' text and calls SearchListView, which scans rows from NxtStrtRow. The selection handler reads the
''' row's columns by index, so it depends on the column order built at load.
''' </summary>
Public Class frmomxyl
    ''' <summary>
    ''' Search text; while it is empty SearchListView does nothing.
    ''' </summary>
    Dim SrchParameter As String = ""
    ''' <summary>
    ''' Row index where the next scan begins: one past the last match, or 0 after a miss or a new
    ''' search.
    ''' </summary>
    Dim NxtStrtRow As Integer = 0
    Private Sub frmomxyl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = FormColor
        ForeColor = LabelColor
        Dim str As String = "select * from OMXYL"
        Dim dt As DataTable = dm.GetDataTable(str, "omxyl")
        For Each dr As DataRow In dt.Rows
            Dim pair1 As String = dr.Item("Pair1").ToString
            Dim pair2 As String = dr.Item("Pair2").ToString

            Dim Callsign1 As String = dm.ExecuteScalar("select callsign from members where ten=" & pair1)
            Dim Callsign2 As String = dm.ExecuteScalar("select callsign from members where ten=" & pair2)
            Dim Name1 As String = dm.ExecuteScalar("select name from members where ten=" & pair1)
            Dim Name2 As String = dm.ExecuteScalar("select name from members where ten=" & pair2)

            'Now check if you have worked these pairs
            Dim Worked1 as Boolean = (dm.ExecuteScalar("select tenten from log where tenten="  & pair1) <> "")
            ' As with Worked1, the flag is true when the log query returns non-empty text.
            Dim Worked2 as Boolean = (dm.ExecuteScalar("select tenten from log where tenten="  & pair2) <> "")

            'And check if any of them is silent key
            Dim sk1 As String = dm.ExecuteScalar("select ten from members where ten=" & pair1 & " and status=2")
            Dim sk2 As String = dm.ExecuteScalar("select ten from members where ten=" & pair2 & " and status=2")
            ' Status 2 marks a member as silent key, per the comment above.
            Dim ssk1 as Boolean = (sk1 <> "") 
            Dim ssk2 as Boolean = (sk2 <> "") 

            ' Columns are 0 number1, 1 callsign1, 2 name1, 3 number2, 4 callsign2, 5 name2;
            ' ListView1_ItemSelectionChanged reads indexes 0, 1, 3 and 4.
            Dim pair As New ListViewItem(pair1)
            With pair
                ' Without this, the subitems would ignore their own BackColor and use the item's
                ' style.
                .UseItemStyleForSubItems = False
                .SubItems.Add(Callsign1)
                .SubItems.Add(Name1)
                .SubItems.Add(pair2)
                .SubItems.Add(Callsign2)
                .SubItems.Add(Name2)
            End With
            ListView1.Items.Add(pair)

            ' Left half: logged and status 2 gives plum, logged only lime green, status 2 only
            ' red, neither keeps the default color.
            If Worked1 And ssk1 then
                pair.backcolor=Color.plum
                pair.subitems(1).backcolor=Color.plum
                pair.subitems(2).backcolor=Color.plum
            elseif Worked1 and not ssk1 then
                pair.backcolor=Color.LimeGreen
                pair.subitems(1).backcolor=Color.LimeGreen
                pair.subitems(2).backcolor=Color.LimeGreen
            elseif not Worked1 and ssk1 then
                pair.backcolor=Color.Red
                pair.subitems(1).backcolor=Color.Red
                pair.subitems(2).backcolor=Color.Red
            end if

            ' Same rule for the right half, columns 3 to 5.
            If Worked2 And ssk2 then
                pair.subitems(3).backcolor=Color.plum
                pair.subitems(4).backcolor=Color.plum
                pair.subitems(5).backcolor=Color.plum
            elseif Worked2 and not ssk2 then
                pair.subitems(3).backcolor=Color.LimeGreen
                pair.subitems(4).backcolor=Color.LimeGreen
                pair.subitems(5).backcolor=Color.LimeGreen
            elseif not Worked2 and ssk2 then
                pair.subitems(3).backcolor=Color.Red
                pair.subitems(4).backcolor=Color.Red
                pair.subitems(5).backcolor=Color.Red
            end if
        Next
    End Sub

    ''' <summary>
    ''' Searches every column of each row from NxtStrtRow down, ignoring case, and selects, scrolls
    ''' to and focuses the first match; for a match in row 4, NxtStrtRow becomes 5.
    ''' </summary>
    Private Sub SearchListView()
        If ListView1.Items.Count > 0 Then
            If SrchParameter <> "" Then
                Dim i, j, strtrow As Integer
                Dim idx As Integer = -1
                strtrow = NxtStrtRow
                For i = strtrow To ListView1.Items.Count - 1
                    For j = 0 To ListView1.Columns.Count - 1
                        ' InStr gives a 1-based position, or 0 when the text is absent.
                        If InStr(1, ListView1.Items(i).SubItems(j).Text.ToLower, SrchParameter.ToLower) > 0 Then
                            idx = i
                            NxtStrtRow = i + 1
                            Exit For
                        End If
                    Next
                    ' The Exit For above leaves only the column loop; this one stops the row loop.
                    If idx > -1 Then Exit For
                Next
                ' On a miss, the search resets to the top and the text is highlighted for
                ' retyping.
                If idx = -1 Then
                    MsgBox("Not found.")
                    NxtStrtRow = 0
                    TextBox1.SelectAll()
                    TextBox1.Select()
                    Exit Sub
                End If
                ListView1.Items(idx).Selected = True
                ListView1.Items(idx).EnsureVisible()
                ListView1.Select()
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Blank input returns early and leaves SrchParameter and NxtStrtRow unchanged.
        If String.IsNullOrWhiteSpace(Textbox1.text) then Exit sub
            SrchParameter = Textbox1.text
            ' Each click scans from the first row.
            NxtStrtRow = 0
            SearchListView()
    End Sub
    ''' <summary>
    ''' Index of the row whose message was shown last; -1 until one has been shown.
    ''' </summary>
    Dim selectedidx As Integer = -1

    Private Sub ListView1_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        ' The event also fires when a row is deselected, and reselecting the same row would repeat
        ' the message.
        If selectedidx = e.ItemIndex OrElse Not e.IsSelected Then Exit Sub

        Dim item As ListViewItem = e.Item
        Dim ten As String = item.subitems(0).text
        Dim callsign As String = item.subitems(1).text
        Dim ten2 As String = item.subitems(3).text
        Dim callsign2 As String = item.subitems(4).text
        ' Newest first, so Rows(0) holds the latest contact for that number.
        Dim DTpaired1 As DataTable = dm.GetDataTable("select * from log where tenten=" & ten & " order by Date_time desc", "pair1")
        Dim DTpaired2 As DataTable = dm.GetDataTable("select * from log where tenten=" & ten2 & " order by Date_time desc", "pair2")
        Dim msg As String = ""
        If DTpaired1.Rows.Count > 0 Then
            msg += ("For Ten-Ten: " & ten & "  " & callsign & vbCrLf)
            msg += ("Last worked on: " & DTpaired1.Rows(0).Item("Date_time").ToString)
        Else
            msg += ("For Ten-Ten: " & ten & "  " & callsign & vbCrLf)
            msg += ("You have not worked this Ten-Ten Number")
        End If
        msg += vbCrLf & vbCrLf
        If DTpaired2.Rows.Count > 0 Then
            msg += ("For Ten-Ten: " & ten2 & "  " & callsign2 & vbCrLf)
            msg += ("Last worked on: " & DTpaired2.Rows(0).Item("Date_time").ToString)
        Else
            msg += ("For Ten-Ten: " & ten2 & "  " & callsign2 & vbCrLf)
            msg += ("You have not worked this Ten-Ten Number")
        End If
        ' Shown with Me as owner, so the message box stays in front of this form.
        MessageBox.Show(Me, msg, "Worked Status", MessageBoxButtons.OK, MessageBoxIcon.Information)

        'Remember the last shown item
        selectedidx = e.ItemIndex
    End Sub

End Class
