' Rebuilds the preview list view's column heads and its rating display from values entered in form
' controls. XIPreviewHeadsCreate first clears the heads on XIListViewBuild. It then adds one head
' per column, from 1 up to the count in TGE, and finishes with XI_HeadsBuild, so heads are created
' between the clear and the build. XIPreviewRatingCreate passes either fixed values or stored
' settings to XI_Rating.
Imports System
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports DrareLor.DrareLor

Imports BrateNor.Stream


Partial Public Class frmMain
  Inherits System.Windows.Forms.Form

  Public Sub XIPreviewHeadsCreate()
    ' If CInt fails on non-numeric text, the variable keeps its earlier value. XICap stays 0 and
    ' no heads are added. XISpecNote stays 0 and no column gets the note token. A failed width or
    ' row read keeps the previous column's value, which is 70 and 10 before column 1.
    On Error Resume Next
    Dim XIBuildFiles As String
    Dim XICount As Integer = 0
    ' A nonzero value here replaces every column's own row value in the XI_HeadsCreate calls
    ' below; zero keeps each column's value.
    Dim XIStressFlag As Integer = CInt(THE.Text)
    XIBuildFiles = Application.StartupPath + "\Icons\Music.ico"
    ' Replace removes the extension. For example, an XI_01IC0 of Music.ico gives the token
    ' {XRS}{Music}.
    Dim XIMusic As String = Replace(XI_01IC0, ".ico", "")
    Dim XISpecNote1 As String = "{XRS}{" + XIMusic + "}"
    Dim XISpecNoteX As String = XISpecNote1
    ' This column number receives the note token; every other column gets an empty string.
    Dim XISpecNote As Integer = CInt(TKE.Text)
    Dim XISpacer As Integer = 70
    Dim XIRow As Integer = 10
    ' Values above 9 keep the loop running, but the column Select has no case past 9, so at most
    ' nine heads are added.
    Dim XICap As Integer = CInt(TGE.Text)
    Dim XIHeadText As String = "Your Text:"
    ' The search texts xigt1 and xigt2 swap in a fixed token; any other text keeps the icon-based
    ' one.
    Select Case txtSearch.Text
      Case Is = "xigt1"
        XISpecNoteX = "{XRS}{XIM16x16}"
      Case Is = "xigt2"
        XISpecNoteX = "{XRS}{XIV16x16}"
    End Select
    XI_SaveChange = True
    With XIListViewBuild
      ' This runs before the loop, giving the order: clear, create each head, then build.
      .XI_HeadsClear(False)
      For XICount = 1 To XICap
        ' XISpecNote1 is reset on every pass. For example, with TKE holding 3, only column 3 gets
        ' XISpecNoteX and columns 1, 2 and 4 onward get an empty string.
        Select Case XICount
          Case Is = XISpecNote
            XISpecNote1 = XISpecNoteX
          Case Else
            XISpecNote1 = ""
        End Select
        Select Case XICount
          Case Is = XI_87KH8
          Case Is = 1
        End Select
        Select Case XICount
          ' Each case reads text, width and row from its own Heads controls, TA.. for column 1
          ' through TI.. for column 9. Column n passes XI_(79+n) settings except HA5, which uses
          ' XI_(80+n), so column 1 takes XI_80HA1 with XI_81HA5.
          Case Is = 1
            ' "BeldaNix" leaves XIHeadText as it was, so it keeps the text from the last column
            ' that set it.
            Select Case Heads.TAHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.TAHT.Text
            End Select
            XISpacer = CInt(Heads.TAHW.Text)
            XIRow = CInt(Heads.TAHF.Text)
            ' The integer is compared with False, which converts to 0. So XIRow is passed only
            ' when XIStressFlag is zero; otherwise XIStressFlag takes the same argument slot.
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_81HA5, XI_14FO1, XI_80HA1, XI_80HS1, XI_80HA2, XI_80HA7, XI_80HA8, XIRow, XI_80HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_81HA5, XI_14FO1, XI_80HA1, XI_80HS1, XI_80HA2, XI_80HA7, XI_80HA8, XIStressFlag, XI_80HA9, XISpecNote1)
            End Select
          Case Is = 2
            Select Case Heads.TBHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.TBHT.Text
            End Select
            XISpacer = CInt(Heads.TBHW.Text)
            XIRow = CInt(Heads.TBHF.Text)
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_82HA5, XI_14FO1, XI_81HA1, XI_81HS1, XI_81HA2, XI_81HA7, XI_81HA8, XIRow, XI_81HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_82HA5, XI_14FO1, XI_81HA1, XI_81HS1, XI_81HA2, XI_81HA7, XI_81HA8, XIStressFlag, XI_81HA9, XISpecNote1)
            End Select
          Case Is = 3
            Select Case Heads.TCHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.TCHT.Text
            End Select
            XISpacer = CInt(Heads.TCHW.Text)
            XIRow = CInt(Heads.TCHF.Text)
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_83HA5, XI_14FO1, XI_82HA1, XI_82HS1, XI_82HA2, XI_82HA7, XI_82HA8, XIRow, XI_82HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_83HA5, XI_14FO1, XI_82HA1, XI_82HS1, XI_82HA2, XI_82HA7, XI_82HA8, XIStressFlag, XI_82HA9, XISpecNote1)
            End Select
          Case Is = 4
            Select Case Heads.TDHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.TDHT.Text
            End Select
            XISpacer = CInt(Heads.TDHW.Text)
            XIRow = CInt(Heads.TDHF.Text)
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_84HA5, XI_14FO1, XI_83HA1, XI_83HS1, XI_83HA2, XI_83HA7, XI_83HA8, XIRow, XI_83HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_84HA5, XI_14FO1, XI_83HA1, XI_83HS1, XI_83HA2, XI_83HA7, XI_83HA8, XIStressFlag, XI_83HA9, XISpecNote1)
            End Select
          Case Is = 5
            Select Case Heads.TEHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.TEHT.Text
            End Select
            XISpacer = CInt(Heads.TEHW.Text)
            XIRow = CInt(Heads.TEHF.Text)
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_85HA5, XI_14FO1, XI_84HA1, XI_84HS1, XI_84HA2, XI_84HA7, XI_84HA8, XIRow, XI_84HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_85HA5, XI_14FO1, XI_84HA1, XI_84HS1, XI_84HA2, XI_84HA7, XI_84HA8, XIStressFlag, XI_84HA9, XISpecNote1)
            End Select
          Case Is = 6
            Select Case Heads.TFHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.TFHT.Text
            End Select
            XISpacer = CInt(Heads.TFHW.Text)
            XIRow = CInt(Heads.TFHF.Text)
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_86HA5, XI_14FO1, XI_85HA1, XI_85HS1, XI_85HA2, XI_85HA7, XI_85HA8, XIRow, XI_85HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_86HA5, XI_14FO1, XI_85HA1, XI_85HS1, XI_85HA2, XI_85HA7, XI_85HA8, XIStressFlag, XI_85HA9, XISpecNote1)
            End Select
          Case Is = 7
            Select Case Heads.TGHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.TGHT.Text
            End Select
            XISpacer = CInt(Heads.TGHW.Text)
            XIRow = CInt(Heads.TGHF.Text)
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_87HA5, XI_14FO1, XI_86HA1, XI_86HS1, XI_86HA2, XI_86HA7, XI_86HA8, XIRow, XI_86HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_87HA5, XI_14FO1, XI_86HA1, XI_86HS1, XI_86HA2, XI_86HA7, XI_86HA8, XIStressFlag, XI_86HA9, XISpecNote1)
            End Select
          Case Is = 8
            Select Case Heads.THHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.THHT.Text
            End Select
            XISpacer = CInt(Heads.THHW.Text)
            XIRow = CInt(Heads.THHF.Text)
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_88HA5, XI_14FO1, XI_87HA1, XI_87HS1, XI_87HA2, XI_87HA7, XI_87HA8, XIRow, XI_87HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_88HA5, XI_14FO1, XI_87HA1, XI_87HS1, XI_87HA2, XI_87HA7, XI_87HA8, XIStressFlag, XI_87HA9, XISpecNote1)
            End Select
          Case Is = 9
            Select Case Heads.TIHT.Text
              Case Is = "BeldaNix"
              Case Else
                XIHeadText = Heads.TIHT.Text
            End Select
            XISpacer = CInt(Heads.TIHW.Text)
            XIRow = CInt(Heads.TIHF.Text)
            Select Case XIStressFlag
              Case Is = False
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_89HA5, XI_14FO1, XI_88HA1, XI_88HS1, XI_88HA2, XI_88HA7, XI_88HA8, XIRow, XI_88HA9, XISpecNote1)
              Case Else
                .XI_HeadsCreate(.XI_HeadStatic, XISpacer, XI_89HA5, XI_14FO1, XI_88HA1, XI_88HS1, XI_88HA2, XI_88HA7, XI_88HA8, XIStressFlag, XI_88HA9, XISpecNote1)
            End Select
        End Select
      Next
      ' This runs once after the loop, so every head created above is present before the build.
      .XI_HeadsBuild(XI_22MG1)
    End With
  End Sub

  ''' <summary>
  ''' With XI_87KH9 False, fixed values (False, 0, False, 5, False, Nothing) are sent and the stored
  ''' settings are ignored. With it True, XI_88KH9, XI_87KH8, XI_89KH9, XI_87KH7 and XI_90KH9 are
  ''' sent, and XI_91KH9 picks XI_08COL4 or Nothing as the last argument.
  ''' </summary>
  Public Sub XIPreviewRatingCreate()
    ' An error raised by an XI_Rating call is not reported; execution resumes after it and the
    ' routine ends.
    On Error Resume Next
    With XIListViewBuild
      Select Case XI_87KH9
        Case Is = False
          .XI_Rating(False, 0, False, 5, False, Nothing)
        Case Is = True
          Select Case XI_91KH9
            Case Is = False
              .XI_Rating(XI_88KH9, XI_87KH8, XI_89KH9, XI_87KH7, XI_90KH9, Nothing)
            Case Is = True
              .XI_Rating(XI_88KH9, XI_87KH8, XI_89KH9, XI_87KH7, XI_90KH9, XI_08COL4)
          End Select
      End Select
    End With
  End Sub

End Class
