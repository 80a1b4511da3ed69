Imports System.Reflection

''' <summary>
''' A host form as a program that uses the control is one: the control reports a user's action by
''' calling the public XIListViewCommand of the form it sits on, which records it and, for dropped
''' rows and files, adds the row as BrateNor does.
''' </summary>
Public Class ListHost
    Inherits Form

    Public ReadOnly Reports As New List(Of String)

    Public Sub XIListViewCommand(ByVal XIListView As Object, ByVal e As PreviewKeyDownEventArgs, ByVal XIPrimaryCode As String, ByVal XIPrimaryText As String, ByVal XIPrimaryIndex As Integer, ByVal XISecondaryText As String)
        Reports.Add(XIListView & "|" & XIPrimaryCode & "|" & XISecondaryText)
        Select Case XIPrimaryCode
            Case "XIRowsDrop", "XIFilesDrop"
                CType(Controls(XIListView), DrareLor.DrareLor).XI_RowsCreate(XISecondaryText)
        End Select
    End Sub

    ' A list with no set-up yet, filling the shown host.
    Public Function AddEmptyList() As DrareLor.DrareLor
        Dim List As New DrareLor.DrareLor With {.Dock = DockStyle.Fill}
        Controls.Add(List)
        Show()
        Return List
    End Function

    ' A list set up in the four steps: one head, rows 20 pixels high, three to a page.
    Public Function AddList(ByVal Name As String, ByVal Dock As DockStyle, ByVal Rows() As String, Optional ByVal Style As String = "CoolCube",
                            Optional ByVal RowDrop As Boolean = False, Optional ByVal FileDrop As Boolean = False,
                            Optional ByVal Menu As Boolean = False, Optional ByVal CheckBox As Integer = 0) As DrareLor.DrareLor
        Dim List As New DrareLor.DrareLor With {.Name = Name, .Dock = Dock, .Width = 380}
        Controls.Add(List)
        Show()
        With List
            .XI_ThemesBasic()
            .XI_SystemBasic(Style, 20, 3, AllowRowDrop:=RowDrop, AllowFileDrop:=FileDrop, EnableMenu:=Menu)
            .XI_HeadsClear()
            .XI_HeadsCreate(.XI_HeadStatic, 200, "Fruit")
            .XI_HeadsBuild()
            .XI_RowsClear()
            For Each Row As String In Rows
                .XI_RowsCreate(Row, XIRowCheckBox:=CheckBox)
            Next
            .XI_RowsBuild(SortOrder.None)
        End With
        ' Rows are selectable once painted, and a click counts once the control's focus timer has run.
        Pump(400)
        Return List
    End Function

End Class

''' <summary>
''' Each job is run as a user runs it, through the events the control handles on its own child
''' controls, and ends in the host's XIListViewCommand.
''' </summary>
Public Class ControlJobTests

    Private Shared ReadOnly Fruits() As String = {"pear", "apple", "plum", "fig", "kiwi"}

    <Fact>
    Public Sub RowsDraggedFromOneListDropIntoAnother()
        Dim Host As New ListHost With {.Width = 800, .Height = 400}
        Dim Source = Host.AddList("Source", DockStyle.Left, Fruits, RowDrop:=True)
        Dim Target = Host.AddList("Target", DockStyle.Right, {"lime"}, RowDrop:=True)
        ' The drag carries the source's rows panel, as the control's DoDragDrop passes it.
        Dim Drag As New DataObject(Child(Source, "BralerioItems"))
        Dim Effect As DragDropEffects
        WhileDragging(Host, Sub()
                                Raise(Child(Source, "BralerioItems"), "OnDragEnter", New DragEventArgs(Drag, 1, 0, 0, DragDropEffects.Move, DragDropEffects.None))
                                Dim Over As New DragEventArgs(Drag, 1, 0, 0, DragDropEffects.Move, DragDropEffects.None)
                                Raise(Child(Target, "BralerioItems"), "OnDragOver", Over)
                                Effect = Over.Effect
                                Raise(Child(Target, "BralerioItems"), "OnDragDrop", New DragEventArgs(Drag, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
                            End Sub)
        ClickRow(Source, 2, MouseButtons.Left)
        Assert.Equal(DragDropEffects.Move, Effect)
        Assert.Contains("Target|XIRowsDrop|apple" & vbTab, Host.Reports)
        Assert.Equal(2, Target.XI_RowsCount)
        Assert.StartsWith("apple" & vbTab, Target.XI_RowTextGet(2))
        Host.Close()
    End Sub

    Private Shared ReadOnly LayoutFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "Layout.xc")

    ''' <summary>
    ''' Layout.xc was written by BrateNor's Save as .xc (Stream.SaveAsTemplates with "Direct") for three
    ''' heads 120, 90 and 60 wide with margins 4, 6 and 8, in the custom theme with back colour
    ''' 60, 80, 100 and head text 230, 220, 200. These are the heads and colours BrateNor's preview
    ''' showed for it.
    ''' </summary>
    <Fact>
    Public Sub ALayoutFileFromBrateNorLoadsWithTheHeadsAndColoursItShowed()
        Dim Host As New ListHost
        Dim List = Host.AddEmptyList()
        List.XI_DirectBuildLoad(LayoutFile)
        ' Mono keeps the wait cursor the load sets until it is set again, and DoEvents does nothing meanwhile.
        Cursor.Current = Nothing
        Dim Heads = CType(GetType(DrareLor.DrareLor).GetField("ColumnColl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(List), Collection)
        ' Left, width and margin of each head.
        Assert.Equal({"0 120 4", "120 90 6", "210 60 8"}, Heads.Cast(Of String).Select(Function(Head) String.Join(" ", Split(Head, vbTab).Where(Function(F, I) I = 1 OrElse I = 2 OrElse I = 10))))
        Assert.Equal("Custom", List.XI_ThemesName)
        Assert.Equal(Color.FromArgb(50, 70, 90).ToArgb(), List.XI_ColorGround.Color.ToArgb())
        Assert.Equal(Color.FromArgb(230, 220, 200).ToArgb(), List.XI_ColorHeadText.Color.ToArgb())
        Assert.Equal(Color.FromArgb(240, 242, 244).ToArgb(), List.XI_ColorRowText.Color.ToArgb())
        Host.Close()
    End Sub

    <Fact>
    Public Sub AFileThatIsNoLayoutReturnsWithTheListUnchanged()
        Dim Host As New ListHost
        Dim List = Host.AddEmptyList()
        List.XI_DirectBuildLoad(LayoutFile)
        Dim Bogus As String = IO.Path.Combine(IO.Path.GetTempPath(), "bogus.xc")
        IO.File.WriteAllText(Bogus, "bogus!")
        List.XI_DirectBuildLoad(Bogus)
        Cursor.Current = Nothing
        Assert.Equal("Custom", List.XI_ThemesName)
        Assert.Equal(Color.FromArgb(50, 70, 90).ToArgb(), List.XI_ColorGround.Color.ToArgb())
        Host.Close()
    End Sub

    <Fact>
    Public Sub FileDroppedOnAListWithFileDropOnIsReportedToTheHost()
        Dim Host As New ListHost
        Dim List = Host.AddList("Files", DockStyle.Fill, Fruits, FileDrop:=True)
        Dim Items = Child(List, "BralerioItems")
        Dim Drop As New DataObject(DataFormats.FileDrop, New String() {"/tmp/notes.txt"})
        Dim Enter As New DragEventArgs(Drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        Raise(Items, "OnDragEnter", Enter)
        Raise(Items, "OnDragDrop", New DragEventArgs(Drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.True(Items.AllowDrop)
        Assert.Equal(DragDropEffects.Copy, Enter.Effect)
        Assert.Contains("Files|XIFilesDrop|/tmp/notes.txt", Host.Reports)
        Assert.Equal(6, List.XI_RowsCount)
        Host.Close()
    End Sub

    <Fact>
    Public Sub AnEditEndsInTheHostsRowEditAndCanBeUndone()
        Dim Host As New ListHost
        Dim List = Host.AddList("Edit", DockStyle.Fill, Fruits)
        ClickRow(List, 2, MouseButtons.Left)
        List.XI_RowEditText(HeadIndex:=1, RowSector:=1)
        Dim Editor = Child(List, "BralerioEdit")
        Assert.True(Child(List, "BralerioTeck").Visible)
        Assert.Equal("apple", Editor.Text)
        Editor.Text = "mango"
        Raise(Editor, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
        Assert.True(PumpUntil(Function() Host.Reports.Contains("Edit|XIRowEdit|1")))
        Assert.StartsWith("mango" & vbTab, List.XI_RowTextGet(2))
        List.XI_RowUndo()
        Assert.StartsWith("apple" & vbTab, List.XI_RowTextGet(2))
        Assert.Contains(Host.Reports, Function(R) R.StartsWith("Edit|XIRowUndo|"))
        Host.Close()
    End Sub

    <Fact>
    Public Sub ACheckBoxClickReachesXICheckBox()
        Dim Host As New ListHost
        Dim List = Host.AddList("Checks", DockStyle.Fill, Fruits, CheckBox:=1)
        ' The check box sits 8 to 19 pixels from the left of its row.
        ClickRow(List, 3, MouseButtons.Left, 12)
        Assert.True(PumpUntil(Function() Host.Reports.Contains("Checks|XICheckBox|True")))
        Assert.StartsWith("plum", List.XI_RowCheckGet(3))
        Host.Close()
    End Sub

    <Fact>
    Public Sub ThePopupMenusItemReachesXIMenuClick()
        Dim Host As New ListHost
        Dim List = Host.AddList("Menu", DockStyle.Fill, Fruits, Menu:=True)
        For Each Item As String In {"Open", "Copy", "Delete"}
            List.XI_MenuCreate(Item & vbTab)
        Next
        List.XI_MenuBuild()
        ClickRow(List, 1, MouseButtons.Right)
        Dim Menu = Child(List, "BeldaNixMenu")
        Assert.True(Menu.Visible)
        ' Items are 17 pixels high: y 25 is on the second.
        Raise(Menu, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 20, 25, 0))
        Raise(Menu, "OnClick", EventArgs.Empty)
        Assert.True(PumpUntil(Function() Host.Reports.Contains("Menu|XIMenuClick|2")))
        Assert.False(Menu.Visible)
        Host.Close()
    End Sub

    <Fact>
    Public Sub AClickOnThePopupMenusSeparatorSelectsNothing()
        Dim Host As New ListHost
        Dim List = Host.AddList("Menu", DockStyle.Fill, Fruits, Menu:=True)
        For Each Item As String In {"Open", "-", "Delete"}
            List.XI_MenuCreate(Item & vbTab)
        Next
        List.XI_MenuBuild()
        ClickRow(List, 1, MouseButtons.Right)
        Dim Menu = Child(List, "BeldaNixMenu")
        Assert.True(Menu.Visible)
        ' y 25 is on the second item, the separator.
        Raise(Menu, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 20, 25, 0))
        Raise(Menu, "OnClick", EventArgs.Empty)
        Pump(500)
        Assert.DoesNotContain(Host.Reports, Function(R) R.StartsWith("Menu|XIMenuClick|"))
        Host.Close()
    End Sub

    ''' <summary>
    ''' BrateNor's windows call BodyModul from their Paint handler to clip themselves to rounded corners.
    ''' </summary>
    <Fact>
    Public Sub BodyModulInAPaintHandlerRoundsTheBottomCornersToo()
        Dim Host As New ListHost With {.FormBorderStyle = FormBorderStyle.None, .Width = 300, .Height = 200}
        Dim List = Host.AddEmptyList()
        AddHandler Host.Paint, Sub(Sender, e) List.BodyModul(Sender, e, True, False, Pens.Gray, 5, True, False)
        Host.Refresh()
        Assert.True(PumpUntil(Function() Host.Region IsNot Nothing))
        Assert.True(Host.Region.IsVisible(150, 199))
        Assert.False(Host.Region.IsVisible(0, 0))
        Assert.False(Host.Region.IsVisible(0, 199))
        Assert.False(Host.Region.IsVisible(299, 199))
        Host.Close()
    End Sub

End Class

''' <summary>
''' Raising the events the control handles on its child controls, as Windows Forms does for a user.
''' </summary>
Public Module Driving

    Public Function Child(ByVal List As DrareLor.DrareLor, ByVal Name As String) As Control
        Return List.Controls.Find(Name, True)(0)
    End Function

    Public Sub Raise(ByVal Ctl As Control, ByVal OnEvent As String, ByVal Args As EventArgs)
        GetType(Control).GetMethod(OnEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl, {Args})
    End Sub

    ' Points at a 1-based row on the first page (rows are 20 pixels high) and presses a button there.
    Public Sub ClickRow(ByVal List As DrareLor.DrareLor, ByVal Row As Integer, ByVal Button As MouseButtons, Optional ByVal X As Integer = 100)
        Dim Items = Child(List, "BralerioItems")
        Dim Y As Integer = (Row - 1) * 20 + 10
        Raise(Items, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, X, Y, 0))
        Raise(Items, "OnMouseDown", New MouseEventArgs(Button, 1, X, Y, 0))
        Raise(Items, "OnMouseUp", New MouseEventArgs(Button, 1, X, Y, 0))
    End Sub

    Public Sub Pump(ByVal Milliseconds As Integer)
        PumpUntil(Function() False, Milliseconds / 1000.0)
    End Sub

    Public Function PumpUntil(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Double = 5) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        While Not Done() AndAlso Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return Done()
    End Function

    ''' <summary>
    ''' A row press on a list with row drop on starts DoDragDrop, whose loop under Mono waits for a
    ''' real mouse release. The Job runs inside that loop, where a drop happens, and then ends it
    ''' with the quit message that ends any message loop.
    ''' </summary>
    Public Sub WhileDragging(ByVal Host As Form, ByVal Job As Action)
        Dim Done As Boolean = False
        Dim InDrag As New MethodInvoker(Sub()
                                            If Done OrElse Not New Diagnostics.StackTrace().ToString().Contains("DoDragDrop") Then Exit Sub
                                            Done = True
                                            Job()
                                            GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("PostQuitMessage", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {0})
                                        End Sub)
        Dim Poster As New Threading.Thread(Sub()
                                               For Tries As Integer = 1 To 200
                                                   Threading.Thread.Sleep(50)
                                                   If Done Then Exit For
                                                   Try
                                                       Host.BeginInvoke(InDrag)
                                                   Catch
                                                       Exit For
                                                   End Try
                                               Next
                                           End Sub) With {.IsBackground = True}
        Poster.Start()
    End Sub

End Module
