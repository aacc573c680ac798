' Stand-in for iText's TextAlignment: how a cell's lines sit across the cell. The program centres
' every cell.
Namespace Layout.Properties

    Public Enum TextAlignment
        CENTER
    End Enum

End Namespace
