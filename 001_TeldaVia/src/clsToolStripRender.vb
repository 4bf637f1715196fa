' Paints tool strips with a vertical gradient and a 1-pixel shadow line, and gives buttons a
' framed gradient when hovered, checked or pressed, painting over what the professional base
' renderer drew.
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

Public Class clsToolStripRender
    Inherits ToolStripProfessionalRenderer

    ' Change the background color of the ToolStrip items
    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)
        Dim bgBrush As New LinearGradientBrush(e.AffectedBounds, _
            clrVerBG_White, clrVerBG_GrayBlue, LinearGradientMode.Vertical)
        Dim shdwBrush As New SolidBrush(clrVerBG_Shadow)
        ' The shadow sits on the second-to-last row: for a 25-pixel-tall strip, y = 23.
        Dim shadowRect As New Rectangle(0, e.ToolStrip.Height - 2, e.ToolStrip.Width, 1)
        e.Graphics.FillRectangle(bgBrush, e.AffectedBounds)
        e.Graphics.FillRectangle(shdwBrush, shadowRect)
        bgBrush.Dispose()
        shdwBrush.Dispose()
    End Sub

    ' When redrawing the buttons, provide custom visual state change
    Protected Overrides Sub OnRenderButtonBackground(e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderButtonBackground(e)
        ' CType expects this override to receive only ToolStripButton items.
        Dim btn As ToolStripButton = CType(e.Item, ToolStripButton)
        If (btn.Selected) Or (btn.Checked) Then
            ' The border fill goes first and the gradient is inset by one pixel from the top and
            ' left, so a border-colored line stays visible along those edges.
            Dim bgRect As New Rectangle(0, 0, e.Item.Width - 1, e.Item.Height - 1)
            Dim fillRect As New Rectangle(1, 1, e.Item.Width - 2, e.Item.Height - 2)
            Dim bgBrush As New LinearGradientBrush(fillRect, _
                 clrToolstripBtnGrad_White, clrToolstripBtnGrad_Blue, LinearGradientMode.Vertical)
            Dim borderBrush As New SolidBrush(clrToolstripBtn_Border)
            e.Graphics.FillRectangle(borderBrush, bgRect)
            e.Graphics.FillRectangle(bgBrush, fillRect)
            bgBrush.Dispose()
            borderBrush.Dispose()
        End If
        ' A separate If rather than ElseIf: a pressed button that is also selected is painted
        ' twice, and the pressed gradient, drawn last, is what shows.
        If btn.Pressed Then
            Dim bgRect As New Rectangle(0, 0, e.Item.Width - 1, e.Item.Height - 1)
            Dim fillRect As New Rectangle(1, 1, e.Item.Width - 2, e.Item.Height - 2)
            Dim bgBrush As New LinearGradientBrush(fillRect, _
                clrToolstripBtnGrad_White_Pressed, clrToolstripBtnGrad_Blue_Pressed, LinearGradientMode.Vertical)
            Dim borderBrush As New SolidBrush(clrToolstripBtn_Border)
            e.Graphics.FillRectangle(borderBrush, bgRect)
            e.Graphics.FillRectangle(bgBrush, fillRect)
            bgBrush.Dispose()
            borderBrush.Dispose()
        End If
    End Sub


End Class
