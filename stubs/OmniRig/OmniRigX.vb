' Stand-in for the OmniRig COM server object: holds two plain radios and raises their events.
Imports System.Runtime.InteropServices

''' <summary>
''' CreateObject("OmniRig.OmniRigX") finds this class by its ProgId.
''' </summary>
<ComVisible(True), ProgId("OmniRig.OmniRigX")>
Public Class OmniRigX

    ''' <summary>
    ''' Params holds the RigParamX flags that changed on rig RigNumber (1 or 2).
    ''' </summary>
    Public Event ParamsChange(ByVal RigNumber As Integer, ByVal Params As Integer)
    Public Event RigTypeChange(ByVal RigNumber As Integer)
    Public Event StatusChange(ByVal RigNumber As Integer)

    Public ReadOnly Property Rig1 As RigX
    Public ReadOnly Property Rig2 As RigX

    ''' <summary>
    ''' The stand-in has no setup dialog; the value is only kept.
    ''' </summary>
    Public Property DialogVisible As Boolean

    Public Sub New()
        Rig1 = New RigX(Me, 1)
        Rig2 = New RigX(Me, 2)
    End Sub

    Friend Sub OnParamsChange(ByVal RigNumber As Integer, ByVal Params As Integer)
        RaiseEvent ParamsChange(RigNumber, Params)
    End Sub

End Class
