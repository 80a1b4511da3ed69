' Gives the main form's list views and their panels a common look and hover behaviour. Four panels
' (LFM, LGM, LHM, LIM) set their back colour to BBQ's colour on mouse move, and nine panels (LAM
' to LIM) paint themselves through XIListViewGuide, first FolioEffect and then BodyWave.
' XI_NewBuild is the entry point: it runs XIListViewSetup, which gives seven list views a shared
' font name, size, row gradient and pens, then calls XIHeadsCreate and XIMenuCreate. Every routine
' uses On Error Resume Next, so a statement that fails is skipped and the next one still runs.
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports DrareLor.DrareLor

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region "   XIListViewSetup   "

	''' <summary>
	''' Because sender is typed Object, Height and BackColor are resolved late, at run time. The
	''' colour is assigned only when it differs from BBQ.Color, so repeated mouse moves over a panel
	''' that already has that colour assign nothing.
	''' </summary>
	Private Sub LFM_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LFM.MouseMove
		' If sender lacks a property used below, the failing statement is skipped instead of
		' raising an error inside the event.
		On Error Resume Next
		Select Case sender.Height
			Case 30
		End Select

		' CType turns the late-bound BackColor into a Color, so Case BBQ.Color is an equality
		' test. The empty first case makes a match do nothing.
		Select Case CType(sender.BackColor, Color)
			Case BBQ.Color
			Case Else
				sender.BackColor = BBQ.Color
		End Select
	End Sub

	''' <summary>
	''' Same logic as LFM_MouseMove, for LGM.
	''' </summary>
	Private Sub LGM_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LGM.MouseMove
		On Error Resume Next
		Select Case sender.Height
			Case 30
		End Select

		Select Case CType(sender.BackColor, Color)
			Case BBQ.Color
			Case Else
				sender.BackColor = BBQ.Color
		End Select
	End Sub

	''' <summary>
	''' Same logic as LFM_MouseMove, for LHM.
	''' </summary>
	Private Sub LHM_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LHM.MouseMove
		On Error Resume Next
		Select Case sender.Height
			Case 30
		End Select

		Select Case CType(sender.BackColor, Color)
			Case BBQ.Color
			Case Else
				sender.BackColor = BBQ.Color
		End Select
	End Sub

	''' <summary>
	''' Same logic as LFM_MouseMove, for LIM.
	''' </summary>
	Private Sub LIM_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LIM.MouseMove
		On Error Resume Next
		Select Case sender.Height
			Case 30
		End Select

		Select Case CType(sender.BackColor, Color)
			Case BBQ.Color
			Case Else
				sender.BackColor = BBQ.Color
		End Select
	End Sub

#End Region


#Region "   XIPaint   "

	''' <summary>
	''' Both effects draw on the same Graphics from e, and BodyWave runs second, so it is drawn over
	''' FolioEffect's output. All nine Paint handlers pass identical arguments, so a change to one
	''' panel's look must be made in its own handler.
	''' </summary>
	Private Sub LAM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LAM.Paint
		' If FolioEffect throws, BodyWave is still attempted.
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

	Private Sub LBM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LBM.Paint
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

	Private Sub LCM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LCM.Paint
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

	Private Sub LDM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LDM.Paint
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

	Private Sub LEM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LEM.Paint
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

	Private Sub LFM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LFM.Paint
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

	Private Sub LGM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LGM.Paint
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

	Private Sub LHM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LHM.Paint
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

	Private Sub LIM_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles LIM.Paint
		On Error Resume Next
		XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, True, True, 30)
		XIListViewGuide.BodyWave(sender, e, 45, BBF, 5, True, True)
	End Sub

#End Region


#Region "   XIListViewSetup   "

	''' <summary>
	''' The loading screen's "Preview and Build Section" step: sets up the program's lists.
	''' </summary>
	Public Sub XI_NewBuild()
		' Any error raised during setup is swallowed here as well as inside XIListViewSetup.
		On Error Resume Next
		XIListViewSetup()
	End Sub

	Private Sub XIListViewSetup()
		On Error Resume Next

		' fm and fs are passed to every list view below. The size goes in as the string "14".
		Dim fm As String = "PowerGrid"
		Dim fs As String = "14"

		Dim PBK As Pen = New Pen(Color.FromArgb(pbBralerio.BackColor.R, pbBralerio.BackColor.G, pbBralerio.BackColor.B))
		Dim BK As Pen = New Pen(Color.FromArgb(240, 240, 240))
		Dim CDK As Pen = New Pen(Color.FromArgb(62, 123, 175))
		Dim CDL As Pen = New Pen(Color.FromArgb(121, 152, 45))
		Dim PP As Pen = New Pen(Color.FromArgb(160, 85, 83))
		Dim CABPen As Pen = New Pen(Color.FromArgb(216, 218, 224))
		Dim CAA As Pen = New Pen(Color.FromArgb(222, 223, 219))
		Dim PPA As Pen = New Pen(Color.FromArgb(223, 213, 217))
		Dim CXAPen As Pen = New Pen(Color.FromArgb(236, 237, 242))

		' After these three assignments, CABPen, CAA and PPA all refer to the single CXAPen object
		' (236, 237, 242). The colours created above for those three names never reach a list
		' view.
		CABPen = CXAPen
		CAA = CXAPen
		PPA = CXAPen

		' The same value, 30, goes to each of the seven list views.
		Dim RowGradient As Integer = 30

		' Each list view is set up in the same order: row gradient, ThemesBasic, SystemBasic, then
		' ThemesAston (only for the first four views), and finally ThemesGrid.
		XIListViewSomething.XI_OverrideRowGradient = RowGradient
		XIListViewSomething.XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, False, True, Nothing, fs, False, True, True, True, True, False, False, True, 13, 2, 1, 3, CDK)
		XIListViewSomething.XI_SystemBasic(fm, 20, 9, True, True, True, True, False, True, False, False, False, False, True, True, True, True, False, True, 0)
		XIListViewSomething.XI_ThemesAston(CAB, BK, CABPen, True)
		XIListViewSomething.XI_ThemesGrid(CXA)

		XIListViewSkins.XI_OverrideRowGradient = RowGradient
		' Skins differs from XIListViewSomething in four places: 1 instead of 2 in ThemesBasic,
		' the CDL pen, 32 and 20 instead of 20 and 9 in SystemBasic, and False for SystemBasic's
		' fourth Boolean.
		XIListViewSkins.XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, False, True, Nothing, fs, False, True, True, True, True, False, False, True, 13, 1, 1, 3, CDL)
		XIListViewSkins.XI_SystemBasic(fm, 32, 20, True, True, True, False, False, True, False, False, False, False, True, True, True, True, False, True, 0)
		XIListViewSkins.XI_ThemesAston(CAB, BK, CAA, True)
		XIListViewSkins.XI_ThemesGrid(CXA)

		XIListViewStyle.XI_OverrideRowGradient = RowGradient
		' Style matches Skins except for the PP pen in ThemesBasic and PPA in ThemesAston, which
		' after the earlier assignment is the same CXAPen object.
		XIListViewStyle.XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, False, True, Nothing, fs, False, True, True, True, True, False, False, True, 13, 1, 1, 3, PP)
		XIListViewStyle.XI_SystemBasic(fm, 32, 20, True, True, True, False, False, True, False, False, False, False, True, True, True, True, False, True, 0)
		XIListViewStyle.XI_ThemesAston(CAB, BK, PPA, True)
		XIListViewStyle.XI_ThemesGrid(CXA)

		XIListViewRecent.XI_OverrideRowGradient = RowGradient
		' Recent matches XIListViewSomething except for the PP pen in ThemesBasic.
		XIListViewRecent.XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, False, True, Nothing, fs, False, True, True, True, True, False, False, True, 13, 2, 1, 3, PP)
		XIListViewRecent.XI_SystemBasic(fm, 20, 9, True, True, True, True, False, True, False, False, False, False, True, True, True, True, False, True, 0)
		XIListViewRecent.XI_ThemesAston(CAB, BK, CABPen, True)
		XIListViewRecent.XI_ThemesGrid(CXA)

		XIListViewFont.XI_OverrideRowGradient = RowGradient
		' Font, Text and Templates get no ThemesAston call. Otherwise they match
		' XIListViewSomething, with Templates using CDL in place of CDK.
		XIListViewFont.XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, False, True, Nothing, fs, False, True, True, True, True, False, False, True, 13, 2, 1, 3, CDK)
		XIListViewFont.XI_SystemBasic(fm, 20, 9, True, True, True, True, False, True, False, False, False, False, True, True, True, True, False, True, 0)
		XIListViewFont.XI_ThemesGrid(CXA)

		XIListViewText.XI_OverrideRowGradient = RowGradient
		XIListViewText.XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, False, True, Nothing, fs, False, True, True, True, True, False, False, True, 13, 2, 1, 3, CDK)
		XIListViewText.XI_SystemBasic(fm, 20, 9, True, True, True, True, False, True, False, False, False, False, True, True, True, True, False, True, 0)
		XIListViewText.XI_ThemesGrid(CXA)

		XIListViewTemplates.XI_OverrideRowGradient = RowGradient
		XIListViewTemplates.XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, False, True, Nothing, fs, False, True, True, True, True, False, False, True, 13, 2, 1, 3, CDL)
		XIListViewTemplates.XI_SystemBasic(fm, 20, 9, True, True, True, True, False, True, False, False, False, False, True, True, True, True, False, True, 0)
		XIListViewTemplates.XI_ThemesGrid(CXA)

		' Runs after all seven views are configured. Because errors resume, it runs even when one
		' of the calls above has failed.
		XIHeadsCreate()
		XIMenuCreate()
	End Sub

#End Region

End Class
