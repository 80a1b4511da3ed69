' Handles frmMain's color swatches and the color-slot menu items. Pressing the image swatches
' selects color slot 18 or 19 and loads the swatch's color into the RGB controls and COL_MIX.
' Releasing a left button starts a drag that COL_IMAGE03A can take as a drop. Hovering any swatch
' shows its caption in LCTT. The clipboard items copy the active slot's text or paste an "R, G, B"
' string into the RGB controls. Each theme item toggles one slot flag and XI_COLINDEX. Every
' change records an undo entry of old and new value through XIUndoCreate, then refreshes through
' XI_ColorPlate and, for the menu toggles, XIPreviewBuildUpdate.
Imports System.Security.Cryptography

Imports Microsoft.VisualBasic.ApplicationServices



Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Global application variables

    Private Sub COL_IMAGE02A_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_IMAGE02A.DragOver

        ' Under On Error Resume Next a failing statement is skipped and the handler goes on, as in
        ' every handler here. The drop is only offered a Move effect once the "XIColor" payload
        ' exists; otherwise the effect stays as it came in.
        On Error Resume Next
        If e.Data.GetDataPresent("XIColor") = True Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    ''' <summary>
    ''' Pressing COL_IMAGE02A selects slot 18 and loads its color into the editors, then starts a
    ''' drag for any button but the right one.
    ''' </summary>
    Private Sub COL_IMAGE02A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_IMAGE02A.MouseDown
        On Error Resume Next

        ' When slot 18 is already active the selection block is skipped, so pressing the same
        ' swatch again adds no duplicate undo entry, but the drag below still starts.
        Select Case XI_COLINDEX
            Case 18
            Case Else
                Dim LO_Usage As String
                ' Sets the image theme check and XI_31AD5 directly instead of going through
                ' ThemeImageToolStripMenuItem_Click, so no preview rebuild runs here.
                ThemeImageToolStripMenuItem.Checked = True
                XI_31AD5 = True

                XI_COLINDEX = 18
                LMM.Text = CStr(XI_COLINDEX) & "."
                ' Read after XI_COLINDEX is set to 18 but before XI_ColorPlate runs, so this holds
                ' the slot's value before the change and serves as the undo entry's old value.
                LO_Usage = GetColorFrom(XI_COLINDEX)

                ' The three channels come from the pressed swatch's BackColor, and the labels
                ' mirror the control values afterwards.
                COL_RED.Value = sender.BackColor.R
                COL_GREEN.Value = sender.BackColor.G
                COL_BLUE.Value = sender.BackColor.B
                LAB_RED.Text = COL_RED.Value
                LAB_GREEN.Text = COL_GREEN.Value
                LAB_BLUE.Text = COL_BLUE.Value
                COL_MIX.BackColor = sender.BackColor

                XI_ColorPlate()

                ' The new value is read again after XI_ColorPlate, so the undo entry pairs the
                ' value before and after that call.
                XIUndoCreate("DisableColor", LO_Usage, GetColorFrom(XI_COLINDEX), XI_COLINDEX)

        End Select

        ' Right-clicking still selects the slot above but returns before any drag starts.
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                Exit Sub
            Case Else
        End Select

        ' XI_DragCheckName records where the drag began, and the DragEnter handlers compare
        ' against it. DoDragDrop blocks until the drag ends.
        XI_DragCheckName = sender.Name
        Me.COL_IMAGE02A.DoDragDrop(Me.COL_IMAGE02A, DragDropEffects.Move)

    End Sub

    ''' <summary>
    ''' Applies a dropped "XIColor" payload to this swatch and to slot 19.
    ''' </summary>
    Private Sub COL_IMAGE03A_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_IMAGE03A.DragDrop
        On Error Resume Next

        Dim LO_Usage As String

        ' GetData is read before the presence check. When the format is absent, LO_Usage is only
        ' used after the check at the next step passes.
        LO_Usage = e.Data.GetData("XIColor", False)

        If e.Data.GetDataPresent("XIColor") = True Then
            ' The payload has the form "R, G, B, name". For example, "120, 45, 200, COL_IMAGE03A"
            ' splits into four parts, and only the first three are used.
            Dim XI_COLOR() As String = Split(LO_Usage, ", ")
            ' The undo entry takes the swatch's current color as the old value before BackColor is
            ' replaced, and it is filed under slot 19.
            XIUndoCreate("CustomColors", sender.BackColor.R & ", " & sender.BackColor.G & ", " & sender.BackColor.B, XI_COLOR(0) & ", " & XI_COLOR(1) & ", " & XI_COLOR(2), 19)

            ' If the payload has fewer than three parts or a part is not numeric, this statement
            ' and the two around it each fail and are skipped on their own.
            sender.BackColor = System.Drawing.Color.FromArgb(CInt(XI_COLOR(0)), CInt(XI_COLOR(1)), CInt(XI_COLOR(2)))

            ' UpdatePlate receives the three channel strings with slot 19 and the currently active
            ' slot.
            UpdatePlate(XI_COLOR(0), XI_COLOR(1), XI_COLOR(2), 19, XI_COLINDEX)
        End If
        ' The effect is reset to None after the drop has been applied.
        e.Effect = DragDropEffects.None
    End Sub

    ''' <summary>
    ''' Puts the "XIColor" payload on the drag data when the drag enters this swatch.
    ''' </summary>
    Private Sub COL_IMAGE03A_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_IMAGE03A.DragEnter
        On Error Resume Next

        Dim LO_Usage As String

        ' The payload is only added when XI_DragCheckName equals this control's own name. So it
        ' appears only for a drag that began on this same swatch, and it carries this swatch's
        ' current color.
        Select Case XI_DragCheckName
            Case sender.Name
            Case Else
                Exit Sub
        End Select
        LO_Usage = sender.BackColor.R & ", " & sender.BackColor.G & ", " & sender.BackColor.B & ", " & XI_DragCheckName
        ' DragEnter fires before DragOver, so the DragOver check finds this format and allows
        ' Move.
        e.Data.SetData("XIColor", False, LO_Usage)
    End Sub

    Private Sub COL_IMAGE03A_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_IMAGE03A.DragOver
        On Error Resume Next
        If e.Data.GetDataPresent("XIColor") = True Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the COL_IMAGE02A press, but for slot 19. It still checks the image theme item,
    ''' which toggles slot 17.
    ''' </summary>
    Private Sub COL_IMAGE03A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_IMAGE03A.MouseDown
        On Error Resume Next

        Select Case XI_COLINDEX
            Case 19
            Case Else
                Dim LO_Usage As String
                ThemeImageToolStripMenuItem.Checked = True
                XI_31AD5 = True

                XI_COLINDEX = 19
                LMM.Text = CStr(XI_COLINDEX) & "."
                LO_Usage = GetColorFrom(XI_COLINDEX)

                COL_RED.Value = sender.BackColor.R
                COL_GREEN.Value = sender.BackColor.G
                COL_BLUE.Value = sender.BackColor.B
                LAB_RED.Text = COL_RED.Value
                LAB_GREEN.Text = COL_GREEN.Value
                LAB_BLUE.Text = COL_BLUE.Value
                COL_MIX.BackColor = sender.BackColor

                XI_ColorPlate()

                XIUndoCreate("DisableColor", LO_Usage, GetColorFrom(XI_COLINDEX), XI_COLINDEX)

        End Select

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                Exit Sub
            Case Else
        End Select

        XI_DragCheckName = sender.Name
        Me.COL_IMAGE03A.DoDragDrop(Me.COL_IMAGE03A, DragDropEffects.Move)

    End Sub
    ''' <summary>
    ''' Each hover handler writes one fixed caption field into the LCTT label. The field's number
    ''' mostly matches the slot the swatch edits, for example IMAGE02A with 18 and IMAGE03A with 19.
    ''' </summary>
    Private Sub COL_CUSTOM01A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM01A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_01CA1
    End Sub
    Private Sub COL_CUSTOM02A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM02A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_02CA1
    End Sub
    Private Sub COL_CUSTOM03A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM03A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_03CA1
    End Sub
    Private Sub COL_CUSTOM04A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM04A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_04CA1
    End Sub
    Private Sub COL_CUSTOM05A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM05A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_05CA1
    End Sub
    Private Sub COL_CUSTOM06A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM06A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_06CA1
    End Sub
    Private Sub COL_CUSTOM07A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM07A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_07CA1
    End Sub
    Private Sub COL_CUSTOM08A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM08A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_08CA1
    End Sub
    Private Sub COL_CUSTOM09A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM09A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_09CA1
    End Sub
    Private Sub COL_CUSTOM10A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM10A.MouseMove
        On Error Resume Next
        ' COL_CUSTOM10A reads LL_20CA1. Fields 10 to 12 go to the Aston swatches below.
        LCTT.Text = LL_20CA1
    End Sub


    Private Sub COL_ASTON01A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_ASTON01A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_10CA1
    End Sub
    Private Sub COL_ASTON02A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_ASTON02A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_11CA1
    End Sub
    Private Sub COL_ASTON03A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_ASTON03A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_12CA1
    End Sub


    Private Sub COL_CRAZY01A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CRAZY01A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_13CA1
    End Sub
    Private Sub COL_CRAZY02A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CRAZY02A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_14CA1
    End Sub
    Private Sub COL_CRAZY03A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CRAZY03A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_15CA1
    End Sub
    Private Sub COL_CRAZY04A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CRAZY04A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_16CA1
    End Sub
    Private Sub COL_IMAGE01A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_IMAGE01A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_17CA1
    End Sub
    Private Sub COL_IMAGE02A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_IMAGE02A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_18CA1
    End Sub
    Private Sub COL_IMAGE03A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_IMAGE03A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_19CA1
    End Sub
    Private Sub COL_MIRANDA01A_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_MIRANDA01A.MouseMove
        On Error Resume Next
        LCTT.Text = LL_21CA1
    End Sub

    'Copy the active color value to the clipboard
    Private Sub CopyCustomColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyCustomColorToolStripMenuItem.Click
        On Error Resume Next


        ' When the active slot yields an empty string the clipboard is left unchanged. Otherwise
        ' GetColorFrom is called a second time for the text copied.
        Select Case GetColorFrom(XI_COLINDEX)
            Case ""
                Exit Sub
            Case Else
        End Select
        My.Computer.Clipboard.SetText(GetColorFrom(XI_COLINDEX))

    End Sub

    'Paste a color value from the clipboard
    Private Sub PasteColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteColorToolStripMenuItem.Click
        On Error Resume Next
        PasteColorString()
    End Sub
    ''' <summary>
    ''' Parses clipboard text as three color channels and applies them to the RGB controls, then
    ''' records an undo entry under the active slot.
    ''' </summary>
    Private Sub PasteColorString()
        On Error Resume Next
        Dim XI_Format() As String

        Dim XR As Integer
        Dim XGR As Integer
        Dim XBR As Integer

        Dim LO_Primary As String
        Dim VN_TXT As String
        Dim VNF_TXT As String


        ' The clipboard is read twice. This first read only rejects empty text.
        VN_TXT = My.Computer.Clipboard.GetText
        Select Case VN_TXT
            Case ""
                Exit Sub
            Case Else
        End Select


        ' Captures COL_MIX before any change, as the undo entry's old value.
        LO_Primary = COL_MIX.BackColor.R & ", " & COL_MIX.BackColor.G & ", " & COL_MIX.BackColor.B


        ' The separators are normalized to ", ". For example "12,40;200" becomes "12, 40, 200",
        ' and "12, 40" first becomes "12,  40" before the double space collapses back. Only one
        ' collapsing pass runs. Parts after the third are ignored.
        VNF_TXT = My.Computer.Clipboard.GetText
        VNF_TXT = Replace(VNF_TXT, ",", ", ")
        VNF_TXT = Replace(VNF_TXT, ";", ", ")
        VNF_TXT = Replace(VNF_TXT, "  ", " ")

        ' Under On Error Resume Next, a part that is missing or not a number leaves its channel at
        ' -1. So "12, 40" or plain text fails the range check below and nothing is pasted.
        XI_Format = Split(VNF_TXT, ", ")
        XR = -1
        XGR = -1
        XBR = -1
        XR = CInt(XI_Format(0))
        XGR = CInt(XI_Format(1))
        XBR = CInt(XI_Format(2))

        ' Each channel must lie in 0 to 255, or the whole paste is dropped with nothing changed.
        Select Case XR
            Case 0 To 255
            Case Else
                Exit Sub
        End Select
        Select Case XGR
            Case 0 To 255
            Case Else
                Exit Sub
        End Select
        Select Case XBR
            Case 0 To 255
            Case Else
                Exit Sub
        End Select

        ' A value that passed the range check is still clamped to each control's own Minimum and
        ' Maximum, so setting Value below cannot go out of range.
        Select Case XR
            Case Is < COL_RED.Minimum
                XR = COL_RED.Minimum
            Case Is > COL_RED.Maximum
                XR = COL_RED.Maximum
            Case Else
        End Select
        Select Case XGR
            Case Is < COL_GREEN.Minimum
                XGR = COL_GREEN.Minimum
            Case Is > COL_GREEN.Maximum
                XGR = COL_GREEN.Maximum
            Case Else
        End Select
        Select Case XBR
            Case Is < COL_BLUE.Minimum
                XBR = COL_BLUE.Minimum
            Case Is > COL_BLUE.Maximum
                XBR = COL_BLUE.Maximum
            Case Else
        End Select

        ' The labels are set from the controls' values after assignment, not from the parsed
        ' numbers.
        COL_RED.Value = XR
        COL_GREEN.Value = XGR
        COL_BLUE.Value = XBR

        LAB_RED.Text = COL_RED.Value
        LAB_GREEN.Text = COL_GREEN.Value
        LAB_BLUE.Text = COL_BLUE.Value

        ' The undo entry's new value is read from COL_MIX after XI_ColorPlate, so it records
        ' whatever that call leaves there.
        XI_ColorPlate()

        XIUndoCreate("CustomColors", LO_Primary, COL_MIX.BackColor.R & ", " & COL_MIX.BackColor.G & ", " & COL_MIX.BackColor.B, XI_COLINDEX)

    End Sub

    ''' <summary>
    ''' Toggles slot 10. Every theme handler below follows the same pattern: capture the slot's
    ''' value, flip the check and its flag, record an undo entry, then refresh the plate and the
    ''' preview.
    ''' </summary>
    Private Sub ThemeAstonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeAstonToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        ' The old value is read before the toggle and the new value after it, so the undo entry
        ' holds both states of slot 10.
        LO_Usage = GetColorFrom(10)
        VN_Usage = ""

        ' The handler flips Checked itself, so the mark and XI_32AD5 always change together.
        ' Unchecking clears the active slot to 0 and is recorded as "EnableColor". Checking makes
        ' slot 10 active and is recorded as "DisableColor".
        Select Case ThemeAstonToolStripMenuItem.Checked
            Case True

                ThemeAstonToolStripMenuItem.Checked = False

                XI_32AD5 = False

                XI_COLINDEX = 0
                VN_Usage = "EnableColor"
            Case False

                ThemeAstonToolStripMenuItem.Checked = True
                XI_32AD5 = True
                XI_COLINDEX = 10
                VN_Usage = "DisableColor"

        End Select


        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(10), 10)
        ' The plate is refreshed before the preview is rebuilt, after the undo entry is stored.
        XI_ColorPlate()
        XIPreviewBuildUpdate()
    End Sub
    Private Sub ThemeCrazyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeCrazyToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String

        ' While BeldaNixColorTheme is 140 to 160 the Crazy toggle is ignored, and the menu check,
        ' XI_33AD5 and the undo history stay unchanged.
        Select Case BeldaNixColorTheme
            Case 140 To 160
                Exit Sub
        End Select

        ' Captured only after the theme guard, so an ignored click records nothing.
        LO_Usage = GetColorFrom(13)
        VN_Usage = ""

        Select Case ThemeCrazyToolStripMenuItem.Checked
            Case True

                ThemeCrazyToolStripMenuItem.Checked = False

                XI_33AD5 = False
                XI_COLINDEX = 0
                VN_Usage = "EnableColor"


            Case False

                ThemeCrazyToolStripMenuItem.Checked = True


                XI_33AD5 = True
                XI_COLINDEX = 13
                VN_Usage = "DisableColor"


        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(13), 13)

        XI_ColorPlate()
        XIPreviewBuildUpdate()
    End Sub

    ''' <summary>
    ''' Toggles slot 17 with XI_31AD5. The same flag is also set, without a preview rebuild, when an
    ''' image swatch is pressed.
    ''' </summary>
    Private Sub ThemeImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeImageToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        LO_Usage = GetColorFrom(17)
        VN_Usage = ""
        Select Case ThemeImageToolStripMenuItem.Checked
            Case True

                ThemeImageToolStripMenuItem.Checked = False

                XI_31AD5 = False

                XI_COLINDEX = 0
                VN_Usage = "EnableColor"
            Case False

                ThemeImageToolStripMenuItem.Checked = True
                XI_31AD5 = True
                XI_COLINDEX = 17
                VN_Usage = "DisableColor"

        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(17), 17)
        XI_ColorPlate()
        XIPreviewBuildUpdate()
    End Sub
    ''' <summary>
    ''' Toggles slot 6 with XI_20DS1, following the same capture, flip, record and refresh order.
    ''' </summary>
    Private Sub ApplicationBackColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicationBackColorToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        LO_Usage = GetColorFrom(6)
        VN_Usage = ""
        Select Case ApplicationBackColorToolStripMenuItem.Checked
            Case True

                ApplicationBackColorToolStripMenuItem.Checked = False

                XI_20DS1 = False

                XI_COLINDEX = 0
                VN_Usage = "EnableColor"

            Case False

                ApplicationBackColorToolStripMenuItem.Checked = True
                XI_20DS1 = True
                XI_COLINDEX = 6
                VN_Usage = "DisableColor"

        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(6), 6)
        XI_ColorPlate()

        XIPreviewBuildUpdate()
    End Sub
    ''' <summary>
    ''' Toggles slot 7 with XI_21DS1.
    ''' </summary>
    Private Sub NewRowHighlightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRowHighlightToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        LO_Usage = GetColorFrom(7)
        VN_Usage = ""

        Select Case NewRowHighlightToolStripMenuItem.Checked
            Case True

                NewRowHighlightToolStripMenuItem.Checked = False

                XI_21DS1 = False
                XI_COLINDEX = 0
                VN_Usage = "EnableColor"


            Case False

                NewRowHighlightToolStripMenuItem.Checked = True
                XI_21DS1 = True
                XI_COLINDEX = 7
                VN_Usage = "DisableColor"


        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(7), 7)
        XI_ColorPlate()

        XIPreviewBuildUpdate()
    End Sub
    ''' <summary>
    ''' Toggles slot 8 with XI_91KH9.
    ''' </summary>
    Private Sub NewRatingColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRatingColorToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        LO_Usage = GetColorFrom(8)
        VN_Usage = ""

        Select Case NewRatingColorToolStripMenuItem.Checked
            Case True

                NewRatingColorToolStripMenuItem.Checked = False

                XI_91KH9 = False
                XI_COLINDEX = 0
                VN_Usage = "EnableColor"


            Case False

                NewRatingColorToolStripMenuItem.Checked = True
                XI_91KH9 = True
                XI_COLINDEX = 8
                VN_Usage = "DisableColor"


        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(8), 8)

        XI_ColorPlate()

        XIPreviewBuildUpdate()
    End Sub
    ''' <summary>
    ''' Toggles slot 9 with XI_74CS2.
    ''' </summary>
    Private Sub NewGridColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGridColorToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        LO_Usage = GetColorFrom(9)
        VN_Usage = ""

        Select Case NewGridColorToolStripMenuItem.Checked
            Case True

                NewGridColorToolStripMenuItem.Checked = False

                XI_74CS2 = False
                XI_COLINDEX = 0
                VN_Usage = "EnableColor"


            Case False

                NewGridColorToolStripMenuItem.Checked = True
                XI_74CS2 = True
                XI_COLINDEX = 9
                VN_Usage = "DisableColor"


        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(9), 9)
        XI_ColorPlate()

        XIPreviewBuildUpdate()
    End Sub
    ''' <summary>
    ''' Toggles slot 20 with XI_25PO1. When active, XI_COLINDEX becomes 20.
    ''' </summary>
    Private Sub SetRowIndexUpLightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRowIndexUpLightToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        LO_Usage = GetColorFrom(20)
        VN_Usage = ""

        Select Case SetRowIndexUpLightToolStripMenuItem.Checked
            Case True

                SetRowIndexUpLightToolStripMenuItem.Checked = False

                XI_25PO1 = False
                XI_COLINDEX = 0
                VN_Usage = "EnableColor"


            Case False

                SetRowIndexUpLightToolStripMenuItem.Checked = True
                XI_25PO1 = True
                XI_COLINDEX = 20
                VN_Usage = "DisableColor"


        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(20), 20)
        XI_ColorPlate()

        XIPreviewBuildUpdate()
    End Sub


End Class
