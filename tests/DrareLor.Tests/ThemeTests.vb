''' <summary>
''' Themes as a program applies them: by number or by name, and while a row is being edited.
''' </summary>
Public Class ThemeTests

    ''' <summary>
    ''' ClickRow with row 2 lands on "apple", the second entry. The edit test expects that text in
    ''' the edit box.
    ''' </summary>
    Private Shared ReadOnly Fruits() As String = {"pear", "apple", "plum", "fig", "kiwi"}

    <Fact>
    Public Sub AThemeGivenByNameLooksAsTheSameThemeGivenByNumber()
        Dim Host As New ListHost
        Dim List = Host.AddEmptyList()
        List.XI_ThemesBasic(ColorThemes:="4")
        ' The ground colour of theme "4" is the baseline that the named theme must reproduce.
        Dim Ground As Integer = List.XI_ColorGround.Color.ToArgb()
        ' Switching to another theme first makes the check meaningful: applying the name has to
        ' actually restore the baseline colour.
        List.XI_ThemesBasic(ColorThemes:="2")
        List.XI_ThemesBasic(ColorThemes:="StudioSmoke")
        Assert.Equal("StudioSmoke", List.XI_ThemesName)
        Assert.Equal(Ground, List.XI_ColorGround.Color.ToArgb())
        Host.Close()
    End Sub

    <Fact>
    Public Sub TheEditBoxStaysOpenWhileAThemeIsApplied()
        Dim Host As New ListHost
        Dim List = Host.AddList("Edit", DockStyle.Fill, Fruits)
        ClickRow(List, 2, MouseButtons.Left)
        List.XI_RowEditText(HeadIndex:=1, RowSector:=1)
        Assert.True(Child(List, "BralerioTeck").Visible)
        ' The theme is applied in the middle of an edit. The edit box must stay visible and keep
        ' the text it was given.
        List.XI_ThemesBasic(ColorThemes:="4")
        Assert.True(Child(List, "BralerioTeck").Visible)
        Assert.Equal("apple", Child(List, "BralerioEdit").Text)
        Host.Close()
    End Sub

End Class
