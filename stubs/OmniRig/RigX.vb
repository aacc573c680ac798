' Stand-in for an OmniRig rig: a plain radio that keeps the frequency and mode it is given.
Imports System.Runtime.InteropServices

<ComVisible(True)>
Public Class RigX

    Private ReadOnly engine As OmniRigX
    Private ReadOnly rigNumber As Integer
    Private mFreq As Integer = 28400000
    Private mMode As RigParamX = RigParamX.PM_SSB_U

    Friend Sub New(ByVal engine As OmniRigX, ByVal rigNumber As Integer)
        Me.engine = engine
        Me.rigNumber = rigNumber
    End Sub

    Public ReadOnly Property RigType As String = "Stand-in radio"
    Public ReadOnly Property StatusStr As String = "On-line"

    ''' <summary>
    ''' The stand-in never transmits.
    ''' </summary>
    Public ReadOnly Property Tx As RigParamX = RigParamX.PM_RX

    ''' <summary>
    ''' Frequency in Hz. A new value raises ParamsChange with PM_FREQ.
    ''' </summary>
    Public Property Freq As Integer
        Get
            Return mFreq
        End Get
        Set(ByVal value As Integer)
            If value <> mFreq Then
                mFreq = value
                engine.OnParamsChange(rigNumber, RigParamX.PM_FREQ)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A new mode raises ParamsChange with that mode's flag.
    ''' </summary>
    Public Property Mode As RigParamX
        Get
            Return mMode
        End Get
        Set(ByVal value As RigParamX)
            If value <> mMode Then
                mMode = value
                engine.OnParamsChange(rigNumber, value)
            End If
        End Set
    End Property

    Public Function GetRxFrequency() As Integer
        Return mFreq
    End Function

End Class
