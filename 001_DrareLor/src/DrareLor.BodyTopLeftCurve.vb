' Shapes a control with a large rounded top-left corner and small rounded other corners, then
' optionally outlines that shape. BodyHighLeft is meant for a paint handler: it builds a path from
' Obj's late-bound Width and Height, makes it Obj's Region, then strokes a near-copy of the path
' on e.Graphics with a pen it creates and disposes.
Imports System.Drawing.Drawing2D
Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl


#Region "    //[UP] High/Left ..................."

    Public Sub BodyHighLeft(ByVal Obj As Object, ByVal e As PaintEventArgs, Optional ByVal XICurveSize As Integer = 45, Optional ByVal XIShadowColor As Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As Boolean = False, Optional ByVal XIShadow As Boolean = True)

        ' Any failing statement, such as a late-bound member missing on Obj, is skipped and
        ' execution continues with the next one.
        On Error Resume Next

        If XISmoothly = True Then e.Graphics.SmoothingMode = SmoothingMode.HighQuality


        Dim Curve As Integer = XICurveSize
        Dim MirrorCurve As Integer = 90
        Dim AngleCurve As Integer = 180


        Dim Gpa As New GraphicsPath()
        Gpa.StartFigure()                   '[Start line]
        ' Sweeping 90 degrees from 180 runs from the left edge up to the top; the default 45 gives
        ' a quarter of a 45 by 45 ellipse.
        Gpa.AddArc(New Rectangle(0, 0, Curve, Curve), AngleCurve, MirrorCurve)      'Top Left
        Gpa.AddLine(Curve, 0, Obj.Width - 14, 0)
        Gpa.AddArc(New Rectangle(Obj.Width - 2, 0, 1, 1), -MirrorCurve, MirrorCurve)      'Top Right
        Gpa.AddLine(Obj.Width, Curve, Obj.Width, Obj.Height - Curve)    'Right border
        Gpa.AddArc(New Rectangle(Obj.Width - 14, Obj.Height - 14, 13, 13), 0, MirrorCurve)        'Bottom right
        Gpa.AddLine(Obj.Width - Curve, Obj.Height, Curve, Obj.Height)   'Bottom
        Gpa.AddArc(New Rectangle(0, Obj.Height - 15, 14, 14), MirrorCurve, MirrorCurve)        'Bottom left
        Gpa.CloseFigure()
        ' Region clips both drawing and mouse hits of Obj to this path.
        Obj.Region = New Region(Gpa)
        Gpa.Dispose()


        'SHADOW [Pen color]
        Dim Pen As Pen = New Pen(Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255), Math.Min(CInt(Obj.BackColor.G) + 4, 255), Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)

        ' The default pen above is BackColor lightened by 4 per channel and capped at 255, so
        ' (250, 100, 0) gives (254, 104, 4).
        Select Case CStr(XIShadowColor.Color.R & ", " & XIShadowColor.Color.G & ", " & XIShadowColor.Color.B)
            Case ""
            Case Else
                Dim BasePen As Pen = Pen
                ' Only the RGB of the given pen is kept; its alpha and style are dropped and the
                ' width comes from XIShadowWidth.
                Pen = New Pen(Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
                If Pen IsNot BasePen Then BasePen.Dispose()
        End Select

        Dim X As Integer = Obj.Width - 0
        Dim Y As Integer = Obj.Height - 0

        Select Case XIShadow
            Case True


                'SHADOW
                Dim GpaShadow As New GraphicsPath()
                GpaShadow.StartFigure()                   '[Start line]
                GpaShadow.AddArc(New Rectangle(0, 0, Curve, Curve), AngleCurve, MirrorCurve)      'Top Left
                ' Right and bottom edges sit one pixel inside Width and Height so the stroke stays
                ' within the region.
                GpaShadow.AddLine(Curve, 0, X - 1, 0)
                GpaShadow.AddArc(New Rectangle(X - 0, 0, 0, 28), -MirrorCurve, MirrorCurve)      'Top Right
                GpaShadow.AddLine(Obj.Width - 1, Curve, X - 1, Y - Curve)    'Right border
                GpaShadow.AddArc(New Rectangle(X - 14, Y - 14, 13, 13), 0, MirrorCurve)        'Bottom right
                GpaShadow.AddLine(Obj.Width - Curve, Y - 1, 0, Y - 1)   'Bottom
                GpaShadow.AddArc(New Rectangle(0, Y - 15, 14, 14), MirrorCurve, MirrorCurve)        'Bottom left
                GpaShadow.CloseFigure()
                e.Graphics.DrawPath(Pen, GpaShadow)
                GpaShadow.Dispose()
        End Select
        Pen.Dispose()

    End Sub

#End Region

End Class
