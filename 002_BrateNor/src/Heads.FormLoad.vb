' Prepares the head options window when it loads, before it is shown. It fills the labels and
' buttons from shared text values and colours. It marks the current head with a small icon, but
' only when dynamic resizing is on. It then focuses the first text box, starts a fade on the form
' and restarts the focus timer.
Partial Public Class Heads
    Inherits System.Windows.Forms.Form

    Private Sub Heads_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DOIT As Boolean = True

        ' From here on, a failing statement is skipped and the next one runs, so a bad value
        ' leaves just that control unchanged.
        On Error Resume Next

        XI_TextEnabled()

        BeldaNixColor()

        LANT.Text = LH_40CA0
        LBNT.Text = LH_41CA0
        LCNT.Text = LH_42CA0
        LDNT.Text = LH_43CA0
        LFNT.Text = LH_44CA0
        LGNT.Text = LH_45CA0
        LHNT.Text = LH_46CA0

        LINT.Text = LH_11CA0
        LJNT.Text = LH_11CA0
        LKNT.Text = LH_11CA0
        LLNT.Text = LH_11CA0
        LMNT.Text = LH_12CA0
        LNNT.Text = LH_12CA0
        LONT.Text = LH_11CA0
        LPNT.Text = LH_12CA0
        LQNT.Text = LH_11CA0
        LRNT.Text = LH_10CA0

        LSNT.Text = LH_43CA0
        LTNT.Text = LH_46CA0

        LUNT.Text = LH_13CA0

        CANMSG.Text = LV_01XI5
        YESMSG.Text = LV_01XI4

        YESMSG.BackColor = frmMain.BBF.Color
        CANMSG.BackColor = frmMain.BBQ.Color

        ' The label always ends with exactly one colon: "Name" becomes "Name:", "Name:" stays as
        ' it is, and an empty value becomes ":".
        Select Case Strings.Right(LL_02CM5, 1)
            Case ":"
                LMAA.Text = LL_02CM5
            Case Else
                LMAA.Text = LL_02CM5 & ":"
        End Select

        LMBA.Text = LL_21CA1

        'replace the first line  Miranda: 

        LMBA.Text = Replace(LMBA.Text, "Miranda: ", "")

        ' All nine markers are cleared first, so at most one shows the icon after the selection
        ' below.
        PAHS.Image = Nothing
        PBHS.Image = Nothing
        PCHS.Image = Nothing
        PDHS.Image = Nothing
        PEHS.Image = Nothing
        PFHS.Image = Nothing
        PGHS.Image = Nothing
        PHHS.Image = Nothing
        PIHS.Image = Nothing

        ' DOIT is always True, so this branch matches whenever XI_22MG1 is True.
        Select Case XI_22MG1
            Case False
                Me.Text = "Head Options: XI Dynamic resizing (Off) manual resizing."

            Case DOIT
                Me.Text = "Head Options: XI Dynamic resizing (On) in head " & Val(frmMain.TGE.Text) - 1 & "."

                ' The text "3" gives 2 and marks PBHS. Values 0 and 1 both mark PAHS. Empty text
                ' gives -1, and like any value outside 0 to 9 it marks nothing.
                Select Case Val(frmMain.TGE.Text) - 1
                    Case 0
                        PAHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 1
                        PAHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 2
                        PBHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 3
                        PCHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 4
                        PDHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 5
                        PEHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 6
                        PFHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 7
                        PGHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 8
                        PHHS.Image = My.Resources.XIX16x16.ToBitmap

                    Case 9
                        PIHS.Image = My.Resources.XIX16x16.ToBitmap

                End Select
        End Select

        ' The caret is placed at the start with nothing selected before the box takes focus.
        TAHT.SelectionLength = 0
        TAHT.SelectionStart = 0
        TAHT.Focus()

        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, False, 15)

        '*
        '* Create a focus bind, this MUST BE HERE!!!!
        '* Because of window re-focus behavior, which is behind the scenes.
        '*

        TmFocus.Enabled = False : TmFocus.Interval = 100 : TmFocus.Enabled = True
    End Sub
End Class
