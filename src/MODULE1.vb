' Holds application-wide state and helpers for a radio logging program: bit-flag constants, SQL
' statement text for the log, contest, DB95 and country tables, folder paths, shared database and
' settings objects, and plain record classes. The helpers parse callsigns and resolve countries,
' DXCC numbers and grid squares by querying through dm. They also export DataTables to CSV and
' DataGridViews to PDF, and apply colors and fonts stored in the ini file to forms. Assign ini
' before using the color and font properties or UpdateFontsColors, and set up dm before calling
' any lookup helper. osVer is declared before osName because GetPlatformString reads osVer while
' osName is being initialized.
Imports iText.Kernel.Pdf
Imports iText.Layout.Borders
Imports iText.Layout.Element
Imports iText.Layout.Properties
Imports iText.Kernel.Geom
Imports System.IO
Imports System.Globalization
Imports Win1010V4.MyApplication
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Runtime.CompilerServices

Module Module1
    ''' <summary>
    ''' Each PM_ constant is a distinct power of two, from 1 up to 2^30, so several can be combined
    ''' with Or into one Integer and tested with And; 2^30 is the largest single bit that still fits
    ''' in a positive 32-bit Integer.
    ''' </summary>
    Public Const PM_UNKNOWN = 1
    Public Const PM_FREQ = 2
    Public Const PM_FREQA = 4
    Public Const PM_FREQB = 8
    Public Const PM_PITCH = 16
    Public Const PM_RITOFFSET = 32
    Public Const PM_RIT0 = 64
    Public Const PM_VFOAA = 128
    Public Const PM_VFOAB = 256
    Public Const PM_VFOBA = 512
    Public Const PM_VFOBB = 1024
    Public Const PM_VFOA = 2048
    Public Const PM_VFOB = 4096
    Public Const PM_VFOEQUAL = 8192
    Public Const PM_VFOSWAP = 16384
    Public Const PM_SPLITON = 32768
    Public Const PM_SPLITOFF = 65536
    Public Const PM_RITON = 131072
    Public Const PM_RITOFF = 262144
    Public Const PM_XITON = 524288
    Public Const PM_XITOFF = 1048576
    Public Const PM_RX = 2097152
    Public Const PM_TX = 4194304
    Public Const PM_CW_U = 8388608
    Public Const PM_CW_L = 16777216
    Public Const PM_SSB_U = 33554432
    Public Const PM_SSB_L = 67108864
    Public Const PM_DIG_U = 134217728
    Public Const PM_DIG_L = 268435456
    Public Const PM_AM = 536870912
    Public Const PM_FM = 1073741824
    ''' <summary>
    ''' Statement text with $-named parameters; the caller must bind every $ name listed in VALUES
    ''' before executing, and each one maps by position to the column list before it.
    ''' </summary>
    Public Const chinsert = "insert into log (Date_Time,Callsign,Name,Country,State,City,County,Grid,Band,Mode,RSTR,RSTS,TenTen,VP,EPC,P070,DXCC,PXBAR,MOBILE,NEWCO,NEWCTY,BAR,QSL,EQSL,LOTW,COBAR,VPBAR,MBAR,CW,DXBAR,DIGBAR,QSONOTE,QRZ,PFX)" & " VALUES($Date_Time,$Callsign,$Name,$Country,$State,$City,$County,$Grid,$Band,$Mode,$RSTR,$RSTS,$TenTen,$VP,$EPC,$P070,$DXCC,$PXBAR,$MOBILE,$NEWCO,$NEWCTY,$BAR,$QSL,$EQSL,$LOTW,$COBAR,$VPBAR,$MBAR,$CW,$DXBAR,$DIGBAR,$QSONOTE,$QRZ,$PFX)"
    ''' <summary>
    ''' The VARCHAR sizes 6, 12 and 15 match the Char array lengths that TDB95 allocates.
    ''' </summary>
    Public Const db95create = "CREATE TABLE [DB95] ([pkey] INTEGER PRIMARY KEY AUTOINCREMENT, [TENTEN] INTEGER, [CALLSIGN] VARCHAR(6),[NAME] VARCHAR(12), [QTH] VARCHAR(15))"
    ''' <summary>
    ''' "%%%" is a placeholder that has to be replaced with a real table name before this text is
    ''' executed, because SQLite would otherwise try to create a table literally named %%%.
    ''' </summary>
    Public Const ctscreate = "CREATE TABLE [%%%] ([pkey] INTEGER PRIMARY KEY AUTOINCREMENT,[Date_Time] DATETIME,[Callsign] VARCHAR(10),[Name] VARCHAR(15),[Country] VARCHAR(50),[State] VARCHAR(30),[County] VARCHAR(50),[Grid] VARCHAR(6),[DXCC] INTEGER,[TenTen] INTEGER,[P070] INTEGER,[EPC] INTEGER,[Mode] VARCHAR(10),[Points] INTEGER,[VP] INTEGER);"
    ''' <summary>
    ''' Uses the same "%%%" table-name placeholder as ctscreate; its fourteen columns line up with
    ''' the fields of Tq95db, minus pkey, which the table assigns itself.
    ''' </summary>
    Public Const ctsinsert = "insert into %%% (Date_Time,Callsign,Name,Country,State,County,Grid,DXCC,TenTen,P070,EPC,Mode,Points,VP)" &
                          " Values($Date_Time,$Callsign,$Name,$Country,$State,$County,$Grid,$DXCC,$TenTen,$P070,$EPC,$Mode,$Points,$VP)"
    ''' <summary>
    ''' Unlike chinsert, this insert leaves out the QSL, EQSL, LOTW, NEWCO, NEWCTY and QRZ columns,
    ''' so those stay at their column defaults for rows added with it.
    ''' </summary>
    Public Const loginsert = "insert into log (Date_Time,Callsign,Name,Country,State,City,County,Grid,Band,Mode,RSTR,RSTS,TenTen,VP,EPC,P070,DXCC,QSONOTE,MOBILE,PXBAR,COBAR,BAR," &
               "VPBAR,CW,MBAR,DXBAR,DIGBAR,PFX)" & " values($Date_Time,$Callsign,$Name,$Country,$State,$City,$County,$Grid,$Band,$Mode,$RSTR,$RSTS,$TenTen,$VP," &
               "$EPC,$P070,$DXCC,$QSONOTE,$MOBILE,$PXBAR,$COBAR,$BAR,$VPBAR,$CW,$MBAR,$DXBAR,$DIGBAR,$PFX)"
    ''' <summary>
    ''' The text ends with "where pkey=", so the caller must append the record key; sending it
    ''' without a key leaves an incomplete WHERE clause that SQLite rejects.
    ''' </summary>
    Public Const logupdate = "Update log set
		Date_Time=$Date_Time, 
		Callsign=$Callsign,
		Name=$Name,
		Country=$Country,
		State=$State, 
		City=$City, 
		County=$County,
		Grid=$Grid, 
		Band=$Band, 
		Mode=$Mode,
		RSTR=$RSTR, 
		RSTS=$RSTS, 
		TenTen=$TenTen, 
		VP=$VP, 
		EPC=$EPC, 
		P070=$P070,
		QSONOTE=$QSONOTE, 
		MOBILE=$MOBILE,
		PFX=$PFX,
		BAR=$BAR,
		DXBAR=$DXBAR,
		COBAR=$COBAR,
		DXCC=$DXCC where pkey="
    ''' <summary>
    ''' Holds three statements, the table and two indexes, so it has to be run through a call that
    ''' executes every statement in the text, not just the first; new rows get "Y" in deleted unless
    ''' the insert supplies a value.
    ''' </summary>
    Public Const countrycreate = "CREATE TABLE [country](
  [prefix] VARCHAR(6), 
  [name] VARCHAR(50), 
  [zone] INTEGER, 
  [cont] CHAR(2), 
  [latitude] FLOAT, 
  [longitude] FLOAT, 
  [dxcc] INTEGER NOT NULL, 
  [deleted] CHAR(1) DEFAULT Y, 
  [pkey] INTEGER PRIMARY KEY AUTOINCREMENT, 
  [Notes] VARCHAR(255));

CREATE INDEX [_name] ON [country]([name]);

CREATE INDEX [_dxcc] ON [country]([dxcc]);"
    ''' <summary>
    ''' These three entry points are bound from the native raccd32a.dll by name; strings cross as
    ''' ANSI BSTRs, and results come back through the ByRef integer and short arguments.
    ''' </summary>
    Public Declare Sub pGetVersionNr Lib "raccd32a.dll" (ByVal AVersionNr As Integer)
    Public Declare Sub pCheckDatabaseFormat Lib "raccd32a.dll" (<MarshalAs(UnmanagedType.AnsiBStr)> ByRef ADriveInfo As String, ByRef AResult As Integer, ByRef AErrorCode As Short)
    Public Declare Sub pGetCallInfo Lib "raccd32a.dll" (<MarshalAs(UnmanagedType.AnsiBStr)> ByRef DriveInfo As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef ACall As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef aInfo As String, ByRef AErrorCode As Short)
    ''' <summary>
    ''' Shared connection and settings objects; ini backs every color, font and UOM property below,
    ''' so it must be assigned before any of them is read.
    ''' </summary>
    Public cn As SQLite.SQLiteConnection
    Public ini As IniFiles
    ''' <summary>
    ''' Base folder under the all-users Documents folder, with a trailing backslash so the award and
    ''' contest folders below can be appended directly.
    ''' </summary>
    Public PublicFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) & "\Win1010V4" & "\"
    Public PublicDocumentsFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments)
    Public DownalodFolder As String = Environment.ExpandEnvironmentVariables("%userprofile%\Downloads\")
    Public DocumentsFolder As String = Environment.ExpandEnvironmentVariables("%userprofile%/Documents\")
    Public AwardsFolder As String = PublicFolder & "Award Documents\"
    Public AwardsSource As String = AwardsFolder & "Source\"
    Public ContestFolder As String = PublicFolder & "Contest Documents\"
    Public ApplicationFolder As String = System.Windows.Forms.Application.StartupPath & "\"
    Public DatabaseName As String
    ''' <summary>
    ''' dm is the connection every lookup helper in this module queries; lk is a second, separate
    ''' SqliteData instance.
    ''' </summary>
    Public dm As New SqliteData
    Public lk As New SqliteData
    Public isDigital As Boolean
    Public LogColNames As String
    Public ReadOnly BaseFont As New Font("Segoe UI", 10)
    ''' <summary>
    ''' Read once when the module is first used; GetPlatformString on the next line depends on this
    ''' value already being set.
    ''' </summary>
    Public ReadOnly osVer As String = HKLM_GetString("SOFTWARE\Microsoft\Windows NT\CurrentVersion", "CurrentBuild")
    Public ReadOnly osName As String = GetPlatformString()
    ''' <summary>
    ''' Each date pattern ends with a space, so formatted dates carry that trailing space into
    ''' whatever text follows them.
    ''' </summary>
    Public ReadOnly DateFormat() As String = {"yyyy-MM-dd ", "MM-dd-yyyy ", "MM/dd/yyyy ", "dd-MMM-yyyy "}
    Public ReadOnly TimeFormat As String = "HHmm"
    Public logrecord As TCurrentRecord
    Public MyPersonal As TMyPersonal
    Public AppSettings As TAppSettings
    Public hu As MyApplication.MaidenheadLocator
    Public HomePos As MyApplication.MaidenheadLocator.LatLong
    Public Scoreboard As Score
    Public cluster As DXCluster
    Public Pworked As PrevWork
    Public appIcon As Icon
    Public MyExtLookup As MyLookup
    Public rc As New TFccRec
    Public builder As SQLite.SQLiteCommand
    Public ContestMode As Boolean = False
    Public cts As Contest
    Public DXNeeded As New List(Of String)
    Public USNeeded As New List(Of String)
    ''' <summary>
    ''' These field lists end in a FROM clause, so the caller has to add the WHERE join on
    ''' unique_system_identifier, or the three tables will be cross-joined.
    ''' </summary>
    Public FieldList As String = "[fcc_en].call_sign,[fcc_en].entity_name,[fcc_en].first_name,[fcc_en].mi,[fcc_en].last_name,[fcc_en].street_address,[fcc_en].po_box,[fcc_en].city,[fcc_en].county,[fcc_en].state,[fcc_en].zip_code,[fcc_am].operator_class,
    [fcc_am].previous_callsign,[fcc_hd].license_status,[fcc_hd].grant_date,[fcc_hd].expired_date,[fcc_hd].effective_date,[fcc_hd].last_action_date from fcc_en, fcc_am, fcc_hd "

    Public FieldList1 As String = "[fcc_en].call_sign,[fcc_en].entity_name,[fcc_en].first_name,[fcc_en].mi,[fcc_en].last_name,[fcc_en].street_address,[fcc_en].po_box,[fcc_en].city,
    [fcc_en].county,[fcc_en].state,[fcc_en].zip_code,[fcc_hd].grant_date,[fcc_hd].expired_date,[fcc_hd].effective_date,[fcc_hd].last_action_date from fcc_en, fcc_hd "

    Public FieldList2 As String = "[fcc_en].call_sign,[fcc_en].entity_name,[fcc_en].first_name,[fcc_en].mi,[fcc_en].last_name,[fcc_en].street_address,[fcc_en].po_box,[fcc_en].city,[fcc_en].county,
    [fcc_en].state,[fcc_en].zip_code,[fcc_am].operator_class,[fcc_am].previous_callsign,[fcc_hd].license_status,[fcc_hd].expired_date"

    ''' <summary>
    ''' The template ends with an opening quote, so the caller appends the callsign followed by a
    ''' closing quote; any quote inside the callsign must be doubled first.
    ''' </summary>
    Public sql_template As String = "select * from [fcc_en],[fcc_am],[fcc_hd] where [fcc_en].unique_system_identifier=[fcc_hd].unique_system_identifier and [fcc_en].unique_system_identifier=[fcc_am].unique_system_identifier
    and [fcc_hd].license_status='A' and [fcc_en].service='AMAT' and [fcc_en].call_sign='"

    Public sql_template11 As String = "select * from [fcc_en],[fcc_hd] where [fcc_en].unique_system_identifier=[fcc_hd].unique_system_identifier and [fcc_hd].license_status='A' and [fcc_en].service='GMRS' and [fcc_en].call_sign='"
    ''' <summary>
    ''' This template ends with "Like ", so the caller appends a quoted pattern, such as a callsign
    ''' with % wildcards.
    ''' </summary>
    Public sql_template2 As String = "Select [fcc_en].[call_sign] from [fcc_en], [fcc_hd] where [fcc_en].unique_system_identifier=[fcc_hd].unique_system_identifier" &
        " And [fcc_hd].license_status='A' And [fcc_en].service='AMAT' And [fcc_en].call_sign Like "
    Public sql_template21 As String = "select [fcc_en].[call_sign] from [fcc_en], [fcc_hd] where [fcc_en].unique_system_identifier=[fcc_hd].unique_system_identifier and [fcc_hd].license_status='A' and [fcc_en].service ='GMRS' and [fcc_en].call_sign like "
    ''' <summary>
    ''' The template ends with "=", so the caller appends a numeric unique_system_identifier.
    ''' </summary>
    Public usi_template1 As String = "select * from [fcc_en],[fcc_am],[fcc_hd] where [fcc_en].unique_system_identifier=
    [fcc_hd].unique_system_identifier And [fcc_en].unique_system_identifier=[fcc_am].unique_system_identifier And [fcc_hd].license_status='A' And [fcc_en].unique_system_identifier="
    ''' <summary>
    ''' The caller appends a license key to ULSLink and a callsign to QRZLink.
    ''' </summary>
    Public ULSLink As String = "http$//wireless2.fcc.gov/UlsApp/UlsSearch/license.jsp?licKey="
    Public QRZLink As String = "http$//www.qrz.com/db/"
    Public FSKModes() As String = {"RTTY", "AMTOR", "GTOR", "TOR", "THROB", "MFSK16", "OLIVA"}
    Public PSKModes() As String = {"PSK", "PSK16", "PSK31", "PSK125", "CLOVER", "PACTOR", "PACKET"}
    ''' <summary>
    ''' Lookups are case-sensitive, and the repeated PSK entries do not change the result; FSK modes
    ''' such as RTTY are missing here, so isDigitalModes("RTTY") is False.
    ''' </summary>
    Public DIGMode() As String = {"PSK", "PSK16", "PSK31", "PSK125", "CLOVER", "PACTOR", "PACKET", "PSK", "PSK16", "PSK31", "PSK125", "CLOVER", "PACTOR", "PACKET", "FT4", "FT8", "JT65", "JT9"}
    Public HeaderText As String
    ''' <summary>
    ''' New TLookupType() gives the zero value, so the lookup type starts as QRZXML until something
    ''' assigns it.
    ''' </summary>
    Public LookupType As TLookupType = New TLookupType()
    ''' <summary>
    ''' These backing fields are overwritten by every property get, so they hold the last value read
    ''' or written, not a separate cache.
    ''' </summary>
    Private fFormColor As Color
    Private fLabelColor As Color
    Private fEditColor As Color
    Private fLabelFont As Font
    Private feditFont As Font
    Private fUOM As Integer = 0

    ''' <summary>
    ''' Creates or overwrites Desktop\LinkName.lnk through the late-bound WScript.Shell COM object;
    ''' because of late binding, a misspelled member fails at run time rather than at compile time.
    ''' </summary>
    Public Sub CreateDesktopShortcut(Targetfile As String, LinkName As String, LinkDescription As String)

        Dim shell
        shell = CreateObject("WScript.Shell")

        ' Location for "Desktop" (current user's desktop):
        Dim linkFile = shell.SpecialFolders("Desktop") & "\" & LinkName & ".lnk"

        With shell.CreateShortcut(linkFile)
            .Arguments = ""
            .Description = LinkDescription
            .TargetPath = Targetfile
            ' WindowStyle 1 opens the target in a normal window, and the working directory is set
            ' to the target path itself.
            .WindowStyle = 1
            .WorkingDirectory = Targetfile
            .Save()
        End With

    End Sub
    ''' <summary>
    ''' Returns "" when the key path does not exist or when opening or reading it throws, so callers
    ''' never see a registry exception.
    ''' </summary>
    Public Function HKLM_GetString(ByVal path As String, ByVal key As String) As String
        Try
            Using rk As RegistryKey = Registry.LocalMachine.OpenSubKey(path)
                If rk Is Nothing Then Return ""
                Return CStr(rk.GetValue(key))
            End Using
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Maps a Windows build number to a display name; unknown builds still return " - Build n" with
    ''' an empty name part. Example: 19045 gives "Windows 10, Version 22H2 - Build 19045".
    ''' </summary>
    Public Function GetPlatformString() As String
        ' Implicit String-to-Integer conversion; this relies on osVer holding a numeric build
        ' string.
        Dim lver As Integer = osVer
        Dim Ver As String = ""
        Select Case lver
            Case 511
                Ver = "Windows NT 3.1"
            Case 528
                Ver = "Windows NT 3.1, Service Pack 3"
            Case 807
                Ver = "Windows NT 3.5"
            Case 950
                Ver = "Windows 95"
            Case 1057
                Ver = "Windows NT 3.51"
            Case 1381
                Ver = "Windows NT 4.0"
            Case 1998
                Ver = "Windows 98"
            Case 2195
                Ver = "Windows 2000"
            Case 2222
                Ver = "Windows 98 Second Edition (SE)"
            Case 2600
                Ver = "Windows XP, Service Pack 3"
            Case 3000
                Ver = "Windows Me"
            Case 3790
                Ver = "Windows Server 2003, Service Pack 2"
            Case 4500
                Ver = "Windows Home Server"
            Case 6000
                Ver = "Windows Vista"
            Case 6001
                Ver = "Windows Vista, Service Pack 1"
            Case 6002
                Ver = "Windows Vista, Service Pack 2"
            Case 6003
                Ver = "Windows Server 2008, Service Pack 2"
            Case 7600
                Ver = "Windows 7"
            Case 7601
                Ver = "Windows 7, Service Pack 1"
            Case 8400
                Ver = "Windows Home Server 2011"
            Case 9200
                Ver = "Windows 8"
            Case 9600
                Ver = "Windows 8.1"
            Case 10240
                Ver = "Windows 10, Version 1507"
            Case 10586
                Ver = "Windows 10, Version 1511"
            Case 14393
                Ver = "Windows 10, Version 1607"
            Case 15063
                Ver = "Windows 10, Version 1703"
            Case 16299
                Ver = "Windows 10, Version 1709"
            Case 17134
                Ver = "Windows 10, Version 1803"
            Case 17763
                Ver = "Windows 10, Version 1809"
            Case 18362
                Ver = "Windows 10, Version 1903"
            Case 18363
                Ver = "Windows 10, Version 1909"
            Case 19041
                Ver = "Windows 10, Version 2004"
            Case 19042
                Ver = "Windows 10, Version 20H2"
            Case 19043
                Ver = "Windows 10, Version 21H1"
            Case 19044
                Ver = "Windows 10, Version 21H2"
            Case 19045
                Ver = "Windows 10, Version 22H2"
            Case 20348
                Ver = "Windows Server 2022"
            Case 22000
                Ver = "Windows 11, Version 21H2"
            Case 22621
                Ver = "Windows 11, Version 22H2"
            Case 22631
                Ver = "Windows 11, Version 23H2"
            Case 26100
                Ver = "Windows 11, Version 24H2"
            Case 26200
                Ver = "Windows 11, Version 25H2"
        End Select
        Return Ver & " - Build " & lver.ToString
    End Function

    ''' <summary>
    ''' Uses invariant-culture text so a font written to the ini file reads back the same way under
    ''' any regional settings; DeserializeFont performs the reverse conversion.
    ''' </summary>
    Public Function SerializeFont(fnt As Font) As String
        Dim conv As FontConverter
        conv = New FontConverter
        Return conv.ConvertToInvariantString(fnt)
    End Function

    Public Function DeserializeFont(s As String) As Font
        Dim conv As FontConverter
        conv = New FontConverter
        Return CType(conv.ConvertFromInvariantString(s), Font)
    End Function
    ''' <summary>
    ''' Lowercases first because ToTitleCase leaves all-capital words alone; "NEW YORK" becomes "New
    ''' York" only after the ToLower.
    ''' </summary>
    Public Function TitleCase(str As String) As String
        Return CultureInfo.CurrentCulture.TextInfo.ToTitleCase(str.ToLower)
    End Function
    ''' <summary>
    ''' Each color and font property reads the ini file on every get, falling back to the given
    ''' default when the key is missing, and writes straight through to the ini file on set.
    ''' </summary>
    Public Property FormColor() As Color
        Get
            fFormColor = Color.FromArgb(ini.GetInteger("Application", "FormColor", Color.FloralWhite.ToArgb))
            Return fFormColor
        End Get
        Set(ByVal value As Color)
            fFormColor = value
            ini.WriteInteger("Application", "FormColor", fFormColor.ToArgb)
        End Set
    End Property
    Public Property LabelColor() As Color
        Get
            fLabelColor = Color.FromArgb(ini.GetInteger("Application", "LabelColor", Color.Black.ToArgb))
            Return fLabelColor
        End Get
        Set(ByVal value As Color)
            fLabelColor = value
            ini.WriteInteger("Application", "LabelColor", fLabelColor.ToArgb)
        End Set
    End Property
    Public Property EditColor() As Color
        Get
            fEditColor = Color.FromArgb(ini.GetInteger("Application", "EditColor", Color.Black.ToArgb))
            Return fEditColor
        End Get
        Set(ByVal value As Color)
            fEditColor = value
            ini.WriteInteger("Application", "EditColor", fEditColor.ToArgb)
        End Set
    End Property

    Public Property LabelFont() As Font
        Get
            fLabelFont = DeserializeFont(ini.GetString("Application", "LabelFont", SerializeFont(BaseFont)))
            Return fLabelFont
        End Get
        Set(ByVal value As Font)
            fLabelFont = value
            ini.WriteString("Application", "LabelFont", SerializeFont(fLabelFont))
        End Set
    End Property

    Public Property editFont() As Font
        Get
            feditFont = DeserializeFont(ini.GetString("Application", "EditFont", SerializeFont(BaseFont)))
            Return feditFont
        End Get
        Set(ByVal value As Font)
            feditFont = value
            ini.WriteString("Application", "EditFont", SerializeFont(feditFont))
        End Set
    End Property

    ''' <summary>
    ''' The get uses the current fUOM as its default, so before any read or write the default is 0,
    ''' and after that it is whatever value was last seen.
    ''' </summary>
    Public Property UOM() As Integer
        Get
            fUOM = ini.GetInteger("Application", "UOM", fUOM)
            Return fUOM
        End Get
        Set(ByVal value As Integer)
            fUOM = value
            ini.WriteInteger("Application", "UOM", fUOM)
        End Set
    End Property
    ''' <summary>
    ''' GetNextControl with forward True walks every control in tab order, including those nested
    ''' inside containers, starting from the form itself. Labels, status strips, check boxes and
    ''' radio buttons get the label color and font; text boxes and combo boxes get the edit color
    ''' and font. Because every property call re-reads the ini file, each matched control causes two
    ''' ini reads.
    ''' </summary>
    Public Sub UpdateFontsColors(ByRef frm As Form)
        frm.BackColor = FormColor()
        frm.ForeColor = LabelColor()
        Dim ctl As Control = frm.GetNextControl(frm, True)
        While (Not ctl Is Nothing)
            If (TypeOf (ctl) Is Label) Then
                ctl.ForeColor = LabelColor()
                ctl.Font = LabelFont()
            End If
            If (TypeOf (ctl) Is StatusStrip) Then
                ctl.ForeColor = LabelColor()
                ctl.Font = LabelFont()
            End If
            If (TypeOf (ctl) Is CheckBox) Then
                ctl.ForeColor = LabelColor()
                ctl.Font = LabelFont()
            End If
            If (TypeOf (ctl) Is RadioButton) Then
                ctl.ForeColor = LabelColor()
                ctl.Font = LabelFont()
            End If
            If (TypeOf (ctl) Is TextBox) Then
                ctl.ForeColor = EditColor()
                ctl.Font = editFont()
            End If
            If (TypeOf (ctl) Is ComboBox) Then
                ctl.ForeColor = EditColor()
                ctl.Font = editFont()
            End If
            ctl = frm.GetNextControl(ctl, True)
        End While
    End Sub
    ''' <summary>
    ''' Holds the parts of a callsign split on "/": the base call, plus an optional leading prefix
    ''' or trailing suffix.
    ''' </summary>
    Public Structure TParsecall
        Dim prefix As String
        Dim sufix As String
        Dim callsign As String
    End Structure
    ''' <summary>
    ''' Inputs of two characters or fewer return all three parts empty. With one "/" the longer part
    ''' is taken as the callsign: "W1ABC/M" gives callsign W1ABC and suffix M, while "VE3/W1ABC"
    ''' gives prefix VE3 and callsign W1ABC. When both parts are the same length the prefix branch
    ''' wins, and only the first two parts of a split are ever used.
    ''' </summary>
    Public Function ParseCallsign(ByVal callsign As String) As TParsecall
        Dim subs() As String

        ParseCallsign.prefix = ""
        ParseCallsign.sufix = ""
        ParseCallsign.callsign = ""

        If callsign.Length > 2 Then
            subs = callsign.Split("/")
            If subs.Length = 1 Then              ' "regular" callsign 
                ParseCallsign.callsign = callsign
            ElseIf subs(0).Length > subs(1).Length Then  ' check for sufix
                ParseCallsign.callsign = subs(0)
                ParseCallsign.sufix = subs(1)
            Else                                        ' prfix exists
                ParseCallsign.callsign = subs(1)
                ParseCallsign.prefix = subs(0)
            End If
        End If
        If ParseCallsign.prefix.Length > 3 Then ParseCallsign.prefix = ParseCallsign.prefix.Substring(0, 3)
        ' prefix and sufix are cut to at most 3 characters, so "KH6X/W1ABCD" keeps "KH6".
        If ParseCallsign.sufix.Length > 3 Then ParseCallsign.sufix = ParseCallsign.sufix.Substring(0, 3)
    End Function

    ''' <summary>
    ''' Looks up the trimmed call in the prefix table's old column, maps the matching new value to a
    ''' country name, and drops one trailing character per pass until a non-empty name is found or
    ''' the string is empty. Example: "W1ABC" is tried as W1ABC, W1AB, W1A, W1, W. Returns "" when
    ''' nothing matches.
    ''' </summary>
    Public Function LocateCountry(ByVal Callsign As String) As String
        Dim sql As String
        Dim dt As DataTable
        Dim newpref As String
        Dim clsgn As String = Callsign.Trim
        Dim found As Boolean = False
        LocateCountry = ""
        Do While clsgn.Length > 0 And Not found
            sql = "select * from prefix where old = '" & clsgn.Replace("'", "''") & "%'"
            dt = dm.GetDataTable(sql, "old prefix")
            If dt.Rows.Count > 0 Then
                newpref = dt.Rows(0).Item("new").ToString
                sql = "select name from country where prefix='" & newpref.Replace("'", "''") & "'"
                LocateCountry = dm.ExecuteScalar(sql)
                found = (LocateCountry <> "")
            Else
                ' The exact-match query runs only when the first query returned no rows; if the
                ' first query matched but yielded no country name, the loop simply shortens the
                ' string.
                sql = "select * from prefix where old= '" & clsgn.Replace("'", "''") & "'"
                dt = dm.GetDataTable(sql, "old prefix")
                If dt.Rows.Count > 0 Then
                    newpref = dt.Rows(0).Item("new").ToString
                    sql = "select name from country where prefix='" & newpref.Replace("'", "''") & "'"
                    LocateCountry = dm.ExecuteScalar(sql)
                    found = (LocateCountry <> "")
                End If
            End If
            clsgn = clsgn.Substring(0, clsgn.Length - 1)
        Loop
    End Function
    ''' <summary>
    ''' An empty dxcc is replaced with "291" before the lookup; an unknown code returns "".
    ''' </summary>
    Public Function Dxcc2country(ByVal dxcc As String) As String
        Dim sql As String
        Dim dt As DataTable

        Dxcc2country = ""

        If dxcc = "" Then dxcc = "291"
        sql = "select name from country where dxcc='" & dxcc.Replace("'", "''") & "'"
        dt = dm.GetDataTable(sql, "country")
        If dt.Rows.Count > 0 Then Dxcc2country = dt.Rows(0).Item("name").ToString

    End Function
    Public Function isDigitalModes(mode As String) As Boolean
        isDigitalModes = DIGMode.Contains(mode)
    End Function
    Public Function isPSKMode(ByVal mode As String) As Boolean
        isPSKMode = PSKModes.Contains(mode)
    End Function
    Public Function isFSKMode(ByVal mode As String) As Boolean
        isFSKMode = FSKModes.Contains(mode)
    End Function
    ''' <summary>
    ''' Scans the base callsign from its last character back to index 1 and keeps everything up to
    ''' and including the last digit it finds. Example: "W1ABC" checks C, B, A, then '1' and returns
    ''' "W1"; "4X1AB" returns "4X1". Index 0 is never checked, so a call whose only digit is its
    ''' first character returns "", as does an empty call.
    ''' </summary>
    Public Function GetPrefix(ByVal callsign As String) As String
        Dim parse As TParsecall
        Dim i As Integer
        Dim found As Boolean
        GetPrefix = ""
        parse = ParseCallsign(callsign)
        i = parse.callsign.Length - 1
        found = False
        While i > 0 And Not found
            If Asc(parse.callsign(i)) >= 48 And Asc(parse.callsign(i)) <= 57 Then
                GetPrefix = parse.callsign.Substring(0, i + 1)
                found = True
            End If
            i = i - 1
        End While
    End Function
    ''' <summary>
    ''' With no "/" LastIndexOf gives -1, so Substring(0) returns the whole string; a trailing "/"
    ''' returns "". Example: "a/b/c.zip" gives "c.zip".
    ''' </summary>
    Public Function ExtractUrlFileName(ByVal aurl As String) As String
        Dim Result As Integer
        Result = aurl.LastIndexOf("/")
        Return aurl.Substring(Result + 1)
    End Function
    ''' <summary>
    ''' Any failure in the query or in the integer conversion leaves the result at -1, so -1 stands
    ''' for an unknown country.
    ''' </summary>
    Public Function GetDXCC(ByVal name As String) As Integer
        Dim sql As String
        GetDXCC = -1
        sql = "select dxcc from country where name='" & name.Replace("'", "''") & "'"
        Try
            GetDXCC = Convert.ToInt32(dm.ExecuteScalar(sql))
        Catch ex As Exception
            GetDXCC = -1
        End Try
    End Function
    ''' <summary>
    ''' Wraps the text in double quotes without escaping any quotes already inside it.
    ''' </summary>
    Public Function QuotedStr(ByVal str As String) As String
        Return Chr(34) & str & Chr(34)
    End Function

    ''' <summary>
    ''' Converts the stored latitude and longitude of a country or state, found by name, into a
    ''' Maidenhead locator; returns "" when no row matches.
    ''' </summary>
    Public Function FindGrid(ByVal location As String, ByVal iscountry As Boolean) As String
        Dim latlon As MyApplication.MaidenheadLocator.LatLong
        latlon = New MyApplication.MaidenheadLocator.LatLong
        Dim sql As String = ""
        Dim grid As String = ""
        Dim dt As DataTable
        If iscountry Then
            sql = "select latitude,longitude from country where name='" & location.Replace("'", "''") & "'"
        Else
            sql = "select latitude,longitude from state where name='" & location.Replace("'", "''") & "'"
        End If
        dt = dm.GetDataTable(sql, "geo")
        If dt.Rows.Count() > 0 Then
            latlon.Lat = dt.Rows(0).Item("latitude")
            latlon.Long = dt.Rows(0).Item("longitude")
            grid = MyApplication.MaidenheadLocator.LatLongToLocator(latlon)
        End If
        Return grid
    End Function
    ''' <summary>
    ''' Does the same job as FindGrid, but with the flag reversed and states matched by id instead
    ''' of by name.
    ''' </summary>
    Public Function QTH2Grid(qth As String, isstate As Boolean) As String
        QTH2Grid = ""
        Dim sql As String = ""
        Dim latlong As MyApplication.MaidenheadLocator.LatLong
        latlong = New MyApplication.MaidenheadLocator.LatLong
        If isstate Then
            sql = "select latitude,longitude from state where id='" & qth.Replace("'", "''") & "'"
        Else
            sql = "select latitude,longitude from country where name ='" & qth.Replace("'", "''") & "'"
        End If
        Dim coordinates As DataTable = Module1.dm.GetDataTable(sql, "geo")
        If coordinates.Rows.Count() > 0 Then
            latlong.Lat = coordinates.Rows(0).Item("latitude")
            latlong.Long = coordinates.Rows(0).Item("longitude")
            QTH2Grid = MyApplication.MaidenheadLocator.LatLongToLocator(latlong)
        End If
    End Function
    ''' <summary>
    ''' filename is the whole name of the file, ".csv" included; any existing file of that name is
    ''' deleted first, and the full path is returned.
    ''' </summary>
    Public Function TableToCSV(ByVal dt As DataTable, ByVal filename As String, Optional ByVal headers As Boolean = True, Optional ByVal delim As String = ",")
        Dim content As String = ""
        Dim csvfile As String = filename
        Dim counter As Integer = 0

        If System.IO.File.Exists(csvfile) Then System.IO.File.Delete(csvfile)
        ' The header line is built by putting delim in front of every column name except the
        ' first.
        If headers Then
            For Each column As DataColumn In dt.Columns()
                If counter = 0 Then : content &= column.ColumnName
                Else : content &= (delim & column.ColumnName)
                End If
                counter += 1
            Next
        End If
        ' The line break is added even when headers is False, so in that case the file starts with
        ' an empty line.
        content &= vbCrLf
        counter = 0
        For Each tRow As DataRow In dt.Rows
            Dim rowStr As String = ""
            For Each column As DataColumn In dt.Columns()
                ' Every field gets a leading delim, and Substring(1) below removes exactly one
                ' character, which strips the whole leading delimiter only when delim is one
                ' character long. Values are written as-is, with no quoting.
                rowStr &= (delim & tRow(column.ColumnName).ToString())
            Next
            ' The last row gets no trailing line break. Example: two rows give "h\r\nr1\r\nr2".
            If dt.Rows.Count - 1 = counter Then
                content &= rowStr.Substring(1)
            Else
                content &= rowStr.Substring(1) & vbCrLf
            End If
            counter += 1
        Next
        Using outfile As New StreamWriter(csvfile)
            outfile.Write(content)
        End Using
        ' This disposes the caller's DataTable, so the caller must not use dt after this returns.
        dt.Dispose()
        Return csvfile
    End Function
    ''' <summary>
    ''' Each PDF column is the grid column's pixel width plus 5, used as a relative width. The title
    ''' goes into the module-level HeaderText because PdfHeaderHandler.OnEvent reads it from there.
    ''' Pages are landscape Letter.
    ''' </summary>
    Public Sub GridToPDF(ByVal dgv As DataGridView, ByVal Filename As String, ByVal Title As String)
        Dim totalWidth As Single = 0
        HeaderText = Title
        Dim columnarray(dgv.Columns.Count - 1) As Single
        For x = 0 To dgv.ColumnCount - 1
            columnarray(x) = dgv.Columns(x).Width + 5
            totalWidth += columnarray(x)
        Next

        Dim table = New Table(columnarray)
        For x = 0 To dgv.ColumnCount - 1
            Dim cell As New iText.Layout.Element.Cell()
            cell.SetBackgroundColor(iText.Kernel.Colors.ColorConstants.LIGHT_GRAY)
            cell.SetTextAlignment(TextAlignment.CENTER)
            Dim cellnew As iText.Layout.Element.Cell = cell.Add(New Paragraph(dgv.Columns(x).HeaderText))
            table.AddHeaderCell(cellnew)
        Next

        ' Loops to RowCount - 2, so the grid's last row is never written. Cells are found by
        ' column HeaderText used as the column name, so header text must match column names, and
        ' every cell value must be non-Nothing for ToString.
        For r = 0 To dgv.RowCount - 2
            For c = 0 To dgv.ColumnCount - 1
                Dim cell As New iText.Layout.Element.Cell()
                cell.SetBackgroundColor(iText.Kernel.Colors.ColorConstants.WHITE)
                cell.SetTextAlignment(TextAlignment.CENTER)
                Dim cellnew As iText.Layout.Element.Cell = cell.Add(New Paragraph(dgv.Rows(r).Cells(dgv.Columns(c).HeaderText).Value.ToString()))
                table.AddCell(cellnew)
            Next
        Next

        Dim eventHandler As New PdfHeaderHandler()
        Dim MyPdf As PdfDocument = New PdfDocument(New PdfWriter(Filename))

        MyPdf.SetDefaultPageSize(PageSize.LETTER.Rotate())
        Dim MyDocument = New iText.Layout.Document(MyPdf)

        ' The iText margin order is top, right, bottom, left.
        MyDocument.SetMargins(50, 50, 36, 36)
        ' The handler is attached to the document and invoked once by hand, so the title paragraph
        ' appears a single time, before the table, and is not repeated on each page.
        eventHandler.TextHeaderEventHandler(MyDocument)
        eventHandler.OnEvent(Nothing)
        MyDocument.Add(table)
        MyDocument.Close()

    End Sub
    ''' <summary>
    ''' TextHeaderEventHandler must be called before OnEvent, because OnEvent adds to doc. OnEvent
    ''' ignores its event argument and uses the module-level HeaderText.
    ''' </summary>
    Public Class PdfHeaderHandler
        Implements iText.Commons.Actions.IEventHandler
        Private header As String
        Private doc As iText.Layout.Document
        Public Sub New()
        End Sub

        Public Sub TextHeaderEventHandler(ByRef doc As iText.Layout.Document)
            Me.doc = doc
        End Sub

        Public Sub OnEvent(ByVal [event] As iText.Commons.Actions.IEvent) Implements iText.Commons.Actions.IEventHandler.OnEvent
            Dim paragraph As New Paragraph(HeaderText)
            doc.Add(paragraph)
        End Sub
    End Class
    ''' <summary>
    ''' Groups a mode into a two-letter category. Matching is case-sensitive, and anything
    ''' unmatched, including "", "cw" or "PSK31", falls back to "DG".
    ''' </summary>
    Public Function modes2(ByVal mode As String) As String
        modes2 = "DG"
        Select Case mode
            Case "CW"
                modes2 = "CW"
            Case "AM", "FM", "SSB"
                modes2 = "PH"
            Case "RTTY", "FSK"
                modes2 = "RY"
        End Select
    End Function
    ''' <summary>
    ''' Prepends pad until the length reaches len, so the text is never truncated; pad must be
    ''' non-empty. Example: LeftPad("7", 3, "0") gives "007", while a two-character pad can
    ''' overshoot: LeftPad("7", 4, "00") gives "00007".
    ''' </summary>
    Public Function LeftPad(ByVal value As String, ByVal len As Integer, ByVal pad As String) As String
        LeftPad = value
        While LeftPad.Length < len
            LeftPad = pad & LeftPad
        End While
    End Function
    ''' <summary>
    ''' Mirror of LeftPad that appends instead; it has the same non-empty pad requirement and the
    ''' same possible overshoot.
    ''' </summary>
    Public Function RightPad(ByVal value As String, ByVal len As Integer, ByVal pad As String) As String
        RightPad = value
        While RightPad.Length < len
            RightPad = RightPad & pad
        End While
    End Function
    ''' <summary>
    ''' Rebuilds DXNeeded with every country name that has no 10M contact in the log, running one
    ''' query per country; a country counts as needed when the scalar result comes back as "".
    ''' </summary>
    Public Sub GetNeededDX()
        Dim laca As Boolean
        Dim sql As String
        Dim dt As DataTable
        DXNeeded.Clear()
        sql = "select name from country"
        dt = dm.GetDataTable(sql, "DX")
        For Each dr As DataRow In dt.Rows
            sql = "select callsign from log where country='" & dr.Item("name").ToString.Replace("'", "''") & "' and band = '10M'"
            laca = (dm.ExecuteScalar(sql) = "")
            If laca Then DXNeeded.Add(dr.Item("name").ToString())
        Next
    End Sub
    ''' <summary>
    ''' Same approach as GetNeededDX, but it rebuilds USNeeded from state ids matched against the
    ''' log's state column.
    ''' </summary>
    Public Sub GetNeededUS()
        Dim laca As Boolean
        Dim sql As String
        Dim dt As DataTable
        USNeeded.Clear()
        sql = "select id from state"
        dt = dm.GetDataTable(sql, "US")
        For Each dr As DataRow In dt.Rows
            sql = "select callsign from log where state='" & dr.Item("id").ToString.Replace("'", "''") & "' and band = '10M'"
            laca = (dm.ExecuteScalar(sql) = "")
            If laca Then USNeeded.Add(dr.Item("id").ToString())
        Next
    End Sub
    ''' <summary>
    ''' True when every field is DBNull, Nothing or an empty string; a row with no columns also
    ''' returns True, because All over an empty sequence is True.
    ''' </summary>
    Public Function IsRowEmpty(row As DataRow) As Boolean
        Return row.ItemArray.All(Function(item) IsDBNull(item) OrElse
                                 String.IsNullOrEmpty(item?.ToString()))
    End Function
    Public Enum TLookupType
        QRZXML = 0
        HAMQTH = 1
        FCCLOOK = 2
        CALLSEARCH = 3
        HAMCALL = 4
        RAC = 5
        NONE = 6
    End Enum

    ''' <summary>
    ''' Mutable record whose constructor sets every string to "" and every number to 0, so no field
    ''' starts as Nothing.
    ''' </summary>
    Public Class tch95
        Public callsign As String
        Public name As String
        Public qth As String
        Public city As String
        Public mbar As Char
        Public county As Integer
        Public tenten As Integer
        Public vp As Integer
        Public bar As String
        Public cobar As String
        Public pxbar As String
        Public vpbar As String
        Public newco As String
        Public newcty As String
        Public _date As Integer
        Public qsl As String
        Public mobile As String
        Public _time As Integer
        Public rstr As Integer
        Public rsts As Integer
        Public mode As String
        Public dxcc As Integer
        Public note As String
        Public cw As String
        Public digbar As String
        Public cc As String
        Public dxbar As String
        Public aux1 As String
        Public aux2 As String
        Public aux3 As String
        Public aux4 As String
        Public aux5 As String
        Sub New()
            callsign = ""
            name = ""
            qth = ""
            city = ""
            mbar = ""
            county = 0
            tenten = 0
            vp = 0
            bar = ""
            cobar = ""
            pxbar = ""
            vpbar = ""
            newco = ""
            newcty = ""
            _date = 0
            qsl = ""
            mobile = ""
            _time = 0
            rstr = 0
            rsts = 0
            mode = ""
            dxcc = 0
            note = ""
            cw = ""
            digbar = ""
            cc = ""
            dxbar = ""
            aux1 = ""
            aux2 = ""
            aux3 = ""
            aux4 = ""
            aux5 = ""
        End Sub
    End Class
    ''' <summary>
    ''' Daily-contact record; note starts as Nothing and the other fields start as "" or 0.
    ''' </summary>
    Public Class TDaily
        Public callsign As String
        Public name As String
        Public city As String
        Public qth As String
        Public county As Integer
        Public tenten As Integer
        Public vp As Integer
        Public _date As Integer
        Public qsl As String
        Public _time As Integer
        Public rstr As Integer
        Public rsts As Integer
        Public mode As String
        Public info As String
        Public epc As Integer
        Public note As Char
        Public band As Integer
        Public p070 As Integer

        Sub New()
            callsign = ""
            name = ""
            city = ""
            qth = ""
            county = 0
            tenten = 0
            vp = 0
            _date = 0
            qsl = ""
            _time = 0
            rstr = 0
            rsts = 0
            mode = ""
            info = ""
            epc = 0
            note = Nothing
            band = 0
            p070 = 0
        End Sub
    End Class

    Public Class TOMXYL
        Public par1 As Integer
        Public part2 As Integer
    End Class
    ''' <summary>
    ''' The arrays are fixed-size buffers: ReDim with upper bounds 5, 11 and 14 gives 6, 12 and 15
    ''' characters, matching the DB95 column sizes.
    ''' </summary>
    Public Class TDB95
        Public tenten As Integer
        Public callsign() As Char
        Public name() As Char
        Public qth() As Char
        Sub New()
            ReDim Me.callsign(5)
            ReDim Me.name(11)
            ReDim Me.qth(14)
        End Sub
    End Class

    Public Class Tq95
        Public _date As Integer
        Public _time As String
        Public callsign As String
        Public name As String
        Public qth As String
        Public tenten As Integer
        Public p070 As Integer
        Public epc As Integer
        Public points As Integer
        Public mode As String
        Public aux As Integer
        Sub New()
            _date = 0
            _time = ""
            callsign = ""
            name = ""
            tenten = 0
            p070 = 0
            epc = 0
            points = 0
            mode = ""
            aux = 0
        End Sub
    End Class
    ''' <summary>
    ''' One field per column of a contest table created from ctscreate, including pkey; date_time
    ''' keeps the Date default because the constructor does not set it.
    ''' </summary>
    Public Class Tq95db
        Public date_time As Date
        Public callsign As String
        Public name As String
        Public country As String
        Public state As String
        Public county As String
        Public grid As String
        Public dxcc As Integer
        Public tenten As Integer
        Public p070 As Integer
        Public epc As Integer
        Public mode As String
        Public vp As Integer
        Public points As Integer
        Public pkey As Integer
        Sub New()
            callsign = ""
            name = ""
            country = ""
            state = ""
            county = ""
            grid = ""
            dxcc = 0
            tenten = 0
            p070 = 0
            epc = 0
            mode = ""
            vp = 0
            points = 0
            pkey = 0
        End Sub
    End Class
    ''' <summary>
    ''' Field set used for a log record; mobile defaults to "N" while the other text fields default
    ''' to "".
    ''' </summary>
    Public Class TCH95db
        Public date_time As Date
        Public callsign As String
        Public name As String
        Public country As String
        Public state As String
        Public city As String
        Public county As String
        Public grid As String
        Public band As String
        Public mode As String
        Public prefix As String
        Public rstr As Integer
        Public rsts As Integer
        Public tenten As Integer
        Public vp As Integer
        Public epc As Integer
        Public p070 As Integer
        Public dxcc As Integer
        Public pxbar As String
        Public mobile As String
        Public newco As String
        Public newcty As String
        Public bar As String
        Public lotw As String
        Public eqsl As String
        Public cobar As String
        Public vpbar As String
        Public mbar As String
        Public cw As String
        Public cc As String
        Public dxbar As String
        Public digbar As String
        Public callnote As String
        Public qsonote As String
        Public qrz As String
        Public qsl As String
        Sub New()
            callsign = ""
            name = ""
            country = ""
            state = ""
            city = ""
            county = ""
            grid = ""
            band = ""
            mode = ""
            prefix = ""
            rstr = 0
            rsts = 0
            tenten = 0
            vp = 0
            epc = 0
            p070 = 0
            dxcc = 0
            pxbar = ""
            mobile = "N"
            newco = ""
            newcty = ""
            bar = ""
            lotw = ""
            eqsl = ""
            cobar = ""
            vpbar = ""
            mbar = ""
            cw = ""
            cc = ""
            dxbar = ""
            digbar = ""
            callnote = ""
            qsonote = ""
            qrz = ""
            qsl = ""
        End Sub
    End Class
End Module
