''' <summary>
''' Each test puts a DrareLor on a form, as a host program does, and sets it up in the four
''' steps the control paints on its empty face: themes, system, heads, rows. Three rows show
''' on a page, so the five rows below fill two pages.
''' </summary>
Public Class ListTests

    Private Shared ReadOnly Fruits() As String = {"pear" & vbTab & "3", "apple" & vbTab & "5", "plum" & vbTab & "1", "fig" & vbTab & "4", "kiwi" & vbTab & "2"}

    Private Shared Function HostList(Optional ByVal CheckBox As Integer = 0) As DrareLor.DrareLor
        Dim Host As New Form With {.Width = 640, .Height = 480}
        Dim List As New DrareLor.DrareLor With {.Dock = DockStyle.Fill}
        Host.Controls.Add(List)
        Host.Show()
        With List
            .XI_ThemesBasic()
            .XI_SystemBasic("CoolCube", 20, 3)
            .XI_HeadsClear()
            .XI_HeadsCreate(.XI_HeadStatic, 200, "Fruit")
            .XI_HeadsCreate(.XI_HeadStatic, 100, "Count")
            .XI_HeadsBuild()
            .XI_RowsClear()
            For Each Row As String In Fruits
                .XI_RowsCreate(Row, XIRowCheckBox:=CheckBox)
            Next
            .XI_RowsBuild(SortOrder.None)
        End With
        ' A row is selectable only once it has been painted, as it is under a running message loop.
        Application.DoEvents()
        Return List
    End Function

    ' The first cell of the row at a 1-based position in the whole list.
    Private Shared Function FirstCell(ByVal List As DrareLor.DrareLor, ByVal Index As Integer) As String
        Return Split(List.XI_RowTextGet(Index), vbTab)(0)
    End Function

    <Fact>
    Public Sub BuiltListShowsItsHeadsRowsAndPages()
        Dim List = HostList()
        Assert.Equal(2, List.XI_HeadsCount)
        Assert.Equal(5, List.XI_RowsCount)
        Assert.Equal(2, List.XI_PageCount)
        Assert.Equal(1, List.XI_PageCurrent)
        Assert.Equal("pear", FirstCell(List, 1))
    End Sub

    <Fact>
    Public Sub SortingByTheSecondHeadOrdersTheRowsByIt()
        Dim List = HostList()
        List.XI_RowsBuild(SortOrder.Descending, 2)
        Assert.Equal({"apple", "fig", "pear", "kiwi", "plum"}, Enumerable.Range(1, 5).Select(Function(I) FirstCell(List, I)))
    End Sub

    <Fact>
    Public Sub PageSearchFindsARowOnTheSecondPage()
        Dim List = HostList()
        Assert.Equal(1, List.XI_PageSearch("fig"))
        Assert.Equal(4, List.XI_RowSelected)
        Assert.Equal(2, List.XI_PageCurrent)
    End Sub

    <Fact>
    Public Sub PagingForwardAndBackMovesThePage()
        Dim List = HostList()
        List.XI_PageGoNext()
        Assert.Equal(2, List.XI_PageCurrent)
        Assert.Equal(4, List.XI_ShowingFrom)
        List.XI_PageGoBack()
        Assert.Equal(1, List.XI_PageCurrent)
        Assert.Equal(1, List.XI_ShowingFrom)
    End Sub

    <Fact>
    Public Sub RemovingTheSelectedRowTakesItOutOfTheList()
        Dim List = HostList()
        List.XI_RowSelect(2)
        List.XI_RowRemove()
        Assert.Equal(4, List.XI_RowsCount)
        Assert.Equal({"pear", "plum", "fig", "kiwi"}, Enumerable.Range(1, 4).Select(Function(I) FirstCell(List, I)))
    End Sub

    <Fact>
    Public Sub SelectingARowOnTheFirstPageFromTheSecondOpensTheFirst()
        Dim List = HostList()
        List.XI_PageGoNext()
        List.XI_RowSelect(2)
        Assert.Equal(1, List.XI_PageCurrent)
        Assert.Equal(2, List.XI_RowSelected)
    End Sub

    <Fact>
    Public Sub AHeadClickKeepsTheSelectedRowWhereTheSortPutsIt()
        Dim List = HostList()
        List.XI_RowSelect(5)
        Dim Heads = Child(List, "BralerioHeads")
        Raise(Heads, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 50, 10, 0))
        Raise(Heads, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 50, 10, 0))
        ' The host's answer to XIHeadsClick, as BrateNor's: kiwi sorts third, the last row of page 1.
        List.XI_RowsBuild(SortOrder.Ascending, 1, True)
        List.XI_SortTrack(False)
        Assert.Equal(1, List.XI_PageCurrent)
        Assert.Equal(3, GetType(DrareLor.DrareLor).GetField("RowSelected", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(List))
        Assert.Equal("kiwi", FirstCell(List, 3))
    End Sub

    <Fact>
    Public Sub CheckingTheLastRowOfAPageTwiceKeepsItsTextAndUnchecksIt()
        Dim List = HostList(CheckBox:=1)
        Dim Text As String = List.XI_RowTextGet(3)
        List.XI_RowSelect(3)
        List.XI_RowCheckSet()
        Assert.Equal(Text, List.XI_RowCheckGet(3))
        List.XI_RowCheckSet()
        Assert.Null(List.XI_RowCheckGet(3))
        Assert.Equal(Text, List.XI_RowTextGet(3))
    End Sub

End Class
