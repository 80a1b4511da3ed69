' Refills the replacement-text list view from Stream.XITextColl: it clears the rows, adds a fixed
' "None" row, turns each stored entry into one row, then builds the list unsorted.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports XI.Buildings
Imports BrateNor.XI.Buildings.BuildingFunctions
Imports DrareLor

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Sub AddTextFun()
        ' code to add new replacement text...
        On Error Resume Next
        Dim mI As Integer = 0
        Dim mArray() As String
        Dim m_Data As String
        With XIListViewText
            .XI_RowsClear(False)
            .XI_RowsCreate(vbTab & "None" & vbTab & "Left" & vbTab & "{None}" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "{XRS}{XIB16x16}", 3, "{XITextStyle}", 0, "", False)
            For Each m_Data In Stream.XITextColl
                mI = mI + 1
                mArray = Split(m_Data.ToString(), "=")
                ' An entry "a=b=c" becomes columns b, c, a; with fewer than two "=" the index
                ' fails and On Error Resume Next skips that row.
                .XI_RowsCreate(vbTab & mArray(1) & vbTab & mArray(2) & vbTab & mArray(0) & vbTab, "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "{XRS}{XIB16x16}", 3, "{XITextStyle}", 0, "", False)
            Next
            ' SortOrder.None keeps insertion order, so "None" stays first.
            .XI_RowsBuild(SortOrder.None, 0, True)
        End With
    End Sub


End Class
