' Keeps the operator's own station and contact details in the shared ini settings instead of
' holding them only in memory: callsign, award numbers, name, address, grid and country. Every
' getter goes back to the ini object on each call, overwrites its backing field with what it reads
' and returns that value, so any change made to the ini elsewhere shows up on the next read. Every
' setter updates the field first and then writes the same value straight back under the same
' section and key. The shared ini object must exist before any property of an instance is touched.
Option Explicit On
Imports System.Data.SQLite
''' <summary>
''' No constructor is declared, so a new instance holds only empty strings; values come in lazily,
''' one key at a time, when each property is read.
''' </summary>
Public Class TMyPersonal

    ''' <summary>
    ''' Each backing field is handed to ini.GetString as its third argument, the value to fall back
    ''' on. On the first read that is the empty initializer; after that it is whatever the last read
    ''' or write left there.
    ''' </summary>
    Private fcallsign As String = ""
    Private ftenten As String = ""
    Private fvp As String = ""
    Private fepc As String = ""
    Private fp070 As String = ""

    Private fFirstName As String = ""
    Private fLastName As String = ""
    Private fAddress1 As String = ""
    Private fcity As String = ""
    Private fstate As String = ""
    Private fzip As String = ""
    Private fEmailAddress As String = ""
    Private fcounty As String = ""
    Private fGrid6 As String = ""
    Private fvpdate As String = ""
    Private fcountry As String = ""

    Public Property callsign() As String
        Get
            ' The read result overwrites the field, so the field becomes a cache of the last ini
            ' value and serves as the fallback if the key is later absent.
            Me.fcallsign = ini.GetString("Personal", "Callsign", fcallsign)
            Return fcallsign
        End Get
        Set(value As String)
            fcallsign = value
            ' The ini is updated on every assignment, even when the value is unchanged. This key
            ' must stay identical to the one the getter reads, or the saved value would not come
            ' back.
            ini.WriteString("Personal", "Callsign", fcallsign)
        End Set
    End Property
    Public Property tenten() As String
        Get
            ftenten = ini.GetString("Personal", "TenTen", ftenten)
            Return ftenten
        End Get
        Set(value As String)
            ftenten = value
            ini.WriteString("Personal", "TenTen", ftenten)
        End Set
    End Property
    Public Property vp() As String
        Get
            fvp = ini.GetString("Personal", "VP", fvp)
            Return fvp
        End Get
        Set(value As String)
            fvp = value
            ini.WriteString("Personal", "VP", fvp)
        End Set
    End Property
    Public Property epc() As String
        Get
            fepc = ini.GetString("Personal", "EPC", fepc)
            Return fepc
        End Get
        Set(value As String)
            fepc = value
            ini.WriteString("Personal", "EPC", fepc)
        End Set
    End Property

    Public Property p070() As String
        Get
            fp070 = ini.GetString("Personal", "P070", fp070)
            Return fp070
        End Get
        Set(value As String)
            fp070 = value
            ini.WriteString("Personal", "P070", fp070)
        End Set
    End Property

    Public Property FirstName() As String
        Get
            ' Unlike the address fields, first and last name are kept in the Application section,
            ' not Personal; moving them would leave names saved earlier unread.
            fFirstName = ini.GetString("Application", "Firstname", fFirstName)
            Return fFirstName
        End Get
        Set(value As String)
            fFirstName = value
            ini.WriteString("Application", "Firstname", fFirstName)
        End Set
    End Property

    Public Property LastName() As String
        Get
            fLastName = ini.GetString("Application", "Lastname", fLastName)
            Return fLastName
        End Get
        Set(value As String)
            fLastName = value
            ini.WriteString("Application", "Lastname", fLastName)
        End Set
    End Property

    Public Property Address1() As String
        Get
            fAddress1 = ini.GetString("Personal", "Address1", fAddress1)
            Return fAddress1
        End Get
        Set(value As String)
            fAddress1 = value
            ini.WriteString("Personal", "Address1", fAddress1)
        End Set
    End Property
    Public Property City() As String
        Get
            fcity = ini.GetString("Personal", "City", fcity)
            Return fcity
        End Get
        Set(value As String)
            fcity = value
            ini.WriteString("Personal", "City", fcity)
        End Set
    End Property

    Public Property State() As String
        Get
            fstate = ini.GetString("Personal", "State", fstate)
            Return fstate
        End Get
        Set(value As String)
            fstate = value
            ini.WriteString("Personal", "State", fstate)
        End Set
    End Property
    Public Property Zipcode() As String
        Get
            fzip = ini.GetString("Personal", "Zipcode", fzip)
            Return fzip
        End Get
        Set(value As String)
            fzip = value
            ini.WriteString("Personal", "Zipcode", fzip)
        End Set
    End Property

    Public Property EmailAddress() As String
        Get
            ' Stored under the shorter key Email.
            fEmailAddress = ini.GetString("Personal", "Email", fEmailAddress)
            Return fEmailAddress
        End Get
        Set(value As String)
            fEmailAddress = value
            ini.WriteString("Personal", "Email", fEmailAddress)
        End Set
    End Property

    Public Property County() As String
        Get
            fcounty = ini.GetString("Personal", "County", fcounty)
            Return fcounty
        End Get
        Set(value As String)
            fcounty = value
            ini.WriteString("Personal", "County", fcounty)
        End Set
    End Property
    Public Property Grid6() As String
        Get
            ' The key is Grid, not Grid6; the property name does not carry over into the ini.
            fGrid6 = ini.GetString("Personal", "Grid", fGrid6)
            Return fGrid6
        End Get
        Set(value As String)
            fGrid6 = value
            ini.WriteString("Personal", "Grid", fGrid6)
        End Set
    End Property

    Public Property VPDate() As String
        Get
            fvpdate = ini.GetString("Personal", "VPDate", fvpdate)
            Return fvpdate
        End Get
        Set(value As String)
            fvpdate = value
            ini.WriteString("Personal", "VPDate", fvpdate)
        End Set
    End Property

    Public Property Country() As String
        Get
            fcountry = ini.GetString("Personal", "Country", fcountry)
            Return fcountry
        End Get
        Set(value As String)
            fcountry = value
            ini.WriteString("Personal", "Country", fcountry)
        End Set
    End Property

End Class
