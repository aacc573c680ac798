' Stand-in for iText's PdfWriter and PdfDocument: the output file and the page size its pages get.
Imports System.IO
Imports iText.Kernel.Geom

Namespace Kernel.Pdf

    ''' <summary>
    ''' Creates the file at once, as the real writer does; Document.Close writes the PDF into it.
    ''' </summary>
    Public Class PdfWriter
        Friend ReadOnly Output As Stream

        Public Sub New(ByVal filename As String)
            Output = New FileStream(filename, FileMode.Create, FileAccess.Write)
        End Sub
    End Class

    Public Class PdfDocument
        Friend ReadOnly Writer As PdfWriter
        Friend PageSize As PageSize = PageSize.LETTER

        Public Sub New(ByVal writer As PdfWriter)
            Me.Writer = writer
        End Sub

        Public Sub SetDefaultPageSize(ByVal pageSize As PageSize)
            Me.PageSize = pageSize
        End Sub
    End Class

End Namespace
