' Stand-in for iText's Color and ColorConstants: RGB fill colors.
Namespace Kernel.Colors

    Public Class Color
        ''' <summary>
        ''' Only RGB bytes are kept here, unlike iText's Color, which also holds a colour space and
        ''' float component values.
        ''' </summary>
        Friend ReadOnly R, G, B As Byte

        Friend Sub New(ByVal r As Byte, ByVal g As Byte, ByVal b As Byte)
            Me.R = r
            Me.G = g
            Me.B = b
        End Sub
    End Class

    Public NotInheritable Class ColorConstants
        Public Shared ReadOnly LIGHT_GRAY As New Color(192, 192, 192)
        Public Shared ReadOnly WHITE As New Color(255, 255, 255)
    End Class

End Namespace
