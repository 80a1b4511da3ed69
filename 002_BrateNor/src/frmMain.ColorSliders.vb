' Keeps a numbered palette of color swatches in step with a mixing swatch (COL_MIX) and three RGB
' track bars. XI_COLINDEX picks the swatch being edited. Moving a track bar writes its value into
' a label. XI_ColorPlate then reads all three labels, clamps them, paints the mixer and the chosen
' swatch, and refreshes the stream colors and the preview. Colors move by drag and drop as "R, G,
' B, name" text under the "XIColor" format, and edits are recorded through XIUndoCreate. Every
' handler uses On Error Resume Next, so a failing statement is skipped and execution continues.
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "General"
    ''' <summary>
    ''' Maps a palette index from 1 to 21 to its swatch and returns that swatch's BackColor as text,
    ''' e.g. a swatch colored (255, 128, 0) gives "255, 128, 0". Any other index, including 0,
    ''' returns the empty string.
    ''' </summary>
    Private Function GetColorFrom(ByVal ColorIndex As Integer)
        On Error Resume Next
        Dim CustomTemp As String = ""
        Select Case ColorIndex
            Case 1 : CustomTemp = CStr(COL_CUSTOM01A.BackColor.R) & ", " & CStr(COL_CUSTOM01A.BackColor.G) & ", " & CStr(COL_CUSTOM01A.BackColor.B)
            Case 2 : CustomTemp = CStr(COL_CUSTOM02A.BackColor.R) & ", " & CStr(COL_CUSTOM02A.BackColor.G) & ", " & CStr(COL_CUSTOM02A.BackColor.B)
            Case 3 : CustomTemp = CStr(COL_CUSTOM03A.BackColor.R) & ", " & CStr(COL_CUSTOM03A.BackColor.G) & ", " & CStr(COL_CUSTOM03A.BackColor.B)
            Case 4 : CustomTemp = CStr(COL_CUSTOM04A.BackColor.R) & ", " & CStr(COL_CUSTOM04A.BackColor.G) & ", " & CStr(COL_CUSTOM04A.BackColor.B)
            Case 5 : CustomTemp = CStr(COL_CUSTOM05A.BackColor.R) & ", " & CStr(COL_CUSTOM05A.BackColor.G) & ", " & CStr(COL_CUSTOM05A.BackColor.B)
            Case 6 : CustomTemp = CStr(COL_CUSTOM06A.BackColor.R) & ", " & CStr(COL_CUSTOM06A.BackColor.G) & ", " & CStr(COL_CUSTOM06A.BackColor.B)
            Case 7 : CustomTemp = CStr(COL_CUSTOM07A.BackColor.R) & ", " & CStr(COL_CUSTOM07A.BackColor.G) & ", " & CStr(COL_CUSTOM07A.BackColor.B)
            Case 8 : CustomTemp = CStr(COL_CUSTOM08A.BackColor.R) & ", " & CStr(COL_CUSTOM08A.BackColor.G) & ", " & CStr(COL_CUSTOM08A.BackColor.B)
            Case 9 : CustomTemp = CStr(COL_CUSTOM09A.BackColor.R) & ", " & CStr(COL_CUSTOM09A.BackColor.G) & ", " & CStr(COL_CUSTOM09A.BackColor.B)
            Case 10 : CustomTemp = CStr(COL_ASTON01A.BackColor.R) & ", " & CStr(COL_ASTON01A.BackColor.G) & ", " & CStr(COL_ASTON01A.BackColor.B)
            Case 11 : CustomTemp = CStr(COL_ASTON02A.BackColor.R) & ", " & CStr(COL_ASTON02A.BackColor.G) & ", " & CStr(COL_ASTON02A.BackColor.B)
            Case 12 : CustomTemp = CStr(COL_ASTON03A.BackColor.R) & ", " & CStr(COL_ASTON03A.BackColor.G) & ", " & CStr(COL_ASTON03A.BackColor.B)
            Case 13 : CustomTemp = CStr(COL_CRAZY01A.BackColor.R) & ", " & CStr(COL_CRAZY01A.BackColor.G) & ", " & CStr(COL_CRAZY01A.BackColor.B)
            Case 14 : CustomTemp = CStr(COL_CRAZY02A.BackColor.R) & ", " & CStr(COL_CRAZY02A.BackColor.G) & ", " & CStr(COL_CRAZY02A.BackColor.B)
            Case 15 : CustomTemp = CStr(COL_CRAZY03A.BackColor.R) & ", " & CStr(COL_CRAZY03A.BackColor.G) & ", " & CStr(COL_CRAZY03A.BackColor.B)
            Case 16 : CustomTemp = CStr(COL_CRAZY04A.BackColor.R) & ", " & CStr(COL_CRAZY04A.BackColor.G) & ", " & CStr(COL_CRAZY04A.BackColor.B)
            Case 17 : CustomTemp = CStr(COL_IMAGE01A.BackColor.R) & ", " & CStr(COL_IMAGE01A.BackColor.G) & ", " & CStr(COL_IMAGE01A.BackColor.B)
            Case 18 : CustomTemp = CStr(COL_IMAGE02A.BackColor.R) & ", " & CStr(COL_IMAGE02A.BackColor.G) & ", " & CStr(COL_IMAGE02A.BackColor.B)
            Case 19 : CustomTemp = CStr(COL_IMAGE03A.BackColor.R) & ", " & CStr(COL_IMAGE03A.BackColor.G) & ", " & CStr(COL_IMAGE03A.BackColor.B)
            Case 20 : CustomTemp = CStr(COL_CUSTOM10A.BackColor.R) & ", " & CStr(COL_CUSTOM10A.BackColor.G) & ", " & CStr(COL_CUSTOM10A.BackColor.B)
            Case 21 : CustomTemp = CStr(COL_MIRANDA01A.BackColor.R) & ", " & CStr(COL_MIRANDA01A.BackColor.G) & ", " & CStr(COL_MIRANDA01A.BackColor.B)
        End Select

        Return (CustomTemp)
    End Function

    Private Sub COL_MIX_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_MIX.DragDrop
        On Error Resume Next
        ' The payload is read before its presence is checked; the If below keeps a missing payload
        ' from being used.
        Dim strText As String = CStr(e.Data.GetData("XIColor", False))

        If e.Data.GetDataPresent("XIColor") Then
            ' The payload carries a fourth element, the source control's name, e.g. "12, 200, 34,
            ' COL_MIX" splits into four parts. Only the first three are used as red, green and
            ' blue.
            Dim MyArray() As String = Split(strText, ", ")
            sender.BackColor = Color.FromArgb(CInt(MyArray(0)), CInt(MyArray(1)), CInt(MyArray(2)))
            ' Passes 0 as the fourth argument, where a drop on a palette swatch passes 1.
            UpdatePlate(CInt(MyArray(0)), CInt(MyArray(1)), CInt(MyArray(2)), 0, XI_COLINDEX)
        End If
        ' The effect is reset after the drop, so the final effect reported back to DoDragDrop is
        ' None.
        e.Effect = DragDropEffects.None
    End Sub
    Private Sub COL_MIX_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_MIX.DragEnter
        On Error Resume Next
        Dim dData As String
        ' The payload is attached only when the control being entered is the one whose name was
        ' recorded at MouseDown. Because a drag first enters its own source, the data is set from
        ' the source's color.
        Select Case XI_DragCheckName
            Case sender.Name
                dData = sender.BackColor.R & ", " & sender.BackColor.G & ", " & sender.BackColor.B & ", " & XI_DragCheckName
                e.Data.SetData("XIColor", False, dData)
        End Select
    End Sub
    Private Sub COL_MIX_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_MIX.DragOver
        On Error Resume Next
        ' Without an "XIColor" payload the effect keeps its default and the drop is refused.
        If e.Data.GetDataPresent("XIColor") Then e.Effect = DragDropEffects.Move
    End Sub
    Private Sub COL_MIX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_MIX.MouseDown
        On Error Resume Next
        ' The source name has to be stored before DoDragDrop starts, because DragEnter reads it
        ' during the drag.
        XI_DragCheckName = sender.Name
        COL_MIX.DoDragDrop(COL_MIX, DragDropEffects.Move)
    End Sub
    Private Sub COL_RED_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles COL_RED.Scroll
        On Error Resume Next
        ' The old label text is captured before it is overwritten so the undo record can hold both
        ' values.
        Dim strOldName As String = LAB_RED.Text
        LAB_RED.Text = CStr(COL_RED.Value)
        ' XI_ColorPlate reads the labels rather than the track bars, so the label must be updated
        ' before this call.
        XI_ColorPlate()
        XIUndoCreate(COL_RED.Name, strOldName, LAB_RED.Text, XI_COLINDEX)
        COL_RED.Focus()
    End Sub
    Private Sub COL_GREEN_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles COL_GREEN.Scroll
        On Error Resume Next
        Dim strOldName As String = LAB_GREEN.Text
        LAB_GREEN.Text = CStr(COL_GREEN.Value)
        XI_ColorPlate()
        XIUndoCreate(COL_GREEN.Name, strOldName, LAB_GREEN.Text, XI_COLINDEX)
        COL_GREEN.Focus()
    End Sub
    Private Sub COL_BLUE_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles COL_BLUE.Scroll
        On Error Resume Next
        Dim strOldName As String = LAB_BLUE.Text
        LAB_BLUE.Text = CStr(COL_BLUE.Value)
        XI_ColorPlate()
        XIUndoCreate(COL_BLUE.Name, strOldName, LAB_BLUE.Text, XI_COLINDEX)
        COL_BLUE.Focus()
    End Sub
    Public Sub XI_ColorPlate()
        On Error Resume Next
        Select Case XI_COLINDEX
            ' Index 0 means no swatch is selected, so nothing is painted.
            Case 0 : Exit Sub
        End Select
        ' XI_PlateRelease acts as a one-shot gate. This method only ever clears it, so other code
        ' must set it True again before the next repaint can happen.
        Select Case XI_PlateRelease
            Case False : Exit Sub
            Case True : XI_PlateRelease = False
        End Select
        XI_56AS8 = 1


        ' If a label holds non-numeric text, the failing CInt is skipped and the variable keeps
        ' its initial 0.
        Dim lRED As Integer = CInt(LAB_RED.Text)
        Dim lGREEN As Integer = CInt(LAB_GREEN.Text)
        Dim lBLUE As Integer = CInt(LAB_BLUE.Text)

        ' Each component is clamped to its track bar's range. For example, with a Maximum of 255 a
        ' label reading 300 becomes 255.
        Select Case lRED
            Case Is < COL_RED.Minimum : lRED = COL_RED.Minimum
            Case Is > COL_RED.Maximum : lRED = COL_RED.Maximum
        End Select
        Select Case lGREEN
            Case Is < COL_GREEN.Minimum : lGREEN = COL_GREEN.Minimum
            Case Is > COL_GREEN.Maximum : lGREEN = COL_GREEN.Maximum
        End Select
        Select Case lBLUE
            Case Is < COL_BLUE.Minimum : lBLUE = COL_BLUE.Minimum
            Case Is > COL_BLUE.Maximum : lBLUE = COL_BLUE.Maximum
        End Select

        ' The pen only carries the color into COL_MIX and is disposed right after.
        Dim NewPen = New Pen(Color.FromArgb(lRED, lGREEN, lBLUE))

        LMM.Text = CStr(XI_COLINDEX) & "."
        COL_MIX.BackColor = NewPen.Color
        NewPen.Dispose()
        ' The selected swatch takes the mixer's color. An index above 21 updates only the mixer.
        Select Case XI_COLINDEX
            Case 1 : COL_CUSTOM01A.BackColor = COL_MIX.BackColor
            Case 2 : COL_CUSTOM02A.BackColor = COL_MIX.BackColor
            Case 3 : COL_CUSTOM03A.BackColor = COL_MIX.BackColor
            Case 4 : COL_CUSTOM04A.BackColor = COL_MIX.BackColor
            Case 5 : COL_CUSTOM05A.BackColor = COL_MIX.BackColor
            Case 6 : COL_CUSTOM06A.BackColor = COL_MIX.BackColor
            Case 7 : COL_CUSTOM07A.BackColor = COL_MIX.BackColor
            Case 8 : COL_CUSTOM08A.BackColor = COL_MIX.BackColor
            Case 9 : COL_CUSTOM09A.BackColor = COL_MIX.BackColor
            Case 10 : COL_ASTON01A.BackColor = COL_MIX.BackColor
            Case 11 : COL_ASTON02A.BackColor = COL_MIX.BackColor
            Case 12 : COL_ASTON03A.BackColor = COL_MIX.BackColor
            Case 13 : COL_CRAZY01A.BackColor = COL_MIX.BackColor
            Case 14 : COL_CRAZY02A.BackColor = COL_MIX.BackColor
            Case 15 : COL_CRAZY03A.BackColor = COL_MIX.BackColor
            Case 16 : COL_CRAZY04A.BackColor = COL_MIX.BackColor
            Case 17 : COL_IMAGE01A.BackColor = COL_MIX.BackColor
            Case 18 : COL_IMAGE02A.BackColor = COL_MIX.BackColor
            Case 19 : COL_IMAGE03A.BackColor = COL_MIX.BackColor
            Case 20 : COL_CUSTOM10A.BackColor = COL_MIX.BackColor
            Case 21 : COL_MIRANDA01A.BackColor = COL_MIX.BackColor
        End Select

        ' Pending UI messages are processed before the stream colors are set, and again before the
        ' preview is rebuilt, so repaints show between these steps.
        Application.DoEvents()

        SetStreamColors()

        Application.DoEvents()

        XIPreviewBuildUpdate()
    End Sub
    ''' <summary>
    ''' Dropping on palette swatch 1 records an undo entry and then applies the dropped color to the
    ''' swatch.
    ''' </summary>
    Private Sub COL_CUSTOM01A_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_CUSTOM01A.DragDrop
        On Error Resume Next
        Dim strText As String = CStr(e.Data.GetData("XIColor", False))

        If e.Data.GetDataPresent("XIColor") Then
            Dim MyArray() As String = Split(strText, ", ")
            ' The undo entry is built before BackColor changes, so it holds the old color first
            ' and the dropped color second, both as "R, G, B".
            XIUndoCreate("CustomColors", CStr(sender.BackColor.R & ", " & sender.BackColor.G & ", " & sender.BackColor.B), CStr(MyArray(0) & ", " & MyArray(1) & ", " & MyArray(2)), 1)
            sender.BackColor = Color.FromArgb(CInt(MyArray(0)), CInt(MyArray(1)), CInt(MyArray(2)))
            UpdatePlate(CInt(MyArray(0)), CInt(MyArray(1)), CInt(MyArray(2)), 1, XI_COLINDEX)
        End If
        e.Effect = DragDropEffects.None
    End Sub
    ''' <summary>
    ''' Works like the mixer's DragEnter: it attaches this swatch's color only when the recorded
    ''' drag source name matches its own.
    ''' </summary>
    Private Sub COL_CUSTOM01A_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_CUSTOM01A.DragEnter
        On Error Resume Next
        Dim dData As String
        Select Case XI_DragCheckName
            Case sender.Name
                dData = sender.BackColor.R & ", " & sender.BackColor.G & ", " & sender.BackColor.B & ", " & XI_DragCheckName
                e.Data.SetData("XIColor", False, dData)
        End Select
    End Sub
    ''' <summary>
    ''' Allows a move only when an "XIColor" payload is present.
    ''' </summary>
    Private Sub COL_CUSTOM01A_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_CUSTOM01A.DragOver
        On Error Resume Next
        If e.Data.GetDataPresent("XIColor") Then e.Effect = DragDropEffects.Move
    End Sub

#End Region
End Class
