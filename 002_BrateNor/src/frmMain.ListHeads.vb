' Sets up the column headers of seven list controls on the main form, then fills two of them, the
' skins list and the style list, with rows. Each list is handled inside its own With block: its
' headers are cleared, added one call at a time and then built. The rows for the two filled lists
' follow the same clear, create and build pattern, and each ends with a page search. Which named
' styles get rows depends on the form value StumbleBassy. After that XIRowsCreate runs, the first
' rows may be selected, and the current list index is set before XIGetPageInfo is called.
Imports System.Resources
Imports System.Object

Imports System.Drawing.Drawing2D

Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits Form

#Region "Code"

#Region "XIHeadsCreate"
    ''' <summary>
    ''' The steps run in a fixed order: all headers first, then the skins rows, then the style rows,
    ''' then XIRowsCreate, and last the selection and page info. On Error Resume Next stays in force
    ''' for the whole method. Any statement that raises an error is skipped and the next one runs,
    ''' so a failure in one list's setup does not stop the lists that come after it.
    ''' </summary>
    Private Sub XIHeadsCreate()
        '//////////////////////////////////////////////////////////////////////////////////////////'
        '//////////////////////////////////////////////////////////////////////////////////////////'
        On Error Resume Next
        '//////////////////////////////////////////////////////////////////////////////////////////'
        Dim xStudentID As Integer
        Dim xStyle As String
        '////////////////////
        Dim xSheetIcon As String = System.Windows.Forms.Application.StartupPath & "\Icons\Music.ico"
        '////////////////////
        Dim xSheetThumbnail As String = System.Windows.Forms.Application.StartupPath & "\Images\ListViewStyle\" & "01" & ".png"

        ' This is the loop counter that both loops below call X. Visual Basic names are not case
        ' sensitive, so X is this Integer, and CInt(X) in those loops returns the same value.
        Dim x As Integer
        Dim str As String
        Dim strStyle As String
        Dim strColor As String

        Dim xTeacherID As Integer

        Dim intCount As Integer
        Dim newString As String
        Dim xOType, xStatus As Integer
        Dim xMistakes As Integer
        Dim myStringValue As String
        Dim xColor As String

        ' Nothing changes this value later, so every header created below passes 0 in this
        ' argument position.
        xTeacherID = 0

        strColor = ""
        '////////////////////
        Select Case StumbleBassy
            Case 1
                strColor = "73, 75, 122"
        End Select
        '////////////////////

        With XIListViewSomething

            ' Every list below follows the same sequence: XI_HeadsClear(False), one XI_HeadsCreate
            ' per header, then XI_HeadsBuild(True). All headers take the caption "...", 8.25 point
            ' bold text and the "FileName" argument.
            .XI_HeadsClear(False)
            '///////////////////////////////////////////////////////////////
            .XI_HeadsCreate(.XI_HeadStatic, 28, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 46, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 0, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 90, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            '///////////////////////////////////////////////////////////////
            .XI_HeadsBuild(True)

        End With

        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        With XIListViewSkins

            .XI_HeadsClear(False)
            '///////////////////////////////////////////////////////////////
            .XI_HeadsCreate(.XI_HeadStatic, 40, "...", "Arial", 8.25!, FontStyle.Bold, 8.25!, 1, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 130, "...", "Arial", 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsBuild(True)

        End With

        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        With XIListViewStyle

            .XI_HeadsClear(False)
            '///////////////////////////////////////////////////////////////
            .XI_HeadsCreate(.XI_HeadStatic, 40, "...", "Arial", 8.25!, FontStyle.Bold, 8.25!, 1, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 130, "...", "Arial", 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsBuild(True)

        End With

        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        With XIListViewRecent

            .XI_HeadsClear(False)
            '///////////////////////////////////////////////////////////////
            .XI_HeadsCreate(.XI_HeadStatic, 0, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 74, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 0, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 90, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            '///////////////////////////////////////////////////////////////
            .XI_HeadsBuild(True)
        End With

        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        With XIListViewTemplates

            .XI_HeadsClear(False)
            '///////////////////////////////////////////////////////////////
            .XI_HeadsCreate(.XI_HeadStatic, 28, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 46, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 100, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 50, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 90, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            '///////////////////////////////////////////////////////////////
            .XI_HeadsBuild(True)

        End With

        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        With XIListViewFont

            .XI_HeadsClear(False)
            '///////////////////////////////////////////////////////////////
            .XI_HeadsCreate(.XI_HeadStatic, 28, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 46, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 0, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 90, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            '///////////////////////////////////////////////////////////////
            .XI_HeadsBuild(True)

        End With


        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        With XIListViewText

            .XI_HeadsClear(False)
            '///////////////////////////////////////////////////////////////
            .XI_HeadsCreate(.XI_HeadStatic, 0, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 74, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 0, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 1, 1, xTeacherID, 0, "FileName")
            .XI_HeadsCreate(.XI_HeadStatic, 90, "...", Me.Font.Name, 8.25!, FontStyle.Bold, 8.25!, 2, 2, xTeacherID, 0, "FileName")
            '///////////////////////////////////////////////////////////////
            .XI_HeadsBuild(True)

        End With

        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        xStatus = 2
        xMistakes = 0
        ' xStatus, set just above, is passed unchanged to every skins row together with xColor and
        ' xOType. After the build, xStatus is also turned into the string "2" for the page search.
        xColor = "{XRS}{XIH16x16}"
        xOType = 2

        '///////////////////////////////////////////////////////////////

        With XIListViewSkins

            ' The rows are cleared before the loop adds one row per theme. After the loop the rows
            ' are built with SortOrder.None and 2, while the style list is built with
            ' SortOrder.Ascending. The page search is then given XIListViewBuild.XI_ThemesName,
            ' the status string "2", the page 1, two True flags and 0.
            .XI_RowsClear(False)

            '///////////////////////////////////////////////////////////////
            For X = 1 To .XI_ThemesCount
                ' The loop bound is read from XIListViewSkins, but each name is fetched by the
                ' same index from XIListViewBuild. The fetched value is typed Object and reaches
                ' the String through Visual Basic's implicit conversion. When XI_ThemesCount is 0
                ' or less, the loop body never runs and no skins rows are created.
                myStringValue = TryCast(XIListViewBuild.XI_ThemesGet(CInt(X), False), Object)

                ' Each row text has four tab-separated fields: the index, the theme name, an empty
                ' field and a label chosen by position alone. Index 1 gets "Custom Colors...",
                ' index 2 gets "Default Theme..." and every later index gets "BeldaNix Theme...".
                ' For example, index 3 with theme name N gives the fields "3", N, "" and "BeldaNix
                ' Theme...".
                Select Case X
                    Case 1
                        .XI_RowsCreate(CStr(X) + ControlChars.Tab + myStringValue + ControlChars.Tab + ControlChars.Tab + "Custom Colors...", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                    Case 2
                        .XI_RowsCreate(CStr(X) + ControlChars.Tab + myStringValue + ControlChars.Tab + ControlChars.Tab + "Default Theme...", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                    Case Else
                        .XI_RowsCreate(CStr(X) + ControlChars.Tab + myStringValue + ControlChars.Tab + ControlChars.Tab + "BeldaNix Theme...", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                End Select
            Next X
            '///////////////////////////////////////////////////////////////
            .XI_RowsBuild(SortOrder.None, 2, True)

            '///////////////////////////////////////////////////////////////
            .XI_PageSearch(XIListViewBuild.XI_ThemesName, CStr(xStatus), CInt(1), True, True, 0)
            '///////////////////////////////////////////////////////////////

        End With

        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        xStatus = 2
        xMistakes = 0
        ' This uses the same settings as the skins rows, except for xColor, which changes only
        ' this argument for every style row.
        xColor = "{XRS}{XIS16x16}"
        xOType = 2
        ' The counter restarts at 0 because it numbers only the style rows that are actually
        ' added, not the positions in the style list.
        xStudentID = 0

        '///////////////////////////////////////////////////////////////

        With XIListViewStyle

            ' Rows are cleared here. After the loop they are built with SortOrder.Ascending, and a
            ' page search runs with XIListViewBuild.XI_StyleName, following the same pattern as
            ' the skins list.
            .XI_RowsClear(False)

            '///////////////////////////////////////////////////////////////
            For X = 1 To .XI_StyleCount
                ' Position 11 is tested before the name is looked at. Whatever style sits there is
                ' therefore always listed, labelled "Default..." and "Bas", even when StumbleBassy
                ' is 1 and its name is one of the names matched below.
                Select Case X
                    Case 11
                        ' The counter is raised before each row is created, so the first added row
                        ' is numbered 1. Skipped styles leave no gaps in the numbering.
                        xStudentID = xStudentID + 1
                        ' Style rows have five tab-separated fields: the row number, the style
                        ' name from XI_StyleGet, an empty field, a label and a short tag.
                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Default..." & ControlChars.Tab & "Bas", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)

                    Case Else
                        ' The style name is compared against sixteen fixed names. A matching style
                        ' is listed with "Professional..." and "Pro" only when StumbleBassy is not
                        ' 1. Any other name is listed with "Standard..." and "Bas" whatever
                        ' StumbleBassy holds. For example, with StumbleBassy at 1 and styles A,
                        ' ShadeCube and B at positions 1 to 3, A becomes row 1, B becomes row 2,
                        ' and ShadeCube gets no row.
                        Select Case XIListViewBuild.XI_StyleGet(CInt(X))
                            Case "ShadeCube"
                                Select Case StumbleBassy
                                    ' The empty Case 1 branch is what leaves this style out: no
                                    ' row is created and xStudentID is not raised.
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            ' Each of the following names repeats the ShadeCube rule unchanged.
                            ' Changing which styles are hidden, or how they are labelled, means
                            ' editing every one of these blocks.
                            Case "ShadeGrid"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "CaseyWaves"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "CaseyReas"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "CaseyGrid"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "CoolWaves"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "GridWaves"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "BreakWaves"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "TopicsWaves"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "AreaJazz"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "AreaSoul"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "AreaClub"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "SoftWaves"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "WaveChaos"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "QuotePush"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            Case "QuoteShock"
                                Select Case StumbleBassy
                                    Case 1
                                    Case Else
                                        xStudentID = xStudentID + 1
                                        .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Professional..." & ControlChars.Tab & "Pro", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                                End Select

                            ' Names not in the set above land here whatever StumbleBassy holds, so
                            ' they always get a row and a number.
                            Case Else
                                xStudentID = xStudentID + 1
                                .XI_RowsCreate(CStr(xStudentID) & ControlChars.Tab & XIListViewBuild.XI_StyleGet(CInt(X)) & ControlChars.Tab & "" & ControlChars.Tab & "Standard..." & ControlChars.Tab & "Bas", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, xColor, xOType, "{XB}", xStatus, "", False)
                        End Select
                End Select
            Next X
            '///////////////////////////////////////////////////////////////
            .XI_RowsBuild(SortOrder.Ascending, 2, True)

            '///////////////////////////////////////////////////////////////
            .XI_PageSearch(XIListViewBuild.XI_StyleName, CStr(xStatus), CInt(1), True, True, 0)
            '///////////////////////////////////////////////////////////////

        End With


        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////
        '///////////////////////////////////////////////////////////////

        XIRowsCreate()

        '///////////////////////////////////////////////////////////////
        Select Case XIIndependent
            ' Row 0 of the skins and style lists is selected only when XIIndependent is True. This
            ' happens after both lists have been built and after XIRowsCreate has run.
            Case True
                XIListViewSkins.XI_RowSelect(0, True)
                XIListViewStyle.XI_RowSelect(0, True)
        End Select
        ' CurrentListView is set to 1 before XIGetPageInfo runs, so that call sees 1 and not the
        ' value held before this method ran.
        CurrentListView = 1
        XIGetPageInfo()
        '///////////////////////////////////////////////////////////////
    End Sub
#End Region

#End Region

End Class
