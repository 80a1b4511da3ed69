' Paints frame styles for the DrareLor control's body from a Paint handler. BodyModul and
' BodyShape build a rounded GraphicsPath, make it the target's Region so that the target takes
' that shape, and can then stroke the same outline as a shadow. FolioCube only strokes a
' rectangular outline, and FolioGrip draws a dot grip in the bottom-right corner, which BodyModul
' calls when asked. Each routine takes the target as a late-bound Object, so Width, Height,
' BackColor and Region are resolved at run time. Each also runs under On Error Resume Next, so a
' failing statement is skipped and the paint goes on.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports System.Runtime.InteropServices

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

#Region "PaintEvents"

#Region "PaintEvents Modul"

#Region "  BodyModul Shape 'Arrays_Cubes'   "

    ''' <summary>
    ''' Consecutive AddArc calls in one figure are joined by straight lines, so the four corner arcs
    ''' alone give the straight edges. If XIBodyGrip is True, the grip is painted last, over the
    ''' shadow.
    ''' </summary>
    Public Sub BodyModul(ByVal Obj As Object, e As System.Windows.Forms.PaintEventArgs, Optional ByVal XIShowCurve As [Boolean] = True, Optional ByVal XIBodyGrip As [Boolean] = False, Optional ByVal XIShadowColor As System.Drawing.Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As [Boolean] = False, Optional ByVal XIShadow As [Boolean] = True)

        On Error Resume Next

        If XISmoothly = True Then e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        Dim RTLC As Integer = 10 ' ak je True je tu 10 ak nie 1
        Dim RBRC As Integer = 90
        Dim LTLC As Integer = 180

        Select Case XIShowCurve
            Case False : RTLC = 1
        End Select

        Dim gPath As New GraphicsPath()
        gPath.StartFigure()
        gPath.AddArc(New Rectangle(0, 0, RTLC, RTLC), LTLC, RBRC)
        ' This arc box is RTLC wide but RTLC + 13 tall. With Width 200 and curves on, it spans x
        ' 190 to 200 and y 0 to 23, so this corner curves down further than it curves across.
        gPath.AddArc(New Rectangle(CInt(Obj.Width - RTLC), 0, RTLC, RTLC + 13), -RBRC, RBRC)
        gPath.AddArc(New Rectangle(CInt(Obj.Width - RTLC), CInt(Obj.Height - RTLC), RTLC, RTLC), 0, RBRC)
        gPath.AddArc(New Rectangle(0, CInt(Obj.Height - RTLC), RTLC - 0, RTLC), RBRC, RBRC)
        gPath.CloseFigure()
        ' The outline becomes the target's visible shape, so the shadow below is drawn along its
        ' edge.
        Obj.Region = New Region(gPath)
        gPath.Dispose()

        Dim myColor As String = ""
        Dim loe As Integer, soe As Integer
        Dim gPath1 As System.Drawing.Drawing2D.GraphicsPath
        ' Each channel is raised by 4, up to 255, so a background of 240, 240, 240 gives 244, 244, 244.
        Dim Pen3 As New System.Drawing.Pen(System.Drawing.Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255),
                                                                          Math.Min(CInt(Obj.BackColor.G) + 4, 255),
                                                                          Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)
        ' When XIShadowColor is Nothing, reading its Color raises an error that On Error Resume
        ' Next skips, so myColor stays empty. The Case "" branch then keeps the pen built from
        ' BackColor.
        myColor = CStr(XIShadowColor.Color.R) + ", " + CStr(XIShadowColor.Color.G) + ", " + CStr(XIShadowColor.Color.B)
        Select Case myColor
            Case "" ' nesklada tam XIShadowColor hodnotu nedotici
            Case Else
                Pen3.Dispose()
                ' Only R, G and B are copied, so the passed pen's alpha is dropped, and its own
                ' width gives way to XIShadowWidth.
                Pen3 = New System.Drawing.Pen(System.Drawing.Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
        End Select

        ' soe and loe hold the target's width and height for the shadow path, which repeats the
        ' region's outline.
        soe = Obj.Width - 0 : loe = Obj.Height - 0
        Select Case XIShadow
            Case True
                gPath1 = New System.Drawing.Drawing2D.GraphicsPath()
                gPath1.StartFigure()
                gPath1.AddArc(New Rectangle(0, 0, RTLC, RTLC), LTLC, RBRC)
                gPath1.AddArc(New Rectangle(soe - RTLC, 0, RTLC, RTLC + 13), -RBRC, RBRC)
                gPath1.AddArc(New Rectangle(soe - RTLC, loe - RTLC, RTLC, RTLC), 0, RBRC)
                gPath1.AddArc(New Rectangle(0, loe - RTLC, RTLC - 0, RTLC), RBRC, RBRC)
                gPath1.CloseFigure()
                ' The stroke is centred on the region's edge, and the part outside the region is
                ' not shown, so only the inner part of XIShadowWidth appears.
                e.Graphics.DrawPath(Pen3, gPath1)
                gPath1.Dispose()
        End Select
        Pen3.Dispose()

        Select Case XIBodyGrip
            Case True
                ' Passing Nothing for both pens makes FolioGrip derive its colours from BackColor.
                ' The False argument does not turn smoothing off, since a SmoothingMode set above
                ' stays on e.Graphics.
                Call FolioGrip(Obj, e, Nothing, Nothing, False)
        End Select

    End Sub

#End Region

#Region "  FolioGrip 'Arrays_Cubes'   "

    Public Sub FolioGrip(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, Optional ByVal XIGripColor As Pen = Nothing, Optional ByVal XILightColor As Pen = Nothing, Optional ByVal XISmoothly As Boolean = False)
        'Description...:This draws the size grip of the body in its lower right corner
        'Usage.........:FolioGrip(Obj, e, GripColorPen, LightColorPen, Smoothly)
        'Parameters....:Object, Paint Event, dot colour and its light (Nothing takes them from the BackColor)
        On Error Resume Next
        If XISmoothly = True Then e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        Dim BackColor As Color = Obj.BackColor
        ' The grip is BackColor darkened by 60 and the light is BackColor lightened by 60, clamped
        ' to 0 to 255. So 240, 240, 240 gives a grip of 180, 180, 180 and a light of 255, 255,
        ' 255.
        If XIGripColor Is Nothing Then XIGripColor = New Pen(Color.FromArgb(Math.Max(BackColor.R - 60, 0), Math.Max(BackColor.G - 60, 0), Math.Max(BackColor.B - 60, 0)))
        If XILightColor Is Nothing Then XILightColor = New Pen(Color.FromArgb(Math.Min(BackColor.R + 60, 255), Math.Min(BackColor.G + 60, 255), Math.Min(BackColor.B + 60, 255)))
        Dim Row, Col As Integer
        ' Three rows of dots in a triangle, 4 pixels apart, each with its light one pixel below right.
        For Row = 1 To 3
            For Col = 1 To Row
                ' Row 3 is the bottom row, because (4 - 3) * 4 puts its dots 5 or 6 pixels above
                ' the bottom, with Col 1 to 3 at 5 to 14 from the right. The square corner of the
                ' triangle therefore sits bottom-right. The light square is drawn first, and the
                ' dark one a pixel up-left covers one of its pixels, leaving a three-pixel
                ' highlight.
                e.Graphics.FillRectangle(XILightColor.Brush, CInt(Obj.Width) - Col * 4 - 1, CInt(Obj.Height) - (4 - Row) * 4 - 1, 2, 2)
                e.Graphics.FillRectangle(XIGripColor.Brush, CInt(Obj.Width) - Col * 4 - 2, CInt(Obj.Height) - (4 - Row) * 4 - 2, 2, 2)
            Next
        Next
    End Sub

#End Region

#Region "  BodyShape 'Arrays_Cubes'   "

    ''' <summary>
    ''' XICurveSize is the side of each corner's arc box, which makes it the diameter: the default
    ''' 45 gives corners of radius 22.5.
    ''' </summary>
    Public Sub BodyShape(ByVal Obj As Object, e As System.Windows.Forms.PaintEventArgs, Optional ByVal XICurveSize As Integer = 45, Optional ByVal XIShadowColor As System.Drawing.Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As [Boolean] = False, Optional ByVal XIShadow As [Boolean] = True)

        On Error Resume Next
        If XISmoothly = True Then e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        Dim RTLC As Integer = XICurveSize
        Dim RBRC As Integer = 90
        Dim LTLC As Integer = 180

        Dim gPath As New GraphicsPath()
        gPath.StartFigure()
        gPath.AddArc(New Rectangle(0, 0, RTLC, RTLC), LTLC, RBRC)
        ' Each straight edge runs from RTLC to Width - RTLC. The arcs end RTLC / 2 from the
        ' corner, and the path joins each gap with a segment along the same edge, so the side
        ' stays straight.
        gPath.AddLine(RTLC, 0, Obj.Width - RTLC, 0)
        gPath.AddArc(New Rectangle(CInt(Obj.Width - RTLC), 0, RTLC, RTLC), -RBRC, RBRC)
        gPath.AddLine(Obj.Width, RTLC, Obj.Width, Obj.Height - RTLC)
        gPath.AddArc(New Rectangle(CInt(Obj.Width - RTLC), CInt(Obj.Height - RTLC), RTLC, RTLC), 0, RBRC)
        gPath.AddLine(Obj.Width - RTLC, Obj.Height, RTLC, Obj.Height)
        gPath.AddArc(New Rectangle(0, CInt(Obj.Height - RTLC), RTLC, RTLC), RBRC, RBRC)
        gPath.CloseFigure()
        Obj.Region = New Region(gPath)
        gPath.Dispose()

        Dim myColor As String = ""
        Dim loe As Integer, soe As Integer
        Dim gPath1 As System.Drawing.Drawing2D.GraphicsPath
        Dim Pen3 As New System.Drawing.Pen(System.Drawing.Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255),
                                                                          Math.Min(CInt(Obj.BackColor.G) + 4, 255),
                                                                          Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)
        ' Same rule as in BodyModul: a Nothing pen leaves the colour from BackColor, and a given
        ' pen supplies only its RGB.
        myColor = CStr(XIShadowColor.Color.R) + ", " + CStr(XIShadowColor.Color.G) + ", " + CStr(XIShadowColor.Color.B)
        Select Case myColor
            Case "" ' nesklada tam XIShadowColor hodnotu nedotici
            Case Else
                Pen3.Dispose()
                Pen3 = New System.Drawing.Pen(System.Drawing.Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
        End Select

        soe = Obj.Width - 0 : loe = Obj.Height - 0
        Select Case XIShadow
            Case True
                gPath1 = New System.Drawing.Drawing2D.GraphicsPath()
                gPath1.StartFigure()
                gPath1.AddArc(New Rectangle(0, 0, RTLC, RTLC), LTLC, RBRC)
                gPath1.AddLine(RTLC, 0, soe - RTLC, 0)
                gPath1.AddArc(New Rectangle(soe - RTLC, 0, RTLC, RTLC), -RBRC, RBRC)
                ' The shadow path repeats the region's outline from soe and loe, so the stroke
                ' follows the rounded corners.
                gPath1.AddLine(Obj.Width, RTLC, soe, loe - RTLC)
                gPath1.AddArc(New Rectangle(soe - RTLC, loe - RTLC, RTLC, RTLC), 0, RBRC)
                gPath1.AddLine(Obj.Width - RTLC, loe, RTLC, loe)
                gPath1.AddArc(New Rectangle(0, loe - RTLC, RTLC, RTLC), RBRC, RBRC)
                gPath1.CloseFigure()
                e.Graphics.DrawPath(Pen3, gPath1)
                gPath1.Dispose()
        End Select
        Pen3.Dispose()

    End Sub

#End Region

#Region "Modul FolioCube"

    ''' <summary>
    ''' No Region is set here, so the target stays rectangular and only its outline is stroked.
    ''' </summary>
    Public Sub FolioCube(ByVal Obj As Object, e As System.Windows.Forms.PaintEventArgs, Optional ByVal XIShadowColor As System.Drawing.Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As [Boolean] = False, Optional ByVal XIShadow As [Boolean] = True)

        On Error Resume Next

        If XISmoothly = True Then
            e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        End If
        Dim myColor As String = ""
        Dim Pen0 As New System.Drawing.Pen(System.Drawing.Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255), Math.Min(CInt(Obj.BackColor.G) + 4, 255), Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)
        myColor = CStr(XIShadowColor.Color.R) + ", " + CStr(XIShadowColor.Color.G) + ", " + CStr(XIShadowColor.Color.B)
        Select Case myColor
            Case "" ' nesklada tam XIShadowColor hodnotu nedotici
            Case Else
                Pen0.Dispose()
                Pen0 = New System.Drawing.Pen(System.Drawing.Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
        End Select
        Select Case XIShadow
            Case True
                Dim gPath1 As New System.Drawing.Drawing2D.GraphicsPath()
                gPath1.StartFigure()
                ' Width - 1 and Height - 1 put the right and bottom edges on the last visible
                ' column and row. With a wider pen such as the default 3, the outer part of the
                ' stroke falls outside the control and only the inner part shows.
                gPath1.AddRectangle(New Rectangle(0, 0, CInt(Obj.Width - 1), CInt(Obj.Height - 1)))
                gPath1.CloseFigure()
                e.Graphics.DrawPath(Pen0, gPath1)
                gPath1.Dispose()
        End Select
        Pen0.Dispose()

    End Sub

#End Region

#End Region

#End Region

End Class
