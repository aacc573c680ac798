' Stand-in for iText's PageSize: a page's width and height in points.
Namespace Kernel.Geom

    Public Class PageSize
        ''' <summary>
        ''' US Letter, 8.5 by 11 inches, portrait.
        ''' </summary>
        Public Shared ReadOnly LETTER As New PageSize(612, 792)

        Friend ReadOnly Width As Single
        Friend ReadOnly Height As Single

        Friend Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        ''' <summary>
        ''' The same page turned a quarter: width and height swap (landscape from portrait).
        ''' </summary>
        Public Function Rotate() As PageSize
            Return New PageSize(Height, Width)
        End Function
    End Class

End Namespace
