' Paints one grid cell or one column head of the DrareLor control. DrawMode first settles a fill
' pen through a fixed run of color stages, each driven by the control's appearance fields, where
' every later stage may replace what an earlier one chose. It then draws the shape named by Mode
' with GDI+ calls and DrawBoardGradient. Last, it publishes colors and spacing into shared fields
' (XI_PlusMinus, InGridStyle, CheckGetRowColor, CheckCornColor, CheckWaveColor, XI_ColorRowIndex,
' XI_ColorRating) that other code reads after the call. DisposeLocalPen releases the pens built
' during the call but keeps any pen that CheckCornColor or CheckWaveColor still holds.
Imports System.Drawing.Drawing2D

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

#Region " --- : SOURCE CODE :            DRAW MODE SUBROUTINE -------------------------- "
#Region " --- : DRAW MODE SUBROUTINE - COMMENTS ------------------------------------- "

    '   :       *****************************************************************
    '  : 1.  : /   BELOW IS THE DRAW MODE SUB ROUTINE:
    ' : 2.  :  *****************************************************************
    '  : 3. : THIS DOES ALL OF THE WORK WHEN IT COMES TO SHAPING THE CUBES
    ' : 4. : AND WAVES OF EACH CELL AND COLUMN HEAD.
    '  : 5. : THE Mode PARAMETER SELECTS THE SHAPE THAT IS DRAWN; THE COLORS
    ' : 6. : ARE WORKED OUT FIRST FROM THE APPEARANCE SETTINGS OF THE CONTROL.

#End Region

    ''' <summary>
    ''' Paints one body cell (ColumnHead False) or one head (ColumnHead True) at Left, Top, Width,
    ''' Height on e.Graphics. XIBackColor arrives as the starting fill pen, and the stages below
    ''' replace it; Selected, ColumnIndex and RowIndex decide which stages apply. Obj is only
    ''' forwarded to DrawBoardGradient. Besides drawing, the call leaves its results in shared
    ''' fields, so any code that reads them afterwards sees the values from the last cell drawn.
    ''' </summary>
    Private Sub DrawMode(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal ColumnHead As Boolean, ByVal ColumnIndex As Integer, ByVal RowIndex As Integer, ByVal Mode As String, ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal XIBackColor As Pen, ByVal Selected As Boolean)

        ' Every runtime error below is ignored and execution continues with the next statement.
        ' For example, when an offset pushes a channel outside 0 to 255, Color.FromArgb raises an
        ' error and the assignment is skipped. The pen then keeps its previous value, so an R of
        ' 252 with +5 leaves the earlier color in place instead of stopping the paint.
        On Error Resume Next

        '    FIRST WE DIMENSION THE COLORS PENS FOR THE DRAW MODE WHOLE DRAWING COMPLETE

        Dim ApprovedColor, SimulateColor As Boolean
        ' Per-call pens derived from the ground, grid and back colors. All of them, together with
        ' the original alternate pen, go through DisposeLocalPen at the end. XINormalLine stays
        ' Nothing unless the PowerGrid branch builds it, and DisposeLocalPen ignores Nothing.
        Dim CompactWrite, IconColor, XIShadowcolor, XIShadowalphacolor, XIshadowColorAlternate, XISelectedColor, XIGridColor, XIAreaColor, XINormalLine As Pen
        ' Diameter in pixels of the corner circles. Only the SoftCube and SoftChaos branches set
        ' and use it.
        Dim DuneShadowSize As Integer
        ' Narrow columns are widened to XI_DrawMinWidth before any geometry is worked out. Shapes
        ' that subtract fixed insets, such as Width - 16 or Width - 33, therefore start from at
        ' least that width. The change is local to this call.
        If Width < XI_DrawMinWidth Then Width = XI_DrawMinWidth
        ' Runs the base paint handling with the same arguments on every call. Paint handlers
        ' attached to the control therefore run once per drawn cell or head, before this cell's
        ' shape is painted.
        MyBase.OnPaint(e)

        ' Stage 1 adds XI_ThemesAdjust to each channel of unselected cells and heads; a value of
        ' zero leaves the caller's pen untouched. With (200, 210, 220) and an adjustment of 10,
        ' the result is (210, 220, 230), and a negative adjustment darkens. If any channel would
        ' leave 0 to 255, the incoming pen is kept.
        Select Case Selected

            Case False
                Select Case XI_ThemesAdjust
                    Case 0
                    Case Else
                        ' A new opaque pen is built, so the caller's pen object itself is never
                        ' modified. From here on the variable may refer to a pen created in this
                        ' call.
                        XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R + XI_ThemesAdjust, XIBackColor.Color.G + XI_ThemesAdjust, XIBackColor.Color.B + XI_ThemesAdjust))
                End Select

        End Select

        ' Stage 2, XI_ColorEffect, stripes by the parity of ColumnIndex. Odd heads take
        ' XI_ColorAthena exactly, and selected cells in even columns darken by 6, 7 and 5 on R, G
        ' and B. Unselected cells in odd columns become XI_ColorAthena plus 5. Even heads, odd
        ' selected cells and even unselected cells keep the stage 1 color.
        Select Case XI_ColorEffect
            Case False
            Case True
                Select Case ColumnHead
                    Case True
                        Select Case ColumnIndex Mod 2
                            Case 0
                            Case Else
                                XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R, XI_ColorAthena.Color.G, XI_ColorAthena.Color.B))
                        End Select
                    Case False
                        Select Case Selected
                            Case True
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                        ' Selected cells in even columns darken unevenly per
                                        ' channel: (200, 200, 200) becomes (194, 193, 195).
                                        XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 6, XIBackColor.Color.G - 7, XIBackColor.Color.B - 5))
                                    Case Else
                                End Select
                            Case False
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                    Case Else
                                        ' The unselected stripe starts again from XI_ColorAthena
                                        ' instead of the current color, so the stage 1 theme
                                        ' adjustment does not carry into odd columns.
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 5, XI_ColorAthena.Color.G + 5, XI_ColorAthena.Color.B + 5))
                                End Select
                        End Select
                End Select
        End Select

        ' Stage 3, XI_ColorBurst, runs after stage 2 and overrides it wherever both touch the same
        ' cell. Values 1 to 5 pick which heads and body cells are restyled, and any other value
        ' changes nothing here. In cases 1 to 4, selected body cells lighten by 2 on every
        ' channel.
        Select Case XI_ColorBurst
            ' Case 1 ignores column parity. Every unselected body cell becomes XI_ColorAthena plus
            ' 5, and every head becomes XI_ColorAthena plus 4, 4, 5.
            Case 1
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 5, XI_ColorAthena.Color.G + 5, XI_ColorAthena.Color.B + 5))
                            Case True
                                ' Selected cells are lightened from the color they already have,
                                ' so the earlier stages still show through: (190, 190, 190)
                                ' becomes (192, 192, 192).
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 2, XIBackColor.Color.G + 2, XIBackColor.Color.B + 2))
                        End Select
                    Case True
                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 5))
                End Select
            ' Cases 2 to 4 stripe unselected body cells by column. With XI_ColorAthena at (240,
            ' 240, 240), column 2 gets (235, 235, 235) and column 3 gets (244, 244, 245). The
            ' three cases differ only for heads: case 2 gives every head the lighter tone, case 3
            ' stripes heads like the body, and case 4 leaves heads alone.
            Case 2
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R - 5, XI_ColorAthena.Color.G - 5, XI_ColorAthena.Color.B - 5))
                                    Case Else
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 5))
                                End Select
                            Case True
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 2, XIBackColor.Color.G + 2, XIBackColor.Color.B + 2))
                        End Select
                    Case True
                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 5))
                End Select
            Case 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R - 5, XI_ColorAthena.Color.G - 5, XI_ColorAthena.Color.B - 5))
                                    Case Else
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 5))
                                End Select
                            Case True
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 2, XIBackColor.Color.G + 2, XIBackColor.Color.B + 2))
                        End Select
                    Case True
                        Select Case ColumnIndex Mod 2
                            Case 0
                                XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R - 5, XI_ColorAthena.Color.G - 5, XI_ColorAthena.Color.B - 5))
                            Case Else
                                XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 5))
                        End Select
                End Select
            Case 4
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R - 5, XI_ColorAthena.Color.G - 5, XI_ColorAthena.Color.B - 5))
                                    Case Else
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 5))
                                End Select
                            Case True
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 2, XIBackColor.Color.G + 2, XIBackColor.Color.B + 2))
                        End Select
                    ' In case 4, heads keep the color from the earlier stages.
                    Case True

                End Select
            ' Case 5 stripes only heads, with the same two tones as case 3, and leaves every body
            ' cell unchanged.
            Case 5
                Select Case ColumnHead
                    Case False
                    Case True
                        Select Case ColumnIndex Mod 2
                            Case 0
                                XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R - 5, XI_ColorAthena.Color.G - 5, XI_ColorAthena.Color.B - 5))
                            Case Else
                                XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 5))
                        End Select
                End Select
        End Select

        ' Derived pens built from the ground color. CompactWrite is about 14 lighter and
        ' XI_GridWidth wide, and it outlines waves and grid lines. IconColor is 14 lighter on
        ' every channel and is what several modes store in CheckGetRowColor. With a ground of (30,
        ' 30, 30), CompactWrite is (44, 43, 46) and IconColor is (44, 44, 44).
        CompactWrite = New Pen(Color.FromArgb(XI_ColorGround.Color.R + 14, XI_ColorGround.Color.G + 13, XI_ColorGround.Color.B + 16), XI_GridWidth)
        IconColor = New Pen(Color.FromArgb(XI_ColorGround.Color.R + 14, XI_ColorGround.Color.G + 14, XI_ColorGround.Color.B + 14))
        ' The alternate pen starts as the ground plus 2. Later stages may point the variable at
        ' other pens, and many mode branches paint unselected cells with it instead of
        ' XIBackColor.
        XIshadowColorAlternate = New Pen(Color.FromArgb(XI_ColorGround.Color.R + 2, XI_ColorGround.Color.G + 2, XI_ColorGround.Color.B + 2))
        ' Keeps a reference to the original alternate pen. It can then be released at the end even
        ' after XIshadowColorAlternate has been pointed elsewhere.
        Dim GroundAlternate As Pen = XIshadowColorAlternate
        ' The shadow tone is taken from XIBackColor after stages 1 to 3, so it follows the striped
        ' color rather than the caller's pen. It is 5 darker per channel and fills the shaded rows
        ' of the banding views below.
        XIShadowcolor = New Pen(Color.FromArgb(XIBackColor.Color.R - 5, XIBackColor.Color.G - 5, XIBackColor.Color.B - 5))
        ' XIShadowalphacolor (ground plus 4) replaces the alternate pen on shaded rows.
        ' XISelectedColor (grid minus 25) feeds PowerGrid's outline. XIAreaColor (ground plus 10)
        ' is the band color for selected cells and some heads in the Area modes.
        XIShadowalphacolor = New Pen(Color.FromArgb(XI_ColorGround.Color.R + 4, XI_ColorGround.Color.G + 4, XI_ColorGround.Color.B + 4))
        XISelectedColor = New Pen(Color.FromArgb(XI_ColorGrid.Color.R - 25, XI_ColorGrid.Color.G - 25, XI_ColorGrid.Color.B - 25))
        XIAreaColor = New Pen(Color.FromArgb(XI_ColorGround.Color.R + 10, XI_ColorGround.Color.G + 10, XI_ColorGround.Color.B + 10))

        ' SimulateColor starts True and is cleared on the rows that the banding views leave in
        ' their base tone. Two later stages read it: the darkened XI_ArenaBlockIndex column and
        ' the XI_HighlightColumn highlight apply only while it is still True.
        SimulateColor = True
        Select Case Selected
            Case False
                Select Case ColumnHead
                    Case True
                        ' Heads are restyled only for views 12 to 15, where they become
                        ' XI_ColorAthena plus 5. Other view values leave heads alone at this
                        ' stage.
                        Select Case XI_ArenaBlockView
                            Case 12, 13, 14, 15
                                XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 5, XI_ColorAthena.Color.G + 5, XI_ColorAthena.Color.B + 5))
                        End Select
                    Case False
                        ' Views 1 to 9 split unselected body rows into repeating blocks. The first
                        ' rows of each block keep their color and clear SimulateColor, and the
                        ' rest take the shadow tone and the lighter alternate pen. Selected rows
                        ' are skipped entirely.
                        Select Case XI_ArenaBlockView
                            Case 1
                                ' RowIndex Mod 2 is 0 on even rows, so rows 0, 2 and 4 keep their
                                ' tone while rows 1, 3 and 5 are shaded.
                                Select Case (RowIndex Mod 2)
                                    Case 0
                                        SimulateColor = False
                                    Case Else
                                        ' Shaded rows point both pens at per-call objects:
                                        ' XIBackColor at the shadow pen and the alternate at the
                                        ' ground-plus-4 pen. Modes that paint with either pen
                                        ' therefore show the shade.
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            Case 2
                                Select Case (RowIndex Mod 3)
                                    ' View 2 keeps rows 0, 3 and 6 plain and shades rows 1, 2, 4
                                    ' and 5. Views 3 and 4 do the same with blocks of four and
                                    ' five, keeping one plain row in each block.
                                    Case 0
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            Case 3
                                Select Case ((RowIndex) Mod 4)
                                    Case 0
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            Case 4
                                Select Case ((RowIndex) Mod 5)
                                    Case 0
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            ' View 5 uses blocks of four with two plain rows: rows 0, 1, 4 and 5
                            ' keep their tone, and rows 2, 3, 6 and 7 are shaded. Views 6 to 9
                            ' widen this to 3 plain rows out of 6, 4 of 8, 5 of 10 and 6 of 12,
                            ' with the plain rows always first.
                            Case 5
                                Select Case ((RowIndex) Mod 4)
                                    Case 0
                                        SimulateColor = False
                                    Case 1
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            Case 6
                                Select Case ((RowIndex) Mod 6)
                                    Case 0
                                        SimulateColor = False
                                    Case 1
                                        SimulateColor = False
                                    Case 2
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            Case 7
                                Select Case ((RowIndex) Mod 8)
                                    Case 0
                                        SimulateColor = False
                                    Case 1
                                        SimulateColor = False
                                    Case 2
                                        SimulateColor = False
                                    Case 3
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            Case 8
                                Select Case ((RowIndex) Mod 10)
                                    Case 0
                                        SimulateColor = False
                                    Case 1
                                        SimulateColor = False
                                    Case 2
                                        SimulateColor = False
                                    Case 3
                                        SimulateColor = False
                                    Case 4
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            Case 9
                                Select Case (RowIndex Mod 12)
                                    Case 0
                                        SimulateColor = False
                                    Case 1
                                        SimulateColor = False
                                    Case 2
                                        SimulateColor = False
                                    Case 3
                                        SimulateColor = False
                                    Case 4
                                        SimulateColor = False
                                    Case 5
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadowcolor
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            ' View 10 builds three tones from the current color: Mild is 2 darker,
                            ' Blue 8 darker and Shadow 5, 5, 4 darker. In each block of six rows,
                            ' rows 0 and 1 use Mild, rows 2 and 3 use Blue, and rows 4 and 5 use
                            ' Shadow. Only the last pair keeps SimulateColor True and takes the
                            ' lighter alternate pen. From (220, 220, 220) the tones are 218, then
                            ' 212, then (215, 215, 216).
                            Case 10
                                Dim XIMild, XIBlue, XIShadow As Pen
                                XIMild = New Pen(Color.FromArgb(XIBackColor.Color.R - 2, XIBackColor.Color.G - 2, XIBackColor.Color.B - 2))
                                XIBlue = New Pen(Color.FromArgb(XIBackColor.Color.R - 8, XIBackColor.Color.G - 8, XIBackColor.Color.B - 8))
                                XIShadow = New Pen(Color.FromArgb(XIBackColor.Color.R - 5, XIBackColor.Color.G - 5, XIBackColor.Color.B - 4))
                                Select Case (RowIndex Mod 6)
                                    Case 0
                                        XIBackColor = XIMild
                                        SimulateColor = False
                                    Case 1
                                        XIBackColor = XIMild
                                        SimulateColor = False
                                    Case 2
                                        XIBackColor = XIBlue
                                        SimulateColor = False
                                    Case 3
                                        XIBackColor = XIBlue
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIShadow
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            ' View 11 uses the same three tones in another order: Shadow for rows
                            ' 0 and 1, Mild for 2 and 3, and Blue for 4 and 5. Again only the last
                            ' pair stays eligible for later highlight stages. Each Case block has
                            ' its own scope, so these locals do not clash with view 10's.
                            Case 11
                                Dim XIMild, XIBlue, XIShadow As Pen
                                XIMild = New Pen(Color.FromArgb(XIBackColor.Color.R - 2, XIBackColor.Color.G - 2, XIBackColor.Color.B - 2))
                                XIBlue = New Pen(Color.FromArgb(XIBackColor.Color.R - 8, XIBackColor.Color.G - 8, XIBackColor.Color.B - 8))
                                XIShadow = New Pen(Color.FromArgb(XIBackColor.Color.R - 5, XIBackColor.Color.G - 5, XIBackColor.Color.B - 4))
                                Select Case (RowIndex Mod 6)
                                    Case 0
                                        XIBackColor = XIShadow
                                        SimulateColor = False
                                    Case 1
                                        XIBackColor = XIShadow
                                        SimulateColor = False
                                    Case 2
                                        XIBackColor = XIMild
                                        SimulateColor = False
                                    Case 3
                                        XIBackColor = XIMild
                                        SimulateColor = False
                                    Case Else
                                        XIBackColor = XIBlue
                                        XIshadowColorAlternate = XIShadowalphacolor
                                End Select
                            ' Views 12 to 15 mark one row per block with XI_ColorAthena and clear
                            ' SimulateColor on that row. View 12 marks every second row (1, 3, 5),
                            ' view 13 every third (2, 5, 8), view 14 every fourth (3, 7, 11) and
                            ' view 15 every fifth (4, 9, 14). Other rows keep their color and stay
                            ' eligible.
                            Case 12
                                Select Case (RowIndex Mod 2)
                                    Case 1
                                        ' The field pen itself is assigned, not a copy. If it
                                        ' reaches CheckCornColor, the field and CheckCornColor
                                        ' share one object.
                                        XIBackColor = XI_ColorAthena
                                        SimulateColor = False
                                    Case Else
                                End Select
                            Case 13
                                Select Case (RowIndex Mod 3)
                                    Case 2
                                        XIBackColor = XI_ColorAthena
                                        SimulateColor = False
                                    Case Else
                                End Select
                            Case 14
                                Select Case (RowIndex Mod 4)
                                    Case 3
                                        XIBackColor = XI_ColorAthena
                                        SimulateColor = False
                                    Case Else
                                End Select
                            Case 15
                                Select Case (RowIndex Mod 5)
                                    Case 4
                                        XIBackColor = XI_ColorAthena
                                        SimulateColor = False
                                    Case Else
                                End Select
                        End Select
                End Select
        End Select


        ' XI_ThemeWorld colors unselected body cells with three fixed pens by row. In each block
        ' of six, rows 0 and 1 take XI_Color_A_Crash, rows 2 and 3 take XI_Color_B_Crash, and rows
        ' 4 and 5 take XI_Color_C_Crash. It runs after the banding views and overrides their
        ' color, but it leaves SimulateColor as they set it.
        Select Case XI_ThemeWorld
            Case True
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case XI_ColorEffect
                                    Case False
                                        Select Case (RowIndex Mod 6)
                                            Case 0
                                                XIBackColor = XI_Color_A_Crash
                                            Case 1
                                                XIBackColor = XI_Color_A_Crash
                                            Case 2
                                                XIBackColor = XI_Color_B_Crash
                                            Case 3
                                                XIBackColor = XI_Color_B_Crash
                                            Case Else
                                                XIBackColor = XI_Color_C_Crash
                                        End Select
                                    Case True
                                        Select Case (RowIndex Mod 6)
                                            Case 0
                                                XIBackColor = XI_Color_A_Crash
                                            Case 1
                                                XIBackColor = XI_Color_A_Crash
                                            Case 2
                                                XIBackColor = XI_Color_B_Crash
                                            Case 3
                                                XIBackColor = XI_Color_B_Crash
                                            Case Else
                                                XIBackColor = XI_Color_C_Crash
                                        End Select
                                        ' With XI_ColorEffect also on, odd columns are then
                                        ' lightened by 15, 15 and 10, so (200, 200, 200) becomes
                                        ' (215, 215, 210). If a channel would pass 255, the
                                        ' lightening is skipped and the crash pen is used as it
                                        ' is.
                                        Select Case (ColumnIndex Mod 2)
                                            Case 0
                                            Case Else
                                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 10))
                                        End Select
                                End Select
                            ' Selected body cells keep whatever color the earlier stages chose.
                            Case True

                        End Select
                    Case True
                        ' Heads are restyled only while XI_ThemeWorldHead is set. Column parity
                        ' decides the final pen: even columns get XI_Color_B_Crash and odd columns
                        ' get XI_Color_C_Crash.
                        Select Case XI_ThemeWorldHead
                            Case True
                                XIBackColor = RowsHighlightColor
                                Select Case (ColumnIndex Mod 2)
                                    Case 0
                                        XIBackColor = XI_Color_B_Crash
                                    Case Else
                                        XIBackColor = XI_Color_C_Crash
                                End Select
                        End Select
                End Select
                ' InGridStyle is a field, not a local, and this is the only place it is cleared.
                ' Several mode branches set it when ColumnIndex is 1, and QuoteShock, QuoteCube
                ' and SingleWave set it on every call. Without XI_ThemeWorld, a True value
                ' therefore carries over from earlier calls, and its final value decides whether
                ' CheckCornColor takes the ground pen or this cell's pen.
                InGridStyle = False
        End Select

        ' Darkens column XI_ArenaBlockIndex of unselected body rows that still have SimulateColor
        ' True, to XI_ColorAthena minus 20. With Athena at (235, 235, 235), this gives (215, 215,
        ' 215). Case 0 is tested first and does nothing, so when XI_ArenaBlockIndex is 0 no column
        ' is darkened.
        Select Case ColumnIndex
            Case 0
            ' The Case compares against the field's value at run time, so the darkened column
            ' follows XI_ArenaBlockIndex whenever it changes.
            Case XI_ArenaBlockIndex
                Select Case SimulateColor
                    Case True
                        Select Case ColumnHead
                            Case False
                                Select Case Selected
                                    Case False
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R - 20, XI_ColorAthena.Color.G - 20, XI_ColorAthena.Color.B - 20))
                                        ' The alternate pen is set to the same object. Branches
                                        ' such as ShadeGrid or CaseyReas, which paint unselected
                                        ' cells with the alternate, still show the darkened
                                        ' column.
                                        XIshadowColorAlternate = XIBackColor
                                End Select
                        End Select
                End Select
        End Select

        ' Views 16 to 22 paint unselected body cells with the exact XI_ColorAthena tone and set
        ' the alternate pen to match. Modes that draw with either pen therefore show the same
        ' color. View 0 and views 1 to 15 change nothing here, and heads and selected cells are
        ' never affected.
        Select Case XI_ArenaBlockView
            Case 0
                '    NORMAL TRANSPARENT MODE: SHADOWS AND SURFACES ARE DRAWN FROM THE APPEARANCE PROPERTY
            Case 16
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R, XI_ColorAthena.Color.G, XI_ColorAthena.Color.B))
                                XIshadowColorAlternate = XIBackColor
                        End Select
                End Select
            ' View 17 applies the tone to even rows only; odd rows keep the earlier color.
            Case 17
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case (RowIndex Mod 2)
                                    Case 0
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R, XI_ColorAthena.Color.G, XI_ColorAthena.Color.B))
                                        XIshadowColorAlternate = XIBackColor
                                End Select
                        End Select
                End Select
            ' View 18 works on blocks of four: rows 1 and 2 take the Athena tone, and rows 0 and 3
            ' keep theirs.
            Case 18
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case (RowIndex Mod 4)
                                    Case 0

                                    Case 1, 2
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R, XI_ColorAthena.Color.G, XI_ColorAthena.Color.B))
                                        XIshadowColorAlternate = XIBackColor
                                    Case Else
                                End Select
                        End Select
                End Select
            ' RowIndex Mod 6 yields 0 to 5. Rows 3, 4 and 5 of each block of six take the Athena
            ' tone, and rows 0, 1 and 2 keep theirs.
            Case 19
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case (RowIndex Mod 6)
                                    Case 0

                                    Case 3, 4, 5, 6
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R, XI_ColorAthena.Color.G, XI_ColorAthena.Color.B))
                                        XIshadowColorAlternate = XIBackColor
                                    Case Else
                                End Select
                        End Select
                End Select
            ' Views 20 to 22 follow the same pattern: the second half of each block of 8, 10 or 12
            ' rows takes the Athena tone. For view 20 that is rows 4 to 7, then 12 to 15, and so
            ' on.
            Case 20
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case (RowIndex Mod 8)
                                    Case 0

                                    Case 4, 5, 6, 7, 8
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R, XI_ColorAthena.Color.G, XI_ColorAthena.Color.B))
                                        XIshadowColorAlternate = XIBackColor
                                    Case Else
                                End Select
                        End Select
                End Select
            Case 21
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case (RowIndex Mod 10)
                                    Case 0

                                    Case 5, 6, 7, 8, 9, 10
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R, XI_ColorAthena.Color.G, XI_ColorAthena.Color.B))
                                        XIshadowColorAlternate = XIBackColor
                                    Case Else
                                End Select
                        End Select
                End Select
            Case 22
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case (RowIndex Mod 12)
                                    Case 0

                                    Case 6, 7, 8, 9, 10, 11, 12
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R, XI_ColorAthena.Color.G, XI_ColorAthena.Color.B))
                                        XIshadowColorAlternate = XIBackColor
                                    Case Else
                                End Select
                        End Select
                End Select
        End Select
        ' With XI_AstonActivate, every head takes XI_ColorAstonHead. When XI_AstonHighLight is
        ' also set, every selected cell or head takes XI_ColorAstonHighLight. The selected check
        ' comes second, so a selected head ends with the highlight color.
        Select Case XI_AstonActivate
            Case True
                Select Case ColumnHead
                    Case True
                        ' Heads take the field pen itself; the hover stage later builds a
                        ' lightened copy of it for the hovered head.
                        XIBackColor = XI_ColorAstonHead
                End Select
                Select Case Selected
                    Case True
                        Select Case XI_AstonHighLight
                            Case True
                                XIBackColor = XI_ColorAstonHighLight
                        End Select
                End Select
        End Select

        ' Pulses the selected row. XI_MotionCount 0 to 5 darkens it by 2, 5, 8, 10, 8 and 5, a
        ' ramp down and back up, and any other count leaves the color as it is. From (210, 210,
        ' 210), count 3 gives (200, 200, 200). A SelectedIndex of -1 is tested first and changes
        ' nothing.
        Select Case Selected
            Case True
                Select Case SelectedIndex
                    Case -1

                    ' Compares SelectedIndex with the row number plus one, so row 4 pulses when
                    ' SelectedIndex is 5.
                    Case Is = RowIndex + 1
                        Select Case XI_MotionCount
                            Case 0
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 2, XIBackColor.Color.G - 2, XIBackColor.Color.B - 2))
                            Case 1
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 5, XIBackColor.Color.G - 5, XIBackColor.Color.B - 5))
                            Case 2
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 8, XIBackColor.Color.G - 8, XIBackColor.Color.B - 8))
                            Case 3
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 10, XIBackColor.Color.G - 10, XIBackColor.Color.B - 10))
                            Case 4
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 8, XIBackColor.Color.G - 8, XIBackColor.Color.B - 8))
                            Case 5
                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 5, XIBackColor.Color.G - 5, XIBackColor.Color.B - 5))
                            Case Else
                        End Select
                End Select
        End Select

        ' XI_HighlightColumn marks the column being edited. Unselected body cells in
        ' EditColumnIndex that still have SimulateColor True take XI_ColorIndyHighlight, and the
        ' alternate pen follows so that branches which swap pens keep the highlight.
        Select Case XI_HighlightColumn
            Case True
                Select Case ColumnIndex
                    Case EditColumnIndex
                        Select Case ColumnHead
                            Case False
                                Select Case Selected
                                    Case False
                                        Select Case SimulateColor
                                            Case True
                                                ' Under a banding view, the highlight therefore
                                                ' shows on shaded rows and not on plain ones,
                                                ' because only shaded rows keep SimulateColor True.
                                                XIBackColor = XI_ColorIndyHighlight
                                                XIshadowColorAlternate = XIBackColor
                                        End Select
                                End Select
                        End Select
                End Select
        End Select

        ' XI_HighlightIndex marks the one cell where the selected row meets EditColumnIndex. The
        ' color is also copied by value into XI_ColorRowIndex, which changes that shared pen in
        ' place rather than replacing it.
        Select Case XI_HighlightIndex
            Case True
                Select Case ColumnIndex
                    Case EditColumnIndex
                        Select Case ColumnHead
                            Case False
                                Select Case Selected
                                    Case True
                                        Select Case RowIndex
                                            ' RowIndex matches when it equals SelectedIndex - 1;
                                            ' with SelectedIndex 5, row 4 is highlighted.
                                            Case SelectedIndex - 1
                                                XIBackColor = XI_ColorIndyHighlight
                                                XI_ColorRowIndex.Color = XIBackColor.Color
                                        End Select
                                End Select
                        End Select
                End Select
        End Select

        ' Colors the hovered head: when HeadMouseMove is set and this head's column equals
        ' HeadMouseMoveIndex, the head is restyled. This runs after the Aston stage, so hover wins
        ' over the plain Aston head color.
        Select Case ColumnHead
            Case True
                Select Case HeadMouseMove
                    Case True
                        Select Case ColumnIndex
                            Case HeadMouseMoveIndex
                                Select Case XI_AstonActivate
                                    Case False
                                        ' Only blue rises, by 3, so (180, 200, 230) becomes (180,
                                        ' 200, 233).
                                        XIBackColor = New Pen(Color.FromArgb(RowsHighlightColor.Color.R + 0, RowsHighlightColor.Color.G + 0, RowsHighlightColor.Color.B + 3))
                                    Case True
                                        ' With Aston active, the hovered head lightens the Aston
                                        ' head color by 8 per channel: (60, 60, 70) becomes (68,
                                        ' 68, 78).
                                        XIBackColor = New Pen(Color.FromArgb(XI_ColorAstonHead.Color.R + 8, XI_ColorAstonHead.Color.G + 8, XI_ColorAstonHead.Color.B + 8))
                                End Select
                        End Select
                End Select
        End Select

        ' XI_MirandaActivate colors unselected body rows with XI_ColorMiranda and copies that
        ' color into XI_ColorRowIndex. It runs after the column highlight, so a row inside the
        ' range loses that highlight.
        Select Case XI_MirandaActivate
            Case True
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case RowIndex
                                    ' The To range includes both ends: with start 3 and end 5,
                                    ' rows 3, 4 and 5 are colored. When the start is above the
                                    ' end, no row matches.
                                    Case XI_MirandaStartIndex To XI_MirandaEndIndex
                                        XIBackColor = XI_ColorMiranda
                                        XI_ColorRowIndex.Color = XIBackColor.Color
                                    Case Else
                                End Select
                        End Select
                End Select
        End Select

        ' XI_RowUplightColor uses the same match as XI_HighlightIndex but runs later. When both
        ' are enabled, the selected edit cell ends with XI_ColorRowUplight, and XI_ColorRowIndex
        ' receives that color.
        Select Case XI_RowUplightColor
            Case True
                Select Case ColumnIndex
                    Case EditColumnIndex
                        Select Case ColumnHead
                            Case False
                                Select Case Selected
                                    Case True
                                        Select Case RowIndex
                                            Case SelectedIndex - 1
                                                XIBackColor = XI_ColorRowUplight
                                                XI_ColorRowIndex.Color = XIBackColor.Color
                                        End Select
                                End Select
                        End Select
                End Select
        End Select

        ' Sets the rating color for body cells while XI_RatingSystem is on and XI_OwnRatingColor
        ' is off; with XI_OwnRatingColor the field is left alone. The rating pen is derived from
        ' the back color as all earlier stages left it.
        Select Case XI_RatingSystem
            Case True
                Select Case ColumnHead
                    Case False
                        Select Case XI_OwnRatingColor
                            Case False
                                Select Case XI_ThemeWorld
                                    Case False
                                        Select Case XI_RatingEffect
                                            Case False
                                                ' Without the effect, the rating pen's color is
                                                ' copied in place from XI_ColorHighlight.
                                                XI_ColorRating.Color = XI_ColorHighlight.Color
                                            Case True
                                                Select Case Selected
                                                    Case False
                                                        ' With XI_RatingEffect, unselected rows get a tint
                                                        ' in blocks of two. Rows 0 and 1 shift by (+0, -2,
                                                        ' +5), rows 2 and 3 by (-2, +5, +0), and rows 4 and
                                                        ' 5 by (+5, -3, +2); from (200, 200, 200), row 2
                                                        ' gives (198, 205, 200). These lines replace the
                                                        ' XI_ColorRating object with a new pen.
                                                        Select Case RowIndex Mod 6
                                                            Case 0
                                                                XI_ColorRating = New Pen(Color.FromArgb(XIBackColor.Color.R + 0, XIBackColor.Color.G - 2, XIBackColor.Color.B + 5))
                                                            Case 1
                                                                XI_ColorRating = New Pen(Color.FromArgb(XIBackColor.Color.R + 0, XIBackColor.Color.G - 2, XIBackColor.Color.B + 5))
                                                            Case 2
                                                                XI_ColorRating = New Pen(Color.FromArgb(XIBackColor.Color.R - 2, XIBackColor.Color.G + 5, XIBackColor.Color.B + 0))
                                                            Case 3
                                                                XI_ColorRating = New Pen(Color.FromArgb(XIBackColor.Color.R - 2, XIBackColor.Color.G + 5, XIBackColor.Color.B + 0))
                                                            Case 4
                                                                XI_ColorRating = New Pen(Color.FromArgb(XIBackColor.Color.R + 5, XIBackColor.Color.G - 3, XIBackColor.Color.B + 2))
                                                            Case Else
                                                                XI_ColorRating = New Pen(Color.FromArgb(XIBackColor.Color.R + 5, XIBackColor.Color.G - 3, XIBackColor.Color.B + 2))
                                                        End Select
                                                    Case True

                                                End Select
                                        End Select
                                    ' Under XI_ThemeWorld the rating pen's color is copied from
                                    ' the back color.
                                    Case True
                                        XI_ColorRating.Color = XIBackColor.Color
                                End Select
                                ' While XI_OwnRatingColor is off, selected rows always end with a
                                ' fresh rating pen equal to the back color, whatever the branches
                                ' above chose.
                                Select Case Selected
                                    Case False
                                    Case True
                                        XI_ColorRating = New Pen(Color.FromArgb(XIBackColor.Color.R, XIBackColor.Color.G, XIBackColor.Color.B))
                                End Select
                            Case True
                        End Select
                End Select
        End Select

        ' ApprovedColor is passed to DrawBoardGradient for selected body cells. It starts from
        ' XI_BoundSelected.
        ApprovedColor = XI_BoundSelected
        Select Case ColumnIndex
            Case EditColumnIndex
                Select Case EditRowProgress
                    Case True
                        ' While a row is being edited, the edit column gets ApprovedColor False
                        ' even if XI_BoundSelected is set.
                        ApprovedColor = False
                End Select
        End Select
        ' The inner grid line is 3 lighter than the back color as it stands here, before the mode
        ' branches swap XIBackColor for the alternate pen. It therefore follows the stage color
        ' rather than the painted fill.
        XIGridColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 3, XIBackColor.Color.G + 3, XIBackColor.Color.B + 3))
        ' XI_DuneImage overrides the caller's Mode, so every cell and head is drawn by the
        ' DuneCube branch.
        Select Case XI_DuneImage
            Case True
                Mode = "DuneCube"
        End Select

        ' Body cells shrink from the bottom by XI_OverrideRowSpacing, leaving a gap under each
        ' row, while heads keep their full height. A row 24 high with a spacing of 4 is drawn 20
        ' high from the same Top.
        Select Case ColumnHead
            Case False
                Select Case XI_OverrideRowSpacing
                    Case 0
                    Case Else
                        Height = Height - XI_OverrideRowSpacing
                End Select
        End Select

        ' Draws the shape named by Mode; a Mode that matches no Case draws nothing, but the steps
        ' after this block still run. Each branch sets XI_PlusMinus, paints heads, selected cells
        ' and unselected cells with their own pen and geometry, and draws grid lines when
        ' XI_EnableGrid is set. Every branch except QuoteShock and QuoteCube stores a color in
        ' CheckGetRowColor when ColumnIndex is 1.
        Select Case Mode

            ' ShadeCube stripes unselected body cells by column: even columns use the alternate
            ' pen and odd columns keep XIBackColor.
            Case "ShadeCube"
                ' Each branch sets the shared XI_PlusMinus: 6 for BreakWaves and TopicsWaves, and
                ' 5 for CaseyWaves, SingleWave, CoolWaves, GridWaves, the three Area modes and
                ' SoftWaves through WaveChaos. Every other branch uses 3, and XI_IconSpacing may
                ' replace the value after drawing.
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                        XIBackColor = XIshadowColorAlternate
                                    Case Else
                                End Select
                                ' Unselected cells pass False as the ninth argument; ApprovedColor
                                ' is passed only for selected cells.
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        ' In this branch, heads pass XI_HeadsFade and True in place of
                        ' ApprovedColor and False.
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                ' The grid is a double frame: XI_ColorGrid around the whole cell and XIGridColor
                ' one pixel inside. For Left 10, Top 0, Width 100, Height 20, the outer rectangle
                ' is (10, 0, 99, 20) and the inner one is (11, 1, 97, 18). DrawRectangle covers
                ' Width + 1 pixels, which is why Width - 1 is passed.
                Select Case XI_EnableGrid
                    Case True
                        e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                        e.Graphics.DrawRectangle(XIGridColor, Left + 1, Top + 1, Width - 3, Height - 2)
                    Case Else

                End Select
                Select Case ColumnIndex
                    Case 1
                        ' Only column 1 writes CheckGetRowColor. It sets the color by value on the
                        ' existing pen, so the field keeps its own object.
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' ShadeGrid paints every cell and head, selected or not, with the alternate pen. Only
            ' the stages that also set XIshadowColorAlternate therefore change what is seen: the
            ' banding views, the block column, views 16 to 22 and the column highlight. It sets
            ' InGridStyle for column 1.
            Case "ShadeGrid"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        XIBackColor = XIshadowColorAlternate
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                        e.Graphics.DrawRectangle(XIGridColor, Left + 1, Top + 1, Width - 3, Height - 2)
                    Case Else

                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' CaseyWaves draws a capsule: CompactWrite outlines two circles about Height across at
            ' each end, then the middle is filled from Left + 8 over Width - 16. With Left 0,
            ' Width 100 and Height 20, the circles start at x 1 and 79 and the middle spans x 8 to
            ' 92. Unselected body cells use plain brushes, with even columns on the alternate pen;
            ' selected cells and heads use gradients.
            Case "CaseyWaves"
                XI_PlusMinus = 5
                ' The outlines are drawn before the fills, so the filled circles paint over part
                ' of them.
                e.Graphics.DrawEllipse(CompactWrite, Left + 1, Top, Height - 1, Height - 0)
                e.Graphics.DrawEllipse(CompactWrite, Left + Width - Height - 1, Top, Height - 1, Height - 0)
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                        XIBackColor = XIshadowColorAlternate
                                    Case Else
                                End Select
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + 1, Top, Height - 1, Height - 0)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - Height - 1, Top, Height - 1, Height - 0)
                                e.Graphics.FillRectangle(XIBackColor.Brush, Left + 8, Top - 0, Width - 16, Height)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top - 0, Width - 16, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top - 0, Width - 16, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                ' The top and bottom edges are drawn on every call in this mode, from Left + 8 to
                ' Left + Width - 9, whatever XI_EnableGrid holds.
                e.Graphics.DrawLine(CompactWrite, Left + 8, Top, Left + Width - 9, Top)
                e.Graphics.DrawLine(CompactWrite, Left + 8, Top + Height, Left + Width - 9, Top + Height)
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select

            ' CaseyReas puts unselected body cells on the alternate pen, while selected cells and
            ' heads keep XIBackColor. Its grid is the same double frame as ShadeCube's.
            Case "CaseyReas"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        ' For heads, the inner frame is placed at y 1 instead of Top + 1; the two
                        ' agree when the head is drawn at Top 0.
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                e.Graphics.DrawRectangle(XIGridColor, Left + 1, 1, Width - 3, Height - 2)
                            Case False
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                e.Graphics.DrawRectangle(XIGridColor, Left + 1, Top + 1, Width - 3, Height - 2)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' CaseyGrid differs from CaseyReas only in that selected body cells also switch to the
            ' alternate pen. Selected and unselected cells thus get the same pen and differ only
            ' in the ApprovedColor argument.
            Case "CaseyGrid"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                e.Graphics.DrawRectangle(XIGridColor, Left + 1, 1, Width - 3, Height - 2)
                            Case False
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                e.Graphics.DrawRectangle(XIGridColor, Left + 1, Top + 1, Width - 3, Height - 2)
                        End Select
                End Select
                ' The colon puts the first Case on the same line as Select Case; it behaves like
                ' the multi-line form used elsewhere.
                Select Case ColumnIndex : Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select

            ' CaseyClassic stripes unselected body cells like ShadeCube, with even columns on the
            ' alternate pen, and also paints selected cells with the alternate pen.
            Case "CaseyClassic"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                        XIBackColor = XIshadowColorAlternate
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                End Select
                            Case True
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True

                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                e.Graphics.DrawRectangle(XIGridColor, Left + 1, 1, Width - 3, Height - 2)
                            Case False
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                e.Graphics.DrawRectangle(XIGridColor, Left + 1, Top + 1, Width - 3, Height - 2)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' CaseyAffleck gives a checkerboard: only unselected cells in an even column and an
            ' odd row use the alternate pen. Column 2 row 3 is alternate, while column 2 row 4 and
            ' column 3 row 3 keep XIBackColor. Every selected cell uses the alternate pen.
            Case "CaseyAffleck"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case ColumnIndex Mod 2
                                    Case 0
                                        Select Case RowIndex Mod 2
                                            Case 1
                                                XIBackColor = XIshadowColorAlternate
                                            Case Else
                                        End Select
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                End Select
                            Case True
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                e.Graphics.DrawRectangle(XIGridColor, Left + 1, 1, Width - 3, Height - 2)
                            Case False
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                e.Graphics.DrawRectangle(XIGridColor, Left + 1, Top + 1, Width - 3, Height - 2)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' QuotePush paints a gradient base, then lays a solid rectangle over unselected cells
            ' by row, in blocks of three. The adjusted color is what column 1 stores in
            ' CheckGetRowColor.
            Case "QuotePush"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                ' In column 1, rows 0 and 1 darken by 8 and row 2 lightens by 4.
                                ' In other columns only row 2 lightens by 4, and rows 0 and 1 show
                                ' just the base.
                                Select Case ColumnIndex
                                    Case 1
                                        Select Case RowIndex Mod 3
                                            Case 0
                                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 8, XIBackColor.Color.G - 8, XIBackColor.Color.B - 8))
                                                e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                            Case 1
                                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 8, XIBackColor.Color.G - 8, XIBackColor.Color.B - 8))
                                                e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                            Case 2
                                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 4, XIBackColor.Color.B + 4))
                                                e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                            Case Else
                                        End Select
                                    Case Else
                                        Select Case RowIndex Mod 3
                                            Case 0

                                            Case 1

                                            Case 2
                                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 4, XIBackColor.Color.B + 4))
                                                e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                            Case Else
                                        End Select
                                End Select
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                ' QuotePush, QuoteShock and QuoteCube draw a single XI_ColorGrid frame with no
                ' inner line.
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                            Case False
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' QuoteShock paints the base with the alternate pen, then overlays only odd columns
            ' (ColumnIndex Mod 2 = 1) in blocks of five rows. Row 0 is four darker, row 1
            ' unchanged and row 2 six darker, while rows 3 and 4 show only the base. Each overlaid
            ' cell writes CheckGetRowColor itself, whatever its column, and InGridStyle is set on
            ' every call.
            Case "QuoteShock"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                ' The base uses the alternate pen, while XIBackColor still holds
                                ' the stage color from which the overlays are derived.
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIshadowColorAlternate, LinearGradientMode.Vertical, False, False)
                                Select Case ColumnIndex Mod 2
                                    Case 1
                                        Select Case RowIndex Mod 5
                                            Case 0
                                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 4, XIBackColor.Color.G - 4, XIBackColor.Color.B - 4))
                                                e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                                CheckGetRowColor.Color = XIBackColor.Color
                                            Case 1
                                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 0, XIBackColor.Color.G - 0, XIBackColor.Color.B - 0))
                                                e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                                CheckGetRowColor.Color = XIBackColor.Color
                                            Case 2
                                                XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 6, XIBackColor.Color.G - 6, XIBackColor.Color.B - 6))
                                                e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                                CheckGetRowColor.Color = XIBackColor.Color
                                            Case Else
                                        End Select
                                    Case Else

                                End Select
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                            Case False
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                        End Select
                End Select
                InGridStyle = True
            ' QuoteCube applies the same five-row overlay to every column, not only odd ones. From
            ' (220, 220, 220), rows 0, 1 and 2 become 216, 220 and 214 on each channel.
            Case "QuoteCube"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIshadowColorAlternate, LinearGradientMode.Vertical, False, False)
                                Select Case RowIndex Mod 5
                                    Case 0
                                        XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 4, XIBackColor.Color.G - 4, XIBackColor.Color.B - 4))
                                        e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                        CheckGetRowColor.Color = XIBackColor.Color
                                    Case 1
                                        XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 0, XIBackColor.Color.G - 0, XIBackColor.Color.B - 0))
                                        e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                        CheckGetRowColor.Color = XIBackColor.Color
                                    Case 2
                                        XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R - 6, XIBackColor.Color.G - 6, XIBackColor.Color.B - 6))
                                        e.Graphics.FillRectangle(XIBackColor.Brush, Left - 0, Top, Width - 1, Height)
                                        CheckGetRowColor.Color = XIBackColor.Color
                                    Case Else
                                End Select
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                            Case False
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                        End Select
                End Select
                InGridStyle = True
            ' DuneCube leaves unselected body cells unfilled and draws only lines on them.
            ' Selected cells fill with XI_ColorImageHighLight, so the earlier color stages reach
            ' only heads and CheckGetRowColor in this mode.
            Case "DuneCube"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height + 0, XI_ColorImageHighLight, LinearGradientMode.Vertical, ApprovedColor, False)
                                ' Selected cells get vertical separators: column 1 on its right
                                ' edge, the last column on its left edge, and others on both.
                                ' Column 1 is tested before ColumnColl.Count, so in a
                                ' single-column grid only the right edge is drawn.
                                Select Case XI_EnableGrid
                                    Case True
                                        Select Case ColumnIndex
                                            Case 1
                                                e.Graphics.DrawLine(XI_ColorImageGrid, Left + Width - 1, Top, Left + Width - 1, Top + Height)
                                            Case ColumnColl.Count
                                                e.Graphics.DrawLine(XI_ColorImageGrid, Left + 0, Top, Left + 0, Top + Height)
                                            Case Else
                                                e.Graphics.DrawLine(XI_ColorImageGrid, Left + 0, Top, Left + 0, Top + Height)
                                                e.Graphics.DrawLine(XI_ColorImageGrid, Left + Width - 1, Top, Left + Width - 1, Top + Height)
                                        End Select
                                End Select
                        End Select
                    Case True
                        ' Heads are filled and framed only while XI_FreeHead is off. The frame
                        ' uses XI_ColorImageGrid under XI_WallGrid and XI_ColorGrid otherwise.
                        Select Case XI_FreeHead
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                Select Case XI_EnableGrid
                                    Case True
                                        Select Case XI_WallGrid
                                            Case True
                                                e.Graphics.DrawRectangle(XI_ColorImageGrid, Left, Top, Width - 1, Height)
                                            Case Else
                                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                                        End Select
                                End Select
                        End Select
                End Select
                ' With the grid on, every body cell gets a top line. XI_WallGrid adds the outer
                ' walls: the left edge of column 1 and the right edge of the last column.
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                            Case False
                                e.Graphics.DrawLine(XI_ColorImageGrid, Left + 0, Top, Left + Width - 1, Top)
                                Select Case XI_WallGrid
                                    Case True
                                        Select Case ColumnIndex
                                            Case 1
                                                e.Graphics.DrawLine(XI_ColorImageGrid, Left + 0, Top, Left + 0, Top + Height)
                                            Case ColumnColl.Count
                                                e.Graphics.DrawLine(XI_ColorImageGrid, Left + Width - 1, Top, Left + Width - 1, Top + Height)
                                        End Select
                                End Select
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' SoftCube builds a rounded rectangle from four circles of DuneShadowSize at the
            ' corners, a rectangle inset 4 horizontally over the full height, and one inset 6
            ' vertically over the full width. For Left 0, Top 0, Width 100 and Height 24, the
            ' circles sit at x 0 and 88 and y 0 and 13. The tall rectangle spans x 4 to 95 and the
            ' wide one y 6 to 17.
            Case "SoftCube"
                XI_PlusMinus = 3
                DuneShadowSize = 11
                ' Without XI_HighQuality the left circles start one pixel further left; the right
                ' circles are the same in both branches.
                Select Case XI_HighQuality
                    Case False
                        e.Graphics.FillEllipse(XIBackColor.Brush, Left - 1, Top, DuneShadowSize, DuneShadowSize)
                        e.Graphics.FillEllipse(XIBackColor.Brush, Left - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                        e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top, DuneShadowSize, DuneShadowSize)
                        e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                    Case True
                        e.Graphics.FillEllipse(XIBackColor.Brush, Left, Top, DuneShadowSize, DuneShadowSize)
                        e.Graphics.FillEllipse(XIBackColor.Brush, Left, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                        e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top, DuneShadowSize, DuneShadowSize)
                        e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                End Select
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                ' Unselected cells draw both base rectangles with False flags.
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 9, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 13, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 9, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 13, XIBackColor, LinearGradientMode.Vertical, False, False)
                                ' Selected cells add a third gradient inset by 2 that carries
                                ' ApprovedColor; the first two still pass False.
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 2, Top + 1, Width - 5, Height - 1, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        ' Heads use Height - 1 and Height - 12, one pixel less than body cells,
                        ' and pass True as the last argument for all three gradients.
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 9, Height - 1, XIBackColor, LinearGradientMode.Vertical, False, True)
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, True)
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 2, Top + 1, Width - 5, Height - 1, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        ' Grid lines run only along the top and bottom, 3 pixels in from each side
                        ' so they meet the rounded corners.
                        e.Graphics.DrawLine(XI_ColorGrid, Left + 3, Top, Left + Width - 3, Top)
                        e.Graphics.DrawLine(XI_ColorGrid, Left + 3, Top + Height, Left + Width - 3, Top + Height)
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' SoftChaos rounds only the inner sides of each row. Column 1 gets corner circles on
            ' its right side only and the last column on its left side only, while middle columns
            ' get them on both sides. The outer ends of each row therefore stay square.
            Case "SoftChaos"
                XI_PlusMinus = 3
                DuneShadowSize = 11
                Select Case XI_HighQuality
                    Case False
                        Select Case ColumnIndex
                            Case 1
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                            Case ColumnColl.Count
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left - 1, Top, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                            Case Else
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left - 1, Top, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                        End Select
                    Case True
                        Select Case ColumnIndex
                            Case 1
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                            Case ColumnColl.Count
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left, Top, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                            Case Else
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left, Top, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top, DuneShadowSize, DuneShadowSize)
                                e.Graphics.FillEllipse(XIBackColor.Brush, Left + Width - DuneShadowSize - 1, Top + Height - DuneShadowSize, DuneShadowSize, DuneShadowSize)
                        End Select
                End Select
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                Select Case ColumnIndex
                                    Case 1
                                        ' Column 1's tall rectangle starts one pixel left of the
                                        ' cell and stops 3 short of the right. Its left side meets
                                        ' the edge square, and its right side is rounded by the
                                        ' circles.
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left - 1, Top, Width - 3, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case ColumnColl.Count
                                        ' The last column's tall rectangle starts 4 in and runs
                                        ' Width - 4, out to the right edge, so its right side is
                                        ' square.
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 4, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 9, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, False)
                                End Select
                            Case True
                                Select Case ColumnIndex
                                    Case 1
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left - 1, Top, Width - 3, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top + 1, Width - 3, Height - 1, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                    Case ColumnColl.Count
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 4, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 2, Top + 1, Width - 3, Height - 1, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 9, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 2, Top + 1, Width - 5, Height - 1, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                End Select
                        End Select
                    Case True
                        Select Case ColumnIndex
                            Case 1
                                DrawBoardGradient(Obj, e, "FillRectangle", Left - 1, Top, Width - 3, Height - 1, XIBackColor, LinearGradientMode.Vertical, False, True)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, True)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top + 1, Width - 3, Height - 1, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                            Case ColumnColl.Count
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 4, Height - 1, XIBackColor, LinearGradientMode.Vertical, False, True)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, True)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 2, Top + 1, Width - 3, Height - 1, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                            Case Else
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 9, Height - 1, XIBackColor, LinearGradientMode.Vertical, False, True)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top + 6, Width - 1, Height - 12, XIBackColor, LinearGradientMode.Vertical, False, True)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 2, Top + 1, Width - 5, Height - 1, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        End Select
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnIndex
                            Case 1
                                ' Column 1's lines start at Left and the last column's lines end
                                ' at Left + Width. The top and bottom lines therefore run unbroken
                                ' across the outer ends.
                                e.Graphics.DrawLine(XI_ColorGrid, Left + 0, Top, Left + Width - 3, Top)
                                e.Graphics.DrawLine(XI_ColorGrid, Left + 0, Top + Height, Left + Width - 3, Top + Height)
                            Case ColumnColl.Count
                                e.Graphics.DrawLine(XI_ColorGrid, Left + 3, Top, Left + Width - 0, Top)
                                e.Graphics.DrawLine(XI_ColorGrid, Left + 3, Top + Height, Left + Width - 0, Top + Height)
                            Case Else
                                e.Graphics.DrawLine(XI_ColorGrid, Left + 3, Top, Left + Width - 3, Top)
                                e.Graphics.DrawLine(XI_ColorGrid, Left + 3, Top + Height, Left + Width - 3, Top + Height)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' CoolCube fills every cell and head with XIBackColor as the stages left it, inside a
            ' single XI_ColorGrid frame.
            Case "CoolCube"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                            Case False
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' GridCube puts unselected body cells on the alternate pen and frames every cell with
            ' CompactWrite, whose width is XI_GridWidth. Column 1 stores IconColor, not the fill,
            ' in CheckGetRowColor.
            Case "GridCube"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(CompactWrite, Left, Top, Width - 1, Height)
                            Case False
                                e.Graphics.DrawRectangle(CompactWrite, Left, Top, Width - 1, Height)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = IconColor.Color
                End Select
            ' PowerGrid frames cells with XINormalLine, a pen XI_GridWidth wide in XISelectedColor
            ' (grid color minus 25).
            Case "PowerGrid"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        ' This is the only place XINormalLine is created. A new pen is built on
                        ' each call that reaches here, and DisposeLocalPen releases it after
                        ' drawing.
                        XINormalLine = New Pen(Color.FromArgb(XISelectedColor.Color.R, XISelectedColor.Color.G, XISelectedColor.Color.B), XI_GridWidth)
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XINormalLine, Left, Top, Width - 1, Height)
                            Case False
                                e.Graphics.DrawRectangle(XINormalLine, Left, Top, Width - 1, Height)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' CubeLine draws top and bottom lines only while the grid is on. The outer left wall
            ' of column 1 and right wall of the last column are drawn on every call. Column 1 is
            ' matched first, so a single column gets only the left wall.
            Case "CubeLine"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        e.Graphics.DrawLine(CompactWrite, Left, Top, Left + Width - 1, Top)
                        e.Graphics.DrawLine(CompactWrite, Left, Top + Height, Left + Width - 1, Top + Height)
                End Select
                Select Case ColumnIndex
                    Case 1
                        e.Graphics.DrawLine(CompactWrite, Left, Top, Left, Top + Height)
                    Case ColumnColl.Count
                        e.Graphics.DrawLine(CompactWrite, Left + Width - 1, Top, Left + Width - 1, Top + Height)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = IconColor.Color
                End Select
            ' GridCast draws vertical lines on both sides of every cell and head instead of
            ' horizontal ones.
            Case "GridCast"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                XIBackColor = XIshadowColorAlternate
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        e.Graphics.DrawLine(CompactWrite, Left, Top, Left, Top + Height)
                        e.Graphics.DrawLine(CompactWrite, Left + Width - 1, Top, Left + Width - 1, Top + Height)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = IconColor.Color
                End Select
            ' CubeStone frames only heads; body cells get no grid.
            Case "CubeStone"
                XI_PlusMinus = 3
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        Select Case ColumnHead
                            Case True
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left, Top, Width - 1, Height)
                            Case False
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' SingleWave draws nothing for unselected body cells except grid lines. Only selected
            ' cells and heads get the capsule: a middle rectangle and circles Height across at
            ' each end. InGridStyle is set on every call, not only for column 1.
            Case "SingleWave"
                XI_PlusMinus = 5
                InGridStyle = True
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                ' Width - 17 leaves 8 pixels on the left and 9 on the right for
                                ' the caps. With Width 100, the band covers x 8 to 91 and the
                                ' right circle starts at Width - Height - 1.
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 17, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                        ' With the grid on, top and bottom lines are drawn on every body cell,
                        ' selected or not.
                        Select Case XI_EnableGrid
                            Case True
                                e.Graphics.DrawLine(CompactWrite, Left + 8, Top, Left + Width - 8, Top)
                                e.Graphics.DrawLine(CompactWrite, Left + 8, Top + Height, Left + Width - 8, Top + Height)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 17, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = IconColor.Color
                End Select
            ' CoolWaves gives body cells a slightly wider middle (Left + 7, Width - 15) than heads
            ' (Left + 8, Width - 17). It draws top and bottom lines only on body cells.
            Case "CoolWaves"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 15, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 15, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                        Select Case XI_EnableGrid
                            Case True
                                e.Graphics.DrawLine(CompactWrite, Left + 7, Top, Left + Width - 8, Top)
                                e.Graphics.DrawLine(CompactWrite, Left + 7, Top + Height, Left + Width - 8, Top + Height)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 17, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select

            ' GridWaves outlines the end circles with CompactWrite before filling, so the fill
            ' covers the inside of each outline. Unselected cells fill with the alternate pen, and
            ' their circles sit one pixel further inward than those of selected cells.
            Case "GridWaves"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case XI_EnableGrid
                            Case True
                                e.Graphics.DrawEllipse(CompactWrite, Left + 1, Top, Height - 1, Height)
                                e.Graphics.DrawEllipse(CompactWrite, Left + Width - Height - 1, Top, Height - 1, Height)
                        End Select
                        Select Case Selected
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 15, Height + 0, XIshadowColorAlternate, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIshadowColorAlternate, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIshadowColorAlternate, LinearGradientMode.Vertical, False, False)
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 15, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                        Select Case XI_EnableGrid
                            Case True
                                e.Graphics.DrawLine(CompactWrite, Left + 7, Top, Left + Width - 8, Top)
                                e.Graphics.DrawLine(CompactWrite, Left + 7, Top + Height, Left + Width - 8, Top + Height)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 17, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = IconColor.Color
                End Select
            ' BreakWaves builds its own 2-pixel pen in the grid color. It outlines both end
            ' circles with that pen, then fills a middle band and circles that overlap the
            ' outlines.
            Case "BreakWaves"
                Dim ClubWaves As Pen
                ClubWaves = New Pen(Color.FromArgb(XI_ColorGrid.Color.R, XI_ColorGrid.Color.G, XI_ColorGrid.Color.B), 2)
                XI_PlusMinus = 6
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                ' The left outline is Height across at Left + 1, and the right one
                                ' is Height - 1 wide at Left + Width - Height. With Width 100 and
                                ' Height 20, they cover x 1 to 21 and x 80 to 99.
                                e.Graphics.DrawEllipse(ClubWaves, Left + 1, Top, Height - 0, Height - 0)
                                e.Graphics.DrawEllipse(ClubWaves, Left + Width - Height - 0, Top, Height - 1, Height - 0)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                            Case True
                                e.Graphics.DrawEllipse(ClubWaves, Left + 1, Top, Height - 0, Height - 0)
                                e.Graphics.DrawEllipse(ClubWaves, Left + Width - Height - 0, Top, Height - 1, Height - 0)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        e.Graphics.DrawEllipse(ClubWaves, Left + 1, Top, Height - 0, Height - 0)
                        e.Graphics.DrawEllipse(ClubWaves, Left + Width - Height - 0, Top, Height - 1, Height - 0)
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        ' With the grid on, top and bottom lines use the same 2-pixel pen, from
                        ' Left + 7 to Left + Width - 7.
                        e.Graphics.DrawLine(ClubWaves, Left + 7, Top, Left + Width - 7, Top)
                        e.Graphics.DrawLine(ClubWaves, Left + 7, Top + Height, Left + Width - 7, Top + Height)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
                ' Released here because the pen is used only inside this branch and never stored
                ' in a field.
                ClubWaves.Dispose()
            ' TopicsWaves has the same shape as BreakWaves. It fills unselected cells with the
            ' alternate pen and stores IconColor in CheckGetRowColor for column 1.
            Case "TopicsWaves"
                Dim MoneyWaveGrid As Pen
                MoneyWaveGrid = New Pen(Color.FromArgb(XI_ColorGrid.Color.R, XI_ColorGrid.Color.G, XI_ColorGrid.Color.B), 2)
                XI_PlusMinus = 6
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case False
                                e.Graphics.DrawEllipse(MoneyWaveGrid, Left + 1, Top, Height - 0, Height - 0)
                                e.Graphics.DrawEllipse(MoneyWaveGrid, Left + Width - Height - 0, Top, Height - 1, Height - 0)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIshadowColorAlternate, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 2, Top, Height - 0, Height - 0, XIshadowColorAlternate, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIshadowColorAlternate, LinearGradientMode.Vertical, False, False)
                            Case True
                                e.Graphics.DrawEllipse(MoneyWaveGrid, Left + 1, Top, Height - 0, Height - 0)
                                e.Graphics.DrawEllipse(MoneyWaveGrid, Left + Width - Height - 0, Top, Height - 1, Height - 0)
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                        End Select
                    Case True
                        e.Graphics.DrawEllipse(MoneyWaveGrid, Left + 1, Top, Height - 0, Height - 0)
                        e.Graphics.DrawEllipse(MoneyWaveGrid, Left + Width - Height - 0, Top, Height - 1, Height - 0)
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 2, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        e.Graphics.DrawLine(MoneyWaveGrid, Left + 7, Top, Left + Width - 7, Top)
                        e.Graphics.DrawLine(MoneyWaveGrid, Left + 7, Top + Height, Left + Width - 7, Top + Height)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = IconColor.Color
                End Select
                MoneyWaveGrid.Dispose()
            ' AreaJazz: selected cells get a band in XIAreaColor inset 8 on each side, a
            ' back-color outline, and end ellipses Height + 6 wide. With Width 100 and Height 20,
            ' the ellipses are 26 wide at x 0 and x 73. Unselected cells use a ground band with
            ' the same ellipses. Heads are one flat ground fill with both flags False.
            Case "AreaJazz"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 18, Height, XIAreaColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                Select Case EditRowProgress
                                    Case True
                                        Select Case ColumnIndex
                                            Case EditColumnIndex
                                                ' The centre is filled in XIBackColor only for the
                                                ' cell being edited; other selected cells show the
                                                ' area band between the caps.
                                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 16, Top, Width - 32, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        End Select
                                End Select
                                ' The outline sits one pixel inside top and bottom and 16 in from
                                ' each side; for Width 100 it spans x 16 to 83.
                                e.Graphics.DrawRectangle(XIBackColor, Left + 16, Top + 1, Width - 33, Height - 2)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 7, Top, Height + 6, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                            Case False
                                ' Unselected cells take the band from XI_ColorGround, not from the
                                ' stage color; only the end ellipses carry XIBackColor.
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XI_ColorGround, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 7, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XI_ColorGround, LinearGradientMode.Vertical, False, False)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' AreaSoul differs from AreaJazz in two ways. It outlines the inner rectangle on
            ' unselected cells too, and it draws heads like selected cells, with an XIAreaColor
            ' band and end ellipses.
            Case "AreaSoul"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 18, Height, XIAreaColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                Select Case EditRowProgress
                                    Case True
                                        Select Case ColumnIndex
                                            Case EditColumnIndex
                                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 16, Top, Width - 32, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        End Select
                                End Select
                                e.Graphics.DrawRectangle(XIBackColor, Left + 16, Top + 1, Width - 33, Height - 2)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 7, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XI_ColorGround, LinearGradientMode.Vertical, False, False)
                                e.Graphics.DrawRectangle(XIBackColor, Left + 16, Top + 1, Width - 33, Height - 2)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 7, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 18, Height + 0, XIAreaColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        e.Graphics.DrawRectangle(XIBackColor, Left + 16, Top + 1, Width - 33, Height - 2)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 7, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' AreaClub heads narrow the area band to the inner rectangle, Left + 16 over Width -
            ' 32; body cells match AreaJazz.
            Case "AreaClub"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 18, Height, XIAreaColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                Select Case EditRowProgress
                                    Case True
                                        Select Case ColumnIndex
                                            Case EditColumnIndex
                                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 16, Top, Width - 32, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        End Select
                                End Select
                                e.Graphics.DrawRectangle(XIBackColor, Left + 16, Top + 1, Width - 33, Height - 2)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 7, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XI_ColorGround, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 7, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 16, Top, Width - 32, Height + 0, XIAreaColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        e.Graphics.DrawRectangle(XIBackColor, Left + 16, Top + 1, Width - 33, Height - 2)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 7, Top, Height + 6, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' SoftWaves uses narrow end ellipses, Height - 10 wide. With Left 0, Width 100 and
            ' Height 24, the left one spans x 0 to 14. The right one starts at 100 - 24 + 9 = 85
            ' and ends at 99, and the middle band runs from 4 to 96.
            Case "SoftWaves"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 8, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 10, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height + 9, Top, Height - 10, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                            Case False
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 8, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 10, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height + 9, Top, Height - 10, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                        End Select
                    Case True
                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 4, Top, Width - 8, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 10, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height + 9, Top, Height - 10, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                End Select
                Select Case XI_EnableGrid
                    Case True
                        ' Grid lines span the band exactly, from Left + 4 to Left + Width - 4.
                        e.Graphics.DrawLine(XI_ColorGrid, Left + 4, Top, Left + Width - 4, Top)
                        e.Graphics.DrawLine(XI_ColorGrid, Left + 4, Top + Height, Left + Width - 4, Top + Height)
                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' CityWaves rounds only the last column. Its band is Width - 13 wide with a circle
            ' Height across at the right end. Every other column is a plain filled rectangle with
            ' an XI_ColorGrid frame.
            Case "CityWaves"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                Select Case ColumnIndex
                                    Case ColumnColl.Count
                                        ' For Width 100 and Height 20, the band covers x 0 to 87
                                        ' and the circle x 79 to 99, so the circle overlaps the
                                        ' end of the band and rounds it.
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 13, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 13, Height)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                                End Select
                            Case False
                                Select Case ColumnIndex
                                    Case ColumnColl.Count
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 13, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 13, Height)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                                End Select
                        End Select
                    Case True
                        Select Case ColumnIndex
                            Case ColumnColl.Count
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 13, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 9, Height)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                            Case Else
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' VeloWaves mirrors CityWaves on the left: column 1 starts its band 13 pixels in and
            ' adds a circle at Left + 1. Other columns are framed rectangles.
            Case "VeloWaves"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                Select Case ColumnIndex
                                    Case 1
                                        ' Column 1's band runs from Left + 13 to one pixel before
                                        ' the right edge. With Height 20, the circle at Left + 1
                                        ' covers x 1 to 21 and fills the gap on the left.
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 13, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 13, Top, Width - 14, Height)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                                End Select
                            Case False
                                Select Case ColumnIndex
                                    Case 1
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 13, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 13, Top, Width - 14, Height)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                                End Select
                        End Select
                    Case True
                        Select Case ColumnIndex
                            Case 1
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 13, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left + 8, Top, Width - 9, Height)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                            Case Else
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' NorthWaves combines the two: column 1 is capped on the left, the last column on the
            ' right, and middle columns are framed rectangles. Column 1 is tested first, so a
            ' single-column grid gets only the left cap.
            Case "NorthWaves"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                Select Case ColumnIndex
                                    Case 1
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 13, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 13, Top, Width - 14, Height)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                    Case ColumnColl.Count
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 13, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 13, Height)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                                End Select
                            Case False
                                Select Case ColumnIndex
                                    Case 1
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 13, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 13, Top, Width - 14, Height)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case ColumnColl.Count
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 13, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 13, Height)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                                End Select
                        End Select
                    Case True
                        Select Case ColumnIndex
                            Case 1
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 13, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left + 13, Top, Width - 14, Height)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                            Case ColumnColl.Count
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 13, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 13, Height)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                            Case Else
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 1, Height, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                e.Graphics.DrawRectangle(XI_ColorGrid, Left + 0, Top, Width - 1, Height)
                        End Select
                End Select
                Select Case ColumnIndex
                    Case 1
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
            ' WaveChaos caps each cell on its inner sides: column 1 gets a circle on its right,
            ' the last column on its left, and middle columns on both. Unselected body cells also
            ' get a top line.
            Case "WaveChaos"
                XI_PlusMinus = 5
                Select Case ColumnHead
                    Case False
                        Select Case Selected
                            Case True
                                Select Case ColumnIndex
                                    Case 1
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 9, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                    Case ColumnColl.Count
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 9, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, ApprovedColor, False)
                                End Select
                            Case False
                                Select Case ColumnIndex
                                    Case 1
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 9, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case ColumnColl.Count
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 9, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                    Case Else
                                        DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                        DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, False, False)
                                End Select
                                ' The top line is trimmed to the band: 0 to Width - 9 for column
                                ' 1, 8 to Width - 1 for the last column, and 8 to Width - 8
                                ' elsewhere.
                                Select Case ColumnIndex
                                    Case 1
                                        e.Graphics.DrawLine(XI_ColorGrid, Left + 0, Top, Left + Width - 9, Top)
                                    Case ColumnColl.Count
                                        e.Graphics.DrawLine(XI_ColorGrid, Left + 8, Top, Left + Width - 1, Top)
                                    Case Else
                                        e.Graphics.DrawLine(XI_ColorGrid, Left + 8, Top, Left + Width - 8, Top)
                                End Select
                        End Select
                    Case True
                        Select Case ColumnIndex
                            Case 1
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 0, Top, Width - 9, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                            Case ColumnColl.Count
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 8, Top, Width - 9, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                            Case Else
                                DrawBoardGradient(Obj, e, "FillRectangle", Left + 7, Top, Width - 14, Height + 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + 0, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                                DrawBoardGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 0, XIBackColor, LinearGradientMode.Vertical, XI_HeadsFade, True)
                        End Select

                End Select
                Select Case ColumnIndex
                    Case 1
                        InGridStyle = True
                        CheckGetRowColor.Color = XIBackColor.Color
                End Select
        End Select
        ' With XI_IconSpacing, body cells overwrite the per-mode XI_PlusMinus with 18; heads keep
        ' the mode's value.
        Select Case XI_IconSpacing
            Case True
                Select Case ColumnHead
                    Case False
                        XI_PlusMinus = 18
                End Select
        End Select
        ' CheckCornColor receives a pen reference, not a copy. It gets the ground pen when
        ' InGridStyle is set, and otherwise whatever pen XIBackColor now points to. That shared
        ' reference is why DisposeLocalPen must skip it.
        Select Case InGridStyle
            Case True
                CheckCornColor = XI_ColorGround
            Case False
                CheckCornColor = XIBackColor
        End Select
        ' Selected body cells publish their final color here.
        Select Case Selected
            Case True
                Select Case ColumnHead
                    Case False
                        Select Case ColumnIndex
                            Case EditColumnIndex
                                ' The color is copied by value into the existing XI_ColorRowIndex
                                ' pen, so that field keeps its own object.
                                XI_ColorRowIndex.Color = XIBackColor.Color
                        End Select
                        Select Case ColumnIndex
                            Case 1
                                ' Column 1 stores its pen reference in CheckWaveColor, which
                                ' DisposeLocalPen also skips. This happens only on selected cells,
                                ' so the field keeps the pen from the last selected column-1 cell
                                ' drawn.
                                CheckWaveColor = XIBackColor
                        End Select
                End Select
        End Select
        ' Pens built in this call are released here unless a field still holds them.
        DisposeLocalPen(CompactWrite)
        DisposeLocalPen(IconColor)
        ' GroundAlternate is released instead of XIshadowColorAlternate. By now the latter may
        ' point to a field pen such as XI_ColorIndyHighlight, or to a pen that XIBackColor also
        ' uses.
        DisposeLocalPen(GroundAlternate)
        DisposeLocalPen(XIShadowcolor)
        DisposeLocalPen(XIShadowalphacolor)
        DisposeLocalPen(XISelectedColor)
        DisposeLocalPen(XIAreaColor)
        DisposeLocalPen(XIGridColor)
        ' XINormalLine is still Nothing unless the PowerGrid branch ran with the grid on; in that
        ' case it is released here.
        DisposeLocalPen(XINormalLine)
        ' The paint arguments are disposed before returning, so the caller must not draw through e
        ' after this call.
        e.Dispose()

    End Sub

    ''' <summary>
    ''' Disposes one pen created during DrawMode. Nothing is ignored, and a pen currently held by
    ''' CheckCornColor or CheckWaveColor is kept, because those fields must stay usable after the
    ''' call. The comparison is by object identity with Is, so a different pen of the same color is
    ''' still disposed.
    ''' </summary>
    Private Sub DisposeLocalPen(ByVal LocalPen As Pen)
        ' For example, on an unselected ShadeCube cell in an even column, XIBackColor ends as the
        ' ground-plus-2 pen. If InGridStyle is False, CheckCornColor is that same object, and this
        ' check keeps it alive when GroundAlternate is passed in.
        If LocalPen Is Nothing OrElse LocalPen Is CheckCornColor OrElse LocalPen Is CheckWaveColor Then Exit Sub
        LocalPen.Dispose()
    End Sub
#End Region

End Class
