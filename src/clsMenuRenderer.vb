' Paints menus and tool strips in a custom gradient style, with colours taken from clsColors. It
' draws the strip background, the drop-down image margin and border, check boxes, separators and
' highlighted items, and forces black text. Each override lets the base renderer paint first and
' then draws over it, so the custom look wins. Disabled items and unselected items get only the
' base painting.
Imports System.Drawing.Color
Imports System.Drawing.Point
Imports System.Drawing.Drawing2D
Imports System.Drawing.Rectangle
Imports System.Drawing.Pen
Imports System.Drawing.Brush
Imports System.Drawing.SolidBrush
Public Class clsMenuRenderer
    Inherits ToolStripRenderer
    ''' <summary>
    ''' Item and strip text are both set to black when they are attached, so text stays readable on
    ''' the light gradients.
    ''' </summary>
    Protected Overrides Sub InitializeItem(ByVal item As ToolStripItem)
        MyBase.InitializeItem(item)
        item.ForeColor = Black

    End Sub
    Protected Overrides Sub Initialize(ByVal toolStrip As ToolStrip)
        MyBase.Initialize(toolStrip)
        toolStrip.ForeColor = Black
    End Sub
    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)
        ' Horizontal gradient from gray-blue on the left to white on the right, covering the
        ' strip's affected area.
        Dim GradientMenuBackground As New LinearGradientBrush(e.AffectedBounds, clsColors.clrHorBG_GrayBlue, clsColors.clrHorBG_White, LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(GradientMenuBackground, e.AffectedBounds)
        GradientMenuBackground.Dispose()
    End Sub
    ''' <summary>
    ''' The whole drop-down is filled with the submenu colour before the margin gradient is drawn. A
    ''' dark line and then a white line are drawn just right of the margin. For a margin 24 pixels
    ''' wide, they fall at x 24 and 25, starting 2 pixels down.
    ''' </summary>
    Protected Overrides Sub OnRenderImageMargin(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)

        Dim ImageMarginBackground As New LinearGradientBrush(e.AffectedBounds, clsColors.clrImageMarginWhite, clsColors.clrImageMarginBlue, LinearGradientMode.Horizontal)

        Dim ImageMarginLine As New SolidBrush(clsColors.clrImageMarginLine)
        Dim ImageMarginSingleLine As New SolidBrush(White)

        Dim InnerRectLine As New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)
        Dim InnerRectSingle As New Rectangle(e.AffectedBounds.Width + 1, 2, 1, e.AffectedBounds.Height)

        Dim OuterRectB As New SolidBrush(clsColors.clrSubmenuBG)
        Dim OuterRect As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)
        Dim MenuBorder As New Pen(clsColors.clrMenuBorder)
        ' DrawRectangle covers width+1 by height+1 pixels, so width-1 from x 0 and height-2 from y
        ' 1 keep the right and bottom border edges inside the strip.
        Dim rect As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)
        e.Graphics.FillRectangle(OuterRectB, OuterRect)
        e.Graphics.FillRectangle(ImageMarginBackground, e.AffectedBounds)
        e.Graphics.FillRectangle(ImageMarginLine, InnerRectLine)
        e.Graphics.FillRectangle(ImageMarginSingleLine, InnerRectSingle)

        e.Graphics.DrawRectangle(MenuBorder, rect)
        ImageMarginBackground.Dispose()
        ImageMarginLine.Dispose()
        ImageMarginSingleLine.Dispose()
        OuterRectB.Dispose()
        MenuBorder.Dispose()
    End Sub
    Protected Overrides Sub OnRenderItemCheck(ByVal e As System.Windows.Forms.ToolStripItemImageRenderEventArgs)
        MyBase.OnRenderItemCheck(e)

        If e.Item.Selected Then

            ' A 20x20 box with an 18x18 fill inside it leaves a one-pixel coloured frame. The
            ' check image goes at fixed point 5,3 whatever the item's size.
            Dim outerRect As New Rectangle(3, 1, 20, 20)
            Dim CheckMark As New Rectangle(4, 2, 18, 18)
            Dim OuterRectB As New SolidBrush(clsColors.clrToolstripBtn_Border)
            Dim CheckMarkB As New SolidBrush(clsColors.clrCheckBG)
            e.Graphics.FillRectangle(OuterRectB, outerRect)
            e.Graphics.FillRectangle(CheckMarkB, CheckMark)
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
        Else
            Dim outerRect As New Rectangle(3, 1, 20, 20)
            Dim CheckMark As New Rectangle(4, 2, 18, 18)

            ' Unselected items differ only in frame colour, which uses the drop border colour
            ' instead of the button border colour.
            Dim OuterRectB As New SolidBrush(clsColors.clrSelectedBG_Drop_Border)
            Dim CheckMarkB As New SolidBrush(clsColors.clrCheckBG)

            e.Graphics.FillRectangle(OuterRectB, outerRect)
            e.Graphics.FillRectangle(CheckMarkB, CheckMark)

            e.Graphics.DrawImage(e.Image, New Point(5, 3))
        End If
    End Sub
    Protected Overrides Sub OnRenderSeparator(ByVal e As System.Windows.Forms.ToolStripSeparatorRenderEventArgs)
        MyBase.OnRenderSeparator(e)

        Dim ImageMarginLine As New SolidBrush(clsColors.clrImageMarginLine)
        Dim ImageMarginSingleLine As New SolidBrush(White)
        ' Both lines start at x 32 to clear the image margin. A dark line at y 3 over a white line
        ' at y 4 gives an etched groove.
        Dim thickRect As New Rectangle(32, 3, e.Item.Width - 32, 1)
        Dim thinRect As New Rectangle(32, 4, e.Item.Width - 32, 1)
        e.Graphics.FillRectangle(ImageMarginLine, thickRect)
        e.Graphics.FillRectangle(ImageMarginSingleLine, thinRect)

    End Sub
    Protected Overrides Sub OnRenderArrow(ByVal e As System.Windows.Forms.ToolStripArrowRenderEventArgs)
        ' The colour has to be set before the base call, because the base renderer draws the arrow
        ' from e.ArrowColor.
        e.ArrowColor = Black
        MyBase.OnRenderArrow(e)
    End Sub
    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)
        MyBase.OnRenderMenuItemBackground(e)
        If e.Item.Enabled Then
            If Not e.Item.IsOnDropDown AndAlso e.Item.Selected Then
                ' For a top-level item 60x22 the fill is 3,2,54,18. The border outline is at
                ' 2,1,54,19, and a white outline one pixel further out is at 1,0,56,21.
                Dim rect As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim RectGradientBrush As New LinearGradientBrush(rect, clsColors.clrSelectedBG_White, clsColors.clrSelectedBG_Header_Blue, LinearGradientMode.Vertical)
                Dim RectBorder As New SolidBrush(clsColors.clrToolstripBtn_Border)

                e.Graphics.FillRectangle(RectGradientBrush, rect)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 4, clsColors.clrToolstripBtn_Border)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 2, rect.Top - 2, rect.Width + 2, rect.Height + 3, 4, White)
                RectGradientBrush.Dispose()
                RectBorder.Dispose()
                e.Item.ForeColor = Black

            ElseIf e.Item.IsOnDropDown AndAlso e.Item.Selected Then

                ' Drop-down items are inset 4 pixels on the left so the highlight clears the menu
                ' border, and they get one outline with a rounder radius of 6.
                Dim rect As New Rectangle(4, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim RectGradientBrush As New LinearGradientBrush(rect, clsColors.clrSelectedBG_White, clsColors.clrSelectedBG_Blue, LinearGradientMode.Vertical)
                Dim RectBorder As New SolidBrush(clsColors.clrSelectedBG_Border)

                e.Graphics.FillRectangle(RectGradientBrush, rect)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 6, clsColors.clrSelectedBG_Border)
                RectGradientBrush.Dispose()
                RectBorder.Dispose()
                e.Item.ForeColor = Black
            End If
            ' The cast requires the item to be a ToolStripMenuItem. Because this block runs after
            ' the selection branches, an open top-level menu is repainted in the drop colours over
            ' any hover highlight.
            If (CType(e.Item, ToolStripMenuItem)).DropDown.Visible AndAlso Not e.Item.IsOnDropDown Then
                Dim rect As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim RectGradientBrush As New LinearGradientBrush(rect, White, clsColors.clrSelectedBG_Drop_Blue, LinearGradientMode.Vertical)
                Dim RectBorder As New SolidBrush(clsColors.clrSelectedBG_Drop_Border)

                e.Graphics.FillRectangle(RectGradientBrush, rect)

                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 4, clsColors.clrSelectedBG_Drop_Border)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 2, rect.Top - 2, rect.Width + 2, rect.Height + 3, 4, White)
                e.Item.ForeColor = Black
            End If
        End If

    End Sub
End Class
