' Reads a template file of key=value lines into the module's XI_ fields and then applies them to
' the main form. A "Templates" call reads the named file as it is. A "Direct" call first has
' XI_Decrypt produce XITempFile from it and reads that file instead. Once the file is read and
' closed, an edition check may rewrite XI_61BC1 and stop the load. Otherwise the form's colours
' and settings are refreshed from the new values, and the undo and redo history is emptied.
Imports System.IO
Partial Module Stream
    ''' <summary>
    ''' FileName is the file the user chose, and Code selects how it is read. Only "Templates" and
    ''' "Direct" set TF. Any other Code leaves TF empty, so the FileOpen below fails and the sub
    ''' returns without changing anything.
    ''' </summary>
    Public Sub XI_LoadTemplates(ByVal FileName As String, ByVal Code As String)
        ' Under Resume Next a failing statement is skipped and execution goes on with the next
        ' one. The Err.Number test after FileOpen is the only explicit error check, so parse
        ' errors further down never stop the load.
        On Error Resume Next

        Dim FileNo As String, SplitString() As String, sInput As String
        Dim TF As String = ""

        ' A missing file ends the call silently, before any temp file is touched or any message is
        ' shown.
        Select Case File.Exists(FileName)
            Case True
            Case False : Exit Sub
        End Select

        Select Case Code
            Case "Templates" : TF = FileName
            Case "Direct"
                ' Any old XITempFile is deleted first. Without this, a stale copy left by an
                ' earlier call would pass the existence check below even if this decryption
                ' produced nothing.
                Select Case File.Exists(XITempFile)
                    Case True : File.Delete(XITempFile)
                End Select
                ' The check below treats XITempFile existing after this call as success. In that
                ' case TF points at the temp file, while FileName is still what is shown to the
                ' user.
                XI_Decrypt(XITempKey, FileName)
                Select Case File.Exists(XITempFile)
                    Case False : MsgShowText = MsgBox("Err: Can't open Direct " & _
                            "XIBuild file...", _
                            MsgBoxStyle.Exclamation, "BrateNor...") : Exit Sub
                End Select
                TF = XITempFile
        End Select

        ' A file that can't be opened (locked or unreadable) is left before anything changes, so
        ' the current design, the shown path and the release-build flag stay as they are.
        FileNo = FreeFile()
        ' Calls skipped earlier under Resume Next, such as the delete or XI_Decrypt, may have left
        ' Err set. Without clearing it here, that old error would trigger the exit below even when
        ' FileOpen succeeds.
        Err.Clear()
        FileOpen(FileNo, TF, OpenMode.Input)
        If Err.Number <> 0 Then Exit Sub

        ' The release-build flag is cleared only once the file is known to be open, so a failed
        ' open leaves it as it was.
        Select Case XI_ReleaseBuild
            Case False
            Case True : XI_ReleaseBuild = False
        End Select

        frmMain.XIIndependent = False

        ' The DoEvents calls on either side of Invalidate let the preview repaint and pending UI
        ' messages run before the long read loop holds the thread.
        Application.DoEvents()
        frmMain.pbPreview.Invalidate()
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' When SharedControl is 3, LIX keeps its text. In every other case LIX shows FileName,
        ' which is the user's path even in Direct mode, not XITempFile.
        Select Case frmMain.SharedControl
            Case Is <> 3 : frmMain.LIX.Text = FileName
        End Select


        Application.DoEvents()

        ' Each line is split on every "=", so fields are positional. For example, "34AD5=a=b"
        ' gives SplitString(0)="34AD5", (1)="a" and (2)="b". A key that appears twice is assigned
        ' twice, so the last occurrence wins.
        Do Until EOF(FileNo)
            sInput = LineInput(FileNo)
            SplitString = Split(sInput, "=")

            ' Empty lines are passed over. Lines whose key matches no Case below are ignored, and
            ' the fields they would feed keep their previous values.
            Select Case sInput
                Case ""

                Case Else

                    ' If a line has too few fields, indexing past the end raises an error that
                    ' Resume Next skips. On a multi-field line, the fields before the missing one
                    ' are still assigned and the later ones keep their old values.
                    Select Case SplitString(0)
                        Case "55UG0" : XI_55UG0 = SplitString(1)
                        Case "81HA6" : XI_81HA6 = SplitString(1)
                        Case "11AS8" : XI_11AS8 = SplitString(1)
                        Case "56AS8" : XI_56AS8 = SplitString(1)
                        Case "57AS8" : XI_57AS8 = SplitString(1)
                        Case "61BC1" : XI_61BC1 = SplitString(1)
                        Case "19DS1" : XI_20DS1 = SplitString(1)
                        Case "20DS1" : XI_20DS1 = SplitString(1)
                        Case "27DS1" : XI_27DS1 = SplitString(1)
                        Case "28DS1" : XI_28DS1 = SplitString(1)
                        ' The two-field keys here, and those for 34AD5, 87KH9, 89KH9, 57FT3 and
                        ' 58FT3, fill a second field from SplitString(2).
                        Case "19DS2" : XI_19DS2 = SplitString(1) : XI_19DS3 = SplitString(2)
                        Case "21DS1" : XI_21DS1 = SplitString(1)
                        Case "26DS1" : XI_26DS1 = SplitString(1)
                        Case "42BN5" : XI_42BN5 = SplitString(1)
                        Case "44ER0" : XI_44ER0 = SplitString(1)
                        Case "45ER0" : XI_45ER0 = SplitString(1)
                        Case "34AD5" : XI_34AD5 = SplitString(1) : XI_34AD6 = SplitString(2)
                        Case "35AD5" : XI_35AD5 = SplitString(1)
                        Case "80HC0" : XI_80HC0 = SplitString(1)
                        Case "80HC1" : XI_80HC1 = SplitString(1)
                        Case "25PO1" : XI_25PO1 = SplitString(1)
                        Case "69RM0" : XI_69RM0 = SplitString(1)
                        Case "22DS1" : XI_22DS1 = SplitString(1)
                        Case "23DS1" : XI_23DS1 = SplitString(1)
                        Case "25DS1" : XI_25DS1 = SplitString(1)
                        ' Each nnHA3 key carries eight fields. The first two set nnHA3 and nnHA4
                        ' for its own number, and the next six set HA1, HA2, HA7, HA8, HA9 and HS1
                        ' for the number one lower. For example, "82HA3=a=b=c=d=e=f=g=h" sets
                        ' XI_82HA3=a, XI_82HA4=b and XI_81HA1=c through XI_81HS1=h.
                        Case "81HA3"
                            XI_81HA3 = SplitString(1)
                            XI_81HA4 = SplitString(2)

                            XI_80HA1 = SplitString(3)
                            XI_80HA2 = SplitString(4)

                            XI_80HA7 = SplitString(5)
                            XI_80HA8 = SplitString(6)
                            XI_80HA9 = SplitString(7)

                            XI_80HS1 = SplitString(8)

                        Case "82HA3"
                            XI_82HA3 = SplitString(1)
                            XI_82HA4 = SplitString(2)

                            XI_81HA1 = SplitString(3)
                            XI_81HA2 = SplitString(4)

                            XI_81HA7 = SplitString(5)
                            XI_81HA8 = SplitString(6)
                            XI_81HA9 = SplitString(7)

                            XI_81HS1 = SplitString(8)

                        Case "83HA3"
                            XI_83HA3 = SplitString(1)
                            XI_83HA4 = SplitString(2)

                            XI_82HA1 = SplitString(3)
                            XI_82HA2 = SplitString(4)

                            XI_82HA7 = SplitString(5)
                            XI_82HA8 = SplitString(6)
                            XI_82HA9 = SplitString(7)

                            XI_82HS1 = SplitString(8)

                        Case "84HA3"
                            XI_84HA3 = SplitString(1)
                            XI_84HA4 = SplitString(2)

                            XI_83HA1 = SplitString(3)
                            XI_83HA2 = SplitString(4)

                            XI_83HA7 = SplitString(5)
                            XI_83HA8 = SplitString(6)
                            XI_83HA9 = SplitString(7)

                            XI_83HS1 = SplitString(8)

                        Case "85HA3"
                            XI_85HA3 = SplitString(1)
                            XI_85HA4 = SplitString(2)

                            XI_84HA1 = SplitString(3)
                            XI_84HA2 = SplitString(4)

                            XI_84HA7 = SplitString(5)
                            XI_84HA8 = SplitString(6)
                            XI_84HA9 = SplitString(7)

                            XI_84HS1 = SplitString(8)

                        Case "86HA3"
                            XI_86HA3 = SplitString(1)
                            XI_86HA4 = SplitString(2)

                            XI_85HA1 = SplitString(3)
                            XI_85HA2 = SplitString(4)

                            XI_85HA7 = SplitString(5)
                            XI_85HA8 = SplitString(6)
                            XI_85HA9 = SplitString(7)

                            XI_85HS1 = SplitString(8)

                        Case "87HA3"
                            XI_87HA3 = SplitString(1)
                            XI_87HA4 = SplitString(2)

                            XI_86HA1 = SplitString(3)
                            XI_86HA2 = SplitString(4)

                            XI_86HA7 = SplitString(5)
                            XI_86HA8 = SplitString(6)
                            XI_86HA9 = SplitString(7)

                            XI_86HS1 = SplitString(8)

                        Case "88HA3"
                            XI_88HA3 = SplitString(1)
                            XI_88HA4 = SplitString(2)

                            XI_87HA1 = SplitString(3)
                            XI_87HA2 = SplitString(4)

                            XI_87HA7 = SplitString(5)
                            XI_87HA8 = SplitString(6)
                            XI_87HA9 = SplitString(7)

                            XI_87HS1 = SplitString(8)

                        Case "89HA3"
                            XI_89HA3 = SplitString(1)
                            XI_89HA4 = SplitString(2)

                            XI_88HA1 = SplitString(3)
                            XI_88HA2 = SplitString(4)

                            XI_88HA7 = SplitString(5)
                            XI_88HA8 = SplitString(6)
                            XI_88HA9 = SplitString(7)

                            XI_88HS1 = SplitString(8)

                        Case "24DS1" : XI_24DS1 = SplitString(1)
                        Case "41BN5" : XI_41BN5 = SplitString(1)
                        Case "97GX7" : XI_97GX7 = SplitString(1)
                        Case "98GX7" : XI_98GX7 = SplitString(1)
                        Case "22MG1" : XI_22MG1 = SplitString(1)
                        Case "55GW1" : XI_55GW1 = SplitString(1)
                        Case "43BN5" : XI_43BN5 = SplitString(1)
                        Case "41ER0" : XI_41ER0 = SplitString(1)
                        Case "42ER0" : XI_42ER0 = SplitString(1)
                        Case "43ER0" : XI_43ER0 = SplitString(1)
                        Case "46ER0" : XI_46ER0 = SplitString(1)
                        Case "71CS2" : XI_71CS2 = SplitString(1)
                        Case "72CS2" : XI_72CS2 = SplitString(1)
                        Case "73CS2" : XI_73CS2 = SplitString(1)
                        Case "74CS2" : XI_74CS2 = SplitString(1)
                        Case "87YO9" : XI_87YO9 = SplitString(1)
                        Case "88YO9" : XI_88YO9 = SplitString(1)
                        Case "11AP1" : XI_11AP1 = SplitString(1)
                        Case "12AP1" : XI_12AP1 = SplitString(1)
                        Case "52ET3" : XI_52ET3 = SplitString(1)
                        Case "53ET3" : XI_53ET3 = SplitString(1)
                        Case "74BK8" : XI_74BK8 = SplitString(1)
                        Case "01IM1" : XI_01IM1 = SplitString(1)
                        Case "87KH9" : XI_87KH9 = SplitString(1) : XI_87KH8 = SplitString(2)
                        Case "88KH9" : XI_88KH9 = SplitString(1)
                        Case "89KH9" : XI_89KH9 = SplitString(1) : XI_87KH7 = SplitString(2)
                        Case "90KH9" : XI_90KH9 = SplitString(1)
                        Case "91KH9" : XI_91KH9 = SplitString(1)
                        Case "36XN8" : XI_36XN8 = SplitString(1)
                        Case "37XN8" : XI_37XN8 = SplitString(1)
                        Case "14UC0" : XI_14UC0 = SplitString(1)
                        Case "15UC0" : XI_15UC0 = SplitString(1)
                        Case "31AD5" : XI_31AD5 = SplitString(1)
                        ' Pen keys take red, green and blue fields, converted from text to Integer
                        ' for Color.FromArgb, which builds an opaque colour. For example,
                        ' "01IML4=255=0=0" yields a red pen. A value outside 0–255, or one that is
                        ' not numeric, throws; the throw is skipped and the previous pen stays.
                        Case "01IML4" : XI_01IML4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "02IML4" : XI_02IML4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "03IML4" : XI_03IML4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "32AD5" : XI_32AD5 = SplitString(1)
                        Case "01ATL4" : XI_01ATL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "02ATL4" : XI_02ATL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "03ATL4" : XI_03ATL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "33AD5" : XI_33AD5 = SplitString(1)
                        Case "36AD5" : XI_36AD5 = SplitString(1)
                        Case "36AD6" : XI_36AD6 = SplitString(1)
                        Case "36AD7" : XI_36AD7 = SplitString(1)
                        Case "01IMA4" : XI_01IMA4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "01AZL4" : XI_01AZL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "02AZL4" : XI_02AZL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "03AZL4" : XI_03AZL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "04AZL4" : XI_04AZL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "57FT3" : XI_57FT3 = SplitString(1) : XI_57FT1 = SplitString(2)
                        Case "58FT3" : XI_58FT3 = SplitString(1) : XI_57FT2 = SplitString(2)
                        Case "33EV8" : XI_33EV8 = SplitString(1)
                        Case "14FO1" : XI_14FO1 = SplitString(1)
                        Case "30FO1" : XI_30FO1 = SplitString(1)
                        Case "30FO2" : XI_30FO2 = SplitString(1)
                        Case "60TT5" : XI_60TT5 = SplitString(1)
                        Case "61TT5" : XI_61TT5 = SplitString(1)
                        Case "62TT5" : XI_62TT5 = SplitString(1)
                        Case "63TT5" : XI_63TT5 = SplitString(1)
                        Case "64TT5" : XI_64TT5 = SplitString(1)
                        Case "65TT5" : XI_65TT5 = SplitString(1)
                        Case "66TT5" : XI_66TT5 = SplitString(1)
                        Case "67TT5" : XI_67TT5 = SplitString(1)
                        Case "68TT5" : XI_68TT5 = SplitString(1)
                        Case "69TT5" : XI_69TT5 = SplitString(1)
                        Case "70TT5" : XI_70TT5 = SplitString(1)
                        Case "71TT5" : XI_71TT5 = SplitString(1)
                        ' The ten COL4 pens follow the same three-field red, green and blue layout
                        ' as the other pen keys.
                        Case "01COL4" : XI_01COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "02COL4" : XI_02COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "03COL4" : XI_03COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "04COL4" : XI_04COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "05COL4" : XI_05COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "06COL4" : XI_06COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "07COL4" : XI_07COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "08COL4" : XI_08COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "09COL4" : XI_09COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                        Case "10COL4" : XI_10COL4 = _
                                        New Pen(Color.FromArgb(SplitString(1), _
                                                               SplitString(2), SplitString(3)))
                    End Select
            End Select
        Loop

        ' The file is closed before the edition check, so both exits below leave no open handle.
        FileClose(FileNo)
        ' Only when StumbleBassy is 1 and the file set XI_61BC1 to "Pro" is the value forced to
        ' "Bas". What happens next depends on XI_TryTemplatesFile. False lets the load continue
        ' with "Bas". True resets a few fields, warns and returns before the settings are applied.
        ' Any other value warns and ends the application with End.
        Select Case frmMain.StumbleBassy
            Case 1
                Select Case XI_61BC1
                    Case "Pro"
                        XI_61BC1 = "Bas"
                        Select Case XI_TryTemplatesFile
                            Case False
                            ' These assignments run before the Exit Sub. The menu check is cleared
                            ' and XI_56AS8, XI_57AS8 and XI_23DS1 are set even though the template
                            ' is never shown; every other loaded field also keeps its new value.
                            Case True : XI_56AS8 = "2" : XI_57AS8 = "CoolCube" : _
                                        frmMain.SmoothColorMotionToolStripMenuItem.Checked = False : _
                                        XI_23DS1 = False
                                MsgShowText = MsgBox("Templates " & Languages.LV_00XI1 & "!" & _
                                                     vbCrLf & vbCrLf & Languages.LV_00XI3 & "...", _
                                                     MsgBoxStyle.Exclamation, _
                                                     "BrateNor...") : Exit Sub
                            Case Else
                                MsgShowText = MsgBox("Templates " & Languages.LV_00XI1 & "!" & _
                                                     vbCrLf & vbCrLf & Languages.LV_00XI3 & "...", _
                                                     MsgBoxStyle.Exclamation, _
                                                     "BrateNor...") : End
                        End Select

                End Select
        End Select

        ' This is reached only after the file is closed and the edition check has passed. The
        ' template is shown as OpenSubType shows a loaded file.
        frmMain.GetStreamColors() : GetNewSettings() : ShowSettings()

        'clear Undo Base
        frmMain.XIUndoKey = 10000
        ' The counts and both stacks are reset together, so no undo or redo entry recorded before
        ' the load can be applied to the newly loaded template.
        frmMain.XIUndoCount = 0
        frmMain.XIUndoBase.Clear()
        frmMain.XIRedoCount = 0
        frmMain.XIRedoBase.Clear()


        ' The default cursor is restored only on this path. The early exits above return before
        ' reaching it.
        Cursor.Current = Cursors.Default
        ' Clearing the change flag last marks the freshly applied template as unmodified, even
        ' though the settings calls above ran after loading.
        XI_SaveChange = False

    End Sub

End Module
