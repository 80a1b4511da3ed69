' Fills the main form's page-info labels from shared state. SharedControl picks the status text
' for LFP, and CurrentListView picks which list view object supplies the four paging labels. All
' seven list view objects expose the same paging members, so the cases differ only in which object
' is read.
Imports System.Math
Imports System.IO
Imports DrareLor
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Pageinfo"

    Private Sub XIGetPageInfo()                                             ' retrieves information to be showed on the pageinfo
        ' Any exception while reading a member or setting a label is skipped and execution
        ' continues with the next statement. A failing line therefore leaves its label showing old
        ' text while the others still update.
        On Error Resume Next

        ' Cases 1 and 2 build identical text ending in an ellipsis, and case 3 uses a different
        ' member pair with no ellipsis. Any other value leaves LFP unchanged.
        Select Case SharedControl
            Case 1
                Me.LFP.Text = Languages.XV_69XI0 & " " & Stream.XI_69XI0 & "..."
            Case 2
                Me.LFP.Text = Languages.XV_69XI0 & " " & Stream.XI_69XI0 & "..."
            Case 3
                Me.LFP.Text = Languages.LM_55UG0 & " " & Stream.XI_55UG0
        End Select

        ' A value outside 1 to 7 leaves all four paging labels showing their previous text.
        Select Case CurrentListView
            Case 1
                ' With ShowingFrom 11 and ShowingTo 20, LAO reads "s11/20". Each label carries a
                ' one-letter prefix before its numbers.
                Me.LAO.Text = "s" & XIListViewSkins.XI_ShowingFrom & "/" & XIListViewSkins.XI_ShowingTo
                Me.LBO.Text = "c" & XIListViewSkins.XI_RowSelected
                Me.LCO.Text = "e" & XIListViewSkins.XI_RowsCount
                ' Page 2 of 5 shows as "p2/5".
                Me.LDO.Text = "p" & XIListViewSkins.XI_PageCurrent & "/" & XIListViewSkins.XI_PageCount

            Case 2
                Me.LAO.Text = "s" & XIListViewSomething.XI_ShowingFrom & "/" & XIListViewSomething.XI_ShowingTo
                Me.LBO.Text = "c" & XIListViewSomething.XI_RowSelected
                Me.LCO.Text = "e" & XIListViewSomething.XI_RowsCount
                Me.LDO.Text = "p" & XIListViewSomething.XI_PageCurrent & "/" & XIListViewSomething.XI_PageCount

            Case 3
                Me.LAO.Text = "s" & XIListViewStyle.XI_ShowingFrom & "/" & XIListViewStyle.XI_ShowingTo
                Me.LBO.Text = "c" & XIListViewStyle.XI_RowSelected
                Me.LCO.Text = "e" & XIListViewStyle.XI_RowsCount
                Me.LDO.Text = "p" & XIListViewStyle.XI_PageCurrent & "/" & XIListViewStyle.XI_PageCount

            Case 4
                Me.LAO.Text = "s" & XIListViewRecent.XI_ShowingFrom & "/" & XIListViewRecent.XI_ShowingTo
                Me.LBO.Text = "c" & XIListViewRecent.XI_RowSelected
                Me.LCO.Text = "e" & XIListViewRecent.XI_RowsCount
                Me.LDO.Text = "p" & XIListViewRecent.XI_PageCurrent & "/" & XIListViewRecent.XI_PageCount

            Case 5
                Me.LAO.Text = "s" & XIListViewTemplates.XI_ShowingFrom & "/" & XIListViewTemplates.XI_ShowingTo
                Me.LBO.Text = "c" & XIListViewTemplates.XI_RowSelected
                Me.LCO.Text = "e" & XIListViewTemplates.XI_RowsCount
                Me.LDO.Text = "p" & XIListViewTemplates.XI_PageCurrent & "/" & XIListViewTemplates.XI_PageCount

            Case 6
                Me.LAO.Text = "s" & XIListViewFont.XI_ShowingFrom & "/" & XIListViewFont.XI_ShowingTo
                Me.LBO.Text = "c" & XIListViewFont.XI_RowSelected
                Me.LCO.Text = "e" & XIListViewFont.XI_RowsCount
                Me.LDO.Text = "p" & XIListViewFont.XI_PageCurrent & "/" & XIListViewFont.XI_PageCount

            Case 7
                Me.LAO.Text = "s" & XIListViewText.XI_ShowingFrom & "/" & XIListViewText.XI_ShowingTo
                Me.LBO.Text = "c" & XIListViewText.XI_RowSelected
                Me.LCO.Text = "e" & XIListViewText.XI_RowsCount
                Me.LDO.Text = "p" & XIListViewText.XI_PageCurrent & "/" & XIListViewText.XI_PageCount

        End Select

    End Sub

#End Region

End Class
