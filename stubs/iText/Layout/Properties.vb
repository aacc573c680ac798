' Stand-in for iText's TextAlignment: how a cell's lines sit across the cell.
Namespace Layout.Properties

    Public Enum TextAlignment
        LEFT
        CENTER
        RIGHT
    End Enum

End Namespace
