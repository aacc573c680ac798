' Holds three independent data types. TAppSettings mirrors user preferences kept in the shared ini
' object: its constructor reads every persisted option once, using each field's initializer as the
' fallback. After that, getters answer from memory and setters write each change straight back.
' TCurrentRecord is a purely in-memory set of one contact's values, with no loading or saving.
' TFccRec is a set of public string fields for one license result, with no behaviour of its own.
' Because TAppSettings reads the ini only in New, the ini object must exist before construction,
' and later edits to the ini made elsewhere are not seen by an existing instance.
Option Explicit On
Option Strict On

''' <summary>
''' Application Default Parameters
''' </summary>
Public Class TAppSettings

    ''' <summary>
    ''' These initializers are the defaults used when the ini has no entry for a key, because New
    ''' passes each field's current value into the matching Get call.
    ''' </summary>
    Private fCheckExternal As Boolean = False
    Private fmode As String = "SSB"
    Private fband As String = "10M"
    Private frecord As Integer = 0
    Private flogcluster As Boolean = False
    Private flogpwork As Boolean = False
    Private flogexternal As Boolean = False
    Private flogshowradio As Boolean = False
    Private fCheckPwork As Boolean = False
    Private fCheckDB95 As Boolean = False
    Private fCheckMembers As Boolean = False
    Private fshowpkey As Boolean = False
    Private fshowsqonotes As Boolean = False
    Private fshowrstgroup As Boolean = False
    Private fshowgridgroup As Boolean = False
    ''' <summary>
    ''' Only the awards display flag starts True; the other Display flags start False.
    ''' </summary>
    Private fshowawardsgroup As Boolean = True
    Private fshowqslgroup As Boolean = False
    Private fautorstr As Boolean = False
    Private fautorsts As Boolean = False
    ''' <summary>
    ''' The default signal reports are strings, whereas TCurrentRecord keeps rstr and rsts as
    ''' Integer, so moving a value from one to the other needs an explicit conversion under Option
    ''' Strict.
    ''' </summary>
    Private frstr As String = "59"
    Private frsts As String = "59"
    Private fformatidx As Integer = 0
    ''' <summary>
    ''' This field has no initializer, so it is Nothing rather than empty when New hands it to
    ''' GetString as the fallback.
    ''' </summary>
    Private fcolnames As String
    Private fautoepc As Boolean = False
    Private fuom As Integer = 0
    Private fautobackup As Boolean = False
    Private fbackupfolder As String = ""

    ''' <summary>
    ''' These two have no initializer and so start False by language default before New reads them.
    ''' </summary>
    Private fhideshortcut As Boolean
    Private fupdatedb95 As Boolean

    ''' <summary>
    ''' Each persisted property follows one pattern: the getter returns the field loaded in New, and
    ''' the setter stores the value and writes it to the ini under the same section and key that New
    ''' reads.
    ''' </summary>
    Public Property CheckExternal() As Boolean
        Get
            Return fCheckExternal
        End Get
        Set(value As Boolean)
            Me.fCheckExternal = value
            ini.WriteBoolean("Application", "Check External", Me.fCheckExternal)
        End Set
    End Property
    Public Property CurrentMode() As String
        Get
            Return fmode
        End Get
        Set(value As String)
            fmode = value
            ' Mode and Band are saved on each change, so the next instance's constructor restores
            ' the last mode and band chosen; the fallback values SSB and 10M apply only when
            ' nothing was saved.
            ini.WriteString("Application", "Mode", fmode)
        End Set
    End Property

    Public Property CurrentBand() As String
        Get
            Return fband
        End Get
        Set(value As String)
            fband = value
            ini.WriteString("Application", "Band", fband)
        End Set
    End Property

    ''' <summary>
    ''' This property is not persisted: neither this setter nor New touches the ini, so the value
    ''' resets to 0 with each new instance.
    ''' </summary>
    Public Property CurrentRecord() As Integer
        Get
            Return frecord
        End Get
        Set(value As Integer)
            frecord = value
        End Set
    End Property

    Public Property LogShowCluster() As Boolean
        Get
            Return flogcluster
        End Get
        Set(value As Boolean)
            flogcluster = value
            ini.WriteBoolean("Log", "Show Cluster", flogcluster)
        End Set
    End Property

    Public Property LogShowPwork() As Boolean
        Get
            Return flogpwork
        End Get
        Set(value As Boolean)
            flogpwork = value
            ' The section is written in lower case here, matching the read in New; keep both
            ' spellings identical when editing either.
            ini.WriteBoolean("log", "Show Previous", flogpwork)
        End Set
    End Property

    Public Property LogShowExternal() As Boolean
        Get
            Return flogexternal
        End Get
        Set(value As Boolean)
            flogexternal = value
            ini.WriteBoolean("Log", "Show External", flogexternal)
        End Set
    End Property
    Public Property LogShowRadio() As Boolean
        Get
            Return flogshowradio
        End Get
        Set(value As Boolean)
            flogshowradio = value
            ' This flag is stored in the Radio Control section rather than Log, despite the Log
            ' prefix on the property name.
            ini.WriteBoolean("Radio Control", "Show", flogshowradio)
        End Set
    End Property
    Public Property CheckPWork() As Boolean
        Get
            Return fCheckPwork
        End Get
        Set(value As Boolean)
            fCheckPwork = value
            ' Check Previous, Check DB95, Check Members and Check External are keys that contain
            ' spaces; each must match the string in New character for character.
            ini.WriteBoolean("Application", "Check Previous", fCheckPwork)
        End Set
    End Property

    Public Property CheckDB95() As Boolean
        Get
            Return fCheckDB95
        End Get
        Set(value As Boolean)
            fCheckDB95 = value
            ini.WriteBoolean("Application", "Check DB95", fCheckDB95)
        End Set
    End Property

    Public Property CheckMembers() As Boolean
        Get
            Return fCheckMembers
        End Get
        Set(value As Boolean)
            fCheckMembers = value
            ini.WriteBoolean("Application", "Check Members", fCheckMembers)
        End Set
    End Property

    Public Property DisplayPrimaryKey() As Boolean
        Get
            Return fshowpkey
        End Get
        Set(value As Boolean)
            fshowpkey = value
            ini.WriteBoolean("Application", "DisplayPrimaryKey", fshowpkey)
        End Set
    End Property
    Public Property DisplayQSONotes() As Boolean
        Get
            Return fshowsqonotes
        End Get
        Set(value As Boolean)
            fshowsqonotes = value
            ini.WriteBoolean("Application", "DisplayQSONotes", fshowsqonotes)
        End Set
    End Property


    Public Property DisplayRSTGroup() As Boolean
        Get
            Return fshowrstgroup
        End Get
        Set(value As Boolean)
            fshowrstgroup = value
            ini.WriteBoolean("Application", "DisplayRSTGroup", fshowrstgroup)
        End Set
    End Property
    Public Property DisplayGridGroup() As Boolean
        Get
            Return fshowgridgroup
        End Get
        Set(value As Boolean)
            fshowgridgroup = value
            ini.WriteBoolean("Application", "DisplayGridGroup", fshowgridgroup)
        End Set
    End Property
    Public Property DisplayAwardsGroup() As Boolean
        Get
            Return fshowawardsgroup
        End Get
        Set(value As Boolean)
            fshowawardsgroup = value
            ini.WriteBoolean("Application", "DisplayAwardsGroup", fshowawardsgroup)
        End Set
    End Property
    Public Property DisplayQSLGroup() As Boolean
        Get
            Return fshowqslgroup
        End Get
        Set(value As Boolean)
            fshowqslgroup = value
            ini.WriteBoolean("Application", "DisplayQSLGroup", fshowqslgroup)
        End Set
    End Property

    Public Property AutoFillRSTR() As Boolean
        Get
            Return fautorstr
        End Get
        Set(value As Boolean)
            fautorstr = value
            ' AutoRSTR and AutoRSTS are persisted, while DefaultRSTR and DefaultRSTS below are
            ' not. After a restart the flags survive, but the report values return to 59.
            ini.WriteBoolean("Application", "AutoRSTR", fautorstr)
        End Set
    End Property

    Public Property AutoFillRSTS() As Boolean
        Get
            Return fautorsts
        End Get
        Set(value As Boolean)
            fautorsts = value
            ini.WriteBoolean("Application", "AutoRSTS", fautorsts)
        End Set
    End Property
    ''' <summary>
    ''' Neither DefaultRSTR nor DefaultRSTS is read in New or written to the ini, so each new
    ''' instance starts at 59 regardless of earlier assignments.
    ''' </summary>
    Public Property DefaultRSTR() As String
        Get
            Return frstr
        End Get
        Set(value As String)
            frstr = value
        End Set
    End Property
    Public Property DefaultRSTS() As String
        Get
            Return frsts
        End Get
        Set(value As String)
            frsts = value
        End Set
    End Property

    Public Property FormatIndex() As Integer
        Get
            Return fformatidx
        End Get
        Set(value As Integer)
            fformatidx = value
            ' Persisted under the key DateTimeFormat. The integer is stored as given, with no
            ' range check against any list of formats.
            ini.WriteInteger("Application", "DateTimeFormat", fformatidx)
        End Set
    End Property

    Public Property ColNames() As String
        Get
            Return fcolnames
        End Get
        Set(value As String)
            fcolnames = value
            ' The key contains a space and a V prefix, VColumn Names, and must match the key used
            ' in New exactly.
            ini.WriteString("Application", "VColumn Names", fcolnames)
        End Set
    End Property
    Public Property AutoFillEPC070() As Boolean
        Get
            Return fautoepc
        End Get
        Set(value As Boolean)
            fautoepc = value
            ini.WriteBoolean("Application", "AutoEPC070", fautoepc)
        End Set
    End Property

    Public Property UOM() As Integer
        Get
            Return fuom
        End Get
        Set(value As Integer)
            fuom = value
            ' UOM is stored as a raw integer; this class attaches no meaning or range to it.
            ini.WriteInteger("Application", "UOM", fuom)
        End Set
    End Property

    Public Property AutoBackup() As Boolean
        Get
            Return fautobackup
        End Get
        Set(value As Boolean)
            fautobackup = value
            ini.WriteBoolean("Application", "Autobackup", fautobackup)
        End Set
    End Property
    Public Property BackupFolder() As String
        Get
            Return fbackupfolder
        End Get
        Set(value As String)
            fbackupfolder = value
            ' The folder path is stored as given; nothing here checks that it exists or can be
            ' written to.
            ini.WriteString("Application", "Backupfolder", fbackupfolder)
        End Set
    End Property
    ''' <summary>
    ''' Loads every persisted setting once. Each line passes the field's current value, its
    ''' initializer, as the fallback argument; for example, with no Mode entry the fallback SSB is
    ''' what CurrentMode starts from. None of the property setters run here. The reads are
    ''' independent of one another, so their order does not matter.
    ''' </summary>
    Public Sub New()
        ' Set to empty before the read, so the fallback for Backupfolder is an empty string.
        fbackupfolder = ""
        fbackupfolder = ini.GetString("Application", "Backupfolder", fbackupfolder)
        fautobackup = ini.GetBoolean("Application", "Autobackup", fautobackup)
        fuom = ini.GetInteger("Application", "UOM", fuom)
        fautoepc = ini.GetBoolean("Application", "AutoEPC070", fautoepc)
        ' fcolnames is still Nothing at this point, so Nothing is the fallback passed for VColumn
        ' Names.
        fcolnames = ini.GetString("Application", "VColumn Names", fcolnames)
        fformatidx = ini.GetInteger("Application", "DateTimeFormat", fformatidx)
        fautorsts = ini.GetBoolean("Application", "AutoRSTS", fautorsts)
        fautorstr = ini.GetBoolean("Application", "AutoRSTR", fautorstr)
        fshowqslgroup = ini.GetBoolean("Application", "DisplayQSLGroup", fshowqslgroup)
        fshowawardsgroup = ini.GetBoolean("Application", "DisplayAwardsGroup", fshowawardsgroup)
        fshowgridgroup = ini.GetBoolean("Application", "DisplayGridGroup", fshowgridgroup)
        fshowrstgroup = ini.GetBoolean("Application", "DisplayRSTGroup", fshowrstgroup)
        fshowsqonotes = ini.GetBoolean("Application", "DisplayQSONotes", fshowsqonotes)
        fshowpkey = ini.GetBoolean("Application", "DisplayPrimaryKey", fshowpkey)
        fCheckMembers = ini.GetBoolean("Application", "Check Members", fCheckMembers)
        fCheckDB95 = ini.GetBoolean("Application", "Check DB95", fCheckDB95)
        fCheckPwork = ini.GetBoolean("Application", "Check Previous", fCheckPwork)
        flogshowradio = ini.GetBoolean("Radio Control", "Show", flogshowradio)
        flogexternal = ini.GetBoolean("Log", "Show External", flogexternal)
        flogpwork = ini.GetBoolean("log", "Show Previous", flogpwork)
        flogcluster = ini.GetBoolean("Log", "Show Cluster", flogcluster)
        fband = ini.GetString("Application", "Band", fband)
        fmode = ini.GetString("Application", "Mode", fmode)
        fCheckExternal = ini.GetBoolean("Application", "Check External", fCheckExternal)
        ' Hide Shortcut and UpdateDB95 are loaded here even though their properties are declared
        ' after the constructor; declaration order within the class has no effect.
        fhideshortcut = ini.GetBoolean("Application", "Hide Shortcut", fhideshortcut)
        fupdatedb95 = ini.GetBoolean("Application", "UpdateDB95", fupdatedb95)
    End Sub
    Public Property HideShortcut() As Boolean
        Get
            Return fhideshortcut
        End Get
        Set(value As Boolean)
            fhideshortcut = value
            ini.WriteBoolean("Application", "Hide Shortcut", fhideshortcut)
        End Set
    End Property

    Public Property UpdateDB95() As Boolean
        Get
            Return fupdatedb95
        End Get
        Set(value As Boolean)
            fupdatedb95 = value
            ' Written under the same key, UpdateDB95, that New reads, so the pair round-trips.
            ini.WriteBoolean("Application", "UpdateDB95", fupdatedb95)
        End Set
    End Property
End Class

''' <summary>
''' Current Record Selected from QSO List
''' </summary>
Public Class TCurrentRecord
    ''' <summary>
    ''' Only in-memory state: no property in this class reads or writes the ini, so values last only
    ''' as long as the instance, and nothing is checked on assignment.
    ''' </summary>
    Private fcallsign As String = ""
    ''' <summary>
    ''' Award and report values are Integer here, whereas TMyPersonal and TFccRec keep tenten, vp,
    ''' epc and p070 as strings.
    ''' </summary>
    Private ftenten As Integer = 0
    Private fname As String = ""
    Private fstate As String = ""
    Private fcity As String = ""
    Private fcountry As String = ""
    Private fcounty As String = ""
    Private fband As String = ""
    Private fgrid As String = ""
    Private frstr As Integer = 0
    Private frsts As Integer = 0
    Private fmode As String = ""
    Private fvp As Integer = 0
    Private fepc As Integer = 0
    Private fp070 As Integer = 0
    ''' <summary>
    ''' dxcc starts at 291 instead of 0, the only non-zero numeric default in the class.
    ''' </summary>
    Private fdxcc As Integer = 291
    Private fqsonote As String = ""
    Private fprefix As String = ""
    ''' <summary>
    ''' Flag fields use Chr(0) as their unset value, which is distinct from a space or a letter, so
    ''' an unset flag compares equal to Chr(0) and not to a space.
    ''' </summary>
    Private fpxbar As Char = Chr(0)
    Private fmobile As Char = Chr(0)
    Private fnewco As Char = Chr(0)
    Private fnewcty As Char = Chr(0)
    Private fbar As Char = Chr(0)
    Private fcobar As Char = Chr(0)
    Private fvpbar As Char = Chr(0)
    Private fmbar As Char = Chr(0)
    Private fdxbar As Char = Chr(0)
    Private fdigbar As Char = Chr(0)
    Private fcc As Char = Chr(0)
    Private fcw As Char = Chr(0)
    Private fqsl As Char = Chr(0)
    Private feqsl As Char = Chr(0)
    Private flotw As Char = Chr(0)
    Private fqrz As Char = Chr(0)

    Public Property callsign() As String
        Get
            Return fcallsign
        End Get
        Set(value As String)
            fcallsign = value
        End Set
    End Property

    Public Property tenten() As Integer
        Get
            Return ftenten
        End Get
        Set(value As Integer)
            ftenten = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return fname
        End Get
        Set(value As String)
            fname = value
        End Set
    End Property

    Public Property state() As String
        Get
            Return fstate
        End Get
        Set(value As String)
            fstate = value
        End Set
    End Property

    Public Property city() As String
        Get
            Return fcity
        End Get
        Set(value As String)
            fcity = value
        End Set
    End Property
    Public Property country() As String
        Get
            Return fcountry
        End Get
        Set(value As String)
            fcountry = value
        End Set
    End Property
    Public Property county() As String
        Get
            Return fcounty
        End Get
        Set(value As String)
            fcounty = value
        End Set
    End Property

    Public Property band() As String
        Get
            Return fband
        End Get
        Set(value As String)
            fband = value
        End Set
    End Property
    Public Property grid() As String
        Get
            Return fgrid
        End Get
        Set(value As String)
            fgrid = value
        End Set
    End Property
    Public Property rstr() As Integer
        Get
            Return frstr
        End Get
        Set(value As Integer)
            frstr = value
        End Set
    End Property
    Public Property rsts() As Integer
        Get
            Return frsts
        End Get
        Set(value As Integer)
            frsts = value
        End Set
    End Property

    Public Property mode() As String
        Get
            Return fmode
        End Get
        Set(value As String)
            fmode = value
        End Set
    End Property

    Public Property vp() As Integer
        Get
            Return fvp
        End Get
        Set(value As Integer)
            fvp = value
        End Set
    End Property

    Public Property epc() As Integer
        Get
            Return fepc
        End Get
        Set(value As Integer)
            fepc = value
        End Set
    End Property

    Public Property p070() As Integer
        Get
            Return fp070
        End Get
        Set(value As Integer)
            fp070 = value
        End Set
    End Property


    Public Property dxcc() As Integer
        Get
            Return fdxcc
        End Get
        Set(value As Integer)
            fdxcc = value
        End Set
    End Property
    Public Property qsonote() As String
        Get
            Return fqsonote
        End Get
        Set(value As String)
            fqsonote = value
        End Set
    End Property

    Public Property prefix() As String
        Get
            Return fprefix
        End Get
        Set(value As String)
            fprefix = value
        End Set
    End Property

    ''' <summary>
    ''' The Char flags from PXBAR through QRZ all share the same plain get and set shape with no
    ''' conversion; only BAR differs.
    ''' </summary>
    Public Property PXBAR() As Char
        Get
            Return fpxbar
        End Get
        Set(value As Char)
            fpxbar = value
        End Set
    End Property

    Public Property MOBILE() As Char
        Get
            Return fmobile
        End Get
        Set(value As Char)
            fmobile = value
        End Set
    End Property

    Public Property NEWCO() As Char
        Get
            Return fnewco
        End Get
        Set(value As Char)
            fnewco = value
        End Set
    End Property

    Public Property NEWCTY() As Char
        Get
            Return fnewcty
        End Get
        Set(value As Char)
            fnewcty = value
        End Set
    End Property

    ''' <summary>
    ''' BAR is the one flag exposed as String while stored as Char. Reading it widens the Char to a
    ''' one-character string, which for the default is the single character Chr(0), not an empty
    ''' string.
    ''' </summary>
    Public Property BAR() As String
        Get
            Return fbar
        End Get
        Set(value As String)
            ' CChar keeps only the first character, so assigning Y or Yes both store Y.
            fbar = CChar(value)
        End Set
    End Property

    Public Property COBAR() As Char
        Get
            Return fcobar
        End Get
        Set(value As Char)
            fcobar = value
        End Set
    End Property

    Public Property VPBAR() As Char
        Get
            Return fvpbar
        End Get
        Set(value As Char)
            fvpbar = value
        End Set
    End Property

    Public Property MBAR() As Char
        Get
            Return Me.fmbar
        End Get
        Set(value As Char)
            Me.fmbar = value
        End Set
    End Property
    Public Property DXBAR() As Char
        Get
            Return Me.fdxbar
        End Get
        Set(value As Char)
            Me.fdxbar = value
        End Set
    End Property
    Public Property DIGBAR() As Char
        Get
            Return Me.fdigbar
        End Get
        Set(value As Char)
            Me.fdigbar = value
        End Set
    End Property
    Public Property CC() As Char
        Get
            Return Me.fcc
        End Get
        Set(value As Char)
            fcc = value
        End Set
    End Property

    Public Property CW() As Char
        Get
            Return Me.fcw
        End Get
        Set(value As Char)
            fcw = value
        End Set
    End Property
    Public Property QSL() As Char
        Get
            Return Me.fqsl
        End Get
        Set(value As Char)
            fqsl = value
        End Set
    End Property
    Public Property EQSL() As Char
        Get
            Return Me.feqsl
        End Get
        Set(value As Char)
            feqsl = value
        End Set
    End Property
    Public Property LOTW() As Char
        Get
            Return Me.flotw
        End Get
        Set(value As Char)
            flotw = value
        End Set
    End Property
    Public Property QRZ() As Char
        Get
            Return fqrz
        End Get
        Set(value As Char)
            fqrz = value
        End Set
    End Property

End Class

''' <summary>
''' A flat record with public fields and no methods. Every value, including dates, latitude and
''' longitude, is held as text, so nothing is parsed or checked when a field is filled.
''' </summary>
Public Class TFccRec
    Public usi As String = ""
    Public callsign As String = ""
    Public licenseID As String = ""
    Public FirstName As String = ""
    Public mi As String = ""
    Public LastName As String = ""
    Public address As String = ""
    Public city As String = ""
    Public state As String = ""
    Public ZipCode As String = ""
    Public pobox As String = ""
    Public opclass As String = ""
    Public prevcall As String = ""
    Public status As String = ""
    Public grantdate As String = ""
    Public expiredate As String = ""
    Public cancellationdate As String = ""
    Public effdate As String = ""
    Public actiondate As String = ""
    Public entityname As String = ""
    Public tenten As String = ""
    Public vp As String = ""
    Public county As String = ""
    Public latitude As String = ""
    Public longitude As String = ""
    Public grid As String = ""
    Public epc As String = ""
    Public p070 As String = ""
    Public Comments As String = ""
    Public country As String = ""
    ''' <summary>
    ''' The brackets escape the Visual Basic keyword Error so it can be used as a field name.
    ''' </summary>
    Public [error] As String = ""

End Class
