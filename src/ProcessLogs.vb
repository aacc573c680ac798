' Turns a contest table of contacts into submission files: a Cabrillo-style text log, a dupe sheet
' grouped by call area, and optionally an ADIF file, after which the table can be renamed into the
' archived set. Tablename must be set first, because its setter derives ContestName, and
' ContestName decides whether the "Open Season" EPC and 070 columns are written. The check boxes
' and radio buttons only update option fields through their click handlers. OK runs ProcessTheLog,
' which counts the points first, writes the .log, then the dupe sheet, the ADIF file and the
' rename in that order, and closes the form.
Imports System.IO
Imports System.Text

Public Class ProcessLogs
    Private ftablename As String
    ''' <summary>
    ''' Starting folder, used as the fallback when the ini file has no Output Folder entry.
    ''' </summary>
    Private ffoldername As String = ContestFolder
    Private feol As String = vbLf
    Private fcontestname As String
    Private fadiexport As Boolean = False
    Private fprocessflag As Boolean = False
    Private fsupress As Boolean = True
    ''' <summary>
    ''' Set from the clicked radio button's Tag. It stays 0, which writes the Low Power category, if
    ''' no button is clicked.
    ''' </summary>
    Private entrytype As Integer
    ''' <summary>
    ''' These counts are filled by ComputePoints and read only when the log header is built.
    ''' </summary>
    Private contact_with As Integer
    Private contact_without As Integer
    Private contact_epc As Integer
    Private contact_p070 As Integer
    Private Total_Contacts As Integer
    Private total_points As Integer

    ''' <summary>
    ''' name of the table holding the logs to be processed
    ''' </summary>
    Public Property Tablename As String
        Set(value As String)
            ftablename = value
            Text = "Process Log - " & ftablename
            ' This reads back through the getter, so it has to follow the assignment above. For
            ' example, Q95_Open_Season gives "Open Season".
            ContestName = Tablename.Replace("Q95_", "").Replace("_", " ")
        End Set
        Get
            Return ftablename
        End Get
    End Property
    ''' <summary>
    ''' where to save the 1010 files to be sent
    ''' </summary>
    Public Property FolderName As String
        Get
            ' The ini file is read again on every get, so a folder saved by the setter is what the
            ' next get returns.
            ffoldername = ini.GetString("Contest", "Output Folder", ffoldername)
            Return ffoldername
        End Get
        Set(value As String)
            ' File names are joined to the folder as text, so a chosen folder gets a separator.
            If Not value.EndsWith(Path.DirectorySeparatorChar) Then value &= Path.DirectorySeparatorChar
            ffoldername = value
            ini.WriteString("Contest", "Output Folder", ffoldername)
            txtFolderName.Text = ffoldername
        End Set
    End Property
    ''' <summary>
    ''' The nickname to be used as a file name.. the contest name used in the upload
    ''' </summary>
    Public Property ContestName As String
        Set(value As String)
            fcontestname = value
        End Set
        Get
            Return fcontestname
        End Get
    End Property
    ''' <summary>
    ''' true if the log is to be exported to adi format
    '''  otherwise the default is false
    ''' </summary>
    Public Property ADIExport As Boolean
        Set(value As Boolean)
            fadiexport = value
            cbExport.Checked = value
        End Set
        Get
            Return fadiexport
        End Get
    End Property
    ''' <summary>
    ''' true if the processflag is to be set for this contest
    ''' indicating that the contact is no longer needed there
    ''' and can be removed from the current contest.. the start of the next contest
    ''' </summary>
    Public Property ProcessFlag As Boolean
        Set(value As Boolean)
            fprocessflag = value
            cbProcessFlag.Checked = value
        End Set
        Get
            Return fprocessflag
        End Get
    End Property
    ''' <summary>
    ''' true if you want to supress all non 1010 contacts
    ''' </summary>
    Public Property Supress As Boolean
        Set(value As Boolean)
            fsupress = value
            cbSupress.Checked = value
        End Set
        Get
            Return fsupress
        End Get
    End Property

    ''' <summary>
    ''' the table name quoted for use in sql
    ''' </summary>
    Private Function SqlTablename() As String
        ' Wraps the name in double quotes and doubles any quote inside it, so the name cannot end
        ' the identifier early. A Nothing table name becomes "".
        Return """" & If(Tablename, "").Replace("""", """""") & """"
    End Function

    Private Sub cbProcessFlag_Click(sender As Object, e As EventArgs) Handles cbProcessFlag.Click
        ' Each click flips the stored flag, and the setter writes the new value back to the check
        ' box.
        ProcessFlag = Not ProcessFlag
    End Sub

    Private Sub cbSupress_Click(sender As Object, e As EventArgs) Handles cbSupress.Click
        Supress = Not Supress
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub cbExport_Click(sender As Object, e As EventArgs) Handles cbExport.Click
        ADIExport = Not ADIExport
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ProcessTheLog()
    End Sub

    Private Sub rbLowPower_Click(sender As Object, e As EventArgs) Handles rbLowPower.Click, rbHighPower.Click, rbClub.Click, rbQRP.Click, rbMobile.Click
        Dim rb As RadioButton = sender
        ' The Tag is converted to an Integer and picks the Category line in ProcessTheLog. Only 0
        ' to 4 are matched there, so any other value writes no Category line.
        entrytype = rb.Tag
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' FolderBrowserDialog is an awful control for picking up folder names
        Dim fd As New FolderBrowserDialog
        fd.SelectedPath = FolderName
        If fd.ShowDialog(Me) = DialogResult.OK Then
            FolderName = fd.SelectedPath
        End If
    End Sub

    Private Sub ProcessLogs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = FormColor
        ForeColor = LabelColor
        txtFolderName.Text = FolderName
    End Sub

    Private Sub ProcessTheLog()
        Dim stb As New StringBuilder
        ' Must run before the header is built, because the CONTACTS and CLAIMED SCORE lines read
        ' the counts it sets.
        ComputePoints()
        Dim vfsubstr, sql As String, rows As DataRow, dt As DataTable
        Dim tenten, epc, p070 As Integer, fullnumert As String
        sql = "select * from " & SqlTablename()
        stb.Append("START-OF-LOG:" + vbCrLf)
        stb.Append("CREATED-BY: Win1010 Verson: 4.12" + vbCrLf)
        stb.Append("CONTEST: 10-10 " & ContestName + vbCrLf)
        stb.Append("CALL: " & MyPersonal.callsign + vbCrLf)
        stb.Append("TEN-TEN-NUMBER: " & MyPersonal.tenten + vbCrLf)
        ' Open Season logs carry two extra exchange numbers. The same test later adds their
        ' contact counts and changes the number column of each QSO line.
        If ContestName.Contains("Open Season") Then
            stb.Append("EPC: " & MyPersonal.epc + vbCrLf)
            stb.Append("070: " & MyPersonal.p070 + vbCrLf)
        End If
        Select Case entrytype
            Case 0
                stb.Append("Category: Low Power" + vbCrLf)
            Case 1
                stb.Append("Category: High Power" + vbCrLf)
            Case 2
                stb.Append("Category: Mobile" + vbCrLf)
            Case 3
                stb.Append("Category: QRP" + vbCrLf)
            Case 4
                stb.Append("Category: Club" + vbCrLf)
        End Select
        stb.Append("OPERATORS: " + ClubOperators.Text + vbCrLf)
        stb.Append("LOCATION: " + CallArea.Text + vbCrLf)
        stb.Append("CHAPTER ASSIGNMENT: " + Chapter.Text + vbCrLf)
        stb.Append("CONTACTS WITH TEN TEN: " + contact_with.ToString() + vbCrLf)
        stb.Append("CONTACTS WITHOUT TEN TEN: " + contact_without.ToString() + vbCrLf)
        If ContestName.Contains("Open Season") Then
            stb.Append("CONTACTS WITH EPC: " + contact_epc.ToString() + vbCrLf)
            stb.Append("CONTACTS WITH 070: " + contact_p070.ToString() + vbCrLf)
        End If
        stb.Append("TOTAL CONTACTS: " + Total_Contacts.ToString() + vbCrLf)
        stb.Append("CLAIMED SCORE: " + total_points.ToString() + vbCrLf)
        stb.Append("NAME: " & MyPersonal.FirstName & " " & MyPersonal.LastName + vbCrLf)
        stb.Append("ADDRESS: " & MyPersonal.Address1 + vbCrLf)
        stb.Append("ADDRESS-CITY: " & MyPersonal.City + vbCrLf)
        stb.Append("ADDRESS-STATE-PROVINCE: " & MyPersonal.State + vbCrLf)
        stb.Append("ADDRESS-POSTALCODE: " & MyPersonal.Zipcode + vbCrLf)
        stb.Append("EMAIL ADDRESS: " & MyPersonal.EmailAddress + vbCrLf)
        dt = dm.GetDataTable(sql, "contest")
        For Each rows In dt.Rows
            If Not IsRowEmpty(rows) Then
                ' A run of spaces that the fields are inserted into. Insert pushes text to the
                ' right instead of overwriting it, so each position assumes the fields before it
                ' fit their slot. For example, "QSO: 28000" fills 0 to 9, a two-character mode
                ' fills 11 and 12, and the 15-character date fills 14 to 28.
                vfsubstr = "                                                                                                  "
                vfsubstr = vfsubstr.Insert(0, "QSO: 28000") ' 12
                vfsubstr = vfsubstr.Insert(11, modes2(rows("mode").ToString)) ' 14
                Dim dts As String = CDate(rows("date_time")).ToString("yyyy-MM-dd HHmm")
                vfsubstr = vfsubstr.Insert(14, dts)  ' 30
                vfsubstr = vfsubstr.Insert(30, MyPersonal.callsign) ' 43 so sent call always right
                vfsubstr = vfsubstr.Insert(43, MyPersonal.FirstName)
                If MyPersonal.Country <> "United States" Then
                    vfsubstr = vfsubstr.Insert(54, "DX") ' 58
                Else
                    vfsubstr = vfsubstr.Insert(54, MyPersonal.State) ' 58
                End If
                vfsubstr = vfsubstr.Insert(59, MyPersonal.tenten) ' 64 so sent tenten always right
                vfsubstr = vfsubstr.Insert(65, rows("Callsign").ToString)
                Dim nm As String = rows("name").ToString
                ' The name is cut to 10 characters so it ends before the state column at 89.
                If nm.Length > 10 Then
                    nm = nm.Substring(0, 10)
                End If
                vfsubstr = vfsubstr.Insert(78, nm)
                Dim reststate As String = rows("State").ToString
                If rows("Country").ToString <> "United States" Then
                    vfsubstr = vfsubstr.Insert(89, "DX")
                Else
                    vfsubstr = vfsubstr.Insert(89, reststate)
                End If

                ' The row's tenten, epc and p070 values are converted to Integer, so a null in any
                ' of these columns raises an error here. Outside Open Season, zero is written as
                ' "00000". Otherwise the three numbers are joined with dashes after each is passed
                ' to LeftPad with width 5 and "0".
                tenten = rows("tenten")
                If Not ContestName.Contains("Open Season") Then
                    If tenten = 0 Then
                        vfsubstr = vfsubstr.Insert(94, "00000")
                    Else
                        vfsubstr = vfsubstr.Insert(94, LeftPad(tenten.ToString, 5, "0"))
                    End If
                Else
                    epc = rows("epc")
                    p070 = rows("p070")

                    fullnumert = LeftPad(tenten.ToString, 5, "0") + "-" + LeftPad(epc.ToString, 5, "0") + "-" + LeftPad(p070.ToString, 5, "0")
                    vfsubstr = vfsubstr.Insert(94, fullnumert)
                End If
                ' Trim removes the unused padding, so each line ends at its last field.
                Dim lnew As String = vfsubstr.Trim + vbCrLf
                stb.Append(lnew)
            End If
        Next

        stb.Append("END_OF_LOG:" + vbCrLf)
        ' FolderName ends with a separator. For example, table Q95_Open_Season becomes
        ' "<callsign> Open Season.log" in that folder.
        Dim outname As String = FolderName & Tablename.Replace("Q95", MyPersonal.callsign).Replace("_", " ")
        outname = outname + ".log"
        ' An existing file with the same name is overwritten.
        File.WriteAllText(outname, stb.ToString)

        ' write the dupsheet
        CreateDupFIle()

        If ADIExport Then
            ExportToADIF()
        End If
        ' The rename runs after every file is written, because after it Tablename no longer names
        ' an existing table.
        If ProcessFlag Then
            SetProcessFlag(Tablename)
        End If
        vfsubstr = "Submission files written to " & FolderName
        MessageBox.Show(Me, vfsubstr, "Submission Files", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The form closes after every run, so changing an option means opening it again.
        Close()
    End Sub

    Private Sub SetProcessFlag(tablename As String)
        ' As Contest > Archive/Delete Contest: the "A" prefix moves the table to the archived ones.
        dm.ExecuteNonQuery("alter table " & SqlTablename() & " rename to ""A" & tablename.Replace("""", """""") & """")
    End Sub

    Private Sub ExportToADIF()
        Dim sql As String
        Dim sout As New StringBuilder
        Dim line As String
        Dim lines As New List(Of String)

        ' Reads the check box itself rather than the Supress property. When it is checked, only
        ' contacts with a ten-ten number above zero are exported.
        If cbSupress.Checked Then
            sql = "select * from " & SqlTablename() & " where tenten>0"
        Else
            sql = "select * from " & SqlTablename()
        End If
        sout.Append("ADIF Export from Win1010 Verson: 4.1" & vbCrLf)
        sout.Append("<ADIF_VER:4>2.7" & vbCrLf)
        sout.Append("<EOH>" & vbCrLf)
        Dim dt As DataTable
        dt = dm.GetDataTable(sql, Tablename)
        For Each rw As DataRow In dt.Rows
            ' Each row becomes one ADIF record line, written after the <EOH> header.
            line = Adif.DoADIFRow(rw)
            sout.Append(line & vbCrLf)
        Next
        Dim outname As String = FolderName & Tablename.Replace("Q95", MyPersonal.callsign).Replace("_", " ")
        outname = outname + ".adi"
        File.WriteAllText(outname, sout.ToString)
    End Sub

    Private Sub CreateDupFIle()
        Dim sql As String
        Dim db As String
        Dim i As Integer
        Dim mypfx As Dictionary(Of String, List(Of String))
        mypfx = New Dictionary(Of String, List(Of String))
        Dim pfxlist As New List(Of String)
        Dim vfsubstr As String, gres As String
        ' One list per call-area digit, keyed "0" to "9", so every digit found below has a list.
        For i = 0 To 9
            mypfx.Add(i.ToString, New List(Of String))
        Next
        sql = "select * from " & SqlTablename()
        Dim dt As DataTable
        dt = dm.GetDataTable(sql, "contest")
        For Each r As DataRow In dt.Rows
            db = r("callsign").ToString
            ' The scan starts at the second character and stops at the first digit, which becomes
            ' the call area. A call with no digit after its first character is left off the sheet.
            For i = 1 To db.Length - 1
                If IsNumeric(db(i)) Then
                    pfxlist = mypfx.Item(db(i))
                    ' Every row adds an entry, so a call worked twice appears twice, next to
                    ' itself once the list is sorted.
                    pfxlist.Add(db)
                    mypfx.Item(db(i)) = pfxlist
                    Exit For
                End If
            Next
        Next

        ' sort each pfxlist for entry in mypfx
        For i = 0 To 9
            pfxlist = mypfx.Item(i.ToString)
            pfxlist.Sort()
            mypfx.Item(i.ToString) = pfxlist
        Next
        vfsubstr = MyPersonal.callsign & " " & ContestName + " Dupe Sheet" & vbCrLf
        For i = 0 To 9 ' for each pfx
            gres = ""
            ' Every area gets a heading, even when its list is empty.
            gres += vbCrLf + vbCrLf + "Call Area " & i.ToString & vbCrLf
            pfxlist = mypfx.Item(i.ToString)
            For Each callsign In pfxlist
                gres += callsign
                ' Once the block's running text passes 80 characters, each later call is followed
                ' by a line break instead of a comma.
                If gres.Length > 80 Then
                    gres += vbCrLf
                Else
                    gres += ","
                End If
            Next
            ' Removes only the comma after the last call. A break written after the last call
            ' stays.
            If gres.EndsWith(",") Then
                gres = gres.Substring(0, gres.Length - 1)
            End If
            vfsubstr += gres
        Next
        ' Uses the same name as the .log file, with the .dup extension.
        Dim outname As String = FolderName & Tablename.Replace("Q95", MyPersonal.callsign).Replace("_", " ")
        outname += ".dup"
        File.WriteAllText(outname, vfsubstr)
    End Sub

    ''' <summary>
    ''' Fills the header counts with one count query per category, each treated as zero when the
    ''' query returns an empty result.
    ''' </summary>
    Private Sub ComputePoints()
        Dim sql As String = ""
        Dim vvalue As String = ""
        ' all contacts with tenten
        sql = "select count(tenten) from " & SqlTablename() & " where tenten > 0"
        vvalue = dm.ExecuteScalar(sql)
        If vvalue <> "" Then
            contact_with = CInt(vvalue)
        Else
            contact_with = 0
        End If

        ' all contacts without tenten
        sql = "select count(tenten) from " & SqlTablename() & " where tenten = 0"
        vvalue = dm.ExecuteScalar(sql)
        If vvalue <> "" Then
            contact_without = CInt(vvalue)
        Else
            contact_without = 0
        End If

        sql = "select count(callsign) from " & SqlTablename()
        vvalue = dm.ExecuteScalar(sql)
        If vvalue <> "" Then
            Total_Contacts = CInt(vvalue)
        Else
            Total_Contacts = 0
        End If

        ' The EPC and 070 counts are zeroed for other contests, so they add nothing to the score.
        If ContestName.Contains("Open Season") Then
            sql = "select count(epc) from " & SqlTablename() & " where epc > 0"
            vvalue = dm.ExecuteScalar(sql)
            If vvalue <> "" Then
                contact_epc = CInt(vvalue)
            Else
                contact_epc = 0
            End If
            sql = "select count(p070) from " & SqlTablename() & " where p070 > 0"
            vvalue = dm.ExecuteScalar(sql)
            If vvalue <> "" Then
                contact_p070 = CInt(vvalue)
            Else
                contact_p070 = 0
            End If
        Else
            contact_p070 = 0
            contact_epc = 0
        End If

        ' total score = ten_ten_contacts * 2 + not_ten_ten_contacts * 1 + p070contacts * 1 + EPC contacts times 1
        total_points = contact_with * 2 + contact_without + contact_p070 + contact_epc
    End Sub
End Class
