Imports System.Drawing.Drawing2D

''' <summary>
''' The light blue and grey palette that clsMenuRenderer paints menus with, and its rounded
''' outline.
''' </summary>
Public Class clsColors
    ' Menu bar: a horizontal gradient from grey-blue to white.
    Public Shared clrHorBG_GrayBlue As Color = Color.FromArgb(214, 224, 238)
    Public Shared clrHorBG_White As Color = Color.FromArgb(250, 251, 254)

    ' Drop-down menus: the image margin gradient, its edge line, the background and the border.
    Public Shared clrImageMarginWhite As Color = Color.FromArgb(248, 250, 253)
    Public Shared clrImageMarginBlue As Color = Color.FromArgb(222, 231, 244)
    Public Shared clrImageMarginLine As Color = Color.FromArgb(181, 196, 216)
    Public Shared clrSubmenuBG As Color = Color.FromArgb(246, 248, 251)
    Public Shared clrMenuBorder As Color = Color.FromArgb(134, 152, 177)

    ' Check marks.
    Public Shared clrCheckBG As Color = Color.FromArgb(226, 236, 250)

    ' Highlighted items: top-level (header), drop-down, and a top-level item whose menu is open.
    Public Shared clrToolstripBtn_Border As Color = Color.FromArgb(121, 153, 194)
    Public Shared clrSelectedBG_White As Color = Color.FromArgb(252, 253, 255)
    Public Shared clrSelectedBG_Header_Blue As Color = Color.FromArgb(193, 214, 240)
    Public Shared clrSelectedBG_Blue As Color = Color.FromArgb(208, 225, 247)
    Public Shared clrSelectedBG_Border As Color = Color.FromArgb(150, 179, 217)
    Public Shared clrSelectedBG_Drop_Blue As Color = Color.FromArgb(184, 204, 230)
    Public Shared clrSelectedBG_Drop_Border As Color = Color.FromArgb(118, 141, 173)

    ''' <summary>
    ''' Outlines the rectangle x, y, w, h with corners of the given radius in a 1-pixel pen.
    ''' </summary>
    Public Shared Sub DrawRoundedRectangle(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer,
                                           ByVal w As Integer, ByVal h As Integer, ByVal radius As Integer,
                                           ByVal color As Color)
        Dim d As Integer = radius * 2
        Using path As New GraphicsPath, pen As New Pen(color)
            path.AddArc(x, y, d, d, 180, 90)
            path.AddArc(x + w - d, y, d, d, 270, 90)
            path.AddArc(x + w - d, y + h - d, d, d, 0, 90)
            path.AddArc(x, y + h - d, d, d, 90, 90)
            path.CloseFigure()
            g.DrawPath(pen, path)
        End Using
    End Sub
End Class
