Partial Module Stream
   ''' <summary>
   ''' Copies the editor boxes into the shared values. Each Text is converted to the field's type,
   ''' so a box with text that cannot be converted raises an error. On Error Resume Next then skips
   ''' that one assignment, and the field keeps its previous value instead of stopping the whole
   ''' copy.
   ''' </summary>
   Public Sub SetNewSettings()
      On Error Resume Next
      XI_60TT5 = frmMain.TAE.Text
      XI_61TT5 = frmMain.TBE.Text
      XI_62TT5 = frmMain.TCE.Text
      XI_63TT5 = frmMain.TDE.Text
      XI_64TT5 = frmMain.TEE.Text
      XI_65TT5 = frmMain.TFE.Text
      XI_30FO2 = frmMain.TLN.Text
      XI_66TT5 = frmMain.TGE.Text
      XI_67TT5 = frmMain.THE.Text
      XI_68TT5 = frmMain.TIE.Text
      ' XI_69TT5 is a String, so this copy never fails conversion.
      XI_69TT5 = frmMain.TJE.Text
      XI_70TT5 = frmMain.TKE.Text
      XI_71TT5 = frmMain.TLE.Text
      XI_01IM1 = frmMain.TLM.Text
      XI_80HA3 = frmMain.TGE.Text
      XI_81HA3 = Heads.TAHW.Text
      XI_82HA3 = Heads.TBHW.Text
      XI_83HA3 = Heads.TCHW.Text
      XI_84HA3 = Heads.TDHW.Text
      XI_85HA3 = Heads.TEHW.Text
      XI_86HA3 = Heads.TFHW.Text
      XI_87HA3 = Heads.TGHW.Text
      XI_88HA3 = Heads.THHW.Text
      XI_89HA3 = Heads.TIHW.Text
      XI_81HA4 = Heads.TAHF.Text
      XI_82HA4 = Heads.TBHF.Text
      XI_83HA4 = Heads.TCHF.Text
      XI_84HA4 = Heads.TDHF.Text
      XI_85HA4 = Heads.TEHF.Text
      XI_86HA4 = Heads.TFHF.Text
      XI_87HA4 = Heads.TGHF.Text
      XI_88HA4 = Heads.THHF.Text
      XI_89HA4 = Heads.TIHF.Text
      XI_81HA5 = Heads.TAHT.Text
      XI_82HA5 = Heads.TBHT.Text
      XI_83HA5 = Heads.TCHT.Text
      XI_84HA5 = Heads.TDHT.Text
      XI_85HA5 = Heads.TEHT.Text
      XI_86HA5 = Heads.TFHT.Text
      XI_87HA5 = Heads.TGHT.Text
      XI_88HA5 = Heads.THHT.Text
      XI_89HA5 = Heads.TIHT.Text
      XI_81HA6 = Heads.TXHR.Text
      XI_80HA7 = Heads.TAHA.Text
      XI_81HA7 = Heads.TBHA.Text
      XI_82HA7 = Heads.TCHA.Text
      XI_83HA7 = Heads.TDHA.Text
      XI_84HA7 = Heads.TEHA.Text
      XI_85HA7 = Heads.TFHA.Text
      XI_86HA7 = Heads.TGHA.Text
      XI_87HA7 = Heads.THHA.Text
      XI_88HA7 = Heads.TIHA.Text
      XI_80HA8 = Heads.TARA.Text
      XI_81HA8 = Heads.TBRA.Text
      XI_82HA8 = Heads.TCRA.Text
      XI_83HA8 = Heads.TDRA.Text
      XI_84HA8 = Heads.TERA.Text
      XI_85HA8 = Heads.TFRA.Text
      XI_86HA8 = Heads.TGRA.Text
      XI_87HA8 = Heads.THRA.Text
      XI_88HA8 = Heads.TIRA.Text
      XI_80HA9 = Heads.TARM.Text
      XI_81HA9 = Heads.TBRM.Text
      XI_82HA9 = Heads.TCRM.Text
      XI_83HA9 = Heads.TDRM.Text
      XI_84HA9 = Heads.TERM.Text
      XI_85HA9 = Heads.TFRM.Text
      XI_86HA9 = Heads.TGRM.Text
      XI_87HA9 = Heads.THRM.Text
      XI_88HA9 = Heads.TIRM.Text
      XI_80HA1 = Heads.TAHFF.Text
      XI_81HA1 = Heads.TBHFF.Text
      XI_82HA1 = Heads.TCHFF.Text
      XI_83HA1 = Heads.TDHFF.Text
      XI_84HA1 = Heads.TEHFF.Text
      XI_85HA1 = Heads.TFHFF.Text
      XI_86HA1 = Heads.TGHFF.Text
      XI_87HA1 = Heads.THHFF.Text
      XI_88HA1 = Heads.TIHFF.Text
      XI_80HA2 = Heads.TARFF.Text
      XI_81HA2 = Heads.TBRFF.Text
      XI_82HA2 = Heads.TCRFF.Text
      XI_83HA2 = Heads.TDRFF.Text
      XI_84HA2 = Heads.TERFF.Text
      XI_85HA2 = Heads.TFRFF.Text
      XI_86HA2 = Heads.TGRFF.Text
      XI_87HA2 = Heads.THRFF.Text
      XI_88HA2 = Heads.TIRFF.Text
      ' These fields are FontStyle, so the box text goes through an enum conversion. If the
      ' conversion fails, the style stays unchanged.
      XI_80HS1 = Heads.TAHFS.Text
      XI_81HS1 = Heads.TBHFS.Text
      XI_82HS1 = Heads.TCHFS.Text
      XI_83HS1 = Heads.TDHFS.Text
      XI_84HS1 = Heads.TEHFS.Text
      XI_85HS1 = Heads.TFHFS.Text
      XI_86HS1 = Heads.TGHFS.Text
      XI_87HS1 = Heads.THHFS.Text
      XI_88HS1 = Heads.TIHFS.Text
      XI_80HC0 = Heads.TARS.Text
      XI_80HC1 = Heads.TARR.Text
      XI_55GW1 = Heads.TAGW.Text
      XI_36AD6 = Heads.TMAF.Text
      XI_36AD7 = Heads.TMBF.Text
      XI_69RM0 = Heads.TMRM.Text
   End Sub
   ''' <summary>
   ''' Reapplies the stored skin and style to their lists, then refreshes the build preview.
   ''' </summary>
   Public Sub ShowSettings()
      On Error Resume Next
      Dim XIIndex As Integer
      ' The rows must exist before the page searches below can find and select anything.
      frmMain.XIRowsCreate()
      Select Case XI_56AS8
         ' If the skin row is already selected, the search is skipped.
         Case frmMain.XIListViewSkins.XI_RowSelected
         Case Else
            With frmMain.XIListViewSkins
               .XI_PageSearch(XI_56AS8, 1, 1, True, False, 0)
            End With
      End Select
      Select Case XI_57AS8
         ' The style is compared with the value cached here, not with the list. The search runs
         ' only when XI_57AS8 changed since the last call.
         Case XIViewStyle
         Case Else
            XIViewStyle = XI_57AS8
            With frmMain.XIListViewStyle
               .XI_PageSearch(XI_57AS8, 2, 1, True, False, 0)
            End With
      End Select
      ' The build row is read before the timer restarts, so the same row can be reselected after
      ' it.
      XIIndex = frmMain.XIListViewBuild.XI_RowSelected
      ' Turning the timer off and on restarts its 500 ms countdown. Several calls inside half a
      ' second therefore lead to a single tick.
      frmMain.TmBuild.Enabled = False
      frmMain.TmBuild.Interval = 500
      frmMain.TmBuild.Enabled = True
      frmMain.XIListViewBuild.XI_RowSelect(XIIndex, True)
   End Sub
   Public Sub CheckDefaultTemplates()
      On Error Resume Next
      Const XIMK = "Templates"
      ' XI_TemplatesPath is joined directly to the file name, so it has to end with a path
      ' separator.
      Dim XIMKPath As String = XI_TemplatesPath & "Default.xi"
      ' A folder that cannot be created is skipped without notice, because of On Error Resume
      ' Next.
      Select Case IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Templates")
         Case Is = False
            Call IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Templates")
      End Select
      Select Case IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Fonts")
         Case Is = False
            Call IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Fonts")
      End Select
      Select Case IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Icons")
         Case Is = False
            Call IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Icons")
      End Select
      Select Case IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Languages")
         Case Is = False
            Call IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Languages")
      End Select
      Select Case IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Languages")
         Case Is = False
            Call IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Languages")
      End Select
      ' Runs only when Default.xi is missing. The skin and style are set before saving so the
      ' template holds them. These shared values also stay set after the call, replacing the
      ' current selection.
      Select Case IO.File.Exists(XIMKPath)
         Case Is = False
            XI_56AS8 = "1"
            XI_57AS8 = "SoftCube"
            Call SaveAsTemplates(XIMKPath, XIMK)
      End Select
   End Sub
End Module
