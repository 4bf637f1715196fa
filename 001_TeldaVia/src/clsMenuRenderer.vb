' Paints menu strips and their drop-downs with gradient fills, thin edge lines and rounded
' highlight frames, using the shared clr color values and the DrawRoundedRectangle helper. Every
' drawing override calls the base renderer first and then paints over its result, except the arrow
' override, which sets the color before calling the base. Each override creates its own brushes
' and pens and disposes them before returning, so nothing is held between paints.
Option Strict On
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

Public Class clsMenuRenderer
    Inherits ToolStripRenderer

    ' Change the color of the ToolstripItem when rendering
    Protected Overrides Sub InitializeItem(item As ToolStripItem)
        ' Forces black text on each item as it is set up; the background override below sets black
        ' again when an item is highlighted.
        MyBase.InitializeItem(item)
        ' Make all text black
        item.ForeColor = Color.Black
    End Sub

    ' Change the color of the ToolstripBorder
    Protected Overrides Sub Initialize(toolStrip As ToolStrip)
        MyBase.Initialize(toolStrip)
        toolStrip.ForeColor = Color.Black ' Border on the ToolStrip
    End Sub

    ' Change the background of the toolstrip with a gradient
    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)
        Dim bgBrush As New LinearGradientBrush(e.AffectedBounds, _
            clrHorBG_GrayBlue, clrHorBG_White, LinearGradientMode.Horizontal)
        ' Draw the Gradient-Filled Rectangle
        e.Graphics.FillRectangle(bgBrush, e.AffectedBounds)
        bgBrush.Dispose()
    End Sub

    ' Change the ImageMargin area of the MenuStrip to gradient
    Protected Overrides Sub OnRenderImageMargin(e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)

        Dim bgBrush As New LinearGradientBrush(e.AffectedBounds, _
            clrImageMarginWhite, clrImageMarginBlue, LinearGradientMode.Horizontal)
        Dim bdrBrush As New SolidBrush(clrImageMarginLine)
        Dim sdwBrush As New SolidBrush(White)

        Dim bdrRect As New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)
        Dim sdwRect As New Rectangle(e.AffectedBounds.Width + 1, 2, 1, e.AffectedBounds.Height)

        Dim fillBrush As New SolidBrush(clrSubmenuBG)
        Dim fullRect As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)
        Dim borderPen As New Pen(clrMenuBorder)
        ' DrawRectangle outlines one pixel wider and taller than its rectangle, so subtracting 1
        ' from the width keeps the right edge inside; for a 150 by 200 strip the outline spans x 0
        ' to 149 and y 1 to 199.
        Dim fullBorderRect As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)

        e.Graphics.FillRectangle(fillBrush, fullRect)
        e.Graphics.FillRectangle(bgBrush, e.AffectedBounds)

        e.Graphics.FillRectangle(bdrBrush, bdrRect)
        e.Graphics.FillRectangle(sdwBrush, sdwRect)

        e.Graphics.DrawRectangle(borderPen, fullBorderRect)
        bgBrush.Dispose()
        bdrBrush.Dispose()
        sdwBrush.Dispose()
        fillBrush.Dispose()
        borderPen.Dispose()
    End Sub

    ' Change the look of the ToolstripItem when it is checked and/or not selected
    Protected Overrides Sub OnRenderItemCheck(e As ToolStripItemImageRenderEventArgs)
        ' Both branches paint a 20 by 20 box at (3,1) with an 18 by 18 inner fill at (4,2),
        ' leaving a 1-pixel frame. Only the frame color differs: clrToolstripBtn_Border when
        ' selected, clrSelectedBG_Drop_Border otherwise. The check image is redrawn at (5,3)
        ' because the fills cover what the base drew.
        MyBase.OnRenderItemCheck(e)
        Dim backRect As Rectangle
        Dim innerRect As Rectangle
        Dim backBrush As SolidBrush
        Dim innerBrush As SolidBrush
        If e.Item.Selected Then
            ' Clear MenuItemDropDown Checkbox area
            backRect = New Rectangle(3, 1, 20, 20)
            innerRect = New Rectangle(4, 2, 18, 18)

            backBrush = New SolidBrush( _
                clrToolstripBtn_Border)
            innerBrush = New SolidBrush(clrCheckBG)

            e.Graphics.FillRectangle(backBrush, backRect)
            e.Graphics.FillRectangle(innerBrush, innerRect)

            ' Redraw the image
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
        Else
            ' Clear MenuItemDropDown Checkbox area
            backRect = New Rectangle(3, 1, 20, 20)
            innerRect = New Rectangle(4, 2, 18, 18)

            backBrush = New SolidBrush(clrSelectedBG_Drop_Border)
            innerBrush = New SolidBrush(clrCheckBG)

            e.Graphics.FillRectangle(backBrush, backRect)
            e.Graphics.FillRectangle(innerBrush, innerRect)

            ' Redraw the image
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
        End If
        ' The brushes are declared before the If so these single Dispose calls cover whichever
        ' branch ran.
        backBrush.Dispose()
        innerBrush.Dispose()
    End Sub

    ' Change the look of the ToolstripSeparator
    Protected Overrides Sub OnRenderSeparator(e As ToolStripSeparatorRenderEventArgs)
        MyBase.OnRenderSeparator(e)

        Dim bdrBrush As New SolidBrush(clrImageMarginLine)
        Dim sdwBrush As New SolidBrush(White)
        ' Lines start at x = 32 to keep the image margin column clear; for a 200-pixel item both
        ' lines are 168 pixels long, the colored one at y = 3 and the white one under it at y = 4.
        Dim bdrRect As New Rectangle(32, 3, e.Item.Width - 32, 1)
        Dim sdwRect As New Rectangle(32, 4, e.Item.Width - 32, 1)

        e.Graphics.FillRectangle(bdrBrush, bdrRect)
        e.Graphics.FillRectangle(sdwBrush, sdwRect)
        bdrBrush.Dispose()
        sdwBrush.Dispose()
    End Sub

    ' Change the color of the arrow
    Protected Overrides Sub OnRenderArrow(e As ToolStripArrowRenderEventArgs)
        ' Set before the base call because the base draws the arrow with ArrowColor.
        e.ArrowColor = Color.Black
        MyBase.OnRenderArrow(e)
    End Sub

    ' Change the look of the ToolstripItem when it is selected
    Protected Overrides Sub OnRenderMenuItemBackground(e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderMenuItemBackground(e)
        If e.Item.Enabled Then
            If Not e.Item.IsOnDropDown AndAlso e.Item.Selected Then
                ' Change Background drawing
                Dim bgRect As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim bgBrush As New LinearGradientBrush(bgRect, clrSelectedBG_White, _
                    clrSelectedBG_Header_Blue, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(bgBrush, bgRect)
                DrawRoundedRectangle(e.Graphics, bgRect.Left - 1, bgRect.Top - 1, _
                    bgRect.Width, bgRect.Height + 1, 4, clrToolstripBtn_Border)
                DrawRoundedRectangle(e.Graphics, bgRect.Left - 2, bgRect.Top - 2, _
                   bgRect.Width + 2, bgRect.Height + 3, 4, White)
                bgBrush.Dispose()
                e.Item.ForeColor = Color.Black ' Text color
            ElseIf e.Item.IsOnDropDown AndAlso e.Item.Selected Then
                Dim bgRect As New Rectangle(4, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim bgBrush As New LinearGradientBrush(bgRect, clrSelectedBG_White, _
                    clrSelectedBG_Blue, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(bgBrush, bgRect)
                DrawRoundedRectangle(e.Graphics, bgRect.Left - 1, bgRect.Top - 1, _
                    bgRect.Width, bgRect.Height + 1, 6, clrSelectedBG_Border)
                bgBrush.Dispose()
                e.Item.ForeColor = Color.Black ' Text color
            End If

            ' If the ToolstripItem has a open DropDown, this is a MenuButton, not a MenuItem
            If CType(e.Item, ToolStripMenuItem).DropDown.Visible AndAlso Not e.Item.IsOnDropDown Then
                Dim bgRect1 As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim bgBrush1 As New LinearGradientBrush(bgRect1, White, _
                    clrSelectedBG_Drop_Blue, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(bgBrush1, bgRect1)
                DrawRoundedRectangle(e.Graphics, bgRect1.Left - 1, bgRect1.Top - 1, _
                    bgRect1.Width, bgRect1.Height + 1, 4, clrSelectedBG_Drop_Border)
                DrawRoundedRectangle(e.Graphics, bgRect1.Left - 2, bgRect1.Top - 2, _
                   bgRect1.Width + 2, bgRect1.Height + 3, 4, White)
                bgBrush1.Dispose()
                e.Item.ForeColor = Color.Black ' Text color
            End If
        End If
    End Sub

End Class
