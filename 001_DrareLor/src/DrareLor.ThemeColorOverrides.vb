' Applies colour themes to the DrareLor control. XI_UpdateBoardColor paints the board panels,
' resets the derived pens from the base pens and sets XIThemesAssistent to "A". The Aston,
' Miranda, Uplight and Crazy setters each pass the same gates: a call to XI_Registered while
' WakeAcademic is True, an exit on one fixed CorylusTravel value, and XIThemesAssistent and
' XISetupAssistent both holding "A". So those setters do nothing until the board has been painted.
' Chosen colours are checked against a 40 to 245 band through CorrectColorLevels, and redraws
' happen only while XI_NinkaUpdate is True, which NinkaUpdate switches. A style list built once
' backs XI_StyleGet, and XI_IndexMotion sets the rate of the motion timer.
#Region " Imports "

Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

#End Region

Partial Public Class DrareLor : Inherits System.Windows.Forms.UserControl

    '- Controls

#Region "BralerioGuide"

#End Region

#Region " DrareLor - Themes "

#Region " Declarations "

#End Region


#Region " Subs "

    ''' <summary>
    ''' Resets the derived pens from the base theme pens. The rating, Aston highlight and row
    ''' uplight take the highlight pen, the Aston head and text take the head pens, and Miranda
    ''' takes the row back pen. Any override set earlier by XI_ThemesAston or XI_RowUplight is
    ''' replaced here.
    ''' </summary>
    Private Sub XI_UpdateStyleColors()

        ' With On Error Resume Next a failing assignment skips only that line, so the remaining
        ' colours are still copied.
        On Error Resume Next

        'Rating
        XI_ColorRating = XI_ColorHighlight

        'Aston
        XI_ColorAstonHead = XI_ColorHeadBack
        XI_ColorAstonText = XI_ColorHeadText
        XI_ColorAstonHighLight = XI_ColorHighlight

        'Miranda
        XI_ColorMiranda = XI_ColorRowBack

        'Uplight
        XI_ColorRowUplight = XI_ColorHighlight

    End Sub

    ''' <summary>
    ''' Repaints the board in the current theme, makes the control and its items panel visible,
    ''' refreshes the flag controls, redraws when updates are on, and ends by moving focus.
    ''' </summary>
    Private Sub XI_UpdateBoardColor()

        On Error Resume Next

        'Body And Foot And LeftSide
        XI_MenuShow(False)
        ' This "A" is what the XIThemesAssistent gate in the Aston, Miranda, Uplight and Crazy
        ' setters checks; until this line has run they exit at that gate.
        XIThemesAssistent = "A"

        'Stack it with MotherColor 
        BralerioHeads.BackColor = XI_ColorObjectBox.Color
        BralerioItems.BackColor = XI_ColorObjectBox.Color
        BralerioPage.BackColor = XI_ColorObjectBox.Color
        BralerioControl.BackColor = XI_ColorObjectBox.Color

        'Styles
        BralerioConInoA.BackColor = BralerioControl.BackColor
        ' The labels copy the panel colour, so BralerioControl has to be set on the line above
        ' first.
        BralerioConInoB.BackColor = BralerioControl.BackColor
        BralerioConInoD.BackColor = BralerioControl.BackColor
        BralerioConInoC.BackColor = BralerioControl.BackColor
        BralerioConPaeA.BackColor = BralerioControl.BackColor
        BralerioConPaeB.BackColor = BralerioControl.BackColor
        BralerioConPaeC.BackColor = BralerioControl.BackColor
        BralerioConPaeD.BackColor = BralerioControl.BackColor
        ' Only the four ConIno labels take the head text colour; the ConPae labels keep whatever
        ' fore colour they already had.
        BralerioConInoA.ForeColor = XI_ColorHeadText.Color
        BralerioConInoB.ForeColor = XI_ColorHeadText.Color
        BralerioConInoD.ForeColor = XI_ColorHeadText.Color
        BralerioConInoC.ForeColor = XI_ColorHeadText.Color

        ' Runs on every board repaint, so the per-theme pens go back to the base colours each time
        ' the board is painted.
        XI_UpdateStyleColors()

        ' Makes the control visible only if it is hidden; when it is already visible nothing
        ' changes.
        Select Case Me.Visible
            Case False
                Me.Visible = True
            Case True
                'Deja visible
        End Select

        Select Case BralerioItems.Visible
            Case False
                BralerioItems.Visible = True
            Case True
                'Rien
        End Select

        ' CheckFlagControls runs after the items panel has been made visible.
        CheckFlagControls()

        ' The redraw is skipped while XI_NinkaUpdate is False; otherwise the control is
        ' invalidated and then redrawn through XI_Redraw(True, False).
        Select Case XI_NinkaUpdate
            Case False
                'Rien
            Case True
                Me.Invalidate()
                XI_Redraw(True, False)
        End Select

        ' Focus goes to BralerioForceFocus last, after any redraw, and only if it does not already
        ' have it.
        Select Case BralerioForceFocus.Focused
            Case False
                BralerioForceFocus.Focus()
            Case True
                'Deja Unfog
        End Select

    End Sub

    ''' <summary>
    ''' Returns "0" when every channel plus PlusLevel lies within MinLevel..MaxLevel, "1" for too
    ''' dark and "2" for too bright. OverrideLevel forces "0". The result has no declared type, and
    ''' the callers store it in a String.
    ''' </summary>
    Private Function CorrectColorLevels(ByVal ColorLevel As Pen,
                                  ByVal MinLevel As Integer,
                                  ByVal MaxLevel As Integer,
                                  Optional ByVal PlusLevel As Integer = 0,
                                  Optional ByVal OverrideLevel As Boolean = False)

        On Error Resume Next

        Dim ColorLevelUp As String = "0"

        ' R is a Byte and PlusLevel is an Integer, so the sum is an Integer and cannot wrap. For
        ' example, R 250 with PlusLevel 10 gives 260, which is above a MaxLevel of 245.
        Select Case ColorLevel.Color.R + PlusLevel
            Case Is < MinLevel
                'Red Is to far Dark
                ColorLevelUp = "1"
            Case Is > MaxLevel
                'Red Is to close Bright
                ColorLevelUp = "2"
        End Select

        ' Each channel check overwrites the result of the one before it, so the last channel out
        ' of range decides. With (10, 128, 250), min 40 and max 245, red gives "1", green leaves
        ' it, and blue changes it to "2".
        Select Case ColorLevel.Color.G + PlusLevel
            Case Is < MinLevel
                'GREEN Is to far Dark
                ColorLevelUp = "1"
            Case Is > MaxLevel
                'GREEN Is to close Bright
                ColorLevelUp = "2"
        End Select

        ' Blue is checked last, so a blue channel out of range wins over red or green when they
        ' disagree.
        Select Case ColorLevel.Color.B + PlusLevel
            Case Is < MinLevel
                'BLUE Is to far Dark
                ColorLevelUp = "1"
            Case Is > MaxLevel
                'BLUE Is to close Bright
                ColorLevelUp = "2"
        End Select

        ' OverrideLevel True discards the channel results and returns "0" whatever the colour is.
        Select Case OverrideLevel
            Case False
                'Rien
            Case True
                ColorLevelUp = "0"
        End Select

        Return ColorLevelUp

    End Function

    ''' <summary>
    ''' Rebuilds the grid pen from the red, green and blue of the given pen only. The three-argument
    ''' FromArgb gives alpha 255, so any transparency in the input is lost, and the width comes from
    ''' XI_GridWidth, not from the input pen.
    ''' </summary>
    Public Sub XI_ThemesGrid(ByVal XIGridColor As Pen)

        On Error Resume Next

        Dim XINewGridColor As New Pen(Color.FromArgb(XIGridColor.Color.R, XIGridColor.Color.G, XIGridColor.Color.B), XI_GridWidth)
        XI_ColorGrid = XINewGridColor

        Select Case XI_NinkaUpdate
            Case False
                'Rien
            Case True
                XI_Redraw(True, False)
        End Select

    End Sub

    ''' <summary>
    ''' Sets the Aston head back, head text and row highlight colours and turns Aston on or off. It
    ''' then checks all three colours against the level band and redraws when updates are on.
    ''' </summary>
    Public Sub XI_ThemesAston(Optional ByVal XIHeadBackColor As Pen = Nothing,
                              Optional XIHeadTextColor As Pen = Nothing,
                              Optional XIRowHighLight As Pen = Nothing,
                              Optional ByVal XIActivateAston As Boolean = True)

        On Error Resume Next

        ' When WakeAcademic is True, XI_Registered("") is called before the remaining gates.
        Select Case WakeAcademic
            Case False
                'R45SAW
            Case True
                XI_Registered("")
        End Select

        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
            Case Else
                'Salvage
        End Select

        ' Exits until XI_UpdateBoardColor has set XIThemesAssistent to "A".
        Select Case XIThemesAssistent
            Case "A"
                'Next
            Case Else
                Exit Sub
        End Select

        Select Case XISetupAssistent
            Case "A"
                'Next
            Case Else
                Exit Sub
        End Select

        ' The caller's flag is stored first, and the head colour check below can turn it off
        ' again.
        XI_AstonActivate = XIActivateAston

        ' A Nothing pen makes reading .Color raise an error, so this line is skipped and
        ' AstonHeadColor keeps its default Nothing. VB string comparison treats Nothing as equal
        ' to "", so the "" case runs and Aston is turned off. A real pen gives text such as "12,
        ' 34, 56" and is stored.
        Dim AstonHeadColor As String = XIHeadBackColor.Color.R.ToString & ", " & XIHeadBackColor.Color.G.ToString & ", " & XIHeadBackColor.Color.B.ToString
        Select Case AstonHeadColor
            Case ""
                XI_AstonActivate = False
            Case Else
                XI_AstonActivate = XIActivateAston
                XI_ColorAstonHead = XIHeadBackColor
        End Select

        ' The text and highlight pens are read only while Aston is active; when it is off, the
        ' earlier text and highlight colours stay as they were.
        Select Case XI_AstonActivate
            Case False
                'Rien
            Case True

                ' As with the head pen, a Nothing text pen reaches the "" case and falls back to
                ' XI_ColorHeadText.
                Dim AstonTextColor As String = XIHeadTextColor.Color.R.ToString & ", " & XIHeadTextColor.Color.G.ToString & ", " & XIHeadTextColor.Color.B.ToString
                Select Case AstonTextColor
                    Case ""
                        XI_ColorAstonText = XI_ColorHeadText
                    Case Else
                        XI_ColorAstonText = XIHeadTextColor
                End Select

                ' A Nothing highlight pen clears XI_AstonHighLight but leaves
                ' XI_ColorAstonHighLight unchanged, so that old colour is still checked against
                ' the level band below.
                Dim AstonHighLightColor As String = XIRowHighLight.Color.R.ToString & ", " & XIRowHighLight.Color.G.ToString & ", " & XIRowHighLight.Color.B.ToString
                Select Case AstonHighLightColor
                    Case ""
                        XI_AstonHighLight = False
                    Case Else
                        XI_AstonHighLight = True
                        XI_ColorAstonHighLight = XIRowHighLight
                End Select

        End Select

        'Anti Over Light

        'Light Extreme
        Dim XIMaxLevel As Integer = 245

        'Extreme dark mode disable.
        Dim XIMinLevel As Integer = 40

        'HEAD BACK COLOR
        Dim ColorLevelBack As New Pen(System.Drawing.Color.FromArgb(0, 0, 0), 1)
        ' The level check runs whether or not Aston is active. Head (20, 20, 200) gives "1" from
        ' red and green; blue is in range and does not reset the result, so the head becomes grey
        ' 40.
        ColorLevelBack.Color = XI_ColorAstonHead.Color

        'ColorLevel Is to far Dark
        Dim ConvBack As String = CorrectColorLevels(ColorLevelBack, XIMinLevel, XIMaxLevel, 0)

        Select Case ConvBack
            Case "1"
                ' A colour out of range is replaced by a flat grey at the bound it crossed, so its
                ' hue is lost and not just clipped.
                XI_ColorAstonHead = New Pen(Color.FromArgb(XIMinLevel, XIMinLevel, XIMinLevel), 1)
            Case "2"
                XI_ColorAstonHead = New Pen(Color.FromArgb(XIMaxLevel, XIMaxLevel, XIMaxLevel), 1)
        End Select

        'HEAD TEXT COLOR
        Dim ColorLevelText As New Pen(System.Drawing.Color.FromArgb(0, 0, 0), 1)
        ColorLevelText.Color = XI_ColorAstonText.Color

        'ColorLevel Is to far Dark
        Dim ConvText As String = CorrectColorLevels(ColorLevelText, XIMinLevel, XIMaxLevel, 0)

        Select Case ConvText
            Case "1"
                XI_ColorAstonText = New Pen(Color.FromArgb(XIMinLevel, XIMinLevel, XIMinLevel), 1)
            Case "2"
                XI_ColorAstonText = New Pen(Color.FromArgb(XIMaxLevel, XIMaxLevel, XIMaxLevel), 1)
        End Select

        'HIGH LIGHT COLOR
        Dim ColorLevelHighLight As New Pen(System.Drawing.Color.FromArgb(0, 0, 0), 1)
        ColorLevelHighLight.Color = XI_ColorAstonHighLight.Color

        'ColorLevel Is to far Dark
        Dim ConvHighLight As String = CorrectColorLevels(ColorLevelHighLight, XIMinLevel, XIMaxLevel, 0)

        Select Case ConvHighLight
            Case "1"
                XI_ColorAstonHighLight = New Pen(Color.FromArgb(XIMinLevel, XIMinLevel, XIMinLevel), 1)
            Case "2"
                XI_ColorAstonHighLight = New Pen(Color.FromArgb(XIMaxLevel, XIMaxLevel, XIMaxLevel), 1)
        End Select

        ' While XI_NinkaUpdate is False the new colours are stored but not drawn until a later
        ' redraw.
        Select Case XI_NinkaUpdate
            Case False
                'NotUpdate
            Case True
                XI_Redraw(True, False)
        End Select

    End Sub

    '-- Play with the background graphical color.
    Public Sub XI_ThemesMiranda(Optional ByVal XIRowBackColor As Pen = Nothing,
                                Optional ByVal XIFromIndex As Integer = 0,
                                Optional ByVal XIToIndex As Integer = 0,
                                Optional ByVal XIActivateMiranda As Boolean = True)

        ' Sets the Miranda colour and a 1-based row range, converts the range to 0-based indexes
        ' clamped to the shown rows, and redraws when updates are on.
        On Error Resume Next

        Select Case WakeAcademic
            Case False
                'R45SAW
            Case True
                XI_Registered("")
        End Select

        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
            Case Else
                'Salvage
        End Select

        Select Case XIThemesAssistent
            Case "A"
                'Next
            Case Else
                Exit Sub
        End Select

        Select Case XISetupAssistent
            Case "A"
                'Next
            Case Else
                Exit Sub
        End Select
        ' A Nothing pen reaches the "" case, in the same way as in XI_ThemesAston, and Miranda
        ' falls back to XI_ColorRows.
        Dim MirandaBackColor As String = XIRowBackColor.Color.R.ToString & ", " & XIRowBackColor.Color.G.ToString & ", " & XIRowBackColor.Color.B.ToString
        Select Case MirandaBackColor
            Case ""
                XI_ColorMiranda = XI_ColorRows
            Case Else
                XI_ColorMiranda = XIRowBackColor
        End Select

        ' The range is 1-based, so the default 0 at either end turns Miranda off even when
        ' XIActivateMiranda is True.
        Select Case XIFromIndex
            Case 0
                XIActivateMiranda = False
        End Select

        Select Case XIToIndex
            Case 0
                XIActivateMiranda = False
        End Select

        ' Stored 0-based: from 3 to 10 gives start 2 and end 9. A negative index turns Miranda off
        ' and is stored as 0.
        XI_MirandaStartIndex = (XIFromIndex - 1)
        Select Case XI_MirandaStartIndex
            Case Is < 0
                XIActivateMiranda = False
                XI_MirandaStartIndex = 0
        End Select
        XI_MirandaEndIndex = (XIToIndex - 1)
        Select Case XI_MirandaEndIndex
            Case Is < 0
                XIActivateMiranda = False
                XI_MirandaEndIndex = 0
        End Select

        ' The end is clamped to the rows shown. With from 3, to 10 and 8 rows shown, end 9 + 1 =
        ' 10 > 8, so the end becomes 7.
        Select Case XI_MirandaEndIndex + 1
            Case Is > XI_RowsShows
                XI_MirandaEndIndex = (XI_RowsShows - 1)
        End Select

        ' With no rows shown the clamp above gives -1, which is reset to 0 here with Miranda
        ' turned off.
        Select Case XI_MirandaEndIndex
            Case Is < 0
                XIActivateMiranda = False
                XI_MirandaEndIndex = 0
            Case Else
                'OkOk
        End Select

        ' The stored flag is the caller's value after every check above, and any of them can turn
        ' a True into False.
        XI_MirandaActivate = XIActivateMiranda

        Select Case XI_NinkaUpdate
            Case False
                'Rien
            Case True
                XI_Redraw(True, False)
        End Select

    End Sub

    ''' <summary>
    ''' Sets the colour and flag for row uplight. This method never calls XI_Redraw, so the change
    ''' shows only at the next redraw.
    ''' </summary>
    Public Sub XI_RowUplight(Optional ByVal XIUplightColor As Pen = Nothing,
                             Optional ByVal XIActivateUplight As Boolean = True)

        On Error Resume Next

        Select Case WakeAcademic
            Case False
                'R45SAW
            Case True
                XI_Registered("")
        End Select

        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
            Case Else
                'Salvage
        End Select

        Select Case XIThemesAssistent
            Case "A"
                'Next
            Case Else
                Exit Sub
        End Select

        Select Case XISetupAssistent
            Case "A"
                'Next
            Case Else
                Exit Sub
        End Select
        ' A Nothing pen reaches the "" case, turns uplight off and puts XI_ColorRowUplight back to
        ' XI_ColorHighlight.
        Dim UplightColor As String = XIUplightColor.Color.R.ToString & ", " & XIUplightColor.Color.G.ToString & ", " & XIUplightColor.Color.B.ToString
        Select Case UplightColor
            Case ""
                XIActivateUplight = False
                XI_ColorRowUplight = XI_ColorHighlight
            Case Else
                XI_ColorRowUplight = XIUplightColor
        End Select

        ' This method sets the flag from the activate value. Passing False clears an earlier True.
        Select Case XIActivateUplight
            Case False
                XI_RowUplightColor = False
            Case True
                XI_RowUplightColor = True
        End Select

    End Sub

    'RowsColor
    Public Sub XI_ThemesCrazy(Optional ByVal XIRowBackColorOne As Pen = Nothing,
                              Optional ByVal XIRowBackColorTwo As Pen = Nothing,
                              Optional ByVal XIRowBackColorTree As Pen = Nothing,
                              Optional ByVal XIRowHighLight As Pen = Nothing,
                              Optional ByVal XICrazyHeads As Boolean = False,
                              Optional ByVal XIActivateCrazy As Boolean = True)

        ' Sets three rotating row colours and a row highlight, checks all four against the level
        ' band, copies the row colours into the Crazy pens, sets the world flags and redraws when
        ' updates are on.
        On Error Resume Next

        Select Case WakeAcademic
            Case False
                'R45SAW
            Case True
                XI_Registered("")
        End Select

        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
            Case Else
                'Salvage
        End Select

        Select Case XIThemesAssistent
            Case "A"
                'Next
            Case Else
                Exit Sub
        End Select

        Select Case XISetupAssistent
            Case "A"
                'Next
            Case Else
                Exit Sub
        End Select

        'A 

        Dim CrazyBackColorOne As String = XIRowBackColorOne.Color.R.ToString & ", " & XIRowBackColorOne.Color.G.ToString & ", " & XIRowBackColorOne.Color.B.ToString

        ' Each of the three row colours falls back to XI_ColorRows when its pen is Nothing, and
        ' the highlight falls back to XI_ColorHighlight.
        Select Case CrazyBackColorOne
            Case ""
                XI_Color_A_Crash = XI_ColorRows
            Case Else
                XI_Color_A_Crash = XIRowBackColorOne
        End Select

        'B

        Dim CrazyBackColorTwo As String = XIRowBackColorTwo.Color.R.ToString & ", " & XIRowBackColorTwo.Color.G.ToString & ", " & XIRowBackColorTwo.Color.B.ToString

        Select Case CrazyBackColorTwo
            Case ""
                XI_Color_B_Crash = XI_ColorRows
            Case Else
                XI_Color_B_Crash = XIRowBackColorTwo
        End Select

        'C

        Dim CrazyBackColorTree As String = XIRowBackColorTree.Color.R.ToString & ", " & XIRowBackColorTree.Color.G.ToString & ", " & XIRowBackColorTree.Color.B.ToString

        Select Case CrazyBackColorTree
            Case ""
                XI_Color_C_Crash = XI_ColorRows
            Case Else
                XI_Color_C_Crash = XIRowBackColorTree
        End Select

        'Highlight

        Dim CrazyHighLight As String = XIRowHighLight.Color.R.ToString & ", " & XIRowHighLight.Color.G.ToString & ", " & XIRowHighLight.Color.B.ToString

        Select Case CrazyHighLight
            Case ""
                RowsHighlightColor = XI_ColorHighlight
            Case Else
                RowsHighlightColor = XIRowHighLight
        End Select

        'Anti Over Light

        'Light Extreme
        Dim XIMaxLevel As Integer = 245

        'Extreme dark mode disable.
        Dim XIMinLevel As Integer = 40

        'Color A
        Dim ColorLevelBack As New Pen(System.Drawing.Color.FromArgb(0, 0, 0), 1)
        ' The level checks use the colours chosen above, including the XI_ColorRows fallbacks.
        ColorLevelBack.Color = XI_Color_A_Crash.Color

        'ColorLevel Is to far Dark
        Dim ConvBack As String = CorrectColorLevels(ColorLevelBack, XIMinLevel, XIMaxLevel, 0)

        ' The same 40 to 245 check as in XI_ThemesAston: a colour too dark becomes grey 40 and one
        ' too bright becomes grey 245.
        Select Case ConvBack
            Case "1"
                XI_Color_A_Crash = New Pen(Color.FromArgb(XIMinLevel, XIMinLevel, XIMinLevel), 1)
            Case "2"
                XI_Color_A_Crash = New Pen(Color.FromArgb(XIMaxLevel, XIMaxLevel, XIMaxLevel), 1)
        End Select

        'Color B
        Dim ColorLevelText As New Pen(System.Drawing.Color.FromArgb(0, 0, 0), 1)
        ColorLevelText.Color = XI_Color_B_Crash.Color

        'ColorLevel Is to far Dark
        Dim ConvText As String = CorrectColorLevels(ColorLevelText, XIMinLevel, XIMaxLevel, 0)

        Select Case ConvText
            Case "1"
                XI_Color_B_Crash = New Pen(Color.FromArgb(XIMinLevel, XIMinLevel, XIMinLevel), 1)
            Case "2"
                XI_Color_B_Crash = New Pen(Color.FromArgb(XIMaxLevel, XIMaxLevel, XIMaxLevel), 1)
        End Select

        'Color C
        Dim ColorLevelHighLight As New Pen(System.Drawing.Color.FromArgb(0, 0, 0), 1)
        ColorLevelHighLight.Color = XI_Color_C_Crash.Color

        'ColorLevel Is to far Dark
        Dim ConvHighLight As String = CorrectColorLevels(ColorLevelHighLight, XIMinLevel, XIMaxLevel, 0)

        Select Case ConvHighLight
            Case "1"
                XI_Color_C_Crash = New Pen(Color.FromArgb(XIMinLevel, XIMinLevel, XIMinLevel), 1)
            Case "2"
                XI_Color_C_Crash = New Pen(Color.FromArgb(XIMaxLevel, XIMaxLevel, XIMaxLevel), 1)
        End Select

        'Color HighLight
        Dim ColorLevelHighLightTwo As New Pen(System.Drawing.Color.FromArgb(0, 0, 0), 1)
        ' The row highlight goes through the same check, and the result lands in
        ' RowsHighlightColor.
        ColorLevelHighLightTwo.Color = RowsHighlightColor.Color

        'ColorLevel Is to far Dark
        Dim ConvHighLightTwo As String = CorrectColorLevels(ColorLevelHighLightTwo, XIMinLevel, XIMaxLevel, 0)

        Select Case ConvHighLightTwo
            Case "1"
                RowsHighlightColor = New Pen(Color.FromArgb(XIMinLevel, XIMinLevel, XIMinLevel), 1)
            Case "2"
                RowsHighlightColor = New Pen(Color.FromArgb(XIMaxLevel, XIMaxLevel, XIMaxLevel), 1)
        End Select

        'OverLight is Corrected

        XI_ColorCrazyA.Color = XI_Color_A_Crash.Color
        ' Only the Color property of the XI_ColorCrazyA, B and C pens is set, so those pen objects
        ' and their widths are kept.
        XI_ColorCrazyB.Color = XI_Color_B_Crash.Color
        XI_ColorCrazyC.Color = XI_Color_C_Crash.Color

        XI_ThemeWorld = XIActivateCrazy
        XI_ThemeWorldHead = XICrazyHeads

        ' XI_ThemeWorldHead can end up True only when XIActivateCrazy is True; heads asked for
        ' without activation are dropped.
        Select Case XIActivateCrazy
            Case False
                XI_ThemeWorld = False
                XI_ThemeWorldHead = False
            Case True
                XI_ThemeWorld = XIActivateCrazy
                XI_ThemeWorldHead = XICrazyHeads
        End Select

        Select Case XI_NinkaUpdate
            Case False
                'Rien
            Case True
                XI_Redraw(True, False)
        End Select

    End Sub

    'Bralerio Update
    Public Sub NinkaUpdate(ByVal NinkaRedraw As Boolean)

        On Error Resume Next

        ' While False, the theme setters store colours without drawing. Setting True redraws once
        ' at once, so several setters can be called in turn with a single redraw at the end.
        Select Case NinkaRedraw
            Case False
                XI_NinkaUpdate = False
                Exit Sub
            Case True
                XI_NinkaUpdate = True
                XI_Redraw(True, False)
                Exit Sub
        End Select

    End Sub

    'Registered Styles

    Private Sub XI_AddStyleThemes()

        On Error Resume Next

        ' CollStyleDone makes the list build once per instance; any later call returns here at
        ' once.
        Select Case CollStyleDone
            Case False
                CollStyleDone = True
            Case True
                Exit Sub
        End Select

        'Reset the last Theme Register.
        CollStyleName.Clear()

        ' Each entry is a name, a tab, a second field, a tab and an optional third field;
        ' XI_StyleGet returns only the name.
        CollStyleName.Add("AreaClub" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("AreaJazz" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("AreaSoul" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("BreakWaves" & vbTab & "Pro" & vbTab & "Bonus")
        CollStyleName.Add("CaseyAffleck" & vbTab & "Bas" & vbTab & "Bonus")
        CollStyleName.Add("CaseyClassic" & vbTab & "Bas" & vbTab & "Bonus")
        CollStyleName.Add("CaseyGrid" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("CaseyReas" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("CaseyWaves" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("CityWaves" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("CoolCube" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("CoolWaves" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("CubeLine" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("CubeStone" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("GridCast" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("GridCube" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("GridWaves" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("NorthWaves" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("PowerGrid" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("QuoteCube" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("QuotePush" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("QuoteShock" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("ShadeCube" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("ShadeGrid" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("SingleWave" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("SoftChaos" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("SoftCube" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("SoftWaves" & vbTab & "Pro" & vbTab)
        CollStyleName.Add("TopicsWaves" & vbTab & "Pro" & vbTab & "Bonus")
        CollStyleName.Add("VeloWaves" & vbTab & "Bas" & vbTab)
        CollStyleName.Add("WaveChaos" & vbTab & "Pro" & vbTab)

        ' Processes pending window messages before the count is stored.
        Application.DoEvents()

        ' After the build the count is 31, one for each Add above.
        XI_StyleCount = CollStyleName.Count

    End Sub
    ''' <summary>
    ''' Returns the name of the style at a 1-based index, or the error text when the index is
    ''' outside 1..Count.
    ''' </summary>
    Public Function XI_StyleGet(ByVal Index As Integer)

        ' For an index out of range, Item raises an error that is skipped here, so execution still
        ' reaches the range check and returns the error text.
        On Error Resume Next

        'Return The Name
        Dim HeaderList() As String = Split(CollStyleName.Item(Index), vbTab)

        ' An index below 1, or one above the count, returns the error text instead of a name.
        Select Case Index
            Case Is < 1
                Return "Err: Not Defined XI Style."
            Case Is > CollStyleName.Count
                Return "Err: Not Defined XI Style."
        End Select

        ' Returns the text before the first tab, so the entry "AreaClub" & vbTab & "Pro" & vbTab
        ' gives "AreaClub".
        Return HeaderList(0)
    End Function

#End Region

#Region " Animated Index "

    ''' <summary>
    ''' Stores the motion settings, maps MotionSpeed to a timer interval and starts or stops
    ''' TmMotion.
    ''' </summary>
    Public Sub XI_IndexMotion(ByVal MotionBegin As Boolean,
                     Optional ByVal MotionSpeed As Integer = 3,
                     Optional ByVal MotionPulse As Boolean = False)

        On Error Resume Next

        ' The timer is stopped before its settings change, and it runs again only when MotionBegin
        ' is True.
        TmMotion.Enabled = False
        XI_MotionPulse = MotionPulse

        XI_MotionSpeed = MotionSpeed
        XI_MotionBegin = MotionBegin

        ' Higher speed means a shorter interval: speed 4 gives 700 ms and speed 10 gives 50 ms.
        ' Negative speeds and speeds above 10 fall to 1000 ms, the same as the default 3.
        Select Case XI_MotionSpeed
            Case 0
                TmMotion.Interval = 2500
            Case 1
                TmMotion.Interval = 2000
            Case 2
                TmMotion.Interval = 1500
            Case 3
                TmMotion.Interval = 1000
            Case 4
                TmMotion.Interval = 700
            Case 5
                TmMotion.Interval = 600
            Case 6
                TmMotion.Interval = 500
            Case 7
                TmMotion.Interval = 400
            Case 8
                TmMotion.Interval = 200
            Case 9
                TmMotion.Interval = 100
            Case 10
                TmMotion.Interval = 50
            Case Else
                TmMotion.Interval = 1000
        End Select

        Select Case XI_MotionBegin
            Case False
                TmMotion.Enabled = False
            Case True
                TmMotion.Enabled = True
        End Select

    End Sub

#End Region

#End Region

End Class
