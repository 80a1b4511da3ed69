' Windows Forms under Mono takes one thread at a time, so the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The control reports each user action to its host form's XIListViewCommand, under the name of
''' the action.
''' </summary>
Public Class SearchReportTests

    Public Class Host
        Inherits Form

        ''' <summary>
        ''' The codes are kept in the order they arrive, so a test can check both which actions were
        ''' reported and in what sequence.
        ''' </summary>
        Public ReadOnly Codes As New List(Of String)

        Public Sub XIListViewCommand(ByVal XIListView As Object, ByVal e As PreviewKeyDownEventArgs, ByVal XIPrimaryCode As String, ByVal XIPrimaryText As String, ByVal XIPrimaryIndex As Integer, ByVal XISecondaryText As String)
            Codes.Add(XIPrimaryCode)
        End Sub
    End Class

    <Fact>
    Public Sub AFoundSearchIsReportedAsXIPageSearch()
        Dim Form As New Host With {.Width = 640, .Height = 480}
        Dim List As New DrareLor.DrareLor With {.Dock = DockStyle.Fill}
        Form.Controls.Add(List)
        ' The form is shown and events are pumped before searching, so the list is laid out as it
        ' would be for a user.
        Form.Show()
        With List
            .XI_HeadsCreate(.XI_HeadStatic, 200, "Fruit")
            .XI_HeadsBuild()
            .XI_RowsCreate("pear")
            .XI_RowsCreate("fig")
            .XI_RowsBuild(SortOrder.None)
        End With
        Application.DoEvents()
        ' With SortOrder.None the rows keep their creation order, so "fig" is found at index 1.
        ' The search is reported first as XIPageSearch, then as XIGetText.
        Assert.Equal(1, List.XI_PageSearch("fig"))
        Assert.Equal({"XIPageSearch", "XIGetText"}, Form.Codes)
        Form.Close()
    End Sub

    <Fact>
    Public Sub ABackwardSearchFromTheSecondPageSelectsAMatchOnTheFirst()
        Dim Form As New Host With {.Width = 640, .Height = 480}
        Dim List As New DrareLor.DrareLor With {.Dock = DockStyle.Fill}
        Form.Controls.Add(List)
        Form.Show()
        With List
            .XI_SystemBasic("CoolCube", 20, 3)
            .XI_HeadsCreate(.XI_HeadStatic, 200, "Fruit")
            .XI_HeadsBuild()
            For Each Row As String In {"pear", "fig", "plum", "lime", "kiwi"}
                .XI_RowsCreate(Row)
            Next
            .XI_RowsBuild(SortOrder.None)
        End With
        Application.DoEvents()
        ' For the same row, the search returns 1 but XI_RowSelected reads back 2, so the two
        ' values cannot be used in place of each other.
        Assert.Equal(1, List.XI_PageSearch("fig", "All", 2, False, False))
        Assert.Equal(1, List.XI_PageCurrent)
        Assert.Equal(2, List.XI_RowSelected)
        Form.Close()
    End Sub

End Class
