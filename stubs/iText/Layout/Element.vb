' Stand-in for iText's Table, Cell and Paragraph: what a document holds until Document.Close draws it.
Imports System.Collections.Generic
Imports iText.Kernel.Colors
Imports iText.Layout.Properties

Namespace Layout.Element

    Public Class Paragraph
        Friend ReadOnly Text As String

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class Cell
        Friend Background As Color
        Friend ReadOnly Paragraphs As New List(Of Paragraph)

        Public Function SetBackgroundColor(ByVal color As Color) As Cell
            Background = color
            Return Me
        End Function

        ''' <summary>
        ''' CENTER, the only alignment there is here: cells are drawn centred.
        ''' </summary>
        Public Function SetTextAlignment(ByVal alignment As TextAlignment) As Cell
            Return Me
        End Function

        Public Function Add(ByVal paragraph As Paragraph) As Cell
            Paragraphs.Add(paragraph)
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' Cells fill the rows left to right, one column per width. Only the proportions of the widths
    ''' count: the table spans the width between the margins. Header rows repeat on each page.
    ''' </summary>
    Public Class Table
        Friend ReadOnly Widths As Single()
        Friend ReadOnly HeaderCells As New List(Of Cell)
        Friend ReadOnly Cells As New List(Of Cell)

        Public Sub New(ByVal columnWidths As Single())
            Widths = columnWidths
        End Sub

        Public Function AddHeaderCell(ByVal cell As Cell) As Table
            HeaderCells.Add(cell)
            Return Me
        End Function

        Public Function AddCell(ByVal cell As Cell) As Table
            Cells.Add(cell)
            Return Me
        End Function
    End Class

End Namespace
