' Builds a Worked All States award table from a contact log and writes it into a spreadsheet
' application form. On load, the state table is read once into a list, and each entry's idx is its
' grid row. Each mode (10X, VP, Mobile) rebuilds the grid with one row per state, then queries the
' log once per state for a single matching 10M contact. Any radio-button or check-box click reruns
' whichever mode is checked. Submitting copies the grid into a template workbook, adds the user's
' personal details, saves it to the awards folder and can open the saved file.
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Runtime.InteropServices
Public Class awd_was
    ''' <summary>
    ''' Filled once in load order, so each entry's idx equals its list position; every Create
    ''' routine relies on it being loaded first.
    ''' </summary>
    Dim states As New List(Of _states)
    ''' <summary>
    ''' Hold the last query built; Create10X and CreateMobile both write sql10x.
    ''' </summary>
    Dim sql10x, sqlvp, sqlmobile As String
    ''' <summary>
    ''' Set by whichever Create routine ran last and written to cell A1 by SubmitWAS, so the sheet
    ''' title follows the mode shown in the grid.
    ''' </summary>
    Dim barheader As String
    Private Sub awd_was_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = appIcon
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
        dgv.ColumnHeadersDefaultCellStyle.Font = New Font(dgv.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
        Dim sql As String
        Dim dt As DataTable
        ' Ordering by id fixes the grid row order, because idx is assigned in this row order.
        sql = "select id,name from state order by id"
        dt = dm.GetDataTable(sql, "states")
        Dim cnt As Integer = 0
        For Each dr As DataRow In dt.Rows
            Dim ste As New _states
            ' Position counter, so the first state gets idx 0 and the third gets idx 2; ClearGrid
            ' and the Create routines use it as the grid row number.
            ste.idx = cnt
            ste.key = dr("id").ToString
            ste.value = dr("name").ToString
            states.Add(ste)
            cnt += 1
        Next
    End Sub
    ''' <summary>
    ''' Clears the grid and adds one row per state in list order, so row st.idx is always the row
    ''' just added; column 0 holds the state name.
    ''' </summary>
    Private Sub ClearGrid()
        dgv.Rows.Clear()
        For Each st As _states In states
            dgv.Rows.Add()
            dgv.Rows(st.idx).Cells(0).Value = st.value
        Next
    End Sub
    ''' <summary>
    ''' One handler serves all three mode radio buttons.
    ''' </summary>
    Private Sub rb10x_Click(sender As Object, e As EventArgs) Handles rb10x.Click, rbvp.Click, rbmobile.Click
        CreateWAS()
    End Sub
    ''' <summary>
    ''' Runs only the first checked mode; if no mode is checked the grid is left unchanged.
    ''' </summary>
    Private Sub CreateWAS()
        If rb10x.Checked Then
            Create10X()
            Exit Sub
        End If
        If rbvp.Checked Then
            CreateVP()
            Exit Sub
        End If
        If rbmobile.Checked Then
            CreateMobile()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Fills each state's row with its matching contact that has a positive tenten value, running
    ''' one query per state.
    ''' </summary>
    Private Sub Create10X()
        Me.Cursor = Cursors.WaitCursor
        Dim cnt As Integer = 0

        Dim st As String
        Dim sta As String
        ClearGrid()
        barheader = "10-10 WAS Awards Application"
        ' The VP column only applies to the VP mode, so it is hidden here.
        dgv.Columns("vp").Visible = False
        For Each sa As _states In states
            st = sa.key
            sta = sa.value
            cnt = sa.idx
            ' With the AK/HI box checked, Alaska and Hawaii also match contacts whose country
            ' equals the state's name. For example, key "HI" matches state='HI' or a country equal
            ' to that entry's value.
            If cbAKHI.Checked And (st = "HI" Or st = "AK") Then
                ' Single quotes are doubled so that a name containing an apostrophe stays inside
                ' the SQL literal.
                sql10x = "select * from log where band='10M' and tenten > 0 and (state='" & st.Replace("'", "''") & "' or country='" & sta.Replace("'", "''") & "') order by date_time"
            Else
                sql10x = "select * from log where band = '10M' and tenten > 0 and state='" & st.Replace("'", "''") & "' order by date_time"
            End If
            ' By default the earliest contact is chosen; DESC reverses the date order so that
            ' "limit 1" returns the latest contact instead.
            If cbLast.Checked Then
                sql10x += " DESC"
            End If
            sql10x += " limit 1"
            Dim dt As DataTable = dm.GetDataTable(sql10x, "WAS_10X")
            ' A state with no match keeps only its name, leaving the other cells blank.
            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                If dt.Rows.Count > 0 Then
                    dgv.Rows(cnt).Cells("tenten").Value = dr("tenten").ToString
                    dgv.Rows(cnt).Cells("callsign").Value = dr("callsign").ToString
                    dgv.Rows(cnt).Cells("opname").Value = dr("name").ToString
                    ' CDate requires date_time to convert to a Date; the grid shows it as
                    ' yyyy-MM-dd.
                    Dim contactDate As Date = CDate(dr("date_time"))
                    dgv.Rows(cnt).Cells("ctxdate").Value = contactDate.ToString("yyyy-MM-dd")
                End If
            End If
        Next
        Me.Cursor = Me.DefaultCursor
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub awd_was_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Lets the form finish painting before the per-state query loop blocks the UI thread.
        Application.DoEvents()
        CreateWAS()
    End Sub

    ''' <summary>
    ''' Toggling either option rebuilds the table in the current mode.
    ''' </summary>
    Private Sub cbAKHI_Click(sender As Object, e As EventArgs) Handles cbAKHI.Click, cbLast.Click
        CreateWAS()
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        SubmitWAS()
    End Sub

    ''' <summary>
    ''' Same flow as Create10X, but filters on vp &gt; 0, shows the VP column and fills it.
    ''' </summary>
    Private Sub CreateVP()
        Me.Cursor = Cursors.WaitCursor
        Dim cnt As Integer = 0

        Dim st As String
        Dim sta As String
        ClearGrid()
        barheader = "10-10 VP WAS Awards Application"
        dgv.Columns("vp").Visible = True
        For Each sa As _states In states
            st = sa.key
            sta = sa.value
            cnt = sa.idx
            If cbAKHI.Checked And (st = "HI" Or st = "AK") Then
                sqlvp = "select * from log where band='10M' and vp > 0 and (state='" & st.Replace("'", "''") & "' or country='" & sta.Replace("'", "''") & "') order by date_time"
            Else
                sqlvp = "select * from log where band = '10M' and vp > 0 and state='" & st.Replace("'", "''") & "' order by date_time"
            End If
            If cbLast.Checked Then
                sqlvp += " DESC"
            End If
            sqlvp += " limit 1"
            Dim dt As DataTable = dm.GetDataTable(sqlvp, "VP_10X")
            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                If dt.Rows.Count > 0 Then
                    dgv.Rows(cnt).Cells("vp").Value = dr("vp").ToString
                    dgv.Rows(cnt).Cells("tenten").Value = dr("tenten").ToString
                    dgv.Rows(cnt).Cells("callsign").Value = dr("callsign").ToString
                    dgv.Rows(cnt).Cells("opname").Value = dr("name").ToString
                    Dim contactDate As Date = CDate(dr("date_time"))
                    dgv.Rows(cnt).Cells("ctxdate").Value = contactDate.ToString("yyyy-MM-dd")
                End If
            End If
        Next
        Me.Cursor = Me.DefaultCursor
    End Sub
    ''' <summary>
    ''' Same flow as Create10X, but filters on MOBILE = 'Y' and reuses sql10x.
    ''' </summary>
    Private Sub CreateMobile()
        Me.Cursor = Cursors.WaitCursor
        Dim cnt As Integer = 0

        Dim st As String
        Dim sta As String
        ClearGrid()
        barheader = "10-10 Mobile WAS Awards Application"
        dgv.Columns("vp").Visible = False
        For Each sa As _states In states
            st = sa.key
            sta = sa.value
            cnt = sa.idx
            If cbAKHI.Checked And (st = "HI" Or st = "AK") Then
                sql10x = "select * from log where band='10M' and MOBILE = 'Y' and (state='" & st.Replace("'", "''") & "' or country='" & sta.Replace("'", "''") & "') order by date_time"
            Else
                sql10x = "select * from log where band = '10M' and MOBILE = 'Y' and state='" & st.Replace("'", "''") & "' order by date_time"
            End If
            If cbLast.Checked Then
                sql10x += " DESC"
            End If
            sql10x += " limit 1"
            Dim dt As DataTable = dm.GetDataTable(sql10x, "WAS_10X")
            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                If dt.Rows.Count > 0 Then
                    dgv.Rows(cnt).Cells("tenten").Value = dr("tenten").ToString
                    dgv.Rows(cnt).Cells("callsign").Value = dr("callsign").ToString
                    dgv.Rows(cnt).Cells("opname").Value = dr("name").ToString
                    Dim contactDate As Date = CDate(dr("date_time"))
                    dgv.Rows(cnt).Cells("ctxdate").Value = contactDate.ToString("yyyy-MM-dd")
                End If
            End If
        Next
        Me.Cursor = Me.DefaultCursor
    End Sub
    ''' <summary>
    ''' Fills the template's header block from MyPersonal, then copies grid rows into rows 8 onward
    ''' and saves the result under a new file name.
    ''' </summary>
    Private Sub SubmitWAS()
        Dim cntr As String
        Dim fileDate As String = Now.ToString("yyyy-MM-dd")
        Dim ws As IXLWorksheet
        ' The template is loaded from AwardsSource and written out only through SaveAs, so the
        ' template file itself is not written to.
        Dim wb As New XLWorkbook(AwardsSource & "\WASApp.xlsx")
        Dim index As Integer = 0
        ws = wb.Worksheets.First
        ws.Cell("A1").Value = barheader
        ws.Cell("B2").Value = MyPersonal.FirstName & " " & MyPersonal.LastName
        ws.Cell("F2").Value = MyPersonal.callsign
        ws.Cell("B3").Value = MyPersonal.Address1
        ws.Cell("F3").Value = MyPersonal.tenten
        ws.Cell("B4").Value = MyPersonal.City
        ws.Cell("E4").Value = MyPersonal.State
        ws.Cell("B5").Value = MyPersonal.Zipcode
        ws.Cell("E5").Value = MyPersonal.EmailAddress
        ' In VP mode, column A holds VP numbers, so its header is relabelled.
        If rbvp.Checked Then
            ws.Cell("A7").Value = "VP #"
        End If
        ' Writes exactly 50 rows (index 0 to 49), so the grid must hold at least 50 state rows or
        ' the row lookup fails.
        Do
            cntr = (index + 1).ToString
            Dim tenten As String = CStr(dgv.Rows(index).Cells("tenten").Value)
            Dim callsign As String = CStr(dgv.Rows(index).Cells("callsign").Value)
            Dim opname As String = CStr(dgv.Rows(index).Cells("opname").Value)
            ' FormattedValue gives the date text as displayed in the grid.
            Dim opDate As String = CStr(dgv.Rows(index).Cells("ctxdate").FormattedValue)
            Dim state As String = CStr(dgv.Rows(index).Cells("state").Value)
            Dim vp As String
            If rbvp.Checked Then
                vp = CStr(dgv.Rows(index).Cells("vp").Value)
            Else
                vp = ""
            End If

            ' Sheet row is index + 8: index 0 gives cntr "1", which gives row 8, placing data just
            ' below the header row 7.
            Dim row As String = (CDbl(cntr) + 7).ToString

            ' Column A gets the VP number in VP mode; otherwise it gets the 1-based sequence
            ' number.
            If rbvp.Checked Then
                ws.Cell("A" & row).Value = vp
            Else
                ws.Cell("A" & row).Value = cntr.ToString
            End If
            ws.Cell("B" & row).Value = tenten
            ws.Cell("C" & row).Value = callsign
            ws.Cell("D" & row).Value = opname
            ws.Cell("E" & row).Value = state
            ws.Cell("F" & row).Value = opDate
            index += 1
        Loop While index <= 49
        ' The name is the callsign, "_WAS" and today's date, so saving twice on the same day
        ' targets the same file.
        Dim Outfile As String = AwardsFolder & "\" & MyPersonal.callsign & "_WAS" & fileDate & ".xlsx"
        wb.SaveAs(Outfile)
        Dim msg As String = "File saved to: " & Outfile & vbCrLf & "Do you wnat to view the file? Click Yes, otherwise click no to end"
        Dim Response As DialogResult = MessageBox.Show(Me, msg, "Open Document", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If Response = DialogResult.Yes Then
            ' Opens the saved file with its associated program.
            ShellExecute(Me.Handle, "open", Outfile, Nothing, "C:\", vbNormalFocus)
        End If
    End Sub
    ''' <summary>
    ''' Pairs a state's id and name with its grid row index.
    ''' </summary>
    Public Class _states
        Public Sub New()
        End Sub
        Public key As String
        Public value As String
        Public idx As Integer
    End Class

End Class
