' Forwards key presses on the selected row to a host object and shapes the control's outline when
' painting. KeysCentral finds the host from XI_ParentIndex, takes the selected row's code and
' calls the host's XIListViewCommand by late binding, then decides where focus goes. The shared
' CommandRelease flag stops a second call from starting while one is running. BodyHighRight clips
' the passed control to a path with a large rounded top-right corner and small rounded bottom
' corners, then can trace a matching border on the paint surface.
Partial Public Class DrareLor
    Inherits UserControl

    Private Sub KeysCentral(ByVal Obj As Object, ByVal e As PreviewKeyDownEventArgs, ByVal Code As String, ByVal External As String)
        ' Errors are skipped rather than raised, so a failed cast or host call still falls through
        ' to the end, where CommandRelease is cleared.
        On Error Resume Next
        ' CommandRelease works as a busy flag: a call arriving before the previous one has reset
        ' it returns at once, so the host's handling cannot start a nested call.
        If CBool(CommandRelease) = True Then Exit Sub
        CommandRelease = True

        Dim Prams As String()
        Dim XIParent As Object = ""

        ' Each case casts the ancestor to the type its index expects. Index 4 is the control
        ' itself, and any index outside 1 to 12 falls back to the parent form. The result is held
        ' as Object so the host's method is resolved at run time.
        Select Case Me.XI_ParentIndex
            Case 1 'Form
                Dim XIPar As Form = Me.ParentForm
                XIParent = XIPar
            Case 2 'Parent
                Dim XIPar As Form = Me.Parent
                XIParent = XIPar
            Case 3 'Grandparent
                Dim XIPar As Form = Me.Parent.Parent
                XIParent = XIPar
            Case 4 'Control
                Dim XIPar As UserControl = Me
                XIParent = XIPar
            Case 5 'Parent
                Dim XIPar As UserControl = Me.Parent
                XIParent = XIPar
            Case 6 'GrandParent
                Dim XIPar As UserControl = Me.Parent.Parent
                XIParent = XIPar
            Case 7 'Panel
                Dim XIPar As Panel = Me.Parent
                XIParent = XIPar
            Case 8 'PanelParent
                Dim XIPar As Panel = Me.Parent.Parent
                XIParent = XIPar
            Case 9 'PanelGrandParent
                Dim XIPar As Panel = Me.Parent.Parent.Parent
                XIParent = XIPar
            Case 10 'PicturBox
                Dim XIPar As PictureBox = Me.Parent
                XIParent = XIPar
            Case 11 'PicturBoxParent
                Dim XIPar As PictureBox = Me.Parent.Parent
                XIParent = XIPar
            Case 12 'PicturBoxGrandParent
                Dim XIPar As PictureBox = Me.Parent.Parent.Parent
                XIParent = XIPar
            Case Else 'Form
                Dim XIPar As Form = Me.ParentForm
                XIParent = XIPar
        End Select

        ' ShowFrom is added to RowSelected, so RowSelected 2 with ShowFrom 10 passes row index 12.
        Dim XIRowIndex As Integer = RowSelected + ShowFrom
        Dim CellCode As String = RowColl.Item(RowSelected)
        ' Only the part before the first -{XIG}- separator is sent, so "A12-{XIG}-x" sends "A12".
        ' A string without the separator is sent whole.
        Prams = Split(CellCode, "-{XIG}-")
        CellCode = Prams(0)
        ' The host must expose XIListViewCommand taking these six arguments, otherwise the call
        ' fails and is skipped.
        XIParent.XIListViewCommand(Me.Name, e, "", CellCode, XIRowIndex, XI_RowColumnIndex)

        ' While Ctrl is held, focus is left alone. Otherwise focus returns to the hidden text box,
        ' unless the BralerioTeck panel is showing.
        Select Case My.Computer.Keyboard.CtrlKeyDown
            Case True
            Case Else
                XI_FocusForce = True
                Select Case BralerioTeck.Visible
                    Case True
                    Case Else
                        Select Case BralerioForceFocus.Focused
                            Case True
                            Case Else
                                BralerioForceFocus.Focus()
                        End Select
                End Select
        End Select

        ' The flag is cleared last, so the next key press gets through only after the host call
        ' and the focus handling are done.
        CommandRelease = False
    End Sub

    ''' <summary>
    ''' Obj is used late-bound and must expose Width, Height, Region and BackColor. XICurveSize is
    ''' the side of the square the top-right arc sits in, so the default 45 gives a radius of about
    ''' 22 pixels.
    ''' </summary>
    Public Sub BodyHighRight(ByVal Obj As Object, ByVal e As PaintEventArgs, Optional ByVal XICurveSize As Integer = 45, Optional ByVal XIShadowColor As System.Drawing.Pen = Nothing, Optional ByVal XIShadowWidth As Integer = 3, Optional ByVal XISmoothly As Boolean = False, Optional ByVal XIShadow As Boolean = True)
        On Error Resume Next

        Select Case XISmoothly
            Case True
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        End Select

        Dim XCurveSize As Integer = XICurveSize
        Dim XStart As Integer = 90
        Dim XEnd As Integer = 180
        Dim XBPart As New System.Drawing.Drawing2D.GraphicsPath
        XBPart.StartFigure()
        XBPart.AddArc(New Rectangle(0, 0, 1, 1), XEnd, XStart) 'Arc start is at 180 degrees = left middle if centre is (0,0)
        ' GraphicsPath joins each segment's end to the next one's start with a straight line,
        ' which closes the gaps between these arcs and lines.
        XBPart.AddLine(XCurveSize, 0, Obj.Width - 8, 0)
        ' Angles run clockwise from the positive x axis, so a start of -90 with a sweep of 90
        ' covers the top-right quarter of the box.
        XBPart.AddArc(New Rectangle(Obj.Width - XCurveSize, 0, XCurveSize, XCurveSize), -XStart, XStart)
        XBPart.AddLine(Obj.Width, XCurveSize, Obj.Width, Obj.Height - XCurveSize)

        ' The bottom corners use fixed 13- and 14-pixel boxes, whatever XICurveSize is.
        XBPart.AddArc(New Rectangle(Obj.Width - 14, Obj.Height - 14, 13, 13), 0, XStart)

        XBPart.AddLine(Obj.Width - XCurveSize, Obj.Height, XCurveSize, Obj.Height)
        XBPart.AddArc(New Rectangle(0, Obj.Height - 15, 14, 14), XStart, XStart)
        XBPart.CloseFigure()
        ' The control is clipped to the path, so pixels outside the curves are neither painted nor
        ' hit-tested.
        Obj.Region = New Region(XBPart)
        XBPart.Dispose()

        ' The default border is the back colour lightened by 4 per channel, up to 255, so (240,240,240)
        ' becomes (244,244,244).
        Dim RGBShadow As Pen = New Pen(Color.FromArgb(Math.Min(CInt(Obj.BackColor.R) + 4, 255), Math.Min(CInt(Obj.BackColor.G) + 4, 255), Math.Min(CInt(Obj.BackColor.B) + 4, 255)), XIShadowWidth)
        Dim RGBCode As String = ""
        RGBCode = XIShadowColor.Color.R & ", " & XIShadowColor.Color.G & ", " & XIShadowColor.Color.B
        Select Case RGBCode
            Case ""
            Case Else
                RGBShadow.Dispose()
                ' Three-component FromArgb gives an opaque colour, so the given pen's alpha is
                ' dropped. The width comes from XIShadowWidth, not from the pen.
                RGBShadow = New Pen(Color.FromArgb(XIShadowColor.Color.R, XIShadowColor.Color.G, XIShadowColor.Color.B), XIShadowWidth)
        End Select


        Dim WidWith As Integer = Obj.Width - 0
        Dim HitWith As Integer = Obj.Height - 0

        ' The border path repeats the clipping outline but draws the top and bottom edges one
        ' pixel inside, so the stroke stays within the region.
        Select Case XIShadow
            Case True
                Dim YBPart As New Drawing2D.GraphicsPath
                YBPart.StartFigure()
                YBPart.AddArc(New Rectangle(0, 0, 1, 1), XEnd, XStart) 'Arc start is at 180 degrees = left middle if centre is (0,0)
                YBPart.AddLine(XCurveSize, 0, WidWith - 1, 0)
                YBPart.AddArc(New Rectangle(WidWith - XCurveSize, 0, XCurveSize, XCurveSize), -XStart, XStart)
                YBPart.AddLine(Obj.Width, XCurveSize, WidWith, HitWith - XCurveSize)

                YBPart.AddArc(New Rectangle(WidWith - 14, HitWith - 14, 13, 13), 0, XStart)

                YBPart.AddLine(Obj.Width - XCurveSize, HitWith - 1, 0, HitWith - 1)
                YBPart.AddArc(New Rectangle(0, HitWith - 15, 14, 14), XStart, XStart)
                YBPart.CloseFigure()
                e.Graphics.DrawPath(RGBShadow, YBPart)
                YBPart.Dispose()
        End Select
        ' The pen is disposed whether or not a border was drawn.
        RGBShadow.Dispose()

    End Sub
End Class
