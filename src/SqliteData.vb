Option Strict Off
Option Explicit On
Imports System.Data.SQLite

Friend Class SqliteData
    ''' <summary>
    ''' OpenConnection sets this flag and CloseConnection clears it. Every command method tests it
    ''' to decide whether to open a connection before using Cnn.
    ''' </summary>
    Public IsOpen As Boolean = False
    Public Cnn As SQLiteConnection

    ''' <summary>
    ''' Assigns a new connection to Cnn without closing any earlier one. db is appended directly to
    ''' the connection string, so a path like C:\logs\log.db gives "Data Source=C:\logs\log.db".
    ''' </summary>
    Public Sub OpenConnection(ByVal db As String)

        Cnn = New SQLiteConnection("Data Source=" & db)
        Cnn.Open()
        IsOpen = True

    End Sub
    ''' <summary>
    ''' Does nothing when no connection is open, so calling it twice is harmless. The next command
    ''' method after this reopens DatabaseName.
    ''' </summary>
    Public Sub CloseConnection()
        If IsOpen Then
            Cnn.Close()
            IsOpen = False
        End If
    End Sub

    ''' <summary>
    ''' Binds 34 named values, so sql must use these exact names. Fields from qsonote onward, apart
    ''' from prefix and dxcc, are converted with ToString and passed as text rather than as their
    ''' own field types.
    ''' </summary>
    Public Sub LogCmdInsert(ByVal sql As String, ByVal rec As TCH95db)

        If Not IsOpen Then OpenConnection(DatabaseName)
        Dim cm As SQLiteCommand

        cm = New SQLiteCommand(Cnn)
        cm.CommandText = sql
        cm.Parameters.AddWithValue("Date_Time", rec.date_time)
        cm.Parameters.AddWithValue("Callsign", rec.callsign)
        cm.Parameters.AddWithValue("Name", rec.name)
        cm.Parameters.AddWithValue("Country", rec.country)
        cm.Parameters.AddWithValue("State", rec.state)
        cm.Parameters.AddWithValue("City", rec.city)
        cm.Parameters.AddWithValue("County", rec.county)
        cm.Parameters.AddWithValue("Grid", rec.grid)
        cm.Parameters.AddWithValue("Band", rec.band)
        cm.Parameters.AddWithValue("Mode", rec.mode)
        cm.Parameters.AddWithValue("RSTR", rec.rstr)
        cm.Parameters.AddWithValue("RSTS", rec.rsts)
        cm.Parameters.AddWithValue("TenTen", rec.tenten)
        cm.Parameters.AddWithValue("VP", rec.vp)
        cm.Parameters.AddWithValue("EPC", rec.epc)
        cm.Parameters.AddWithValue("P070", rec.p070)
        cm.Parameters.AddWithValue("QSONOTE", rec.qsonote.ToString)
        cm.Parameters.AddWithValue("MOBILE", rec.mobile.ToString)
        cm.Parameters.AddWithValue("PXBAR", rec.pxbar.ToString)
        cm.Parameters.AddWithValue("COBAR", rec.cobar.ToString)
        cm.Parameters.AddWithValue("BAR", rec.bar.ToString)
        cm.Parameters.AddWithValue("VPBAR", rec.vpbar.ToString)
        cm.Parameters.AddWithValue("CW", rec.cw.ToString)
        cm.Parameters.AddWithValue("MBAR", rec.mbar.ToString)
        cm.Parameters.AddWithValue("DXBAR", rec.dxbar.ToString)
        cm.Parameters.AddWithValue("DIGBAR", rec.digbar.ToString)
        cm.Parameters.AddWithValue("PFX", rec.prefix)
        cm.Parameters.AddWithValue("DXCC", rec.dxcc)
        cm.Parameters.AddWithValue("NEWCO", rec.newco.ToString)
        cm.Parameters.AddWithValue("NEWCTY", rec.newcty.ToString)
        cm.Parameters.AddWithValue("QSL", rec.qsl.ToString)
        cm.Parameters.AddWithValue("EQSL", rec.eqsl.ToString)
        cm.Parameters.AddWithValue("LOTW", rec.lotw.ToString)
        cm.Parameters.AddWithValue("QRZ", rec.qrz.ToString)

        cm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Binds 23 values, fewer than the insert. Here BAR, DXBAR and COBAR are passed as raw values,
    ''' not ToString text. No key parameter is added, so sql can only pick rows through these names
    ''' or its own literal text.
    ''' </summary>
    Public Sub LogCmdUpdate(ByVal sql As String, ByVal rec As TCH95db)
        If Not IsOpen Then OpenConnection(DatabaseName)
        Dim cm As SQLiteCommand

        cm = New SQLiteCommand(Cnn)
        cm.CommandText = sql
        cm.Parameters.AddWithValue("Date_Time", rec.date_time)
        cm.Parameters.AddWithValue("Callsign", rec.callsign)
        cm.Parameters.AddWithValue("Name", rec.name)
        cm.Parameters.AddWithValue("Country", rec.country)
        cm.Parameters.AddWithValue("State", rec.state)
        cm.Parameters.AddWithValue("City", rec.city)
        cm.Parameters.AddWithValue("County", rec.county)
        cm.Parameters.AddWithValue("Grid", rec.grid)
        cm.Parameters.AddWithValue("Band", rec.band)
        cm.Parameters.AddWithValue("Mode", rec.mode)
        cm.Parameters.AddWithValue("RSTR", rec.rstr)
        cm.Parameters.AddWithValue("RSTS", rec.rsts)
        cm.Parameters.AddWithValue("TenTen", rec.tenten)
        cm.Parameters.AddWithValue("VP", rec.vp)
        cm.Parameters.AddWithValue("EPC", rec.epc)
        cm.Parameters.AddWithValue("P070", rec.p070)
        cm.Parameters.AddWithValue("QSONOTE", rec.qsonote.ToString)
        cm.Parameters.AddWithValue("MOBILE", rec.mobile.ToString)
        cm.Parameters.AddWithValue("PFX", rec.prefix)
        cm.Parameters.AddWithValue("DXCC", rec.dxcc)
        cm.Parameters.AddWithValue("BAR", rec.bar)
        cm.Parameters.AddWithValue("DXBAR", rec.dxbar)
        cm.Parameters.AddWithValue("COBAR", rec.cobar)

        cm.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Binds the 14 contest fields by name, including Points; sql must use the same names.
    ''' </summary>
    Public Sub InsertContestRecord(ByVal sql As String, ByVal rec As Tq95db)
        If Not IsOpen Then OpenConnection(DatabaseName)
        Dim cm As SQLiteCommand

        cm = New SQLiteCommand(Cnn)
        cm.CommandText = sql
        cm.Parameters.AddWithValue("Date_Time", rec.date_time)
        cm.Parameters.AddWithValue("Callsign", rec.callsign)
        cm.Parameters.AddWithValue("Name", rec.name)
        cm.Parameters.AddWithValue("Country", rec.country)
        cm.Parameters.AddWithValue("State", rec.state)
        cm.Parameters.AddWithValue("County", rec.county)
        cm.Parameters.AddWithValue("Grid", rec.grid)
        cm.Parameters.AddWithValue("Mode", rec.mode)
        cm.Parameters.AddWithValue("DXCC", rec.dxcc)
        cm.Parameters.AddWithValue("TenTen", rec.tenten)
        cm.Parameters.AddWithValue("EPC", rec.epc)
        cm.Parameters.AddWithValue("P070", rec.p070)
        cm.Parameters.AddWithValue("VP", rec.vp)
        cm.Parameters.AddWithValue("Points", rec.points)
        cm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Binds the same 14 fields as the insert, plus pkey, so the SQL can select the row to change
    ''' by its key.
    ''' </summary>
    Public Sub UpdateContestRecord(ByVal sql As String, ByVal rec As Tq95db)
        If Not IsOpen Then OpenConnection(DatabaseName)
        Dim cm As SQLiteCommand

        cm = New SQLiteCommand(Cnn)
        cm.CommandText = sql
        cm.Parameters.AddWithValue("Date_Time", rec.date_time)
        cm.Parameters.AddWithValue("Callsign", rec.callsign)
        cm.Parameters.AddWithValue("Name", rec.name)
        cm.Parameters.AddWithValue("Country", rec.country)
        cm.Parameters.AddWithValue("State", rec.state)
        cm.Parameters.AddWithValue("County", rec.county)
        cm.Parameters.AddWithValue("Grid", rec.grid)
        cm.Parameters.AddWithValue("Mode", rec.mode)
        cm.Parameters.AddWithValue("DXCC", rec.dxcc)
        cm.Parameters.AddWithValue("TenTen", rec.tenten)
        cm.Parameters.AddWithValue("EPC", rec.epc)
        cm.Parameters.AddWithValue("P070", rec.p070)
        cm.Parameters.AddWithValue("VP", rec.vp)
        cm.Parameters.AddWithValue("Points", rec.points)

        cm.Parameters.AddWithValue("pkey", rec.pkey)

        cm.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Any failure while opening, executing or loading is shown in a message box and is not
    ''' rethrown. The method then returns whatever the table holds, which is empty if the query
    ''' failed. Callers therefore cannot tell a failed query from one that returned no rows.
    ''' </summary>
    Public Function GetDataTable(ByVal sql As String, ByVal logName As String) As DataTable
        Dim tbl As New DataTable
        Try

            ' Make sure a database connection is open, then create a command
            If Not IsOpen Then OpenConnection(DatabaseName)
            Dim cm As New SQLiteCommand(Cnn)

            ' Create a data reader and execute the SQL code in the variable sql
            cm.CommandText = sql
            Dim dr As SQLiteDataReader = cm.ExecuteReader

            ' Use a built-in function to load data from
            ' the data reader and build the table
            tbl.Load(dr)
            ' The table is named after logName so callers can identify which log the rows came
            ' from.
            tbl.TableName = logName
            dr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return tbl

    End Function
    ''' <summary>
    ''' Works like GetDataTable, but opens dbname instead of DatabaseName when no connection is
    ''' open. If Cnn is already open, dbname is ignored and the query runs on the current
    ''' connection.
    ''' </summary>
    Public Function GetlkDataTable(ByVal sql As String, ByVal dbname As String, ByVal logName As String) As DataTable
        Dim tbl As New DataTable
        Try

            ' Make sure a database connection is open, then create a command
            If Not IsOpen Then OpenConnection(dbname)
            Dim cm As New SQLiteCommand(Cnn)

            ' Create a data reader and execute the SQL code in the variable sql
            cm.CommandText = sql
            Dim dr As SQLiteDataReader = cm.ExecuteReader

            ' Use a built-in function to load data from
            ' the data reader and build the table
            tbl.Load(dr)
            tbl.TableName = logName
            dr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return tbl

    End Function

    ' Take SQL as input and return the number of records affected
    Public Function ExecuteNonQuery(ByVal sql As String) As Integer
        ' -1 is returned when execution throws. Opening the connection happens outside the Try, so
        ' an open failure reaches the caller instead.
        Dim Res As Integer = -1
        ' Make sure a database connection is open, then create a command
        If Not IsOpen Then OpenConnection(DatabaseName)
        Dim cm As New SQLiteCommand(Cnn)

        ' Execute the non-query command and return the number of
        ' rows affected. If there is a problem return -1

        cm.CommandText = sql
        Try
            Res = cm.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Res = -1
        End Try
        Return Res
    End Function

    ' Execute a command that returns a single value. Any values are bound in order to $p0, $p1, ...
    Public Function ExecuteScalar(ByVal sql As String, ByVal ParamArray values() As Object) As String
        If Not IsOpen Then OpenConnection(DatabaseName)
        Dim cm As New SQLiteCommand(Cnn)
        Dim Res As String
        cm.CommandText = sql
        ' Each value is bound by its position. For example, ExecuteScalar(sql, 5, "K") binds p0 =
        ' 5 and p1 = "K".
        For i As Integer = 0 To values.Length - 1
            cm.Parameters.AddWithValue("p" & i, values(i))
        Next
        ' Errors here are not caught. When there is no row, the result is Nothing and becomes "".
        ' A NULL column comes back as DBNull, whose ToString is also empty. So "" stands for both
        ' cases.
        Dim value As Object = cm.ExecuteScalar()
        If Not (value Is Nothing) Then
            Res = value.ToString()
        Else
            Res = ""
        End If
        Return Res
    End Function

    Public Sub ClearTable(ByVal logName As String)
        ' Delete all records in the specified table
        Dim s As String
        Dim sqlResetSequence As String

        s = "This action will delete all records in the table.  Are you sure?"


        ' Nothing is deleted unless the user answers Yes.
        If MessageBox.Show(s, "Delete Records", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            ' Doubling single quotes keeps a name such as O'Neil inside the quoted literal as
            ' 'O''Neil'.
            Dim safeName As String = Replace(logName, "'", "''")
            ' Two statements in one string: the first removes every row, and the second resets the
            ' table's sqlite_sequence entry so the next AUTOINCREMENT key starts again at 1.
            sqlResetSequence = "Delete from'" & safeName & "';" & "UPDATE sqlite_sequence SET seq = 0 WHERE name ='" & safeName & "'"
            dm.ExecuteNonQuery(sqlResetSequence)
        End If


    End Sub

    ''' <summary>
    ''' Probes by running a select of col from logName. Any exception, whether from a missing column
    ''' or a missing table, gives False. Both names are inserted into the SQL unquoted.
    ''' </summary>
    Public Function CheckForColumn(ByVal col As String, ByVal logName As String) As Boolean
        Dim Results As Boolean
        Dim sql As String = "select " & col & " from " & logName
        If Not IsOpen Then OpenConnection(DatabaseName)
        Dim cm As New SQLiteCommand(Cnn)

        cm.CommandText = sql
        Try
            cm.ExecuteNonQuery()
            Results = True
        Catch ex As Exception
            Results = False
        End Try

        Return Results

    End Function

    Public Function GetColumnNames(ByVal Tb As String) As String()
        Dim Results(-1) As String
        Dim sql As String = "pragma table_info(" & Tb & ")"
        Dim dt As DataTable = GetDataTable(sql, Tb)
        ReDim Results(dt.Rows.Count - 1)
        For X As Integer = 0 To Results.Length - 1
            Results(X) = dt.Rows(X).Item("name")
        Next
        Return Results
    End Function

    Public Function TableExists(ByVal name As String) As Boolean
        Dim sql As String
        ' The name is quote-escaped the same way as in ClearTable, so it can contain apostrophes.
        sql = "SELECT name FROM sqlite_master WHERE type='table' AND name='" & Replace(name, "'", "''") & "'"
        ' ExecuteScalar returns "" when no row matches, so any non-empty result means
        ' sqlite_master lists a table with exactly this name.
        Return If(ExecuteScalar(sql) <> "", True, False)
    End Function

End Class
