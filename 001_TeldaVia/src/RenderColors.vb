Imports System.Drawing.Drawing2D

''' <summary>
''' The colours of the menu and tool strip renderers, and the rounded outline they draw.
''' </summary>
Public Module RenderColors

    ''' <summary>
    ''' All alphas are 255, so every colour is opaque. ReadOnly module fields are set once at start
    ''' and shared by every caller.
    ''' </summary>
    Public ReadOnly clrHorBG_GrayBlue As Color = Color.FromArgb(255, 233, 236, 250)
    Public ReadOnly clrHorBG_White As Color = Color.FromArgb(255, 244, 247, 252)
    Public ReadOnly clrVerBG_White As Color = Color.FromArgb(255, 250, 250, 253)
    Public ReadOnly clrVerBG_GrayBlue As Color = Color.FromArgb(255, 196, 203, 219)
    Public ReadOnly clrVerBG_Shadow As Color = Color.FromArgb(255, 181, 190, 206)
    Public ReadOnly clrImageMarginWhite As Color = Color.FromArgb(255, 244, 247, 252)
    Public ReadOnly clrImageMarginBlue As Color = Color.FromArgb(255, 212, 216, 230)
    Public ReadOnly clrImageMarginLine As Color = Color.FromArgb(255, 160, 160, 180)
    Public ReadOnly clrSubmenuBG As Color = Color.FromArgb(255, 240, 240, 240)
    Public ReadOnly clrMenuBorder As Color = Color.FromArgb(255, 160, 160, 160)
    Public ReadOnly clrCheckBG As Color = Color.FromArgb(255, 225, 230, 232)
    Public ReadOnly clrSelectedBG_White As Color = Color.FromArgb(255, 241, 248, 251)
    Public ReadOnly clrSelectedBG_Blue As Color = Color.FromArgb(255, 186, 228, 246)
    Public ReadOnly clrSelectedBG_Border As Color = Color.FromArgb(255, 150, 217, 249)
    Public ReadOnly clrSelectedBG_Header_Blue As Color = Color.FromArgb(255, 146, 202, 230)
    Public ReadOnly clrSelectedBG_Drop_Blue As Color = Color.FromArgb(255, 232, 238, 244)
    Public ReadOnly clrSelectedBG_Drop_Border As Color = Color.FromArgb(255, 137, 140, 149)
    Public ReadOnly clrToolstripBtn_Border As Color = Color.FromArgb(255, 121, 153, 194)
    Public ReadOnly clrToolstripBtnGrad_White As Color = Color.FromArgb(255, 250, 253, 255)
    Public ReadOnly clrToolstripBtnGrad_Blue As Color = Color.FromArgb(255, 184, 214, 245)
    Public ReadOnly clrToolstripBtnGrad_White_Pressed As Color = Color.FromArgb(255, 226, 236, 246)
    Public ReadOnly clrToolstripBtnGrad_Blue_Pressed As Color = Color.FromArgb(255, 150, 188, 230)

    ''' <summary>
    ''' Outlines the rectangle at x, y of width by height with corners of the given radius.
    ''' </summary>
    Public Sub DrawRoundedRectangle(g As Graphics, x As Integer, y As Integer, width As Integer, height As Integer, radius As Integer, clr As Color)
        ' Using disposes both the path and the pen when drawing ends, including when an exception
        ' is thrown.
        Using path As New GraphicsPath, pen As New Pen(clr)
            ' Each corner is a quarter of a circle drawn inside a d by d square, where d is twice
            ' the radius.
            Dim d As Integer = radius * 2
            ' The arcs run clockwise from top-left through top-right and bottom-right to
            ' bottom-left, with start angles 180, 270, 0 and 90. AddArc joins each arc to the one
            ' before it with a straight line, and those lines form the top, right and bottom
            ' edges. For x 0, y 0, width 100, height 40 and radius 5, d is 10; the right arcs sit
            ' at x 90 and the bottom ones at y 30.
            path.AddArc(x, y, d, d, 180, 90)
            path.AddArc(x + width - d, y, d, d, 270, 90)
            path.AddArc(x + width - d, y + height - d, d, d, 0, 90)
            path.AddArc(x, y + height - d, d, d, 90, 90)
            ' CloseFigure draws the left edge, from the end of the bottom-left arc back to the
            ' start of the first arc.
            path.CloseFigure()
            ' DrawPath draws only the outline, with the pen's default width of 1. The inside is
            ' not filled.
            g.DrawPath(pen, path)
        End Using
    End Sub

End Module
