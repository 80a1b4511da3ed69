' Paints the main form's title bar, menu strip, panel frames and info panels, and handles pointer
' events that change hover colours, forward presses and moves to XIListViewGuide.XI_ZeviaMouse,
' and show or hide the XI_Elevation slider. Both pbPreview_MouseMove and pbBralerio_MouseMove
' write XI_Elevation.Visible, so the slider's visibility is shared state between them. Every
' handler begins with On Error Resume Next, so a failing call skips to the next statement instead
' of raising. Members of sender are reached through late binding, which needs Option Strict Off.
#Region "Option(s)..."
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math
Imports Microsoft.Win32
Imports DrareLor
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Custom Function(s)..."

#End Region

#Region "Designer(s)..."
#End Region

    ''' <summary>
    ''' A press always reaches XI_ZeviaMouse with the fifth argument True, while MouseMove passes
    ''' False and only does so when XIWindows is 1.
    ''' </summary>
    Private Sub XI_AX_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseDown
        On Error Resume Next
        XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)
    End Sub

    ''' <summary>
    ''' The current colour is compared first, so BackColor is assigned only when it differs from
    ''' BBX.Color.
    ''' </summary>
    Private Sub XI_AX_MouseLeave(sender As Object, e As System.EventArgs) Handles XI_AX.MouseLeave
        On Error Resume Next
        Select Case CType(sender.BackColor, Color)
            Case BBX.Color : Exit Sub
        End Select
        sender.BackColor = BBX.Color
    End Sub

    Private Sub XI_AX_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseMove
        On Error Resume Next
        ' Forwarding depends on XIWindows, but the hover colour below is applied whatever
        ' XIWindows holds; MouseLeave later restores BBX.Color.
        Select Case XIWindows
            Case 1 : XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
        End Select
        Select Case CType(sender.BackColor, Color)
            Case BBF.Color : Exit Sub
        End Select
        sender.BackColor = BBF.Color
    End Sub

    ''' <summary>
    ''' XI_BX forwards presses and moves the same way as XI_AX but never changes its colour.
    ''' </summary>
    Private Sub XI_BX_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseDown
        On Error Resume Next
        XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)
    End Sub

    Private Sub XI_BX_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseMove
        On Error Resume Next
        Select Case XIWindows
            Case 1 : XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
        End Select
    End Sub

    Private Sub pbBralerio_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles pbBralerio.MouseMove
        On Error Resume Next
        ' Moving over pbBralerio hides the elevation slider. Visible is read first so it is
        ' written only on change.
        Select Case XI_Elevation.Visible
            Case True : XI_Elevation.Visible = False
        End Select
    End Sub

    Private Sub pbBralerio_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles pbBralerio.Paint
        On Error Resume Next
        ' The background is drawn first so that the panel frames below land on top of it.
        XIListViewGuide.BodyHighLeft(sender, e, 24, CAA, 8, True, True)
        ' Panel positions are turned into pbBralerio coordinates by subtracting sender.Left and
        ' Top. This only lines up when the panels and pbBralerio share one parent. For example,
        ' plThemes.Left 10 and sender.Left 4 draw at x 6.
        e.Graphics.DrawRectangle(CXA, plThemes.Left - sender.Left - 0, plThemes.Top - sender.Top - 0, plThemes.Width - 1, plThemes.Height + 1)
        e.Graphics.DrawRectangle(CXA, plBralerio.Left - sender.Left - 0, plBralerio.Top - sender.Top - 0, plBralerio.Width - 1, plBralerio.Height + 1)
        e.Graphics.DrawRectangle(CXA, plStyle.Left - sender.Left - 0, plStyle.Top - sender.Top - 0, plStyle.Width - 1, plStyle.Height + 1)
        ' The last four frames start one pixel up and left and are one pixel wider than their
        ' panel, so they fall outside it. For example, with plPreview at x 100 and width 200, x is
        ' 99 and the width is 201, giving lines at 99 and 300 around panel pixels 100 to 299. The
        ' first three frames instead sit on their panel's own left and right edge pixels.
        e.Graphics.DrawRectangle(CXA, plPreview.Left - sender.Left - 1, plPreview.Top - sender.Top - 1, plPreview.Width + 1, plPreview.Height + 1)
        e.Graphics.DrawRectangle(CXA, plZavia.Left - sender.Left - 1, plZavia.Top - sender.Top - 1, plZavia.Width + 1, plZavia.Height + 1)
        e.Graphics.DrawRectangle(CXA, plInfo.Left - sender.Left - 1, plInfo.Top - sender.Top - 1, plInfo.Width + 1, plInfo.Height + 1)
        e.Graphics.DrawRectangle(CXA, plColors.Left - sender.Left - 1, plColors.Top - sender.Top - 1, plColors.Width + 1, plColors.Height + 1)
    End Sub

    Private Sub XI_AX_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles XI_AX.Paint
        On Error Resume Next
        ' The text starts at x 24, just past the 16-pixel icon drawn at x 7, which ends at 23.
        XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, False, True, 30)
        e.Graphics.DrawIcon(My.Resources.XIN16x16, 7, 7)

        ' Only the exact value "Not Registered" adds XI_VersionInfo to the title; any other code
        ' shows only the version type in parentheses.
        Select Case XIListViewBuild.XI_VersionCode
            Case "Not Registered"
                XIListViewGuide.FolioText(sender, e, Me.Text & " (" & XIListViewBuild.XI_VersionType & " - " & XIListViewBuild.XI_VersionInfo & "", 24, 7, Me.Font.Name, 8, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
            Case Else
                XIListViewGuide.FolioText(sender, e, Me.Text & " (" & XIListViewBuild.XI_VersionType & ")", 24, 7, Me.Font.Name, 8, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
        End Select

    End Sub

    Private Sub pbMenu_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles pbMenu.Paint
        On Error Resume Next
        XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, False, True, 30)
        ' The height of sender.Height + 20 pushes the bottom edge out of view, so only the top and
        ' sides of the frame show.
        e.Graphics.DrawRectangle(QAS, 0, 0, sender.Width - 1, sender.Height + 20)
    End Sub

    Private Sub XI_BX_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles XI_BX.Paint
        On Error Resume Next
        XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, False, True, 30)
        ' Only the red, green and blue of BackColor are copied, so the pen is opaque. The pen is
        ' made here and disposed after use, and On Error Resume Next still reaches Dispose if
        ' FolioDrop fails.
        Dim XIColors As New Pen(Color.FromArgb(sender.BackColor.R, sender.BackColor.G, sender.BackColor.B))
        ' The coordinates are measured from the right edge: with width 400, x runs from 300 to
        ' 350. The vertical span, from -10 to Height + 20, reaches past both the top and the
        ' bottom.
        XIListViewGuide.FolioDrop(sender, e, sender.Width - 100, -10, sender.Width - 50, sender.Height + 20, XIColors, True)
        XIColors.Dispose()
    End Sub

    Private Sub pbPreview_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbPreview.MouseMove
        On Error Resume Next
        ' The slider shows only while the pointer is in a bottom-left zone the size of
        ' XI_Elevation. For example, with pbPreview 300 high and XI_Elevation 40 by 20, it shows
        ' when e.Y > 280 and e.X < 40. Every branch reads Visible before writing it.
        Select Case e.Y
            Case Is > sender.Height - XI_Elevation.Height
                Select Case e.X
                    Case Is < XI_Elevation.Width
                        Select Case XI_Elevation.Visible
                            Case False : XI_Elevation.Visible = True
                        End Select
                    Case Else
                        Select Case XI_Elevation.Visible
                            Case True : XI_Elevation.Visible = False
                        End Select
                End Select
            Case Else
                Select Case XI_Elevation.Visible
                    Case True : XI_Elevation.Visible = False
                End Select
        End Select
    End Sub

    Private Sub pbPreview_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles pbPreview.Paint
        ' XID is never changed, so Case XID below matches when XIIndependent is True.
        Dim XID As Boolean = True

        On Error Resume Next
        ' Only this exact text triggers the early Exit Sub, which also skips the BodyWave call at
        ' the end.
        Select Case XIListViewBuild.XI_VersionInfo
            Case "Please buy this product for future use..."
                ' With a 256-pixel icon placed at Width - 140, the icon runs 116 pixels past the
                ' right edge.
                e.Graphics.DrawIcon(My.Resources.XIG256x256, sender.Width - 140, sender.Height - 260)
                XIListViewGuide.FolioText(sender, e, Languages.LA_03CA2 & vbNewLine _
                                          & vbNewLine & XIListViewBuild.XI_VersionType & "!", 0, 0, Me.Font.Name, 9, FontStyle.Bold, XIListViewBuild.XI_ColorHeadText, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                Exit Sub
            Case Else
                Select Case XIIndependent
                    Case False : XIListViewGuide.FolioText(sender, e, Languages.LV_03XI1 & "...", 0, 0, Me.Font.Name, 7, FontStyle.Bold, XIListViewBuild.XI_ColorHeadText, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                    Case XID
                        e.Graphics.DrawIcon(My.Resources.XIG256x256, sender.Width - 140, sender.Height - 260)
                        ' Both texts are centred vertically. The trailing blank lines lift this
                        ' one above centre, and the leading blank lines in the next call push the
                        ' second one below it.
                        XIListViewGuide.FolioText(sender, e, Languages.LV_09XI1 & vbNewLine & vbNewLine, 0, 0, Me.Font.Name, 9, FontStyle.Bold, XIListViewBuild.XI_ColorHeadText, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                        XIListViewGuide.FolioText(sender, e, vbNewLine & vbNewLine & Languages.LV_09XI2 & "  ", 0, 0, Me.Font.Name, 7, FontStyle.Bold, XIListViewBuild.XI_ColorHeadText, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                End Select
        End Select
        ' Reached in every case except the early exit, and drawn after the text, so it paints over
        ' it.
        XIListViewGuide.BodyWave(sender, e, 45, Pens.WhiteSmoke, 8, True, True)
    End Sub

    Private Sub pbZavia_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles pbZavia.Paint
        On Error Resume Next
        XIListViewGuide.BodyWave(sender, e, 45, Pens.WhiteSmoke, 8, True, True)
        ' The pen takes TAE's colour without alpha and is disposed at the end of this handler.
        Dim BXG As Pen = New Pen(Color.FromArgb(TAE.BackColor.R, TAE.BackColor.G, TAE.BackColor.B))
        ' Each box's Left, Top, Width and Height are passed unchanged, with no offset from sender,
        ' unlike the frames in pbBralerio_Paint.
        XIListViewGuide.FolioCase(sender, e, TAE.Left, TAE.Top, TAE.Width, TAE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TBE.Left, TBE.Top, TBE.Width, TBE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TCE.Left, TCE.Top, TCE.Width, TCE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TDE.Left, TDE.Top, TDE.Width, TDE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TEE.Left, TEE.Top, TEE.Width, TEE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TFE.Left, TFE.Top, TFE.Width, TFE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TLN.Left, TLN.Top, TLN.Width, TLN.Height, BXG, SSC)
        BXG.Dispose()
    End Sub

    Private Sub pbInfo_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles pbInfo.Paint
        On Error Resume Next
        XIListViewGuide.BodyWave(sender, e, 45, Pens.WhiteSmoke, 8, True, True)
        ' TAE is one of pbZavia's boxes, yet its colour is reused here, so the frames of both
        ' panels share one colour.
        Dim BXG As Pen = New Pen(Color.FromArgb(TAE.BackColor.R, TAE.BackColor.G, TAE.BackColor.B))
        XIListViewGuide.FolioCase(sender, e, TGE.Left, TGE.Top, TGE.Width, TGE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, THE.Left, THE.Top, THE.Width, THE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TIE.Left, TIE.Top, TIE.Width, TIE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TJE.Left, TJE.Top, TJE.Width, TJE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TKE.Left, TKE.Top, TKE.Width, TKE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TLE.Left, TLE.Top, TLE.Width, TLE.Height, BXG, SSC)
        XIListViewGuide.FolioCase(sender, e, TLM.Left, TLM.Top, TLM.Width, TLM.Height, BXG, SSC)
        BXG.Dispose()
    End Sub
End Class
