' Writes the current XI_ settings as a sectioned text file of key=value lines, either straight to
' FileName or, for a Direct save, to XITempFile, which is then passed with XITempKey and FileName
' to XI_Encrypt. Control runs one way: clear any leftover temporary file, pick the output path
' from Code, call SetNewSettings, open the file, print every section in a fixed order, close it,
' and for Direct replace the target. Errors go through On Error Resume Next, and Err.Number is
' checked only after the open and after the target delete. XI_SaveChange is cleared only on the
' path that reaches the end.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports DrareLor
Partial Module Stream
    ''' <summary>
    ''' Code chooses the path: "Templates" writes the plain file at FileName and "Direct" writes
    ''' XITempFile first. Any other value leaves FileContent empty and skips the Direct step.
    ''' </summary>
    Public Sub SaveAsTemplates(ByVal FileName As String, ByVal Code As String)
        ' With Resume Next, a failing Print or Delete does not stop the method. Only the open and
        ' the Direct delete are checked through Err.Number, so a write error partway through can
        ' leave a shortened file that still counts as saved.
        On Error Resume Next
        Dim isFile As String
        Dim FileContent As String = ""
        ' The temporary file of an earlier Direct save whose target was not written stays on disk
        ' until this point.
        Select Case File.Exists(XITempFile)
            Case True
                File.Delete(XITempFile)
            Case False
        End Select
        ' The form shows the new name before anything is written, so it changes even when the open
        ' fails and the method returns early.
        frmMain.LIX.Text = FileName
        Select Case Code
            Case "Templates"
                FileContent = FileName
            Case "Direct"
                FileContent = XITempFile
        End Select
        ' SetNewSettings runs before the file is opened, so whatever it changes is in place before
        ' any value is printed.
        SetNewSettings()
        isFile = FreeFile()
        ' Err is cleared so the check below sees only an error from FileOpen and not one from the
        ' earlier delete.
        Err.Clear()
        FileOpen(isFile, FileContent, OpenMode.Output)
        If Err.Number <> 0 Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        ' Print adds no line break of its own, so each line carries vbCrLf. The lone vbCrLf prints
        ' give the blank line that separates sections.
        Print(isFile, vbCrLf)
        Print(isFile, "BrateNor - Templates for DrareLor" & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Author]" & vbCrLf)
        Print(isFile, "55UG0=" & XI_55UG0 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Build Version]" & vbCrLf)
        ' The build version is written as the fixed text 1.0 and does not come from any setting.
        Print(isFile, "99VT6=1.0" & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Templates Type]" & vbCrLf)
        ' Only the value 1 writes Bas. Every other value, including 0, writes Pro.
        Select Case frmMain.StumbleBassy
            Case 1
                Print(isFile, "61BC1=Bas" & vbCrLf)
            Case Else
                Print(isFile, "61BC1=Pro" & vbCrLf)
        End Select
        Print(isFile, vbCrLf)
        Print(isFile, "[Text]" & vbCrLf)
        Print(isFile, "81HA6=" & XI_81HA6 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Project]" & vbCrLf)
        Print(isFile, "11AS8=" & XI_11AS8 & vbCrLf)
        Print(isFile, "56AS8=" & XI_56AS8 & vbCrLf)
        Print(isFile, "57AS8=" & XI_57AS8 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[BackColor]" & vbCrLf)
        Print(isFile, "20DS1=" & XI_20DS1 & vbCrLf)
        Print(isFile, "27DS1=" & XI_27DS1 & vbCrLf)
        Print(isFile, "28DS1=" & XI_28DS1 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Resize]" & vbCrLf)
        ' A key can hold several values joined by "=". If XI_19DS2 is 800 and XI_19DS3 is 600, the
        ' line reads 19DS2=800=600, so a reader has to split the line on each "=", not only the
        ' first.
        Print(isFile, "19DS2=" & XI_19DS2 & "=" & XI_19DS3 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Row]" & vbCrLf)
        Print(isFile, "21DS1=" & XI_21DS1 & vbCrLf)
        Print(isFile, "26DS1=" & XI_26DS1 & vbCrLf)
        Print(isFile, "42BN5=" & XI_42BN5 & vbCrLf)
        Print(isFile, "44ER0=" & XI_44ER0 & vbCrLf)
        Print(isFile, "45ER0=" & XI_45ER0 & vbCrLf)
        Print(isFile, "34AD5=" & XI_34AD5 & "=" & XI_34AD6 & vbCrLf)
        Print(isFile, "35AD5=" & XI_35AD5 & vbCrLf)
        Print(isFile, "80HC0=" & XI_80HC0 & vbCrLf)
        Print(isFile, "80HC1=" & XI_80HC1 & vbCrLf)
        Print(isFile, "25PO1=" & XI_25PO1 & vbCrLf)
        Print(isFile, "69RM0=" & XI_69RM0 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Column]" & vbCrLf)
        Print(isFile, "22DS1=" & XI_22DS1 & vbCrLf)
        Print(isFile, "23DS1=" & XI_23DS1 & vbCrLf)
        Print(isFile, "25DS1=" & XI_25DS1 & vbCrLf)
        ' Each column line mixes two numbering runs. Key 81HA3 carries XI_81HA3 and XI_81HA4 and
        ' then the 80-series HA1, HA2, HA7, HA8, HA9 and HS1 values, and each later line moves
        ' both runs up by one. This gives eight values after the key, in this order, and a reader
        ' must use the same order.
        Print(isFile, "81HA3=" & XI_81HA3 & "=" & XI_81HA4 & "=" & XI_80HA1 &
              "=" & XI_80HA2 & "=" & XI_80HA7 & "=" & XI_80HA8 & "=" & XI_80HA9 &
              "=" & XI_80HS1 & vbCrLf)
        Print(isFile, "82HA3=" & XI_82HA3 & "=" & XI_82HA4 & "=" & XI_81HA1 &
              "=" & XI_81HA2 & "=" & XI_81HA7 & "=" & XI_81HA8 & "=" & XI_81HA9 &
              "=" & XI_81HS1 & vbCrLf)
        Print(isFile, "83HA3=" & XI_83HA3 & "=" & XI_83HA4 & "=" & XI_82HA1 &
              "=" & XI_82HA2 & "=" & XI_82HA7 & "=" & XI_82HA8 & "=" & XI_82HA9 &
              "=" & XI_82HS1 & vbCrLf)
        Print(isFile, "84HA3=" & XI_84HA3 & "=" & XI_84HA4 & "=" & XI_83HA1 &
              "=" & XI_83HA2 & "=" & XI_83HA7 & "=" & XI_83HA8 & "=" & XI_83HA9 &
              "=" & XI_83HS1 & vbCrLf)
        Print(isFile, "85HA3=" & XI_85HA3 & "=" & XI_85HA4 & "=" & XI_84HA1 &
              "=" & XI_84HA2 & "=" & XI_84HA7 & "=" & XI_84HA8 & "=" & XI_84HA9 &
              "=" & XI_84HS1 & vbCrLf)
        Print(isFile, "86HA3=" & XI_86HA3 & "=" & XI_86HA4 & "=" & XI_85HA1 &
             "=" & XI_85HA2 & "=" & XI_85HA7 & "=" & XI_85HA8 & "=" & XI_85HA9 &
             "=" & XI_85HS1 & vbCrLf)
        Print(isFile, "87HA3=" & XI_87HA3 & "=" & XI_87HA4 & "=" & XI_86HA1 &
            "=" & XI_86HA2 & "=" & XI_86HA7 & "=" & XI_86HA8 & "=" & XI_86HA9 &
            "=" & XI_86HS1 & vbCrLf)
        Print(isFile, "88HA3=" & XI_88HA3 & "=" & XI_88HA4 & "=" & XI_87HA1 &
            "=" & XI_87HA2 & "=" & XI_87HA7 & "=" & XI_87HA8 & "=" & XI_87HA9 &
            "=" & XI_87HS1 & vbCrLf)
        Print(isFile, "89HA3=" & XI_89HA3 & "=" & XI_89HA4 & "=" & XI_88HA1 &
            "=" & XI_88HA2 & "=" & XI_88HA7 & "=" & XI_88HA8 & "=" & XI_88HA9 &
            "=" & XI_88HS1 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Quality]" & vbCrLf)
        Print(isFile, "24DS1=" & XI_24DS1 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Heads]" & vbCrLf)
        Print(isFile, "41BN5=" & XI_41BN5 & vbCrLf)
        Print(isFile, "97GX7=" & XI_97GX7 & vbCrLf)
        Print(isFile, "98GX7=" & XI_98GX7 & vbCrLf)
        Print(isFile, "22MG1=" & XI_22MG1 & vbCrLf)
        Print(isFile, "55GW1=" & XI_55GW1 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Control]" & vbCrLf)
        Print(isFile, "43BN5=" & XI_43BN5 & vbCrLf)
        Print(isFile, "41ER0=" & XI_41ER0 & vbCrLf)
        Print(isFile, "42ER0=" & XI_42ER0 & vbCrLf)
        Print(isFile, "43ER0=" & XI_43ER0 & vbCrLf)
        Print(isFile, "46ER0=" & XI_46ER0 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Grid]" & vbCrLf)
        Print(isFile, "71CS2=" & XI_71CS2 & vbCrLf)
        Print(isFile, "72CS2=" & XI_72CS2 & vbCrLf)
        Print(isFile, "73CS2=" & XI_73CS2 & vbCrLf)
        Print(isFile, "74CS2=" & XI_74CS2 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Page]" & vbCrLf)
        Print(isFile, "87YO9=" & XI_87YO9 & vbCrLf)
        Print(isFile, "88YO9=" & XI_88YO9 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Drop]" & vbCrLf)
        Print(isFile, "11AP1=" & XI_11AP1 & vbCrLf)
        Print(isFile, "12AP1=" & XI_12AP1 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Check]" & vbCrLf)
        Print(isFile, "52ET3=" & XI_52ET3 & vbCrLf)
        Print(isFile, "53ET3=" & XI_53ET3 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Icon]" & vbCrLf)
        Print(isFile, "74BK8=" & XI_74BK8 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Image]" & vbCrLf)
        Print(isFile, "01IM1=" & XI_01IM1 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Rating]" & vbCrLf)
        ' The second values follow their own numbers. 87KH9 is paired with XI_87KH8, but 89KH9 is
        ' paired with XI_87KH7, not an 89 value.
        Print(isFile, "87KH9=" & XI_87KH9 & "=" & XI_87KH8 & vbCrLf)
        Print(isFile, "88KH9=" & XI_88KH9 & vbCrLf)
        Print(isFile, "89KH9=" & XI_89KH9 & "=" & XI_87KH7 & vbCrLf)
        Print(isFile, "90KH9=" & XI_90KH9 & vbCrLf)
        Print(isFile, "91KH9=" & XI_91KH9 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Override]" & vbCrLf)
        Print(isFile, "36XN8=" & XI_36XN8 & vbCrLf)
        Print(isFile, "37XN8=" & XI_37XN8 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Cyklus]" & vbCrLf)
        Print(isFile, "14UC0=" & XI_14UC0 & vbCrLf)
        Print(isFile, "15UC0=" & XI_15UC0 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[ImageBackground]" & vbCrLf)
        Print(isFile, "31AD5=" & XI_31AD5 & vbCrLf)
        ' A colour is stored as its three channels joined by "=". A colour with R 255, G 128 and B
        ' 0 gives 01IML4=255=128=0, and alpha is not saved.
        Print(isFile, "01IML4=" & XI_01IML4.Color.R & "=" & XI_01IML4.Color.G &
              "=" & XI_01IML4.Color.B & vbCrLf)
        Print(isFile, "02IML4=" & XI_02IML4.Color.R & "=" & XI_02IML4.Color.G &
              "=" & XI_02IML4.Color.B & vbCrLf)
        Print(isFile, "03IML4=" & XI_03IML4.Color.R & "=" & XI_03IML4.Color.G &
              "=" & XI_03IML4.Color.B & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[ThemesAston]" & vbCrLf)
        Print(isFile, "32AD5=" & XI_32AD5 & vbCrLf)
        Print(isFile, "01ATL4=" & XI_01ATL4.Color.R & "=" & XI_01ATL4.Color.G &
              "=" & XI_01ATL4.Color.B & vbCrLf)
        Print(isFile, "02ATL4=" & XI_02ATL4.Color.R & "=" & XI_02ATL4.Color.G &
              "=" & XI_02ATL4.Color.B & vbCrLf)
        Print(isFile, "03ATL4=" & XI_03ATL4.Color.R & "=" & XI_03ATL4.Color.G &
              "=" & XI_03ATL4.Color.B & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[ThemesCrazy]" & vbCrLf)
        Print(isFile, "33AD5=" & XI_33AD5 & vbCrLf)
        Print(isFile, "01AZL4=" & XI_01AZL4.Color.R & "=" & XI_01AZL4.Color.G &
              "=" & XI_01AZL4.Color.B & vbCrLf)
        Print(isFile, "02AZL4=" & XI_02AZL4.Color.R & "=" & XI_02AZL4.Color.G &
              "=" & XI_02AZL4.Color.B & vbCrLf)
        Print(isFile, "03AZL4=" & XI_03AZL4.Color.R & "=" & XI_03AZL4.Color.G &
              "=" & XI_03AZL4.Color.B & vbCrLf)
        Print(isFile, "04AZL4=" & XI_04AZL4.Color.R & "=" & XI_04AZL4.Color.G &
              "=" & XI_04AZL4.Color.B & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[ThemeSMiranda]" & vbCrLf)
        Print(isFile, "36AD5=" & XI_36AD5 & vbCrLf)
        Print(isFile, "36AD6=" & XI_36AD6 & vbCrLf)
        Print(isFile, "36AD7=" & XI_36AD7 & vbCrLf)
        ' This section has only one colour line, unlike the three or four in the theme sections
        ' above it.
        Print(isFile, "01IMA4=" & XI_01IMA4.Color.R & "=" & XI_01IMA4.Color.G & "=" & XI_01IMA4.Color.B & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Calibration]" & vbCrLf)
        ' Each calibration key holds two values. Like the rating lines, the second value's number
        ' does not match the key, so 58FT3 carries XI_57FT2.
        Print(isFile, "57FT3=" & XI_57FT3 & "=" & XI_57FT1 & vbCrLf)
        Print(isFile, "58FT3=" & XI_58FT3 & "=" & XI_57FT2 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Elevation]" & vbCrLf)
        Print(isFile, "33EV8=" & XI_33EV8 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Font]" & vbCrLf)
        Print(isFile, "14FO1=" & XI_14FO1 & vbCrLf)
        Print(isFile, "30FO1=" & XI_30FO1 & vbCrLf)
        Print(isFile, "30FO2=" & XI_30FO2 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[TextBox]" & vbCrLf)
        Print(isFile, "60TT5=" & XI_60TT5 & vbCrLf)
        Print(isFile, "61TT5=" & XI_61TT5 & vbCrLf)
        Print(isFile, "62TT5=" & XI_62TT5 & vbCrLf)
        Print(isFile, "63TT5=" & XI_63TT5 & vbCrLf)
        Print(isFile, "64TT5=" & XI_64TT5 & vbCrLf)
        Print(isFile, "65TT5=" & XI_65TT5 & vbCrLf)
        Print(isFile, "66TT5=" & XI_66TT5 & vbCrLf)
        Print(isFile, "67TT5=" & XI_67TT5 & vbCrLf)
        Print(isFile, "68TT5=" & XI_68TT5 & vbCrLf)
        Print(isFile, "69TT5=" & XI_69TT5 & vbCrLf)
        Print(isFile, "70TT5=" & XI_70TT5 & vbCrLf)
        Print(isFile, "71TT5=" & XI_71TT5 & vbCrLf)
        Print(isFile, vbCrLf)
        Print(isFile, "[Custom]" & vbCrLf)
        ' The ten custom colours are written in order 01 to 10, each as R=G=B, in the same form as
        ' the theme colours.
        Print(isFile, "01COL4=" & XI_01COL4.Color.R & "=" & XI_01COL4.Color.G &
              "=" & XI_01COL4.Color.B & vbCrLf)
        Print(isFile, "02COL4=" & XI_02COL4.Color.R & "=" & XI_02COL4.Color.G &
              "=" & XI_02COL4.Color.B & vbCrLf)
        Print(isFile, "03COL4=" & XI_03COL4.Color.R & "=" & XI_03COL4.Color.G &
              "=" & XI_03COL4.Color.B & vbCrLf)
        Print(isFile, "04COL4=" & XI_04COL4.Color.R & "=" & XI_04COL4.Color.G &
              "=" & XI_04COL4.Color.B & vbCrLf)
        Print(isFile, "05COL4=" & XI_05COL4.Color.R & "=" & XI_05COL4.Color.G &
              "=" & XI_05COL4.Color.B & vbCrLf)
        Print(isFile, "06COL4=" & XI_06COL4.Color.R & "=" & XI_06COL4.Color.G &
              "=" & XI_06COL4.Color.B & vbCrLf)
        Print(isFile, "07COL4=" & XI_07COL4.Color.R & "=" & XI_07COL4.Color.G &
              "=" & XI_07COL4.Color.B & vbCrLf)
        Print(isFile, "08COL4=" & XI_08COL4.Color.R & "=" & XI_08COL4.Color.G &
              "=" & XI_08COL4.Color.B & vbCrLf)
        Print(isFile, "09COL4=" & XI_09COL4.Color.R & "=" & XI_09COL4.Color.G &
              "=" & XI_09COL4.Color.B & vbCrLf)
        Print(isFile, "10COL4=" & XI_10COL4.Color.R & "=" & XI_10COL4.Color.G &
              "=" & XI_10COL4.Color.B & vbCrLf)
        Print(isFile, vbCrLf)
        ' The file must be closed here, before the Direct step below reads XITempFile.
        FileClose(isFile)
        Select Case Code
            Case "Direct"
                ' The old target is deleted only after the temporary file is written. XI_Encrypt
                ' removes the temporary file only once FileName is written, so a temporary file
                ' still there means the target was not replaced and the change is not saved.
                Err.Clear()
                ' If the delete fails, Err.Number is non-zero and XI_Encrypt is skipped, so the
                ' old target stays and the temporary file is left on disk.
                Select Case File.Exists(FileName)
                    Case True
                        File.Delete(FileName)
                    Case False
                End Select
                If Err.Number = 0 Then XI_Encrypt(XITempKey, FileName)
                ' A temporary file that is still present ends the save here, before XI_SaveChange
                ' is cleared, so the unsaved state stays as it was.
                If File.Exists(XITempFile) Then
                    Cursor.Current = Cursors.Default
                    Exit Sub
                End If
            Case Else
        End Select
        ' Every exit path sets the cursor back to the default, including the two early returns.
        Cursor.Current = Cursors.Default
        ' The Templates path reaches this line whenever the open succeeded, even if some prints
        ' failed under Resume Next.
        XI_SaveChange = False
    End Sub

End Module
