' Loads saved settings from a Visual Basic source file or a .txt file into the module's shared XI_
' fields and the main form. OpenSubType first checks the path and remembers a .vbproj from the
' same folder. It then reads the file once only to find the "BeldaNix Statement" marker, and stops
' before changing anything if the marker or XI_ReleaseBuild is missing. A second pass takes each
' line from the "BeldaNix Statement." region, uses the name after "XI_" as a key, and stores the
' quoted value or the Color.FromArgb numbers in the matching field. Lines from the "Your Own Free
' Codes." region onward are kept in CollControlCodes, then the form calls run, undo and redo are
' reset, and the file goes to AddRecent.
Partial Module Stream

    Friend Sub OpenSubType(ByVal FileName As String, ByVal Code As String)

        ' Every failing statement is skipped and the next one runs. A line that doesn't fit the
        ' expected shape, or a value CInt or CBool can't convert, is passed over: a line whose
        ' value can't be parsed leaves no value, so its setting keeps what it had.
        On Error Resume Next

        Dim File As String
        Dim bData As Boolean
        Dim sPar() As String, sSets() As String
        Dim FilePath As String, ProjectFiles() As String, FileData As String
        Dim sClr() As String, sRGB() As String
        Dim sKey As String, sNoTab As String, sOneSpace As String, sValue As String, sQuoted As String
        Dim bXI As Boolean = False

        ' A path that doesn't exist returns at once, with no message and no shared state touched.
        If Not System.IO.File.Exists(FileName) Then Exit Sub
        ' Right takes the last four characters as they are, so only a lower-case ".txt" takes the
        ' first branch; ".TXT" falls to the Visual Basic checks.
        Select Case Microsoft.VisualBasic.Right(FileName, 4)
            Case ".txt"
                Code = "UserControl"
            Case Else
                ' Designer files are refused with their own message. When XI_TryVisualBasicFile is
                ' set, End stops the whole application rather than only this call.
                If FileName.Contains("Designer.vb") Then
                    MsgShowText = CStr(MsgBox(Languages.ER_45EE2, MsgBoxStyle.Exclamation, "BrateNor..."))
                    If XI_TryVisualBasicFile Then End
                    Exit Sub
                ElseIf Not FileName.Contains(".vb") Then
                    MsgShowText = CStr(MsgBox(Languages.ER_45EE1, MsgBoxStyle.Exclamation, "BrateNor..."))
                    Exit Sub
                End If
        End Select

        FilePath = System.IO.Path.GetDirectoryName(FileName)
        ProjectFiles = System.IO.Directory.GetFiles(FilePath, "*.vbproj")
        ' Only the last path returned survives the loop. With no .vbproj in the folder,
        ' GetProjectFile keeps its earlier value, and the Exists check keeps that value only if
        ' the file is still on disk.
        For Each XIDoing As String In ProjectFiles
            GetProjectFile = XIDoing
        Next
        If Not System.IO.File.Exists(GetProjectFile) Then GetProjectFile = ""
        ' FreeFile returns a file number not in use. It is kept as a string and converted back for
        ' each call. A file that can't be opened (locked or unreadable) is left before anything
        ' changes, as XI_LoadTemplates leaves it.
        File = CStr(FreeFile())
        Err.Clear()
        FileOpen(CInt(File), FileName, OpenMode.Input)
        If Err.Number <> 0 Then Exit Sub
        ' The first pass looks only for the marker and stops at the first line that has it.
        ' FileClose follows the loop on the same line, so the file is closed whether or not the
        ' marker was found.
        Do While Not EOF(CInt(File))
            FileData = LineInput(CInt(File))
            Select Case FileData.Contains("BeldaNix Statement")
                Case True
                    bXI = True : Exit Do
            End Select
        Loop : FileClose(CInt(File))
        ' A file without the marker is refused with the general message, and it ends the
        ' application if XI_TryVisualBasicFile is set, just as a designer file does.
        Select Case bXI
            Case False
                MsgShowText = CStr(MsgBox(Languages.ER_45EE1, MsgBoxStyle.Exclamation, "BrateNor..."))
                If XI_TryVisualBasicFile Then End
                Exit Sub
        End Select
        ' The flag is cleared only once a marked file is found, so later refusals just return
        ' instead of ending the program.
        XI_TryVisualBasicFile = False
        ' Loading goes on only when XI_ReleaseBuild is True, and the flag is set back to False
        ' here. A caller must therefore set it again before every load.
        Select Case XI_ReleaseBuild
            Case False
                Exit Sub
            Case True
                XI_ReleaseBuild = False
        End Select

        frmMain.XIIndependent = False
        ' DoEvents on both sides of Invalidate lets the preview repaint before the wait cursor
        ' appears and the long parse begins.
        Application.DoEvents() : frmMain.pbPreview.Invalidate() : Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        frmMain.LIX.Text = FileName
        ' Both the flag and the collection are reset, so codes from a file loaded earlier can't
        ' mix with this one.
        GetControlCodes = False
        CollControlCodes.Clear()
        bData = False
        ' This second open has no Err check of its own. Errors from here on are skipped under
        ' Resume Next, as the opening comment describes.
        File = CStr(FreeFile())
        FileOpen(CInt(File), FileName, OpenMode.Input)
        Do While Not EOF(CInt(File))
            FileData = LineInput(CInt(File))
            ' sKey and sRGB are reset on each line. Without this, a line with no "XI_" would keep
            ' the previous line's key and assign its setting again.
            Err.Clear() : sKey = "" : sRGB = Nothing
            ' Trace for a typical line, "Friend XI_57AS8 As String = "Abc" ' note": splitting on
            ' "XI_" and then " As " gives the key "57AS8".
            sSets = Split(FileData, "XI_")
            sPar = Split(sSets(1), " As ")
            sKey = sPar(0)
            sNoTab = Replace(FileData, vbTab, "")
            ' A single Replace pass turns each pair of spaces into one space, so "x  =  y" becomes
            ' "x = y" and the split on " = " still finds the value.
            sOneSpace = Replace(sNoTab, "  ", " ")
            sPar = Split(sOneSpace, " = ")
            ' Continuing the trace, the text after " = " is cut at the first apostrophe, which
            ' leaves "\"Abc\" ".
            sValue = sPar(1)
            sPar = Split(sValue, "'")
            sQuoted = sPar(0)
            ' Element 1 of the quote split is the text between the first pair of quotes, "Abc".
            ' Splitting that again gives it back as sPar(0), the value every plain case reads.
            sPar = Split(sQuoted, """")
            sQuoted = sPar(1)
            sPar = Split(sQuoted, """")
            ' An unquoted value such as "= True" has no element 1 after the quote split, so it
            ' fails here. Every case that reads sPar(0) then stores nothing, which means stored
            ' values must be written in quotes. The colour cases don't read sPar, so they still
            ' work.
            If Err.Number <> 0 Then sPar = Nothing
            ' The marker is tested before the key switch, so its own line is matched as well. Only
            ' lines from the marker through the next "#End Region" are read as settings.
            Select Case FileData.Contains("#Region ""BeldaNix Statement.""")
                Case True
                    bData = True
            End Select
            Select Case bData
                Case True
                    Select Case sKey
                        Case "69XI0" : XI_69XI0 = sPar(0)
                        ' The value stored under key "99XI0" goes into XI_90XI9, which the closing
                        ' check compares with XI_99XI0.
                        Case "99XI0" : XI_90XI9 = sPar(0)
                        Case "11AS8" : XI_11AS8 = CBool(sPar(0))
                        Case "56AS8" : XI_56AS8 = sPar(0)
                        Case "57AS8" : XI_57AS8 = sPar(0)
                        Case "61BC1" : XI_61BC1 = sPar(0)
                        Case "20DS1" : XI_20DS1 = CBool(sPar(0))
                        Case "21DS1" : XI_21DS1 = CBool(sPar(0))
                        Case "22DS1" : XI_22DS1 = CBool(sPar(0))
                        Case "23DS1" : XI_23DS1 = CBool(sPar(0))
                        Case "24DS1" : XI_24DS1 = CBool(sPar(0))
                        Case "25DS1" : XI_25DS1 = CBool(sPar(0))
                        Case "26DS1" : XI_26DS1 = CBool(sPar(0))
                        Case "27DS1" : XI_27DS1 = CBool(sPar(0))
                        Case "28DS1" : XI_28DS1 = CBool(sPar(0))
                        Case "25PO1" : XI_25PO1 = CBool(sPar(0))
                        ' CInt rounds a fractional value to the nearest even number: "2.5" gives 2
                        ' and "3.5" gives 4.
                        Case "69RM0" : XI_69RM0 = CInt(sPar(0))
                        Case "19DS2" : XI_19DS2 = CBool(sPar(0))
                        Case "19DS3" : XI_19DS3 = CInt(sPar(0))
                        Case "41BN5" : XI_41BN5 = CBool(sPar(0))
                        Case "42BN5" : XI_42BN5 = CBool(sPar(0))
                        Case "43BN5" : XI_43BN5 = CBool(sPar(0))
                        Case "71CS2" : XI_71CS2 = CBool(sPar(0))
                        Case "72CS2" : XI_72CS2 = CBool(sPar(0))
                        Case "73CS2" : XI_73CS2 = CBool(sPar(0))
                        Case "74CS2" : XI_74CS2 = CBool(sPar(0))
                        Case "97GX7" : XI_97GX7 = CBool(sPar(0))
                        Case "98GX7" : XI_98GX7 = CBool(sPar(0))
                        Case "41ER0" : XI_41ER0 = CBool(sPar(0))
                        Case "42ER0" : XI_42ER0 = CBool(sPar(0))
                        Case "43ER0" : XI_43ER0 = CBool(sPar(0))
                        Case "44ER0" : XI_44ER0 = CBool(sPar(0))
                        Case "45ER0" : XI_45ER0 = CBool(sPar(0))
                        Case "46ER0" : XI_46ER0 = CBool(sPar(0))
                        Case "22MG1" : XI_22MG1 = CBool(sPar(0))
                        Case "87YO9" : XI_87YO9 = CBool(sPar(0))
                        Case "88YO9" : XI_88YO9 = CBool(sPar(0))
                        Case "11AP1" : XI_11AP1 = CBool(sPar(0))
                        Case "12AP1" : XI_12AP1 = CBool(sPar(0))
                        Case "52ET3" : XI_52ET3 = CBool(sPar(0))
                        Case "53ET3" : XI_53ET3 = CBool(sPar(0))
                        Case "74BK8" : XI_74BK8 = CBool(sPar(0))
                        Case "87KH9" : XI_87KH9 = CBool(sPar(0))
                        Case "87KH8" : XI_87KH8 = CInt(sPar(0))
                        Case "88KH9" : XI_88KH9 = CBool(sPar(0))
                        Case "89KH9" : XI_89KH9 = CBool(sPar(0))
                        Case "87KH7" : XI_87KH7 = CInt(sPar(0))
                        Case "90KH9" : XI_90KH9 = CBool(sPar(0))
                        Case "91KH9" : XI_91KH9 = CBool(sPar(0))
                        Case "36XN8" : XI_36XN8 = CBool(sPar(0))
                        Case "37XN8" : XI_37XN8 = CBool(sPar(0))
                        Case "14UC0" : XI_14UC0 = CBool(sPar(0))
                        Case "15UC0" : XI_15UC0 = CBool(sPar(0))
                        Case "31AD5" : XI_31AD5 = CBool(sPar(0))
                        Case "32AD5" : XI_32AD5 = CBool(sPar(0))
                        Case "33AD5" : XI_33AD5 = CBool(sPar(0))
                        Case "36AD5" : XI_36AD5 = CBool(sPar(0))
                        Case "36AD6" : XI_36AD6 = CInt(sPar(0))
                        Case "36AD7" : XI_36AD7 = CInt(sPar(0))
                        Case "34AD5" : XI_34AD5 = CBool(sPar(0))
                        Case "34AD6" : XI_34AD6 = CInt(sPar(0))
                        Case "35AD5" : XI_35AD5 = CBool(sPar(0))
                        Case "14FO1" : XI_14FO1 = CStr(sPar(0))
                        Case "30FO1" : XI_30FO1 = CStr(sPar(0))
                        Case "30FO2" : XI_30FO2 = CInt(sPar(0))
                        Case "57FT3" : XI_57FT3 = CBool(sPar(0))
                        Case "57FT1" : XI_57FT1 = CInt(sPar(0))
                        Case "58FT3" : XI_58FT3 = CBool(sPar(0))
                        Case "57FT2" : XI_57FT2 = CInt(sPar(0))
                        Case "33EV8" : XI_33EV8 = CInt(sPar(0))
                        Case "60TT5" : XI_60TT5 = CInt(sPar(0))
                        Case "61TT5" : XI_61TT5 = CInt(sPar(0))
                        Case "62TT5" : XI_62TT5 = CInt(sPar(0))
                        Case "63TT5" : XI_63TT5 = CInt(sPar(0))
                        Case "64TT5" : XI_64TT5 = CInt(sPar(0))
                        Case "65TT5" : XI_65TT5 = CInt(sPar(0))
                        Case "66TT5" : XI_66TT5 = CInt(sPar(0))
                        Case "67TT5" : XI_67TT5 = CInt(sPar(0))
                        Case "68TT5" : XI_68TT5 = CInt(sPar(0))
                        Case "69TT5" : XI_69TT5 = CStr(sPar(0))
                        Case "70TT5" : XI_70TT5 = CInt(sPar(0))
                        Case "71TT5" : XI_71TT5 = CInt(sPar(0))

                        ' The colour cases read the whole line, not the quoted value. For "= New
                        ' Pen(Color.FromArgb(10, 20, 30))", the text after "Color.FromArgb(" is
                        ' cut at "))" and split on ", " into 10, 20 and 30, which become red,
                        ' green and blue. Only the first three numbers are used and the pen is
                        ' fully opaque. A fourth number would not be taken as alpha; the first
                        ' number would be read as red.
                        Case "01COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_01COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "02COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_02COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "03COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_03COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "04COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_04COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "05COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_05COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "06COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_06COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "07COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_07COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "08COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_08COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "09COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_09COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "10COL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_10COL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))

                        Case "01ATL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_01ATL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "02ATL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_02ATL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "03ATL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_03ATL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))

                        Case "01AZL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_01AZL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "02AZL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_02AZL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "03AZL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_03AZL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "04AZL4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_04AZL4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))

                        Case "01IML4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_01IML4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "02IML4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_02IML4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))
                        Case "03IML4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_03IML4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))

                        Case "01IMA4" : sClr = Split(FileData, "Color.FromArgb(") : sRGB = Split(sClr(1), "))") : sSets = Split(sRGB(0), ", ") : XI_01IMA4 = New Pen(Color.FromArgb(CInt(sSets(0)), CInt(sSets(1)), CInt(sSets(2))))

                        Case "80HA3" : XI_80HA3 = CInt(sPar(0))
                        Case "81HA3" : XI_81HA3 = CInt(sPar(0))
                        Case "82HA3" : XI_82HA3 = CInt(sPar(0))
                        Case "83HA3" : XI_83HA3 = CInt(sPar(0))
                        Case "84HA3" : XI_84HA3 = CInt(sPar(0))
                        Case "85HA3" : XI_85HA3 = CInt(sPar(0))
                        Case "86HA3" : XI_86HA3 = CInt(sPar(0))
                        Case "87HA3" : XI_87HA3 = CInt(sPar(0))
                        Case "88HA3" : XI_88HA3 = CInt(sPar(0))
                        Case "89HA3" : XI_89HA3 = CInt(sPar(0))

                        Case "81HA4" : XI_81HA4 = CInt(sPar(0))
                        Case "82HA4" : XI_82HA4 = CInt(sPar(0))
                        Case "83HA4" : XI_83HA4 = CInt(sPar(0))
                        Case "84HA4" : XI_84HA4 = CInt(sPar(0))
                        Case "85HA4" : XI_85HA4 = CInt(sPar(0))
                        Case "86HA4" : XI_86HA4 = CInt(sPar(0))
                        Case "87HA4" : XI_87HA4 = CInt(sPar(0))
                        Case "88HA4" : XI_88HA4 = CInt(sPar(0))
                        Case "89HA4" : XI_89HA4 = CInt(sPar(0))

                        Case "81HA5" : XI_81HA5 = CStr(sPar(0))
                        Case "82HA5" : XI_82HA5 = CStr(sPar(0))
                        Case "83HA5" : XI_83HA5 = CStr(sPar(0))
                        Case "84HA5" : XI_84HA5 = CStr(sPar(0))
                        Case "85HA5" : XI_85HA5 = CStr(sPar(0))
                        Case "86HA5" : XI_86HA5 = CStr(sPar(0))
                        Case "87HA5" : XI_87HA5 = CStr(sPar(0))
                        Case "88HA5" : XI_88HA5 = CStr(sPar(0))
                        Case "89HA5" : XI_89HA5 = CStr(sPar(0))

                        Case "81HA6" : XI_81HA6 = CStr(sPar(0))

                        Case "80HA1" : XI_80HA1 = CInt(sPar(0))
                        Case "81HA1" : XI_81HA1 = CInt(sPar(0))
                        Case "82HA1" : XI_82HA1 = CInt(sPar(0))
                        Case "83HA1" : XI_83HA1 = CInt(sPar(0))
                        Case "84HA1" : XI_84HA1 = CInt(sPar(0))
                        Case "85HA1" : XI_85HA1 = CInt(sPar(0))
                        Case "86HA1" : XI_86HA1 = CInt(sPar(0))
                        Case "87HA1" : XI_87HA1 = CInt(sPar(0))
                        Case "88HA1" : XI_88HA1 = CInt(sPar(0))

                        Case "80HA2" : XI_80HA2 = CInt(sPar(0))
                        Case "81HA2" : XI_81HA2 = CInt(sPar(0))
                        Case "82HA2" : XI_82HA2 = CInt(sPar(0))
                        Case "83HA2" : XI_83HA2 = CInt(sPar(0))
                        Case "84HA2" : XI_84HA2 = CInt(sPar(0))
                        Case "85HA2" : XI_85HA2 = CInt(sPar(0))
                        Case "86HA2" : XI_86HA2 = CInt(sPar(0))
                        Case "87HA2" : XI_87HA2 = CInt(sPar(0))
                        Case "88HA2" : XI_88HA2 = CInt(sPar(0))

                        Case "80HA7" : XI_80HA7 = CInt(sPar(0))
                        Case "81HA7" : XI_81HA7 = CInt(sPar(0))
                        Case "82HA7" : XI_82HA7 = CInt(sPar(0))
                        Case "83HA7" : XI_83HA7 = CInt(sPar(0))
                        Case "84HA7" : XI_84HA7 = CInt(sPar(0))
                        Case "85HA7" : XI_85HA7 = CInt(sPar(0))
                        Case "86HA7" : XI_86HA7 = CInt(sPar(0))
                        Case "87HA7" : XI_87HA7 = CInt(sPar(0))
                        Case "88HA7" : XI_88HA7 = CInt(sPar(0))

                        Case "80HA8" : XI_80HA8 = CInt(sPar(0))
                        Case "81HA8" : XI_81HA8 = CInt(sPar(0))
                        Case "82HA8" : XI_82HA8 = CInt(sPar(0))
                        Case "83HA8" : XI_83HA8 = CInt(sPar(0))
                        Case "84HA8" : XI_84HA8 = CInt(sPar(0))
                        Case "85HA8" : XI_85HA8 = CInt(sPar(0))
                        Case "86HA8" : XI_86HA8 = CInt(sPar(0))
                        Case "87HA8" : XI_87HA8 = CInt(sPar(0))
                        Case "88HA8" : XI_88HA8 = CInt(sPar(0))

                        Case "80HA9" : XI_80HA9 = CInt(sPar(0))
                        Case "81HA9" : XI_81HA9 = CInt(sPar(0))
                        Case "82HA9" : XI_82HA9 = CInt(sPar(0))
                        Case "83HA9" : XI_83HA9 = CInt(sPar(0))
                        Case "84HA9" : XI_84HA9 = CInt(sPar(0))
                        Case "85HA9" : XI_85HA9 = CInt(sPar(0))
                        Case "86HA9" : XI_86HA9 = CInt(sPar(0))
                        Case "87HA9" : XI_87HA9 = CInt(sPar(0))
                        Case "88HA9" : XI_88HA9 = CInt(sPar(0))

                        ' The number is cast straight to the FontStyle flags, so "3" gives Bold Or
                        ' Italic and "0" gives Regular.
                        Case "80HS1" : XI_80HS1 = CType(CInt(sPar(0)), FontStyle)
                        Case "81HS1" : XI_81HS1 = CType(CInt(sPar(0)), FontStyle)
                        Case "82HS1" : XI_82HS1 = CType(CInt(sPar(0)), FontStyle)
                        Case "83HS1" : XI_83HS1 = CType(CInt(sPar(0)), FontStyle)
                        Case "84HS1" : XI_84HS1 = CType(CInt(sPar(0)), FontStyle)
                        Case "85HS1" : XI_85HS1 = CType(CInt(sPar(0)), FontStyle)
                        Case "86HS1" : XI_86HS1 = CType(CInt(sPar(0)), FontStyle)
                        Case "87HS1" : XI_87HS1 = CType(CInt(sPar(0)), FontStyle)
                        Case "88HS1" : XI_88HS1 = CType(CInt(sPar(0)), FontStyle)

                        Case "80HC0" : XI_80HC0 = CType(CInt(sPar(0)), FontStyle)
                        Case "80HC1" : XI_80HC1 = CInt(sPar(0))

                        Case "55GW1" : XI_55GW1 = CInt(sPar(0))

                        Case "01IC0" : XI_01IC0 = CStr(sPar(0))
                        Case "02IC0" : XI_02IC0 = CStr(sPar(0))

                        Case "01IM0" : XI_01IM0 = CStr(sPar(0))
                        Case "01IM1" : XI_01IM1 = CInt(sPar(0))

                    End Select
            End Select

            ' The end of the settings region is checked after the key switch, so the closing line
            ' is also matched against keys. The first "#End Region" of any kind ends the settings
            ' section.
            Select Case bData : Case True
                    Select Case FileData.Contains("#End Region")
                        Case True : bData = False
                    End Select
            End Select

            ' Only lines outside the settings region are collected. Once the "Your Own Free
            ' Codes." line is seen, GetControlCodes stays True for the rest of the file. That
            ' marker line, its end line and everything after it are added in file order.
            Select Case bData : Case False
                    Select Case FileData.Contains("#Region ""Your Own Free Codes.""")
                        Case True : GetControlCodes = True
                    End Select
                    Select Case GetControlCodes : Case True
                            CollControlCodes.Add(FileData)
                    End Select
            End Select

        Loop : FileClose(CInt(File))

        ' This runs only after the file is closed and every setting has been read, so it sees the
        ' values just parsed.
        frmMain.GetStreamColors()
        ' plBuild is hidden with DoEvents on either side so the change is painted before the three
        ' settings calls.
        Application.DoEvents() : frmMain.plBuild.Visible = False : Application.DoEvents()

        GetNewSettings() : SetNewSettings() : ShowSettings()
        ' Both histories and their counts are cleared and the undo key goes back to 10000, so no
        ' step recorded before this load is left to undo or redo.
        frmMain.XIUndoKey = 10000 : frmMain.XIUndoCount = 0 : frmMain.XIUndoBase.Clear() : frmMain.XIRedoCount = 0 : frmMain.XIRedoBase.Clear()

        ' A file reaches the recent list only after passing every check above and being fully
        ' parsed.
        AddRecent(FileName)
        Cursor.Current = Cursors.Default
        XI_SaveChange = False
        ' An empty Case means nothing happens when the two values match. Otherwise a message shows
        ' both values, for example "Old Build: 5 New Build: 6" when the file stored "5" and
        ' XI_99XI0 holds "6".
        Select Case XI_99XI0
            Case XI_90XI9
            Case Else
                MsgShowText = CStr(MsgBox("Please notes: A New update version of DrareLor.dll is" & vbNewLine & _
                "in hand. Old Build: " & XI_90XI9 & " New Build: " & XI_99XI0, MsgBoxStyle.Exclamation, "BrateNor..."))
        End Select
    End Sub

End Module
