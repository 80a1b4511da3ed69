' Gives a control a rounded outline and draws an optional border inside it during painting. Each
' method builds a GraphicsPath of four corner arcs joined by edge lines and assigns it as the
' target's Region, which clips the control to that shape. It then builds a second, nearly matching
' path and strokes it on the paint Graphics. The border pen is the target's back colour lightened
' slightly, replaced by the colour of the pen passed in. The target is late bound, so it needs
' Width, Height, BackColor and Region members at run time.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Microsoft.Win32

Partial Public Class DrareLor : Inherits System.Windows.Forms.UserControl

#Region "BodyRoundBoxes"
	Public Sub BodySouth(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, Optional ByVal XICurveSize As Integer = 45, Optional ByVal XIShadowColor As Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As Boolean = False, Optional ByVal XIShadow As Boolean = True)
		' Any runtime error, including a member the late-bound target lacks, skips to the next
		' statement instead of leaving the paint handler.
		On Error Resume Next
		' When false, the Graphics keeps whatever smoothing mode it already had; when true, the
		' change lasts for the rest of this paint pass.
		If XISmoothly = True Then e.Graphics.SmoothingMode = SmoothingMode.HighQuality

		Dim XICURVE As Integer = XICurveSize
		Dim xiANGLE As Integer = 90
		Dim xiSTART As Integer = 180

		Dim GP As New Drawing2D.GraphicsPath
		GP.StartFigure()
		' Arcs run clockwise: start 180 is the top-left corner, -90 the top-right, 0 the
		' bottom-right and 90 the bottom-left. GraphicsPath joins each segment's end to the next
		' start with a straight line. With the default 45, this corner sits in a 45x45 box.
		GP.AddArc(New Rectangle(0, 0, XICURVE, XICURVE), xiSTART, xiANGLE)
		GP.AddLine(XICURVE, 0, Obj.Width - XICURVE, 0)
		GP.AddArc(New Rectangle(Obj.Width - 0, 0, 90, 90), -xiANGLE, xiANGLE)
		GP.AddLine(Obj.Width, XICURVE, Obj.Width, Obj.Height - XICURVE)
		GP.AddArc(New Rectangle(Obj.Width - 8, Obj.Height - 8, 7, 7), 0, xiANGLE)
		GP.AddLine(Obj.Width - XICURVE, Obj.Height, XICURVE, Obj.Height)
		GP.AddArc(New Rectangle(0, Obj.Height - 9, 8, 8), xiANGLE, xiANGLE)
		GP.CloseFigure()
		' The Region clips the target to this figure, so pixels outside the corners are not shown.
		Obj.Region = New Region(GP)
		GP.Dispose()

		' Each channel is lightened by 4 and capped at 255. For example, back colour (250, 100, 0)
		' gives (254, 104, 4), and a channel of 253 gives 255.
		Dim shadowPEN As New Pen(Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255), Math.Min(CInt(Obj.BackColor.G) + 4, 255), Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)
		Select Case XIShadowColor.Color.R & ", " & XIShadowColor.Color.G & ", " & XIShadowColor.Color.B
			Case ""
			Case Else
				Dim basePEN As Pen = shadowPEN
				' Only the passed pen's red, green and blue are copied, at the requested width;
				' its alpha and other settings are not carried over. The lightened pen it replaces
				' is disposed.
				shadowPEN = New Pen(Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
				If shadowPEN IsNot basePEN Then basePEN.Dispose()
		End Select

		Dim PointTRx As Integer = Obj.Width - 0
		Dim PointTRy As Integer = Obj.Height - 0
		Select Case XIShadow
			Case True
				Dim GP1 As New Drawing2D.GraphicsPath
				GP1.StartFigure()
				GP1.AddArc(New Rectangle(0, 0, XICURVE, XICURVE), xiSTART, xiANGLE)
				' The right and bottom outline edges use Width - 1 and Height - 1, so the stroke
				' lands on the last pixel column and row inside the clipped area.
				GP1.AddLine(XICURVE, 0, PointTRx - 1, 0)
				GP1.AddArc(New Rectangle(PointTRx - 0, 0, 0, 0), -xiANGLE, xiANGLE)
				GP1.AddLine(Obj.Width - 1, XICURVE, PointTRx - 1, PointTRy - XICURVE)
				GP1.AddArc(New Rectangle(PointTRx - 8, PointTRy - 8, 7, 7), 0, xiANGLE)
				GP1.AddLine(Obj.Width - XICURVE, PointTRy - 1, 0, PointTRy - 1)
				GP1.AddArc(New Rectangle(0, PointTRy - 9, 8, 8), xiANGLE, xiANGLE)
				GP1.CloseFigure()
				e.Graphics.DrawPath(shadowPEN, GP1)
				GP1.Dispose()
		End Select
		' The pen is disposed whether or not an outline was drawn.
		shadowPEN.Dispose()
	End Sub


	''' <summary>
	''' Follows the same steps as BodySouth, but the XICurveSize arc forms the bottom-right corner
	''' and the top-left corner uses a fixed 8-pixel box.
	''' </summary>
	Public Sub BodyNorth(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, Optional ByVal XICurveSize As Integer = 45, Optional ByVal XIShadowColor As Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As Boolean = False, Optional ByVal XIShadow As Boolean = True)
		On Error Resume Next
		If XISmoothly = True Then e.Graphics.SmoothingMode = SmoothingMode.HighQuality

		Dim XICURVE As Integer = XICurveSize
		Dim xiANGLE As Integer = 90
		Dim xiSTART As Integer = 180

		Dim GP As New Drawing2D.GraphicsPath
		GP.StartFigure()
		GP.AddArc(New Rectangle(0, 0, 8, 8), xiSTART, xiANGLE)
		GP.AddLine(XICURVE, 0, Obj.Width - 8, 0)
		GP.AddArc(New Rectangle(Obj.Width - 8, 0, 8, 21), -xiANGLE, xiANGLE)
		GP.AddLine(Obj.Width, XICURVE, Obj.Width, Obj.Height - XICURVE)
		GP.AddArc(New Rectangle(Obj.Width - XICURVE, Obj.Height - XICURVE, XICURVE, XICURVE), 0, xiANGLE)
		GP.AddLine(Obj.Width - XICURVE, Obj.Height, XICURVE, Obj.Height)
		GP.AddArc(New Rectangle(0, Obj.Height - 0, 90, 90), xiANGLE, xiANGLE)
		GP.CloseFigure()
		Obj.Region = New Region(GP)
		GP.Dispose()

		Dim shadowPEN As New Pen(Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255), Math.Min(CInt(Obj.BackColor.G) + 4, 255), Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)
		Select Case XIShadowColor.Color.R & ", " & XIShadowColor.Color.G & ", " & XIShadowColor.Color.B
			Case ""
			Case Else
				Dim basePEN As Pen = shadowPEN
				shadowPEN = New Pen(Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
				If shadowPEN IsNot basePEN Then basePEN.Dispose()
		End Select

		Dim PointTRx As Integer = Obj.Width - 0
		Dim PointTRy As Integer = Obj.Height - 0
		Select Case XIShadow
			Case True
				Dim GP1 As New Drawing2D.GraphicsPath
				GP1.StartFigure()
				GP1.AddArc(New Rectangle(0, 0, 9, 9), xiSTART, xiANGLE)
				GP1.AddLine(XICURVE, 0, PointTRx - 1, 0)
				GP1.AddArc(New Rectangle(PointTRx - 9, 0, 8, 8), -xiANGLE, xiANGLE)
				GP1.AddLine(PointTRx - 1, XICURVE, PointTRx - 1, PointTRy - XICURVE)
				' This arc is shifted up and left by 1 so it stays inside the region's XICurveSize
				' corner, matching the inset of the right and bottom edges.
				GP1.AddArc(New Rectangle(PointTRx - XICURVE - 1, PointTRy - XICURVE - 1, XICURVE, XICURVE), 0, xiANGLE)
				GP1.AddLine(PointTRx - XICURVE, PointTRy - 1, 0, PointTRy - 1)
				GP1.AddArc(New Rectangle(0, PointTRy - 1, 90, 90), xiANGLE, xiANGLE)
				GP1.CloseFigure()
				e.Graphics.DrawPath(shadowPEN, GP1)
				GP1.Dispose()
		End Select
		shadowPEN.Dispose()
	End Sub

#End Region

End Class
