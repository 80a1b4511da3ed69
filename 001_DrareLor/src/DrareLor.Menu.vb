' Draws and runs a hand-painted popup menu on the BeldaNixMenu surface, and also holds the font,
' resource and theme setup calls. Each entry is a string in MenuColl: a caption, then an optional
' icon after a tab. XI_MenuCreate adds entries, then XI_MenuBuild sets the width and calls
' XI_MenuUpdate, which sizes the panel and sets XIMenuAssistent to "A"; XI_MenuShow does nothing
' until that flag is set. XI_MenuPosition places and opens the menu, MouseMove keeps the hovered
' 1-based row in MenuMouseMove, Paint draws from that value, and Click hands the chosen row to the
' TmSensitive timer. Every routine runs under On Error Resume Next, so a failing statement is
' skipped rather than raised.
Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl
#Region "XI Control Assistent"
	' XI_MenuClear
	' XI_MenuCreate
	' XI_MenuBuild
	' XI_MenuUpdate
	' BeldaNixMenu_Click
	' BeldaNixMenu_MouseLeave
	' BeldaNixMenu_MouseMove
	' BeldaNixMenu_Paint
	' XI_MenuShow
	' XI_MenuPosition
#End Region
#Region "XI Bralerio Menu"
#Region "Sensitive Code"
#End Region
#Region "XI TimerStack"
#End Region
  Public Sub XI_SpecialSetup(Optional ByVal XIFontSize As Single = 8.25, Optional ByVal XIFontStyle As FontStyle = FontStyle.Regular, Optional ByVal XITextAlignment As Integer = 1, Optional ByVal HeadIndex As Integer = 0, Optional ByVal SpecialActivate As Boolean = True)
    On Error Resume Next
    XI_SpecialFontSize = XIFontSize
    XI_SpecialFontStyle = XIFontStyle
    XI_SpecialAlignment = XITextAlignment
    ' The raw number stored just above is always replaced here: 1, 2 and 3 map to left, centred
    ' and right, and any other number falls back to the default flags.
    Select Case XITextAlignment
      Case 1
        XI_SpecialAlignment = TextFormatFlags.Default
      Case 2
        XI_SpecialAlignment = TextFormatFlags.HorizontalCenter
      Case 3
        XI_SpecialAlignment = TextFormatFlags.Right
      Case Else
        XI_SpecialAlignment = TextFormatFlags.Default
    End Select
    XI_SpecialHeadIndex = HeadIndex
    XI_SpecialFontActivate = SpecialActivate
  End Sub
  Public Sub XI_Resource(ByVal ResourceManager As Resources.ResourceManager)
    On Error Resume Next
    ' Paint uses this manager to look up icons whose text carries the {XRS} marker.
    XI_ResourceSystem = ResourceManager
    XI_ResourceSetup = True
  End Sub
  Public Sub XI_MenuClear()
    On Error Resume Next
    MenuColl.Clear()
  End Sub
  Public Sub XI_MenuCreate(ByVal XIMenuText As String)
    On Error Resume Next
    MenuColl.Add(XIMenuText)
  End Sub
  Public Sub XI_MenuBuild(Optional ByVal XIMenuWidth As Integer = 150)
    On Error Resume Next
    BeldaNixMenu.Width = XIMenuWidth
    XI_MenuUpdate()
  End Sub
  Private Sub XI_MenuUpdate()
    On Error Resume Next
    ' Any earlier hover is dropped, because the rows may have changed.
    MenuMouseMove = -1
    Dim OverRate As Integer = 0
    Dim OverTop As Integer = 0
    BeldaNixMenu.Height = 0
    ' After the loop the height is 16 per entry plus MenuItemHeight plus 4, so with three entries
    ' and MenuItemHeight 20 it is 48 + 20 + 4 = 72.
    For Each Items In MenuColl
      OverRate += 1
      OverTop = 16 * OverRate
      BeldaNixMenu.Height = OverTop + MenuItemHeight + 4
    Next
    ' An empty list collapses the panel, and a single entry gets a fixed height of 26 instead of
    ' the loop's value.
    Select Case MenuColl.Count
      Case 0
        BeldaNixMenu.Height = 0
      Case 1
        BeldaNixMenu.Height = 26
    End Select
    BeldaNixMenu.Refresh()
    ' XI_MenuShow refuses to show or hide the menu until this flag holds "A", so the menu must be
    ' built before it can be opened.
    XIMenuAssistent = "A"
  End Sub
  Private Sub BeldaNixMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeldaNixMenu.Click
    On Error Resume Next
    ' In this travel state, clicks on the menu are ignored.
    Select Case CorylusTravel
      Case "R45SAW-00"
        Exit Sub
    End Select
    ' The 1-based row number under the mouse is stored, not the caption of that row; the caption
    ' is looked up below so that a separator row is passed over.
    MenuText = MenuMouseMove
    Dim RowCaption As String = ""
    Dim RowIndex As Integer = 0
    ' The hovered row's caption is found by counting entries, because MenuColl is walked by
    ' position and MenuMouseMove is 1-based.
    For Each MenuRow As Object In MenuColl
      RowIndex += 1
      If RowIndex = MenuMouseMove Then RowCaption = Split(MenuRow.ToString, vbTab)(0)
    Next
    Select Case RowCaption
      ' A separator row does nothing, so the menu stays open.
      Case "-"
      Case Else
        ' The menu closes at once, and the click is acted on 150 ms later through TmSensitive,
        ' with SensitiveCode naming the action.
        XI_MenuShow(False)
        SensitiveCode = "XIMenuClick"
        TmSensitive.Interval = 150
        TmSensitive.Enabled = True
    End Select
    BeldaNixMenu.Refresh()
  End Sub
  Private Sub BeldaNixMenu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeldaNixMenu.MouseLeave
    On Error Resume Next
    XI_MenuShow(False)
    MenuMouseMove = -1
    BeldaNixMenu.Refresh()
  End Sub
  Private Sub BeldaNixMenu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BeldaNixMenu.MouseMove
    On Error Resume Next
    Dim OverRate As Integer = 0
    ' Shifting Y by half a row plus 12 and then dividing by the row height rounds to the row whose
    ' painted band holds the mouse. With MenuItemHeight 20 and Y 30, that is 32 / 20 = 1.6, which
    ' rounds to 2, and row 2 is painted from 24 to 44.
    Dim OverTop As Integer = e.Y - MenuItemHeight / 2 + 12
    Select Case MenuMouseMove
      ' No repaint is done while no row is hovered.
      Case Is <> -1
        BeldaNixMenu.Refresh()
    End Select
    MenuMouseMove = OverTop / MenuItemHeight
  End Sub
  Private Sub BeldaNixMenu_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BeldaNixMenu.Paint
    On Error Resume Next
    Dim OverRate As Integer = 0
    Dim OverTop As Integer = 0
    Dim MenuBuffer() As String
    Dim NewColorR, NewColorG, NewColorB As Integer
    Dim NewColorR1, NewColorG1, NewColorB1 As Integer
    ' The highlight colour is the row background less 10 on each channel. The 25-pixel icon strip
    ' fades from 10 above that to 10 below, so a channel of 200 gives a highlight of 190 and a
    ' fade from 200 to 180.
    Dim ColorFrameCurv As Pen = New Pen(Color.FromArgb(XI_ColorRowBack.Color.R - 10, XI_ColorRowBack.Color.G - 10, XI_ColorRowBack.Color.B - 10))
    NewColorR1 = ColorFrameCurv.Color.R - 10
    NewColorG1 = ColorFrameCurv.Color.G - 10
    NewColorB1 = ColorFrameCurv.Color.B - 10
    NewColorR = ColorFrameCurv.Color.R + 10
    NewColorG = ColorFrameCurv.Color.G + 10
    NewColorB = ColorFrameCurv.Color.B + 10
    Dim MClientRec As New Rectangle(0, 0, 25, sender.Height)
    Dim MLGrade As New Drawing2D.LinearGradientBrush(MClientRec, Color.FromArgb(NewColorR, NewColorG, NewColorB), Color.FromArgb(NewColorR1, NewColorG1, NewColorB1), Drawing2D.LinearGradientMode.Horizontal)
    e.Graphics.FillRectangle(MLGrade, MClientRec)
    For Each Menu In MenuColl
      MenuBuffer = Split(Menu.ToString, vbTab)
      OverRate += 1
      ' Row n starts at MenuItemHeight times (n - 1) plus 5, the same grid MouseMove rounds to.
      OverTop = MenuItemHeight * OverRate - MenuItemHeight + 5
      Select Case MenuBuffer(0)
        Case "-"
          e.Graphics.DrawLine(XI_ColorTone, 29, OverTop + 9, sender.Width - 6, OverTop + 9)
        Case Else
          Select Case MenuMouseMove
            ' Only the row matching MenuMouseMove gets the filled and framed highlight.
            Case OverRate
              Dim RowBrush As Brush = ColorFrameCurv.Brush
              e.Graphics.FillRectangle(RowBrush, 29, OverTop - 1, sender.Width - 35, MenuItemHeight - 0)
              RowBrush.Dispose()
              e.Graphics.DrawRectangle(XI_ColorDark, 29, OverTop - 1, sender.Width - 35, MenuItemHeight - 0)
          End Select
          TextRenderer.DrawText(e.Graphics, MenuBuffer(0), MenuFont, New Rectangle(32, OverTop, sender.Width - 38, MenuItemHeight), XI_ColorRowText.Color, MenuTextAlignment)
          Select Case MenuBuffer(1)
            Case ""
            Case Else
              Dim TextIcon As String = MenuBuffer(1)
              Dim BralerioIcon As Icon = New Icon(TextIcon)
              Select Case True
                ' An icon field such as "{XRS}{Save}" splits into "" and "Save}", and stripping
                ' the brace gives the key "Save", which is looked up in XI_ResourceSystem in place
                ' of an icon file.
                Case TextIcon.Contains("{XRS}")
                  MenuBuffer = Split(TextIcon, "{XRS}{")
                  Dim SystemKey = Replace(MenuBuffer(1), "}", "")
                  BralerioIcon = XI_ResourceSystem.GetObject(SystemKey)
              End Select
              Dim IconBitmap As Bitmap = BralerioIcon.ToBitmap
              e.Graphics.DrawImage(IconBitmap, 5, OverTop + 1, 16, 16)
              IconBitmap.Dispose()
              BralerioIcon.Dispose()
          End Select
      End Select
    Next
    ' Two frames are drawn, an inner bright one and an outer strong one, one pixel apart.
    e.Graphics.DrawRectangle(XI_ColorBright, 1, 1, sender.Width - 3, sender.Height - 3)
    e.Graphics.DrawRectangle(XI_ColorStrong, 0, 0, sender.Width - 1, sender.Height - 1)
    MLGrade.Dispose()
    ColorFrameCurv.Dispose()
  End Sub
  Private Sub XI_MenuShow(ByVal Show As Boolean)
    On Error Resume Next
    Select Case CorylusTravel
      Case "R45SAW-00"
        Exit Sub
    End Select
    Select Case XIMenuAssistent
      Case "A"
      Case Else
        Exit Sub
    End Select
    ' The menu background is the row background lightened by 20 on each channel. When
    ' CorrectColorLevels returns "1", a fixed near-white is used instead.
    Dim MenuColorActive As Pen = New Pen(System.Drawing.Color.FromArgb(XI_ColorRowBack.Color.R + 20, XI_ColorRowBack.Color.G + 20, XI_ColorRowBack.Color.B + 20))
    Dim Red, Green As Integer
    Dim MenuColorLevels As Pen
    Red = 245
    Green = 40
    MenuColorLevels = New Pen(Color.FromArgb(0, 0, 0), 1)
    MenuColorLevels.Color = MenuColorActive.Color()
    Select Case CorrectColorLevels(MenuColorLevels, Green, Red, 0, False)
      Case "1"
        MenuColorActive = New Pen(Color.FromArgb(250, 250, 251), 1)
    End Select
    Select Case Show
      Case False
        ' Hiding acts only when the menu is visible, and it also clears the hover row.
        Select Case BeldaNixMenu.Visible
          Case True
            BeldaNixMenu.Visible = False
            MenuMouseMove = -1
        End Select
      Case True
        BeldaNixMenu.BackColor = MenuColorActive.Color
        BeldaNixMenu.Visible = True
    End Select
    ' Both paths end by giving the menu focus and raising it, so a MouseLeave can close it later.
    BeldaNixMenu.Focus()
    BeldaNixMenu.BringToFront()
  End Sub
  Private Sub XI_MenuPosition(ByVal Left As Integer, ByVal Top As Integer)
    On Error Resume Next
    Select Case MenuColl.Count
      Case 0
        Exit Sub
    End Select
    XI_MenuShow(False)
    ' The menu opens half a row below the top of the row under the mouse. With XI_DrawHeight 20,
    ' XI_MouseMove 3 and BralerioItems.Top 30, that is 60 + 30 + 10 = 100.
    Dim TopHeightCalc As Integer = XI_DrawHeight / 2
    Dim XLeft As Integer = Left - 5
    Dim XTop As Integer = XI_DrawHeight * XI_MouseMove + BralerioItems.Top + TopHeightCalc
    ' The menu never opens above the bottom of BralerioHeads plus 5 pixels.
    Dim TopHeads As Integer = BralerioHeads.Top + BralerioHeads.Height + 5
    Select Case TopHeads
      Case Is > XTop
        XTop = TopHeads
    End Select
    Select Case XLeft
      Case Is < 10
        XLeft = 10
    End Select
    ' When the menu would run past the right edge of BralerioItems, it is pulled back to 10 pixels
    ' inside it. With a width of 400 and a menu of 150, a left of 300 becomes 240.
    Dim CalcWidth As Integer = BralerioItems.Width - BeldaNixMenu.Width
    Select Case CalcWidth
      Case Is < XLeft
        XLeft = CalcWidth - 10
    End Select
    ' When the menu would pass the control's bottom, it flips to open upward. With Me.Height 300,
    ' a menu of 72 and a top of 250, the top becomes 180.
    Dim HeightCalc As Integer = Me.Height - BeldaNixMenu.Height
    Select Case HeightCalc
      Case Is < XTop
        XTop = XTop - BeldaNixMenu.Height + 2
    End Select
    BeldaNixMenu.Left = XLeft
    BeldaNixMenu.Top = XTop
    BeldaNixMenu.BringToFront()
    XI_MenuShow(True)
  End Sub
#End Region
#Region "XI BralerioThemes"
  Public Sub XI_ThemesSelect(ByVal XINextTheme As Boolean, Optional ByVal XIThemeIndex As Integer = 0)
    On Error Resume Next
    ' The theme list is filled before the index is checked against its count.
    XI_AddColorThemes()
    Select Case XIThemeIndex
      ' A nonzero index is set first and then still stepped, so index 3 with next True gives theme
      ' 4.
      Case Is <> 0
        XI_ThemesIndex = XIThemeIndex
    End Select
    If XINextTheme = False Then
      XI_ThemesIndex -= 1
    ElseIf XINextTheme = True Then
      XI_ThemesIndex += 1
    End If
    Select Case XI_ThemesIndex
      ' Stepping back from the first theme wraps to 2, while stepping past the last clamps to the
      ' count and returns without applying a theme.
      Case 0
        XI_ThemesIndex = 2
      Case Is > CollThemesName.Count
        XI_ThemesIndex = CollThemesName.Count
        Exit Sub
    End Select
    ' The chosen index is applied with the current colour settings, then the control is redrawn
    ' and focus is forced back to BralerioForceFocus.
    XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, XI_ColorParentSource, XI_ColorMainSource, Nothing, XI_ThemesIndex, XI_ColorSpreading, XI_HeadsFade, XI_ControlFade, XI_BoundSelected, XI_ColorEffect, XI_BrightGrid, XI_DashGrid, XI_CheckBoxEffect, XI_ArenaBlockView, XI_ArenaBlockIndex, XI_ColorBurst, XI_ThemesAdjust, Nothing)
    XI_Redraw(True, False)
    XI_FocusForce = True
    Select Case BralerioForceFocus.Focused
      Case False
        BralerioForceFocus.Focus()
    End Select
  End Sub
#End Region
End Class
