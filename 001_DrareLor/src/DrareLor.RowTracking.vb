' Manages the selected row of the list control and defers redraws and queued actions through a
' one-shot timer. XI_RowTrack stores the new selection, starts the scroll timer when the row sits
' beyond the visible band, and queues a repaint. TmSensitive_Tick then runs whichever action
' SensitiveCode names. Callers set SensitiveCode before enabling TmSensitive, and each tick
' consumes it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class DrareLor
	Inherits System.Windows.Forms.UserControl
	
	
	Private Sub XI_RowTrack(ByVal Inx As Integer, ByVal AutoTrack As Boolean, Optional ByVal KeyName As String = "")
		Dim ChkTop As Integer
		Dim TopNearIndex As Integer
		Dim BottomNearIndex As Integer
		
		' Any runtime error skips only the failing statement, and the rest of the method still
		' runs.
		On Error Resume Next
		
		' Gives the number of whole rows that fit, minus two. For example, a height of 400 and a
		' row height of 20 give 20 - 2 = 18.
		ScrollArray = VB.Int(BralerioItems.Height / XI_DrawHeight) - 2
		AutoTrackIndex = False
		' With auto-track and selection tracking both on, a selected index past the visible rows
		' starts a downward scroll and returns before the selection or repaint is updated.
		Select Case AutoTrack
			Case True
				Select Case XI_TrackSelected
					Case True
						Select Case ScrollArray
							Case Is < SelectedIndex
								AutoTrackIndex = True
								ScrollUp = False
								TmScroll.Interval = 1
								TmScroll.Enabled = True
								Exit Sub
						End Select
				End Select
		End Select
		' Reaching the first row scrolls up, and reaching the last shown row scrolls down.
		Select Case Inx
			Case 1
				CheckHeadsControl()
				AutoTrackIndex = True
				ScrollUp = True
				TmScroll.Interval = 1
				TmScroll.Enabled = True
			Case XI_RowsShows
				AutoTrackIndex = True
				ScrollUp = False
				TmScroll.Interval = 1
				TmScroll.Enabled = True
		End Select
		Select Case KeyName
			Case "Up"
				AutoTrackIndex = False
				' Converts the list's top offset into rows. For example, a Top of -100 with a row
				' height of 20 gives Int(-5) - 2 = -7.
				TopNearIndex = VB.Int(BralerioItems.Top / XI_DrawHeight) - 2
				' Through string conversion this strips the minus sign, so -7 becomes 7.
				TopNearIndex = VB.Replace(TopNearIndex, "-", "")
				Select Case TopNearIndex
					Case Is > Inx
						ScrollUp = True
						TmScroll.Interval = 1
						TmScroll.Enabled = True
				End Select
			Case "Down"
				AutoTrackIndex = False
				ChkTop = VB.Int(BralerioItems.Top / XI_DrawHeight) - 1
				ChkTop = VB.Replace(ChkTop, "-", "")
				BottomNearIndex = VB.Int(BralerioItems.Height / XI_DrawHeight) - 1
				' The row height without its extra spacing chooses how many rows are held back
				' from the bottom edge.
				Select Case XI_DrawHeight - XI_OverrideRowSpacing
					Case 16
						BottomNearIndex = VB.Int(BralerioItems.Height / XI_DrawHeight) - 3
					Case 20
						BottomNearIndex = VB.Int(BralerioItems.Height / XI_DrawHeight) - 3
					Case 24
						BottomNearIndex = VB.Int(BralerioItems.Height / XI_DrawHeight) - 3
					Case 32
						BottomNearIndex = VB.Int(BralerioItems.Height / XI_DrawHeight) - 1
					Case 48
						BottomNearIndex = VB.Int(BralerioItems.Height / XI_DrawHeight) - 3
					Case Else
						BottomNearIndex = VB.Int(BralerioItems.Height / XI_DrawHeight) - 2
				End Select
				BottomNearIndex = VB.Replace(BottomNearIndex, "-", "")
				' Scrolls down when the row's position relative to the top offset passes the
				' bottom threshold.
				Select Case BottomNearIndex
					Case Is < Inx - ChkTop
						ScrollUp = False
						TmScroll.Interval = 1
						TmScroll.Enabled = True
				End Select
		End Select
		' With no drawn rows, the current selection is left as it is.
		Select Case DrawRowsCount
			Case 0
			Case Else
				SelectedIndex = Inx
				RowSelected = SelectedIndex
				GetPageInfo()
		End Select
		' A repaint is queued only when none is pending, so rapid calls collapse into one. Speeds
		' 2 to 8 map to delays from 70 down to 10 ms, and any other value uses 80 ms.
		Select Case TmSensitive.Enabled
			Case False
				Select Case XI_UpdateSpeed
					Case 2
						SensitiveCode = "XIUpdate"
						TmSensitive.Enabled = True
						TmSensitive.Interval = 70
						Exit Sub
					Case 3
						SensitiveCode = "XIUpdate"
						TmSensitive.Enabled = True
						TmSensitive.Interval = 60
						Exit Sub
					Case 4
						SensitiveCode = "XIUpdate"
						TmSensitive.Enabled = True
						TmSensitive.Interval = 50
						Exit Sub
					Case 5
						SensitiveCode = "XIUpdate"
						TmSensitive.Enabled = True
						TmSensitive.Interval = 40
						Exit Sub
					Case 6
						SensitiveCode = "XIUpdate"
						TmSensitive.Enabled = True
						TmSensitive.Interval = 30
						Exit Sub
					Case 7
						SensitiveCode = "XIUpdate"
						TmSensitive.Enabled = True
						TmSensitive.Interval = 20
						Exit Sub
					Case 8
						SensitiveCode = "XIUpdate"
						TmSensitive.Enabled = True
						TmSensitive.Interval = 10
						Exit Sub
				End Select
				SensitiveCode = "XIUpdate"
				TmSensitive.Enabled = True
				TmSensitive.Interval = 80
		End Select
	End Sub
	''' <summary>
	''' Runs the single action named in SensitiveCode after the delay chosen by its caller.
	''' </summary>
	Private Sub TmSensitive_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmSensitive.Tick
		On Error Resume Next
		' Disabling first makes each queued action fire only once.
		TmSensitive.Enabled = False
		Select Case SensitiveCode
			Case "XISetCheckBox"
				' A code of 1 passes False and a code of 2 passes True. The code is then cleared.
				Select Case XI_CheckBoxCode
					Case 1
						CommandCentral("XICheckBox", False)
					Case 2
						CommandCentral("XICheckBox", True)
				End Select
				XI_CheckBoxCode = 0
			Case "XIEditDone"
				XI_EditEnd()
				TmFocus.Interval = 300
				TmFocus.Enabled = True
			Case "XIUpdate"
				BralerioItems.Invalidate()
			Case "PageMouseMove"
				Select Case XI_ControlsDisable
					Case False
						BralerioConPaeA.Refresh()
						BralerioConPaeB.Refresh()
						BralerioConPaeC.Refresh()
						BralerioConPaeD.Refresh()
				End Select
			Case "ItemsMouseMove"
				XI_Redraw((False), (True))
			Case "HeadsMouseMove"
				HeadMouseMove = True
				BralerioHeads.Invalidate()
			Case "HeadsMouseLeave"
				HeadMouseMove = False
				BralerioHeads.Refresh()
			Case "XIMenuClick"
				CommandCentral("XIMenuClick", MenuText)
			Case "ForceDoubleClick"
				DoubleClickCount = 1
			' After a resize, the selection is re-tracked only in mode "B" with tracking on, and
			' only when RowSelected is neither -1 nor 0 and SelectedIndex is not between -1 and 4.
			Case "MainResize"
				XI_MenuShow((False))
				Select Case XIRowsAssistent
					Case "B"
						Select Case XI_TrackSelected
							Case True
								Select Case RowSelected
									Case -1
										GoTo SuperError
									Case 0
										GoTo SuperError
								End Select
								Select Case SelectedIndex
									Case -1
										GoTo SuperError
									Case 0
										GoTo SuperError
									Case 1
										GoTo SuperError
									Case 2
										GoTo SuperError
									Case 3
										GoTo SuperError
									Case 4
										GoTo SuperError
								End Select
								XI_RowTrack((SelectedIndex), (True))
								' If re-tracking queued a repaint, returning here keeps "XIUpdate"
								' from being overwritten with "None".
								If TmSensitive.Enabled Then Exit Sub
						End Select
				End Select
		End Select
' Every path that queues nothing ends here, so a stray tick finds "None" and does nothing.
SuperError:
		SensitiveCode = "None"
	End Sub
End Class
