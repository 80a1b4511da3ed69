' Copies the module's stored XI_ setting values into the controls of frmMain and Heads after
' checking that the saved font family is installed. One routine does the work in order: it scans
' the installed families, may reset the font settings, fills text boxes, the elevation control and
' menu check marks, and then calls two frmMain color routines. The XI_ fields are shared module
' state; this routine writes back only the font-related ones, and only on the fallback path.
Imports System.IO
Imports BrateNor.Stream
Partial Module Stream

    Public Sub GetNewSettings()

        ' With Resume Next, any statement that raises an error is skipped and execution continues
        ' with the following statement, so one bad value leaves that control unchanged without
        ' stopping the rest.
        On Error Resume Next

        ' XI_14FO1 (the design's font) must match an installed family name exactly as Select Case compares strings;
        ' otherwise the fallback below applies.
        Dim fonts As New Drawing.Text.InstalledFontCollection()
        Dim found As Boolean = False
        ' The scan stops at the first family whose name matches, so found ends True as soon as one
        ' match exists.
        For Each ffam As FontFamily In fonts.Families
            Select Case ffam.Name
                Case XI_14FO1
                    found = True
                    Exit For
            End Select
        Next
        ' The collection is disposed once the scan is done, since only the found flag is needed
        ' afterwards.
        fonts.Dispose()
        ' When the font is missing, XI_14FO1 falls back to Arial and the four XI_57FT/XI_58FT values are
        ' reset to False and 0. When it is found, XI_14FO1 and those values stay as they are.
        Select Case found
            Case False
                XI_14FO1 = "Arial"
                XI_57FT3 = False
                XI_57FT1 = 0
                XI_58FT3 = False
                XI_57FT2 = 0
            ' An empty Case Else keeps a found font and its related values untouched.
            Case Else

        End Select
        ' The frmMain text boxes and the elevation control are filled between the False and True
        ' calls, so any new frmMain field assigned here should stay inside that pair to run under
        ' the same state.
        frmMain.StylePushBassy(False)
        frmMain.TAE.Text = XI_60TT5
        frmMain.TBE.Text = XI_61TT5
        frmMain.TCE.Text = XI_62TT5
        frmMain.TDE.Text = XI_63TT5
        frmMain.TEE.Text = XI_64TT5
        frmMain.TFE.Text = XI_65TT5
        frmMain.TLN.Text = XI_30FO2
        frmMain.TGE.Text = XI_66TT5
        frmMain.THE.Text = XI_67TT5
        frmMain.TIE.Text = XI_68TT5
        frmMain.TJE.Text = XI_69TT5
        frmMain.TKE.Text = XI_70TT5
        frmMain.TLE.Text = XI_71TT5
        frmMain.TLM.Text = XI_01IM1
        ' Height is taken from the control's Value rather than from XI_33EV8, and the colon makes
        ' it a separate statement. If setting Value fails, Resume Next still runs the Height
        ' assignment, which then copies the control's previous Value.
        frmMain.XI_Elevation.Value = XI_33EV8 : frmMain.plBuild.Height = frmMain.XI_Elevation.Value
        frmMain.StylePushBassy(True)
        Heads.TAHW.Text = XI_81HA3
        Heads.TBHW.Text = XI_82HA3
        Heads.TCHW.Text = XI_83HA3
        Heads.TDHW.Text = XI_84HA3
        Heads.TEHW.Text = XI_85HA3
        Heads.TFHW.Text = XI_86HA3
        Heads.TGHW.Text = XI_87HA3
        Heads.THHW.Text = XI_88HA3
        Heads.TIHW.Text = XI_89HA3
        Heads.TAHF.Text = XI_81HA4
        Heads.TBHF.Text = XI_82HA4
        Heads.TCHF.Text = XI_83HA4
        Heads.TDHF.Text = XI_84HA4
        Heads.TEHF.Text = XI_85HA4
        Heads.TFHF.Text = XI_86HA4
        Heads.TGHF.Text = XI_87HA4
        Heads.THHF.Text = XI_88HA4
        Heads.TIHF.Text = XI_89HA4
        Heads.TAHT.Text = XI_81HA5
        Heads.TBHT.Text = XI_82HA5
        Heads.TCHT.Text = XI_83HA5
        Heads.TDHT.Text = XI_84HA5
        Heads.TEHT.Text = XI_85HA5
        Heads.TFHT.Text = XI_86HA5
        Heads.TGHT.Text = XI_87HA5
        Heads.THHT.Text = XI_88HA5
        Heads.TIHT.Text = XI_89HA5
        Heads.TXHR.Text = XI_81HA6
        Heads.TAHA.Text = XI_80HA7
        Heads.TBHA.Text = XI_81HA7
        Heads.TCHA.Text = XI_82HA7
        Heads.TDHA.Text = XI_83HA7
        Heads.TEHA.Text = XI_84HA7
        Heads.TFHA.Text = XI_85HA7
        Heads.TGHA.Text = XI_86HA7
        Heads.THHA.Text = XI_87HA7
        Heads.TIHA.Text = XI_88HA7

        Heads.TARA.Text = XI_80HA8
        Heads.TBRA.Text = XI_81HA8
        Heads.TCRA.Text = XI_82HA8
        Heads.TDRA.Text = XI_83HA8
        Heads.TERA.Text = XI_84HA8
        Heads.TFRA.Text = XI_85HA8
        Heads.TGRA.Text = XI_86HA8
        Heads.THRA.Text = XI_87HA8
        Heads.TIRA.Text = XI_88HA8
        Heads.TARM.Text = XI_80HA9
        Heads.TBRM.Text = XI_81HA9
        Heads.TCRM.Text = XI_82HA9
        Heads.TDRM.Text = XI_83HA9
        Heads.TERM.Text = XI_84HA9
        Heads.TFRM.Text = XI_85HA9
        Heads.TGRM.Text = XI_86HA9
        Heads.THRM.Text = XI_87HA9
        Heads.TIRM.Text = XI_88HA9
        Heads.TAHFF.Text = XI_80HA1
        Heads.TBHFF.Text = XI_81HA1
        Heads.TCHFF.Text = XI_82HA1
        Heads.TDHFF.Text = XI_83HA1
        Heads.TEHFF.Text = XI_84HA1
        Heads.TFHFF.Text = XI_85HA1
        Heads.TGHFF.Text = XI_86HA1
        Heads.THHFF.Text = XI_87HA1
        Heads.TIHFF.Text = XI_88HA1
        Heads.TARFF.Text = XI_80HA2
        Heads.TBRFF.Text = XI_81HA2
        Heads.TCRFF.Text = XI_82HA2
        Heads.TDRFF.Text = XI_83HA2
        Heads.TERFF.Text = XI_84HA2
        Heads.TFRFF.Text = XI_85HA2
        Heads.TGRFF.Text = XI_86HA2
        Heads.THRFF.Text = XI_87HA2
        Heads.TIRFF.Text = XI_88HA2

        ' The HS1 group follows the 80 to 88 numbering, so TAHFS takes XI_80HS1.
        Heads.TAHFS.Text = XI_80HS1
        Heads.TBHFS.Text = XI_81HS1
        Heads.TCHFS.Text = XI_82HS1
        Heads.TDHFS.Text = XI_83HS1
        Heads.TEHFS.Text = XI_84HS1
        Heads.TFHFS.Text = XI_85HS1
        Heads.TGHFS.Text = XI_86HS1
        Heads.THHFS.Text = XI_87HS1
        Heads.TIHFS.Text = XI_88HS1

        Heads.TARS.Text = XI_80HC0
        Heads.TARR.Text = XI_80HC1
        Heads.TAGW.Text = XI_55GW1

        Heads.TMAF.Text = XI_36AD6
        Heads.TMBF.Text = XI_36AD7
        Heads.TMRM.Text = XI_69RM0

        ' Each theme menu check mark takes its own Boolean setting, and the code does not enforce
        ' that only one is checked.
        frmMain.ThemeAstonToolStripMenuItem.Checked = XI_32AD5
        frmMain.ThemeCrazyToolStripMenuItem.Checked = XI_33AD5
        frmMain.ThemeImageToolStripMenuItem.Checked = XI_31AD5
        frmMain.ThemeMirandaToolStripMenuItem.Checked = XI_36AD5

        frmMain.ApplicationBackColorToolStripMenuItem.Checked = XI_20DS1
        frmMain.NewRowHighlightToolStripMenuItem.Checked = XI_21DS1
        frmMain.NewRatingColorToolStripMenuItem.Checked = XI_91KH9
        frmMain.NewGridColorToolStripMenuItem.Checked = XI_74CS2
        frmMain.SetRowIndexUpLightToolStripMenuItem.Checked = XI_25PO1
        frmMain.SmallColorSpreadToolStripMenuItem.Checked = XI_22DS1
        frmMain.SmoothColorMotionToolStripMenuItem.Checked = XI_23DS1

        ' Both color routines run last, after every control and check mark above has been set.
        frmMain.GetStreamColors()
        frmMain.SetColorDialog()
    End Sub
End Module
