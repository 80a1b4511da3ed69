' Provides painting and window helpers for a borderless form: gradient fills, round caption
' buttons and a drop shape drawn onto paint events, plus dragging, maximize/restore and fading of
' the form itself. The painting methods take Obj as Object and reach its BackColor, Width, Height
' and similar members late-bound. Calls share state kept in fields. The MouseDown call of
' XI_ZeviaMouse stores the press point that later MouseMove calls use. Maximizing through
' XI_ZeviaResize saves the bounds that a later Normal call restores. XI_ZeviaFade hands its form
' and target opacity to TmOpacity_Tick, which moves the opacity step by step.
Imports System.Drawing.Drawing2D

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fills Obj's whole area with a vertical-by-default gradient from its BackColor to a darker
    ''' shade. Optionally it lays a reversed gradient from mid-height down and draws Obj.Text
    ''' centered over it.
    ''' </summary>
    Public Sub FolioEffect(ByVal Obj As Object, ByVal e As PaintEventArgs, Optional ByVal XIEffect As Boolean = False, Optional ByVal XIGradient As LinearGradientMode = LinearGradientMode.Vertical, Optional ByVal XIText As Boolean = False, Optional ByVal XISmoothly As Boolean = False, Optional ByVal XIFadeMinus As Integer = 0)
        ' Every failing statement is skipped and the next one runs. A BackColor channel below the
        ' darkening amount makes Color.FromArgb throw, so no brush is built and the fills fail
        ' silently.
        On Error Resume Next
        Dim Brush As LinearGradientBrush
        Dim Rect As Rectangle
        Dim xr As Integer
        Dim xg As Integer
        Dim xb As Integer
        Dim r As Integer
        Dim g As Integer
        Dim b As Integer
        Dim xFlags As TextFormatFlags
        Select Case XISmoothly
            Case True
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        End Select
        ' The dark end is 18 below each channel by default, e.g. BackColor (200,200,200) fades to
        ' (182,182,182).
        r = Obj.BackColor.R - 18
        g = Obj.BackColor.G - 18
        b = Obj.BackColor.B - 18
        xr = Obj.BackColor.R + 0
        xg = Obj.BackColor.G + 0
        xb = Obj.BackColor.B + 0
        ' A non-zero XIFadeMinus replaces the 18, e.g. 40 on (120,130,140) gives (80,90,100).
        Select Case XIFadeMinus
            Case Is <> 0
                r = Obj.BackColor.R - XIFadeMinus
                g = Obj.BackColor.G - XIFadeMinus
                b = Obj.BackColor.B - XIFadeMinus
        End Select
        Rect = New Rectangle(0, 0, Obj.Width, Obj.Height - 0)
        Brush = New LinearGradientBrush(Rect, Color.FromArgb(xr, xg, xb), Color.FromArgb(r, g, b), XIGradient)
        e.Graphics.FillRectangle(Brush, Rect)

        Select Case XIEffect
            Case True
                ' Obj.Height / 2 is a Double that is rounded to an Integer. The rectangle runs
                ' from mid-height for Height-2 pixels, so for Height 30 it spans 15 to 43. Only
                ' the part down to 30 is painted, and it shows roughly the dark half of the
                ' reversed gradient.
                Rect = New Rectangle(0, Obj.Height / 2, Obj.Width, Obj.Height - 2)
                Brush = New LinearGradientBrush(Rect, Color.FromArgb(r, g, b), Color.FromArgb(xr, xg, xb), XIGradient)
                e.Graphics.FillRectangle(Brush, Rect)
        End Select

        Select Case XIText
            Case True
                ' Text is centered both ways and cut with an ellipsis when it does not fit. The
                ' box leaves out the bottom two pixels to match the fill above.
                xFlags = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                TextRenderer.DrawText(e.Graphics, Obj.Text, Obj.Font, New Rectangle(0, 0, Obj.Width, Obj.Height - 2), Obj.ForeColor, xFlags)
        End Select
    End Sub
    ''' <summary>
    ''' Fills the given rectangle with a gradient from XITwoColor to XIOneColor, or from XIOneColor
    ''' to XITwoColor when XITurnColor is True. A zero width or height makes the brush constructor
    ''' throw, and nothing is drawn.
    ''' </summary>
    Public Sub FolioMotion(ByVal Obj As Object, ByVal e As PaintEventArgs, ByVal XILeft As Integer, ByVal XITop As Integer, ByVal XIWidth As Integer, ByVal XIHeight As Integer, ByVal XIOneColor As Pen, ByVal XITwoColor As Pen, ByVal LinearGradient As LinearGradientMode, ByVal XITurnColor As Boolean, Optional ByVal XISmoothly As Boolean = False)
        On Error Resume Next
        Dim Brush As LinearGradientBrush
        Dim Rect As Rectangle
        Select Case XISmoothly
            Case True
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        End Select
        Rect = New Rectangle(XILeft, XITop, XIWidth, XIHeight)
        ' Rebuilding each colour from R, G and B alone drops the pens' alpha, so the gradient is
        ' always opaque.
        Brush = New LinearGradientBrush(Rect, Color.FromArgb(XITwoColor.Color.R, XITwoColor.Color.G, XITwoColor.Color.B), Color.FromArgb(XIOneColor.Color.R, XIOneColor.Color.G, XIOneColor.Color.B), LinearGradient)
        Select Case XITurnColor
            Case True
                Brush = New LinearGradientBrush(Rect, Color.FromArgb(XIOneColor.Color.R, XIOneColor.Color.G, XIOneColor.Color.B), Color.FromArgb(XITwoColor.Color.R, XITwoColor.Color.G, XITwoColor.Color.B), LinearGradient)
        End Select
        e.Graphics.FillRectangle(Brush, Rect)
    End Sub
    Public Sub FolioGlobe(ByVal Obj As Object, ByVal e As PaintEventArgs, ByVal XIStrip As Object, Optional ByVal XIEffect As Boolean = True, Optional ByVal XIGradient As LinearGradientMode = LinearGradientMode.BackwardDiagonal, Optional ByVal XISmoothly As Boolean = False)
        'Description...:This draws a round caption button (close, minimize, maximize) on its title strip
        'Usage.........:FolioGlobe(Obj, e, TitleStrip, Effect, Gradient, Smoothly)
        'Parameters....:Object, Paint Event, the strip whose colours it takes, a light on its top half
        On Error Resume Next
        Dim Brush As LinearGradientBrush
        Dim Rect As Rectangle
        Dim StripColor As Color = XIStrip.BackColor
        ' The globe's dark end is the strip colour 40 lower per channel, held at 0, e.g.
        ' (30,60,200) becomes (0,20,160).
        Dim DarkColor As Color = Color.FromArgb(Math.Max(StripColor.R - 40, 0), Math.Max(StripColor.G - 40, 0), Math.Max(StripColor.B - 40, 0))
        Select Case XISmoothly
            Case True
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        End Select
        ' The corners outside the globe take the strip's colour, so the button stands round on it.
        e.Graphics.Clear(StripColor)
        ' Inset by one pixel and shrunk by three, so the one-pixel outline drawn with DrawEllipse
        ' stays inside the control's bounds.
        Rect = New Rectangle(1, 1, Obj.Width - 3, Obj.Height - 3)
        ' The button's own BackColor (changed on hover) lights the globe towards the strip's dark.
        Brush = New LinearGradientBrush(Rect, CType(Obj.BackColor, Color), DarkColor, XIGradient)
        e.Graphics.FillEllipse(Brush, Rect)
        e.Graphics.DrawEllipse(New Pen(DarkColor), Rect)
        Select Case XIEffect
            Case True
                ' The highlight covers the middle half of the width and the top third of the
                ' height, starting 2 pixels down. For a 20x18 button it is (5,2,10,6). Alpha 90
                ' lets the globe show through.
                Rect = New Rectangle(Obj.Width \ 4, 2, Obj.Width \ 2, Obj.Height \ 3)
                e.Graphics.FillEllipse(New SolidBrush(Color.FromArgb(90, 255, 255, 255)), Rect)
        End Select
    End Sub
    Public Sub FolioDrop(ByVal Obj As Object, ByVal e As PaintEventArgs, ByVal XILeft As Integer, ByVal XITop As Integer, ByVal XIRight As Integer, ByVal XIBottom As Integer, ByVal XIDropColor As Pen, Optional ByVal XISmoothly As Boolean = False)
        'Description...:This draws the drop shape at the right end of a title strip
        'Usage.........:FolioDrop(Obj, e, Left, Top, Right, Bottom, DropColorPen, Smoothly)
        'Parameters....:Object, Paint Event, the bounds of the drop (they may run past the strip), its colour
        On Error Resume Next
        Dim Brush As LinearGradientBrush
        Dim Rect As Rectangle
        ' The pen's alpha is dropped here as well, so the drop is opaque.
        Dim DropColor As Color = Color.FromArgb(XIDropColor.Color.R, XIDropColor.Color.G, XIDropColor.Color.B)
        ' The top of the drop is 30 lighter per channel, held at 255, e.g. (240,100,20) becomes
        ' (255,130,50).
        Dim LightColor As Color = Color.FromArgb(Math.Min(DropColor.R + 30, 255), Math.Min(DropColor.G + 30, 255), Math.Min(DropColor.B + 30, 255))
        Select Case XISmoothly
            Case True
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        End Select
        ' Right and Bottom become width and height. If Right is not greater than Left, the brush
        ' cannot be built and nothing is drawn.
        Rect = New Rectangle(XILeft, XITop, XIRight - XILeft, XIBottom - XITop)
        Brush = New LinearGradientBrush(Rect, LightColor, DropColor, LinearGradientMode.Vertical)
        e.Graphics.FillEllipse(Brush, Rect)
        ' The outline is 30 darker per channel, held at 0.
        e.Graphics.DrawEllipse(New Pen(Color.FromArgb(Math.Max(DropColor.R - 30, 0), Math.Max(DropColor.G - 30, 0), Math.Max(DropColor.B - 30, 0))), Rect)
    End Sub
    Public Sub XI_ZeviaMouse(ByVal frm As Form, ByVal sender As Object, ByVal e As MouseEventArgs, Optional ByVal XIMoveCursors As Boolean = False, Optional ByVal XIMouseDown As Boolean = False, Optional ByVal XISnapSize As Integer = 5, Optional ByVal XIKeepOnScreen As Boolean = False)
        'Description...:This drags a borderless form by the control that is pressed (its title strip)
        'Usage.........:MouseDown: XI_ZeviaMouse(Me, sender, e, Cursors, True), MouseMove: XI_ZeviaMouse(Me, sender, e, Cursors, False)
        'Parameters....:Form, strip, mouse event, size-all cursor while dragging, mouse down or move,
        '               the distance in pixels at which the form snaps to the screen's edge, keep the form on the screen
        On Error Resume Next
        ' The working area of the screen showing the form, which the snapping and clamping below
        ' use.
        Dim Area As Rectangle = Screen.FromControl(frm).WorkingArea
        Dim NewLeft, NewTop As Integer
        Select Case XIMouseDown
            Case True
                ' The MouseDown call only records where the strip was pressed and arms dragging
                ' for the left button. The MouseMove calls then rely on these three fields.
                AthenMousePoint = e.Location
                AthenMouseAction = (e.Button = MouseButtons.Left)
                AthenMouseCursors = XIMoveCursors
                Exit Sub
        End Select
        ' Comparison binds tighter than And, so a move continues the drag only if it was armed and
        ' the left button is still held. Otherwise the drag is disarmed and the cursor reset.
        Select Case AthenMouseAction And e.Button = MouseButtons.Left
            Case False
                AthenMouseAction = False
                If AthenMouseCursors Then sender.Cursor = Cursors.Default
                Exit Sub
        End Select
        If AthenMouseCursors Then sender.Cursor = Cursors.SizeAll
        ' The strip moves with the form, so e stays relative to the press point. For a press at
        ' (50,10), a form at (300,200) and a move to (58,7), the form goes to (308,197).
        NewLeft = frm.Left + e.X - AthenMousePoint.X
        NewTop = frm.Top + e.Y - AthenMousePoint.Y
        ' Near an edge of the working area the form snaps onto it.
        If Math.Abs(NewLeft - Area.Left) <= XISnapSize Then NewLeft = Area.Left
        If Math.Abs(NewTop - Area.Top) <= XISnapSize Then NewTop = Area.Top
        ' The right and bottom checks run after the left and top ones. When both edges of an axis
        ' are within XISnapSize, the right or bottom edge wins.
        If Math.Abs(Area.Right - (NewLeft + frm.Width)) <= XISnapSize Then NewLeft = Area.Right - frm.Width
        If Math.Abs(Area.Bottom - (NewTop + frm.Height)) <= XISnapSize Then NewTop = Area.Bottom - frm.Height
        Select Case XIKeepOnScreen
            Case True
                ' Clamps inside the working area. For a form wider or taller than the area,
                ' Math.Max wins and the form aligns to the left or top edge.
                NewLeft = Math.Max(Area.Left, Math.Min(NewLeft, Area.Right - frm.Width))
                NewTop = Math.Max(Area.Top, Math.Min(NewTop, Area.Bottom - frm.Height))
        End Select
        frm.Location = New Point(NewLeft, NewTop)
    End Sub
    ''' <summary>
    ''' Acts only on forms with FormBorderStyle.None. Maximized fades in, saves the bounds and fills
    ''' the primary screen's working area from (0,0). Normal fades in and restores the saved bounds.
    ''' Minimized just sets WindowState.
    ''' </summary>
    Public Sub XI_ZeviaResize(ByVal frm As Form, ByVal XIWindowState As FormWindowState, Optional ByVal XICenterForm As Boolean = True, Optional ByVal XIMaxOpacity As Double = 1)
        ' Used only as the Case label for XICenterForm being True. That case restores the saved
        ' position, while False puts the form at (0,0).
        Const XICloseDown As Boolean = True
        On Error Resume Next
        Select Case frm.FormBorderStyle
            Case System.Windows.Forms.FormBorderStyle.None
                Select Case XIWindowState
                    Case FormWindowState.Maximized
                        XI_ZeviaFade(frm, XIMaxOpacity, False)
                        'save the current size of the form 
                        ZeviaMemLeft = frm.Left
                        ZeviaMemTop = frm.Top
                        ZeviaMemWidth = frm.Width
                        ZeviaMemHeight = frm.Height
                        'maximize the form
                        frm.Left = 0
                        frm.Top = 0
                        frm.Width = My.Computer.Screen.WorkingArea.Size.Width
                        frm.Height = My.Computer.Screen.WorkingArea.Size.Height
                        ' Lets pending resize and paint messages run before returning.
                        System.Windows.Forms.Application.DoEvents()
                    Case FormWindowState.Normal
                        XI_ZeviaFade(frm, XIMaxOpacity, False)
                        Select Case XICenterForm
                            Case False
                                frm.Left = 0
                                frm.Top = 0
                            Case XICloseDown
                                ' A saved value of 0 counts as not saved. A restore before any
                                ' maximize therefore keeps the current bounds, and a form saved at
                                ' Left 0 or Top 0 keeps its current position on that axis.
                                Select Case ZeviaMemLeft
                                    Case Is <> 0
                                        frm.Left = ZeviaMemLeft
                                End Select
                                Select Case ZeviaMemTop
                                    Case Is <> 0
                                        frm.Top = ZeviaMemTop
                                End Select
                        End Select
                        Select Case ZeviaMemWidth
                            Case Is <> 0
                                frm.Width = ZeviaMemWidth
                        End Select
                        Select Case ZeviaMemHeight
                            Case Is <> 0
                                frm.Height = ZeviaMemHeight
                        End Select
                        System.Windows.Forms.Application.DoEvents()
                    Case FormWindowState.Minimized
                        ' Minimizing neither fades nor saves bounds.
                        frm.WindowState = FormWindowState.Minimized
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Starts a timed fade. When XICloseDown is False, opacity drops to 0 and climbs to
    ''' XIMaxOpacity. When it is True, opacity falls and the form is closed. All of this runs
    ''' through shared fields and one timer, so a second call before the first ends takes the timer
    ''' over for the new form.
    ''' </summary>
    Public Sub XI_ZeviaFade(ByVal frm As Form, Optional ByVal XIMaxOpacity As Double = 1, Optional ByVal XICloseDown As Boolean = False, Optional ByVal XISpeed As Integer = 10)
        On Error Resume Next
        Select Case XICloseDown
            Case False
                Select Case frm.Opacity
                    Case Is <> 0
                        frm.Opacity = 0
                End Select
        End Select
        OpacityForm = frm
        OpacityMax = XIMaxOpacity
        OpacityClose = XICloseDown
        OpacityCount = 0
        ' XISpeed is the tick interval in milliseconds. A fade-in takes 11 ticks.
        TmOpacity.Interval = XISpeed
        TmOpacity.Enabled = True
    End Sub

    Private Sub TmOpacity_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmOpacity.Tick
        ' Used only as the Case label for a fade that closes the form.
        Const XIClose As Boolean = True
        On Error Resume Next
        Select Case OpacityClose
            Case False
                OpacityCount = OpacityCount + 1
                ' Tick n sets 0.1 + n/20, giving 0.15 on tick 1 and 0.65 on tick 11. Since 11 is
                ' above 10, opacity then jumps to OpacityMax and the timer stops.
                OpacityForm.Opacity = 0.1 + (OpacityCount / 20)
                Select Case OpacityCount
                    Case Is > 10
                        OpacityForm.Opacity = OpacityMax
                        TmOpacity.Enabled = False
                        XI_Redraw(True, False)
                End Select
            Case XIClose
                ' Each tick removes 0.1, so from 1.0 about ten ticks pass before opacity drops
                ' below 0.1.
                OpacityForm.Opacity = OpacityForm.Opacity - 0.1
                Select Case OpacityForm.Opacity
                    Case Is < 0.1
                        ' Opacity goes back to OpacityMax before Close, so a form whose closing is
                        ' cancelled stays fully visible.
                        OpacityForm.Opacity = OpacityMax
                        TmOpacity.Enabled = False
                        OpacityForm.Close()
                End Select
        End Select
    End Sub
End Class
