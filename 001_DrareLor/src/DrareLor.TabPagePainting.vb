Imports System.Drawing.Drawing2D

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl


#Region "Folio Theme"

    ''' <summary>
    ''' Obj is late bound, so Width, Height, Text, Font and ForeColor are looked up at run time. Any
    ''' failing statement is skipped and painting goes on.
    ''' </summary>
    Public Sub FolioButton(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal XIBackColor As Pen, ByVal XIFrameColor As Pen, _
                            Optional ByVal XIFlatStyle As Boolean = False, Optional ByVal XIEffect As Boolean = False)
        'Description...:This draws rounded OK buttons
        'Usage.........:FolioButton(Obj,e, ObjectBackColorPen,ObjectForeColorPen, Flatstyle=true)
        'Parameters....:Object, Paint Event, BackColor, (ForeColor, FlatStyle)
        'Returns.......:nothing adds the shape in question to the object
        'Date Modified.:7th July 2017
        On Error Resume Next
        'some vars to hold colors, text alignment and sizes.
        Dim ButtonFont As TextFormatFlags
        Dim RedDifference As Integer
        Dim GreenDifference As Integer
        Dim BlueDifference As Integer
        Dim RedDifference2 As Integer
        Dim GreenDifference2 As Integer
        Dim BlueDifference2 As Integer
        Dim CtrlHeight As Integer
        Dim Radius As Integer
        Dim FrameColor As Pen
        Dim GradientBrush As System.Drawing.Drawing2D.LinearGradientBrush
        Dim the_rect As Rectangle
        Dim GradientBrush2 As System.Drawing.Drawing2D.LinearGradientBrush
        'Assign color spectrum's
        RedDifference = Math.Max(XIBackColor.Color.R - 25, 0)
        GreenDifference = Math.Max(XIBackColor.Color.G - 25, 0)
        BlueDifference = Math.Max(XIBackColor.Color.B - 25, 0)
        RedDifference2 = XIBackColor.Color.R + 0
        GreenDifference2 = XIBackColor.Color.G + 0
        BlueDifference2 = XIBackColor.Color.B + 0
        CtrlHeight = 22
        ' 22 / 2 gives 11, the cap radius used to place the middle fill and the edge lines.
        Radius = (CtrlHeight / 2)
        ' Each frame colour channel is lifted by 2 and held at 255 at most.
        FrameColor = New Pen(Color.FromArgb(Math.Min(XIFrameColor.Color.R + 2, 255), Math.Min(XIFrameColor.Color.G + 2, 255), Math.Min(XIFrameColor.Color.B + 2, 255)), 2)
        'Smooth off keen edges
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        If XIFlatStyle = False Then
            ' The gradient varies only with y, so this brush, sized on the left cap, also serves
            ' the right cap and the middle.
            the_rect = New Rectangle(0, 0, CtrlHeight, Obj.Height - 1)
            ' The darker channels are held at 0 at least, so both gradient colours stay valid.
            GradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(the_rect, Color.FromArgb(RedDifference2, GreenDifference2, BlueDifference2), Color.FromArgb(RedDifference, GreenDifference, BlueDifference), LinearGradientMode.Vertical)
            GradientBrush2 = New System.Drawing.Drawing2D.LinearGradientBrush(the_rect, Color.FromArgb(RedDifference, GreenDifference, BlueDifference), Color.FromArgb(RedDifference2, GreenDifference2, BlueDifference2), LinearGradientMode.Vertical)
            Select Case XIEffect
                Case False
                    e.Graphics.FillEllipse(GradientBrush, the_rect)
                Case True
                    ' Reassigning keeps the darker-top gradient for the right cap and the middle
                    ' as well.
                    GradientBrush.Dispose()
                    GradientBrush = GradientBrush2
                    e.Graphics.FillEllipse(GradientBrush, the_rect)
            End Select
            'end right cap
            the_rect = New Rectangle(Obj.Width - CtrlHeight - 1, 0, CtrlHeight, Obj.Height - 1)
            ' For a control 100 wide the right cap spans x 77 to 99.
            e.Graphics.FillEllipse(GradientBrush, the_rect)
            'draw left cap frame
            e.Graphics.DrawEllipse(FrameColor, 0, 0, CtrlHeight, Obj.Height - 1)
            'draw right cap frame
            e.Graphics.DrawEllipse(FrameColor, Obj.Width - CtrlHeight - 1, 0, CtrlHeight, Obj.Height - 1)
            'draw  main frame
            the_rect = New Rectangle(Radius, 0, Obj.Width - CtrlHeight - 1, Obj.Height - 1)
            ' The middle fill runs from x 11 to Width - 12 and covers the inner halves of both cap
            ' ellipses and their outlines. It must come after the cap frames, and the top and
            ' bottom lines are drawn after it.
            e.Graphics.FillRectangle(GradientBrush, the_rect)
        ElseIf XIFlatStyle = True Then
            'end left cap
            e.Graphics.FillEllipse(XIBackColor.Brush, 0, 0, CtrlHeight, Obj.Height - 1)
            'end right cap
            e.Graphics.FillEllipse(XIBackColor.Brush, Obj.Width - CtrlHeight - 1, 0, CtrlHeight, Obj.Height - 1)
            'draw left cap frame
            e.Graphics.DrawEllipse(FrameColor, 0, 0, CtrlHeight, Obj.Height - 1)
            'draw right cap frame
            e.Graphics.DrawEllipse(FrameColor, Obj.Width - CtrlHeight - 1, 0, CtrlHeight, Obj.Height - 1)
            'draw  main frame
            e.Graphics.FillRectangle(XIBackColor.Brush, Radius, 0, Obj.Width - CtrlHeight - 1, Obj.Height - 1)
        End If
        'draw main frame
        e.Graphics.DrawLine(FrameColor, Radius - 1, 0, Obj.Width - Radius + 1, 0)
        ' For a control 100 wide the top and bottom lines run from x 10 to 90, one pixel into each
        ' cap.
        e.Graphics.DrawLine(FrameColor, Radius - 1, Obj.Height - 1, Obj.Width - Radius + 1, Obj.Height - 1)
        ' font formating
        ButtonFont = TextFormatFlags.EndEllipsis Or _
                     TextFormatFlags.HorizontalCenter Or _
                     TextFormatFlags.VerticalCenter
        'draw the button text
        TextRenderer.DrawText(e.Graphics, Obj.Text, Obj.Font, _
        New Rectangle(0, 1, Obj.Width, Obj.Height - 2), CType(Obj.ForeColor, Color), ButtonFont)
        FrameColor.Dispose()
        If GradientBrush IsNot Nothing Then GradientBrush.Dispose()
        If GradientBrush2 IsNot Nothing Then GradientBrush2.Dispose()
    End Sub


    ''' <summary>
    ''' Each frame coloured shape is overdrawn by a back coloured one set 2 pixels in from its outer
    ''' edge, leaving a 2 pixel band. The back rectangle, drawn last, spans XILeft - 1 to XILeft +
    ''' XIWidth - 1 and hides the inner ellipse halves and the sides of the frame rectangle.
    ''' </summary>
    Public Sub FolioCase(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal XILeft As Integer, ByVal XITop _
                           As Integer, ByVal XIWidth As Integer, ByVal XIHeight As Integer, ByVal XIBackColor As Pen, ByVal XIFrameColor As Pen)
        'Description...:This procedure draws the folder effect on tabcontrol pages
        'Usage.........:FolioCase(Obj,e, Left, Top, Wdth, Ht, ObjBackColor,ObjForeColor)
        'Parameters....:Object, Paint Event, Left, Top, Width, Height, BackColor, FrameColor
        'Returns.......:Nothing but shape added to the object 
        'Date Modified.:17th July 2017

        On Error Resume Next
        Dim BarLenght As Integer
        Dim BarHeigth As Integer
        Dim FramePen As Pen
        BarLenght = 7
        BarHeigth = 22
        ' Each frame colour channel is lifted by 2 and held at 255 at most.
        FramePen = New Pen(Color.FromArgb(Math.Min(XIFrameColor.Color.R + 2, 255), Math.Min(XIFrameColor.Color.G + 2, 255), Math.Min(XIFrameColor.Color.B + 2, 255)))
        'Smooth off the edges
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        'Left frame
        e.Graphics.FillEllipse(FramePen.Brush, XILeft - 12, XITop - 4, BarHeigth, XIHeight + BarLenght)
        ' The back ellipse runs from XILeft - 10 to XILeft + 7, against the frame's XILeft - 12 to
        ' XILeft + 10, and sits 2 pixels in from the top and bottom.
        e.Graphics.FillEllipse(XIBackColor.Brush, XILeft - 10, XITop - 2, BarHeigth - 5, XIHeight + 3)
        'Right frame
        e.Graphics.FillEllipse(FramePen.Brush, XILeft + XIWidth - 11, XITop - 4, BarHeigth, XIHeight + BarLenght)
        e.Graphics.FillEllipse(XIBackColor.Brush, XILeft + XIWidth - 8, XITop - 2, BarHeigth - 5, XIHeight + 3)
        'Top frame
        e.Graphics.FillRectangle(XIFrameColor.Brush, XILeft, XITop - 4, XIWidth - 1, XIHeight + BarLenght)
        e.Graphics.FillRectangle(XIBackColor.Brush, XILeft - 1, XITop - 2, XIWidth + 1, XIHeight + 3)
        FramePen.Dispose()
    End Sub

    ''' <summary>
    ''' With a one pixel pen, DrawRectangle covers XIWidth + 1 by XIHeight + 1 pixels, one more
    ''' column and row than the fill.
    ''' </summary>
    Public Sub FolioFrame(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal XILeft As Integer, ByVal XITop _
                          As Integer, ByVal XIWidth As Integer, ByVal XIHeight As Integer, ByVal XIBackColor As Pen, ByVal XIFrameColor As Pen)
        'Description...:This draws the folio bar frames on tabs
        'Usage.........:FolioFrame(Obj, e, Left, Top, Wdth, Ht, BackColorPen, FrameColorPen)
        On Error Resume Next
        'draw back
        e.Graphics.FillRectangle(XIBackColor.Brush, XILeft, XITop, XIWidth, XIHeight)
        'draw frame
        e.Graphics.DrawRectangle(XIFrameColor, XILeft, XITop, XIWidth, XIHeight)
    End Sub

    Private Sub FolioTextAngle(ByVal gr As Graphics, ByVal the_font As Font, _
    ByVal the_brush As Brush, ByVal txt As String, ByVal x As Integer, _
    ByVal y As Integer, ByVal angle_degrees As Single, ByVal y_scale As Single)
        On Error Resume Next
        Dim OldTransform As System.Drawing.Drawing2D.Matrix = gr.Transform
        ' Translate to move the point (x, y) to the origin.
        gr.TranslateTransform(-x, -y, _
            System.Drawing.Drawing2D.MatrixOrder.Append)

        ' Rotate.
        gr.RotateTransform(angle_degrees, _
            System.Drawing.Drawing2D.MatrixOrder.Append)

        ' Squash.
        Dim theta As Double = angle_degrees * Math.PI / 180.0
        ' Rotating by the angle, scaling y and then rotating back by atan(y_scale * tan(angle))
        ' brings the baseline back to horizontal and leaves only a slant. At 45 degrees and
        ' y_scale 0.5 the turn back is about 26.57 degrees.
        gr.ScaleTransform(1, y_scale, _
            System.Drawing.Drawing2D.MatrixOrder.Append)
        theta = Math.Atan(y_scale * Math.Tan(theta))
        angle_degrees = CSng(theta * 180.0 / Math.PI)

        ' Rotate back.
        gr.RotateTransform(-angle_degrees, _
            System.Drawing.Drawing2D.MatrixOrder.Append)

        ' Translate to move the origin to (x, y).
        gr.TranslateTransform(x, y, _
            System.Drawing.Drawing2D.MatrixOrder.Append)


        ' Draw the resulting text.
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
        gr.DrawString(txt, the_font, the_brush, x, y)
        gr.Transform = OldTransform
        OldTransform.Dispose()
    End Sub

    Public Sub FolioTextStyle(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal XIText As String, ByVal XILeft As Integer, ByVal XITop _
                             As Integer, ByVal XIFontName As String, ByVal XIFontSize As Integer, ByVal XIFontStyle As Drawing.FontStyle, _
                             ByVal XIFontColor As Pen, ByVal XIAngle As Integer, ByVal XIScale As Integer)
        'Description...:This draws tab page headers with angeled text
        'Usage.........:FolioTextStyle(Obj, e, "Text", Left, Top, "Font", FontSize, FontStyle, FontColorPen, Angle, Scale)
        'Parameters....:Object, PaintEvent, Text, Left, Top, FontName, FontSize, FontStyle, FontColor, Angle, Scale
        On Error Resume Next
        'convert specified font to a font object
        Dim YIFont As New Font(XIFontName, XIFontSize, XIFontStyle, GraphicsUnit.Point)
        ' XIScale is an Integer, so only whole scales reach FolioTextAngle. A scale of 1 with an
        ' angle between -90 and 90 leaves the text unchanged, and 0 flattens it to a line.
        Dim YIBrush As Brush = XIFontColor.Brush
        FolioTextAngle(e.Graphics, YIFont, YIBrush, XIText, XILeft, XITop, XIAngle, XIScale)
        YIBrush.Dispose()
        YIFont.Dispose()
    End Sub

    ''' <summary>
    ''' After the 270 degree turn about the bottom left corner, the x axis points up and the y axis
    ''' points right. XITop is therefore passed as x, the distance up, and XILeft as y, the distance
    ''' right. The transform of e.Graphics is put back before return.
    ''' </summary>
    Public Sub FolioTextWall(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal XIText As String, ByVal XILeft As Integer, ByVal XITop _
                             As Integer, ByVal XIFontName As String, ByVal XIFontSize As Integer, ByVal XIFontStyle As Drawing.FontStyle, _
                             ByVal XIFontColor As Pen)
        'Description...:This draws tab page headers with rotated text
        'Usage.........:FolioTextWall(Obj, e, "Text", Left, Top, "Font", FontSize, FontStyle, FontColorPen)
        'Parameters....:Object, PaintEvent, Text, Left, Top, FontName, FontSize, FontStyle, FontColor
        On Error Resume Next
        'dim vars
        Dim YIFont As New Font(XIFontName, XIFontSize, XIFontStyle, GraphicsUnit.Point)
        Dim YIWidth As Single
        Dim YIHeight As Single
        YIWidth = Obj.Width - 2
        YIHeight = Obj.Height - 2
        Dim OldTransform As System.Drawing.Drawing2D.Matrix = e.Graphics.Transform
        'translate the origin of the graphics to the bottom left corner
        e.Graphics.TranslateTransform(0.0F, YIHeight)
        'rotate
        e.Graphics.RotateTransform(270.0F)
        'write the text on the rotated surface
        e.Graphics.DrawString(XIText, YIFont, XIFontColor.Brush, XITop, XILeft)
        e.Graphics.Transform = OldTransform
        OldTransform.Dispose()
        YIFont.Dispose()
    End Sub

    Public Sub FolioText(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal XIText As String, ByVal XILeft As Integer, ByVal XITop _
                            As Integer, ByVal XIFontName As String, ByVal XIFontSize As Integer, ByVal XIFontStyle As Drawing.FontStyle, _
                            ByVal XIFontColor As Pen, Optional ByVal XITextAlignment As TextFormatFlags = TextFormatFlags.Default)
        'Description...:This draws text on the Folio grippy for the taskpane
        'Usage.........:FolioText(Obj, e, "sample text", 22, 5, "tahoma", 8, FontStyle.Regular, NormalFont,  )
        'Parameters....:Object name, Text to draw, x,y, Font name, FontSize, FontStyle, FontColor, Text Alignment
        On Error Resume Next
        ' TextFormatFlags.Default is zero, so with no alignment given the text sits top left,
        ' wraps at words and ends with an ellipsis when cut.
        Dim FontFormat As TextFormatFlags
        'specify the formatting
        FontFormat = TextFormatFlags.WordBreak Or _
                        XITextAlignment Or _
                        TextFormatFlags.EndEllipsis
        'convert specified font to a font object
        Dim YIFont As New Font(XIFontName, XIFontSize, XIFontStyle, GraphicsUnit.Point)
        'draw text
        TextRenderer.DrawText(e.Graphics, XIText, YIFont, _
        New Rectangle(XILeft, XITop, Obj.Width - 2, Obj.Height - 2), XIFontColor.Color, FontFormat)
        YIFont.Dispose()

    End Sub


#End Region

End Class
