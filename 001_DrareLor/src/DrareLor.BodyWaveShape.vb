' Clips a control to a rounded outline and strokes a border path onto the paint graphics, in two
' variants: BodyWave sizes its corners from XICurveSize, while BodySoft uses small fixed corner
' boxes and still uses XICurveSize to place where the straight edges start and end. Each call
' builds a GraphicsPath, assigns it to the target's Region, and disposes the path. A second path,
' inset on the right and bottom, is then stroked with a pen taken from the back colour or from the
' supplied pen. Obj is late bound, so at run time it must expose Width, Height, BackColor and
' Region; the PaintEventArgs come from the caller's Paint handler.
Imports System.Runtime.InteropServices
Imports System.ComponentModel.Design
Imports System.Drawing.Printing
Imports System.Resources
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' The defaults give 45-pixel corners, a 3-pixel stroke, no antialiasing and a drawn border.
    ''' </summary>
    Public Sub BodyWave(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, Optional ByVal XICurveSize As Integer = 45, Optional ByVal XIShadowColor As Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As Boolean = False, Optional ByVal XIShadow As Boolean = True)
        ' Every failing statement is skipped without raising. So a missing member or a Nothing pen
        ' drops only that step.
        On Error Resume Next

        ' HighQuality stays set on this paint pass's Graphics for anything the handler draws
        ' afterwards.
        If XISmoothly Then e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        'Desenha retangulo com os arcos
        Dim curve As Integer = XICurveSize
        ' sweep (180) goes to AddArc as the start angle and start (90) as the sweep angle, so each
        ' arc is a quarter turn.
        Dim start As Integer = 90
        Dim sweep As Integer = 180
        Dim graphPath As Drawing2D.GraphicsPath
        Dim graphPathShadow As Drawing2D.GraphicsPath

        graphPath = New Drawing2D.GraphicsPath
        graphPath.StartFigure()
        ' With curve 45 on a 200x100 control, this arc runs from (0,22.5) to (22.5,0); the path
        ' joins it with a straight segment to the line from (45,0) to (155,0).
        graphPath.AddArc(New Rectangle(0, 0, curve, curve), sweep, start)
        graphPath.AddLine(curve, 0, Obj.Width - curve, 0)
        ' This corner box is a fixed 90x90 with its left side at Width, independent of
        ' XICurveSize.
        graphPath.AddArc(New Rectangle(Obj.Width - 0, 0, 90, 90), -start, start)
        graphPath.AddLine(Obj.Width, curve, Obj.Width, Obj.Height - curve)
        graphPath.AddArc(New Rectangle(Obj.Width - curve, Obj.Height - curve, curve, curve), 0, start)
        graphPath.AddLine(Obj.Width - curve, Obj.Height, curve, Obj.Height)
        graphPath.AddArc(New Rectangle(0, Obj.Height - 0, 90, 90), start, start)
        graphPath.CloseFigure()
        ' The Region is set before the border is drawn, and the path is disposed once the Region
        ' is built from it.
        Obj.Region = New Region(graphPath)
        graphPath.Dispose()


        'Define a sombra do objeto (Perfect Bug)
        Dim objPen As New Pen(Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255), Math.Min(CInt(Obj.BackColor.G) + 4, 255), Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)

        'Verifica se uma cor de Sombra foi definida para o objeto
        Dim XIShadowCor As String = XIShadowColor.Color.R & ", " & XIShadowColor.Color.G & ", " & XIShadowColor.Color.B

        ' The default pen is the back colour raised by 4 per channel and capped at 255, so
        ' (250,10,100) becomes (254,14,104). If XIShadowColor is Nothing, building XIShadowCor
        ' fails and is skipped, leaving Nothing, which VB compares equal to "", so the default pen
        ' is kept. Otherwise the default pen is replaced by one with the given pen's RGB (alpha
        ' dropped) and XIShadowWidth.
        Select Case XIShadowCor
            Case Is = ""
                'Nada
            Case Else
                objPen.Dispose()
                objPen = New Pen(Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
        End Select

        ' The inset border path uses these two copies of the size.
        Dim largura As Integer = Obj.Width - 0
        Dim altura As Integer = Obj.Height - 0

        'Desenha a sombra do Botão
        Select Case XIShadow
            Case True
                graphPathShadow = New Drawing2D.GraphicsPath
                graphPathShadow.StartFigure()
                graphPathShadow.AddArc(New Rectangle(0, 0, curve, curve), sweep, start)
                ' The right and bottom edges sit at Width-1 and Height-1, one pixel inside the
                ' region, while the top and left edges stay at 0.
                graphPathShadow.AddLine(curve, 0, largura - 1, 0)
                graphPathShadow.AddArc(New Rectangle(largura - 0, 0, 0, 0), -start, start)
                graphPathShadow.AddLine(Obj.Width - 1, curve, largura - 1, altura - curve)
                graphPathShadow.AddArc(New Rectangle(largura - curve, altura - curve, curve - 1, curve - 1), 0, start)
                graphPathShadow.AddLine(Obj.Width - curve, altura - 1, 0, altura - 1)
                graphPathShadow.AddArc(New Rectangle(0, altura - 0, curve - 0, curve), start, start)
                graphPathShadow.CloseFigure()
                e.Graphics.DrawPath(objPen, graphPathShadow)
                graphPathShadow.Dispose()
        End Select
        ' objPen is disposed whether or not the border was drawn.
        objPen.Dispose()
    End Sub

    ''' <summary>
    ''' BodySoft runs the same steps as BodyWave; only the corner boxes differ.
    ''' </summary>
    Public Sub BodySoft(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, Optional ByVal XICurveSize As Integer = 45, Optional ByVal XIShadowColor As Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As Boolean = False, Optional ByVal XIShadow As Boolean = True)
        On Error Resume Next

        If XISmoothly Then e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        'Desenha retangulo com os arcos
        Dim curve As Integer = XICurveSize
        Dim start As Integer = 90
        Dim sweep As Integer = 180
        Dim graphPath As Drawing2D.GraphicsPath
        Dim graphPathShadow As Drawing2D.GraphicsPath

        graphPath = New Drawing2D.GraphicsPath
        graphPath.StartFigure()
        ' Corners here use boxes of about 8 pixels whatever XICurveSize is. With curve 45, this
        ' arc ends at (4,0) and the path joins it straight to (45,0).
        graphPath.AddArc(New Rectangle(0, 0, 8, 8), sweep, start)
        graphPath.AddLine(curve, 0, Obj.Width - 8, 0)
        ' Because this box is 8 wide and 21 tall, the top-right corner is elliptical.
        graphPath.AddArc(New Rectangle(Obj.Width - 8, 0, 8, 21), -start, start)
        graphPath.AddLine(Obj.Width, curve, Obj.Width, Obj.Height - curve)
        graphPath.AddArc(New Rectangle(Obj.Width - 8, Obj.Height - 8, 7, 7), 0, start)
        graphPath.AddLine(Obj.Width - curve, Obj.Height, curve, Obj.Height)
        graphPath.AddArc(New Rectangle(0, Obj.Height - 9, 8, 8), start, start)
        graphPath.CloseFigure()
        Obj.Region = New Region(graphPath)
        graphPath.Dispose()

        'Define a sombra do objeto (Perfect Bug)
        Dim objPen As New Pen(Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255), Math.Min(CInt(Obj.BackColor.G) + 4, 255), Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)

        'Verifica se uma cor de Sombra foi definida para o objeto
        Dim XIShadowCor As String = XIShadowColor.Color.R & ", " & XIShadowColor.Color.G & ", " & XIShadowColor.Color.B

        ' The pen is chosen the same way as in BodyWave.
        Select Case XIShadowCor
            Case Is = ""
                'Nada
            Case Else
                objPen.Dispose()
                objPen = New Pen(Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
        End Select

        Dim largura As Integer = Obj.Width - 0
        Dim altura As Integer = Obj.Height - 0

        'Desenha a sombra do Botão
        Select Case XIShadow
            Case True
                graphPathShadow = New Drawing2D.GraphicsPath
                graphPathShadow.StartFigure()
                graphPathShadow.AddArc(New Rectangle(0, 0, 9, 9), sweep, start)
                graphPathShadow.AddLine(curve, 0, largura - 1, 0)
                graphPathShadow.AddArc(New Rectangle(largura - 9, 0, 8, 8), -start, start)
                graphPathShadow.AddLine(Obj.Width - 1, curve, largura - 1, altura - curve)
                ' The border's corner boxes follow the 7-to-9-pixel sizes of the outline, pulled
                ' in on the right and bottom.
                graphPathShadow.AddArc(New Rectangle(largura - 8, altura - 8, 7, 7), 0, start)
                graphPathShadow.AddLine(Obj.Width - curve, altura - 1, 0, altura - 1)
                graphPathShadow.AddArc(New Rectangle(0, altura - 9, 8, 8), start, start)
                graphPathShadow.CloseFigure()
                e.Graphics.DrawPath(objPen, graphPathShadow)
                graphPathShadow.Dispose()
        End Select
        ' The pen is released on both paths, as in BodyWave.
        objPen.Dispose()
    End Sub

End Class
