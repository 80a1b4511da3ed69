' Implements the dialog's custom-drawn frame and its settings boxes, and refreshes a preview on
' frmMain after a short delay whenever a box changes. SetStyle and the Paint handlers draw the
' title strip XI_AX, the strip XI_BX, the close button and a border, and the MouseMove/MouseLeave
' pairs swap hover colours. Each TextChanged handler may filter its text through CheckText or
' CheckAlignment, then passes a numeric code to UpdateChanged. UpdateChanged stores the code in
' XI_UpdateCode and starts the 100 ms TmUpdate timer. TmUpdate_Tick stops the timer, calls
' SetNewSettings, and then picks the preview rebuild from that code, so the code must be stored
' before the timer fires.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Math
Imports System.Windows.Forms
Partial Public Class Heads
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns on user painting and double buffering so the Paint handlers below draw the whole
    ''' surface without flicker, and ResizeRedraw repaints it on every resize; also gives the close
    ''' button its text, font and frmMain colours.
    ''' </summary>
    Private Sub BeldaNixColor()
        ' On Error Resume Next, used in every member here, skips a failing statement and runs the
        ' rest, so one bad setting does not stop the others from being applied.
        On Error Resume Next
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        pbClose.Text = " x"
        pbClose.Font = frmMain.XIFontType
        pbClose.BackColor = frmMain.MBC.Color
        pbClose.ForeColor = Color.WhiteSmoke
    End Sub
    Private Sub pbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.Click
        On Error Resume Next
        ' Closing goes through XI_ZeviaFade with this form rather than calling Close directly.
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub
    Private Sub Heads_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        On Error Resume Next
        ' BodyModul draws the form body first; the border rectangle is drawn over it afterwards.
        frmMain.XIListViewGuide.BodyModul(sender, e, True, False, frmMain.CAA, 5, True, False)
        ' The border starts at the bottom edge of XI_AX and is one pixel smaller than the form so
        ' its right and bottom edges stay inside the client area; e.g. form 300x200 with XI_AX at
        ' Top 0, Height 30 gives a rectangle at y=30, 299 wide and 169 high, ending at pixel 199.
        e.Graphics.DrawRectangle(frmMain.QAS, 0, XI_AX.Top + XI_AX.Height + 0, sender.Width - 1, sender.Height - XI_AX.Height - 1)

    End Sub
    Private Sub pbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.MouseLeave
        On Error Resume Next
        ' Hover pattern for the close button: MouseMove sets BBQ and MouseLeave restores MBC; the
        ' check exits early when the colour is already set, so repeated mouse events do not
        ' reassign BackColor each time.
        Select Case CType(sender, Control).BackColor
            Case frmMain.MBC.Color : Exit Sub
        End Select
        CType(sender, Control).BackColor = frmMain.MBC.Color
    End Sub

    Private Sub pbClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbClose.MouseMove
        On Error Resume Next
        Select Case CType(sender, Control).BackColor
            Case frmMain.BBQ.Color : Exit Sub
        End Select
        CType(sender, Control).BackColor = frmMain.BBQ.Color
    End Sub


    Private Sub pbClose_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbClose.Paint
        On Error Resume Next
        ' The close button's paint is delegated with XI_BX passed along as an argument.
        frmMain.XIListViewGuide.FolioGlobe(sender, e, XI_BX, True, LinearGradientMode.BackwardDiagonal, True)
    End Sub
    Private Sub XI_AX_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles XI_AX.MouseLeave
        On Error Resume Next
        ' Leaving XI_AX restores BBX; its MouseMove handler sets BBF, using the same
        ' skip-if-already-set check.
        Select Case CType(sender, Control).BackColor
            Case frmMain.BBX.Color : Exit Sub
        End Select
        CType(sender, Control).BackColor = frmMain.BBX.Color
    End Sub
    Private Sub XI_AX_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XI_AX.Paint
        On Error Resume Next
        ' The gradient is drawn first so the text and icon painted after it sit on top.
        frmMain.XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, False, True, 30)
        ' The title is drawn at x=24, leaving room for the 16x16 icon drawn at (7,7); appending ""
        ' turns a Nothing title into an empty string.
        frmMain.XIListViewGuide.FolioText(sender, e, Me.Text & "", 24, 7, Me.Font.Name, 8, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
        ' The icon is fetched from resources on every paint and disposed as soon as it has been
        ' drawn.
        Dim XIIcon As Icon = My.Resources.XIN16x16
        e.Graphics.DrawIcon(XIIcon, 7, 7)
        XIIcon.Dispose()
    End Sub
    Private Sub XI_AX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseDown

        On Error Resume Next
        ' XI_AX and XI_BX both call XI_ZeviaMouse with the fifth argument True on MouseDown and
        ' False on MouseMove; the two handlers of each pair must keep that split.
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)

    End Sub
    Private Sub XI_AX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseMove
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
        Select Case CType(sender, Control).BackColor
            Case frmMain.BBF.Color : Exit Sub
        End Select
        CType(sender, Control).BackColor = frmMain.BBF.Color
    End Sub
    Private Sub XI_BX_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XI_BX.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, False, True, 30)
        ' Color.FromArgb with only R, G and B gives alpha 255, so the pen is an opaque copy of the
        ' strip's back colour even when BackColor is translucent.
        Dim XIPEN As New Pen(Color.FromArgb(CType(sender, Control).BackColor.R, CType(sender, Control).BackColor.G, CType(sender, Control).BackColor.B))
        ' The coordinates run from 50 px left of the right edge to the right edge, and from 10 px
        ' above the control to 20 px past its height; e.g. a 200x30 strip gives 150, -10, 200, 50.
        frmMain.XIListViewGuide.FolioDrop(sender, e, sender.Width - 50, -10, sender.Width - 0, CType(sender, Control).Height + 20, XIPEN, True)
        XIPEN.Dispose()
    End Sub
    Private Sub XI_BX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseDown
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)
    End Sub
    Private Sub XI_BX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseMove
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
    End Sub
    ''' <summary>
    ''' Queues one delayed preview update. While the timer is running, later calls with the same code
    ''' are dropped. A call with a different code first applies the pending update, then queues its own.
    ''' </summary>
    Private Sub UpdateChanged(ByVal Code As Integer)
        ' A repeat of the pending code does not restart the timer, so during steady typing the
        ' preview updates about 100 ms after the first keystroke, not the last; e.g. three quick
        ' code-2 edits give one refresh.
        On Error Resume Next
        Select Case TmUpdate.Enabled
            Case True
                Select Case Code = XI_UpdateCode
                    Case False
                        ' Running the tick directly applies the pending update under the old
                        ' XI_UpdateCode and disables the timer, so the new code is stored only
                        ' afterwards, and re-enabling restarts a full 100 ms interval for it.
                        TmUpdate_Tick(TmUpdate, EventArgs.Empty)
                        XI_UpdateCode = Code
                        TmUpdate.Interval = 100
                        TmUpdate.Enabled = True
                End Select
            Case Else
                ' Idle case: the code is stored before the timer is enabled because the tick reads
                ' XI_UpdateCode to choose what to rebuild.
                XI_UpdateCode = Code
                TmUpdate.Interval = 100
                TmUpdate.Enabled = True
        End Select
    End Sub
    Private Sub TmUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmUpdate.Tick
        On Error Resume Next
        ' Disabling first makes each queued update fire once; UpdateChanged also relies on this
        ' when it calls the tick directly.
        TmUpdate.Enabled = False
        ' YESMSG and CANMSG get BBF and are repainted on every tick, including when the form is
        ' hidden.
        YESMSG.BackColor = frmMain.BBF.Color
        CANMSG.BackColor = frmMain.BBF.Color
        CANMSG.Invalidate()
        YESMSG.Invalidate()
        ' When the form is not visible the tick ends here; the timer is already off, so the
        ' pending update is dropped rather than delayed.
        Select Case Me.Visible
            Case True
            Case Else : Exit Sub
        End Select

        ' SetNewSettings always runs before any preview rebuild, so this order must be kept.
        SetNewSettings()


        ' Code 1 rebuilds rows, 2 rebuilds heads, 3 rebuilds heads and then pumps the message
        ' queue, and 4 calls XIPreviewBuildUpdate; any other code does only SetNewSettings.
        Select Case XI_UpdateCode
            Case 1
                frmMain.XIPreviewRowsCreate()

            Case 2
                frmMain.XIPreviewHeadsCreate()
            Case 3
                frmMain.XIPreviewHeadsCreate()
                ' DoEvents handles pending window messages before returning, so TextChanged
                ' handlers and UpdateChanged can run again while this tick is still on the stack.
                Application.DoEvents()
            Case 4
                frmMain.XIPreviewBuildUpdate()
        End Select
    End Sub
    Private Sub TXHR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXHR.TextChanged
        On Error Resume Next
        ' TXHR is the only box here that queues code 1; the HT and HF boxes queue code 2 for every
        ' change without checking the text.
        UpdateChanged(1)
    End Sub
    Private Sub TAHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub
    Private Sub TBHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub
    Private Sub TCHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub
    Private Sub TDHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub
    Private Sub TEHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TFHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TGHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TGHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub THHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TIHT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIHT.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub
    ''' <summary>
    ''' Returns "1" to reject text that is empty, one character long, or whose Val is below 30, and
    ''' "0" otherwise; Val reads leading digits only. Examples: "5" gives "1" by length, "25" gives
    ''' "1", "12abc" gives Val 12 and "1", "abc" gives Val 0 and "1", "30" and "45px" give "0".
    ''' </summary>
    Private Function CheckText(ByVal XTXT As String)
        On Error Resume Next
        Dim XC As String = "0"

        Select Case XTXT
            Case "" : XC = "1"
        End Select
        Select Case Len(XTXT)
            Case 1 : XC = "1"
        End Select
        Select Case Val(XTXT)
            Case Is < 30 : XC = "1"
        End Select
        Return XC
    End Function
    Private Sub TAHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAHW.TextChanged
        On Error Resume Next
        ' The string result is compared with the integer 1 through implicit conversion, so "1"
        ' exits and "0" falls through to the update.
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        ' While a width is being typed, e.g. "120", the partial values "1" and "12" are rejected
        ' and only "120" queues an update.
        UpdateChanged(2)
    End Sub

    Private Sub TBHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBHW.TextChanged
        On Error Resume Next
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub

    Private Sub TCHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCHW.TextChanged
        On Error Resume Next
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub

    Private Sub TDHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDHW.TextChanged
        On Error Resume Next
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub

    Private Sub TEHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEHW.TextChanged
        On Error Resume Next
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TFHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFHW.TextChanged
        On Error Resume Next
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TGHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TGHW.TextChanged
        On Error Resume Next
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub THHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THHW.TextChanged
        On Error Resume Next
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TIHW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIHW.TextChanged
        On Error Resume Next
        Select Case CheckText(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TAHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TBHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TCHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TDHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TEHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub
    Private Sub TFHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TGHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TGHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub THHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    Private Sub TIHF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIHF.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub
    ''' <summary>
    ''' Returns "1" only for an empty string; every other input, including "1", "2", "3" and
    ''' non-numeric text, leaves the default "0".
    ''' </summary>
    Private Function CheckAlignment(ByVal XTXT As String)
        On Error Resume Next
        Dim XC As String = "0"
        Select Case XTXT
            Case "" : XC = "1"
        End Select
        Select Case XTXT
            Case "1" : XC = "0"
        End Select
        Select Case XTXT
            Case "2" : XC = "0"
        End Select
        Select Case XTXT
            Case "3" : XC = "0"
        End Select
        Return XC
    End Function
    Private Sub TAHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAHA.TextChanged
        On Error Resume Next
        ' An empty box makes the HA handlers return without an update; any other text queues code
        ' 2.
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub

    Private Sub TBHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBHA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TCHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCHA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub

    Private Sub TDHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDHA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub

    Private Sub TEHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEHA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TFHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFHA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TGHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TGHA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub THHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THHA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TIHA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIHA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(2)
    End Sub
    Private Sub TARA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TARA.TextChanged
        On Error Resume Next
        ' The RA boxes apply the same empty-text check but queue code 3, so their tick rebuilds
        ' the heads and then runs DoEvents.
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(3)
    End Sub

    Private Sub TBRA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBRA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(3)
    End Sub

    Private Sub TCRA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCRA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(3)
    End Sub

    Private Sub TDRA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDRA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(3)
    End Sub

    Private Sub TERA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TERA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(3)
    End Sub
End Class
