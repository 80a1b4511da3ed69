Imports System.Reflection

''' <summary>
''' The rules the control's jobs rest on: the trial check, the set-up order (themes "A", system
''' "A", heads "B" before rows draw), rows per page and the page counters, sorting, the edit box,
''' and the byte and image helpers.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' With the three rows to a page that AddList sets, these five rows fill two pages.
    ''' </summary>
    Private Shared ReadOnly Fruits() As String = {"pear", "apple", "plum", "fig", "kiwi"}

    Private Shared Function Field(ByVal List As DrareLor.DrareLor, ByVal Name As String) As Object
        ' Reads a private instance field by its name; a name the control does not have makes
        ' GetField return Nothing and GetValue throw.
        Return GetType(DrareLor.DrareLor).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(List)
    End Function

    <Fact>
    Public Sub TheTrialRunsForAMonthLessADayFromTheMarkersDate()
        Dim List As New DrareLor.DrareLor
        ' An empty registration key, so the list runs as a trial.
        List.XI_Registered("")
        ' Only the date part is kept, so the time of day of creation cannot move the expiry; the
        ' path is built with a backslash separator.
        Dim Created As Date = IO.File.GetCreationTime(Environment.SystemDirectory & "\SFR398EC.dll").Date
        ' DateSerial rolls over out-of-range parts: a file created on day 15 of a month expires on
        ' day 14 of the next, one created on day 1 gets day 0 of the next month, which is the last
        ' day of its own month, and month 13 becomes January of the following year.
        Dim Expiry As Date = DateSerial(Created.Year, Created.Month + 1, Created.Day - 1)
        Assert.Equal("Evaluation Edition", List.XI_VersionType)
        ' Which state to expect depends on the day of the run, so each branch checks CorylusTravel
        ' against the value that state sets.
        If Now.Date > Expiry Then
            Assert.Equal("R45SAW-00", Field(List, "CorylusTravel"))
        Else
            Assert.Equal("Q71SAW-03", Field(List, "CorylusTravel"))
            ' The days left are counted from today's date to the expiry, so an expiry ten days
            ' away gives "Tryout will expire in 10 day(s)...".
            Assert.Equal("Tryout will expire in " & DateDiff(DateInterval.Day, Now.Date, Expiry) & " day(s)...", List.XI_VersionInfo)
        End If
    End Sub

    <Fact>
    Public Sub ATrialCheckThatFailsForGoodEndsInTheExpiredState()
        Dim Host As New ListHost
        Dim List = Host.AddList("Trial", DockStyle.Fill, Fruits)
        ' Read in the Thai culture, whose calendar counts years from another era, the markers' date
        ' no longer matches their creation date, so every check fails.
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("th-TH")
        Try
            List.XI_Registered("")
        Finally
            ' Restored in Finally so later tests on this thread read dates in their own culture
            ' even if the check throws.
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
        Assert.Equal("R45SAW-00", Field(List, "CorylusTravel"))
        Assert.Equal("Evaluation Edition", List.XI_VersionType)
        ' Expired, the list no longer turns its pages.
        List.XI_PageGoNext()
        ' Five rows on pages of three would give a second page, so staying on page 1 shows paging
        ' is off.
        Assert.Equal(1, List.XI_PageCurrent)
        Host.Close()
    End Sub

    <Fact>
    Public Sub RowsBuiltBeforeTheHeadsAreBuiltStayUndrawn()
        Dim Host As New ListHost
        Dim List = Host.AddEmptyList()
        List.XI_ThemesBasic()
        List.XI_SystemBasic("CoolCube", 20, 3)
        ' Heads are created but not built, which leaves the list's set-up unfinished.
        List.XI_HeadsCreate(0, 200, "Fruit")
        For Each Row As String In Fruits
            List.XI_RowsCreate(Row)
        Next
        List.XI_RowsBuild(SortOrder.None)
        ' No pages are counted while the heads are unbuilt, even with five rows created.
        Assert.Equal(0, List.XI_PageCount)
        List.XI_HeadsBuild()
        List.XI_RowsBuild(SortOrder.None)
        ' Rebuilding the same rows after the heads are built spreads five rows over pages of
        ' three, rounded up to two.
        Assert.Equal(2, List.XI_PageCount)
        Host.Close()
    End Sub

    <Fact>
    Public Sub HeadsBuiltWithoutASystemSetUpFinishItAndKeepTheTheme()
        Dim Host As New ListHost
        Dim List = Host.AddEmptyList()
        List.XI_ThemesBasic(ColorThemes:="3")
        ' Taken after ThemesBasic so the check after HeadsBuild shows that finishing the set-up
        ' did not replace the chosen theme.
        Dim Theme As String = List.XI_ThemesName
        List.XI_HeadsBuild()
        Assert.Equal(Theme, List.XI_ThemesName)
        List.XI_RowsClear()
        For Each Row As String In Fruits
            List.XI_RowsCreate(Row)
        Next
        List.XI_RowsBuild(SortOrder.None)
        ' The default set-up shows 50 rows to a page.
        Assert.Equal(1, List.XI_PageCount)
        ' XI_ShowingTo reports the page size of the default set-up, not the five rows present.
        Assert.Equal(50, List.XI_ShowingTo)
        Assert.Equal("CoolCube", List.XI_StyleName)
        Host.Close()
    End Sub

    <Fact>
    Public Sub RowsPerPageAreCappedAtFiftyUnlessOverridden()
        Dim Host As New ListHost
        Dim List = Host.AddEmptyList()
        ' The same list is set up twice, first with the cap in force and then overridden.
        For Each Override As Boolean In {False, True}
            List.XI_OverrideShows = Override
            List.XI_ThemesBasic()
            List.XI_SystemBasic("CoolCube", 20, 80)
            List.XI_HeadsCreate(0, 200, "Number")
            List.XI_HeadsBuild()
            ' Clears the first pass's rows so the second pass counts 60 rows, not 120.
            List.XI_RowsClear()
            For Number As Integer = 1 To 60
                List.XI_RowsCreate(CStr(Number))
            Next
            List.XI_RowsBuild(SortOrder.None)
            ' Eighty rows were asked for a page: capped at 50, the 60 rows need two pages;
            ' overridden, one page of 80 holds them.
            Assert.Equal(If(Override, 80, 50), List.XI_ShowingTo)
            Assert.Equal(If(Override, 1, 2), List.XI_PageCount)
        Next
        Host.Close()
    End Sub

    <Fact>
    Public Sub ThePageButtonsMoveThePageCounters()
        Dim Host As New ListHost
        Dim List = Host.AddList("Pages", DockStyle.Fill, {"a", "b", "c", "d", "e", "f"})
        ' Six rows fill two pages of three exactly.
        Assert.Equal("p1/2", Child(List, "BralerioConInoD").Text)
        ' BralerioConPaeD moves forward a page and BralerioConPaeA back; the counters are read
        ' from the BralerioConIno labels.
        Raise(Child(List, "BralerioConPaeD"), "OnClick", EventArgs.Empty)
        Assert.Equal(2, List.XI_PageCurrent)
        Assert.Equal("p2/2", Child(List, "BralerioConInoD").Text)
        ' On page 2 the start label reads s4/6 and the end label e6, matching the fourth to sixth
        ' rows.
        Assert.Equal("s4/6", Child(List, "BralerioConInoA").Text)
        Assert.Equal("e6", Child(List, "BralerioConInoC").Text)
        Raise(Child(List, "BralerioConPaeA"), "OnClick", EventArgs.Empty)
        Assert.Equal(1, List.XI_PageCurrent)
        ' Back on page 1 the start label reads s1/3.
        Assert.Equal("s1/3", Child(List, "BralerioConInoA").Text)
        Host.Close()
    End Sub

    <Fact>
    Public Sub SortingOnHeadZeroKeepsEveryRowInItsOrder()
        Dim Host As New ListHost
        Dim List = Host.AddList("Sort", DockStyle.Fill, Fruits)
        ' Head index 0 sorts on no head: all five rows stay and keep their created order.
        List.XI_RowsBuild(SortOrder.Ascending, 0)
        Assert.Equal(5, List.XI_RowsCount)
        Assert.Equal(Fruits, Enumerable.Range(1, 5).Select(Function(I) Split(List.XI_RowTextGet(I), vbTab)(0)))
    End Sub

    <Fact>
    Public Sub TheEditBoxBesideACheckBoxTakesItsStylesOffset()
        Dim Widths As New List(Of Integer)
        ' The same list is built once per style, and the edit box's width is kept for each.
        For Each Style As String In {"CoolCube", "SoftCube"}
            Dim Host As New ListHost
            Dim List = Host.AddList(Style, DockStyle.Fill, Fruits, Style:=Style, CheckBox:=1)
            ' A row is selected by a click before XI_RowEditText opens the box on its first head.
            ClickRow(List, 1, MouseButtons.Left)
            List.XI_RowEditText(HeadIndex:=1, RowSector:=1)
            Widths.Add(Child(List, "BralerioTeck").Width)
            Host.Close()
        Next
        ' CoolCube moves the text three pixels further from the check box; SoftCube does not.
        Assert.Equal(Widths(1) - 3, Widths(0))
    End Sub

    <Fact>
    Public Sub ConvertBytesNamesTheSizeInItsUnit()
        Dim List As New DrareLor.DrareLor
        ' 512 is below 1024 and stays in bytes; 2048 / 1024 = 2 gives "2 KB" with no decimals.
        Assert.Equal("512 Bytes", List.XI_FoxConvertBytes("512"))
        Assert.Equal("2 KB", List.XI_FoxConvertBytes("2048"))
        ' 5000000 / 1048576 = 4.768..., shown as 4.76, so the two decimals are cut, not rounded;
        ' 3221225472 / 1073741824 = 3 exactly still keeps ".00" in GB.
        Assert.Equal("4.76 MB", List.XI_FoxConvertBytes("5000000"))
        Assert.Equal("3.00 GB", List.XI_FoxConvertBytes("3221225472"))
    End Sub

    <Fact>
    Public Sub MatrixColorAddsToEachChannel()
        Dim Picture As New Bitmap(4, 4)
        Graphics.FromImage(Picture).Clear(Color.FromArgb(100, 100, 100))
        Assert.True(New DrareLor.DrareLor().MatrixColor(Picture, 10, 20, 30))
        ' 100 + 10, 100 + 20 and 100 + 30: each channel takes its own amount; (1, 1) lies inside
        ' the 4 by 4 picture cleared to one colour.
        Assert.Equal(Color.FromArgb(110, 120, 130).ToArgb(), Picture.GetPixel(1, 1).ToArgb())
    End Sub

    <Fact>
    Public Sub MatrixGrayscaleWeighsTheChannels()
        Dim Picture As New Bitmap(4, 4)
        Graphics.FromImage(Picture).Clear(Color.FromArgb(200, 100, 50))
        Assert.True(New DrareLor.DrareLor().MatrixGrayscale(Picture))
        Dim Gray = Picture.GetPixel(1, 1)
        ' 0.299 * 200 + 0.587 * 100 + 0.114 * 50 = 124.2
        Assert.InRange(CInt(Gray.R), 123, 125)
        ' Equal channels show the result is gray.
        Assert.Equal(Gray.R, Gray.G)
        Assert.Equal(Gray.R, Gray.B)
    End Sub

    <Fact>
    Public Sub MatrixNegativeInvertsEachChannel()
        Dim Picture As New Bitmap(4, 4)
        Graphics.FromImage(Picture).Clear(Color.FromArgb(10, 20, 30))
        Assert.True(New DrareLor.DrareLor().MatrixNegative(Picture))
        ' Each channel becomes 255 minus its value: 255 - 10 = 245, 255 - 20 = 235, 255 - 30 =
        ' 225.
        Assert.Equal(Color.FromArgb(245, 235, 225).ToArgb(), Picture.GetPixel(1, 1).ToArgb())
    End Sub

    <Fact>
    Public Sub WebVisitHandsAnHttpsAddressToTheBrowser()
        ' A browser on the PATH that writes down the address it is given.
        Dim Bin = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "Browser")).FullName
        ' The script writes the address it receives here; deleting the file first means a file
        ' left from an earlier run cannot pass the check.
        Dim Visited = IO.Path.Combine(Bin, "visited")
        IO.File.Delete(Visited)
        ' The script is named EXPLORER so that a lookup of that name on PATH finds it; the chmod
        ' below makes it runnable.
        IO.File.WriteAllText(IO.Path.Combine(Bin, "EXPLORER"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & Visited & "'" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(Bin, "EXPLORER")).WaitForExit()
        Dim Paths = Environment.GetEnvironmentVariable("PATH")
        ' The script's folder goes first on PATH, with ":" as separator, so it wins over any other
        ' EXPLORER; PATH is restored in Finally.
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Paths)
        Try
            Call New DrareLor.DrareLor().XI_FoxWebVisit("https://www.beldanix.example/")
            ' The browser is started and not waited for, so messages are pumped for up to five
            ' seconds until the script has written a non-empty file.
            PumpUntil(Function() IO.File.Exists(Visited) AndAlso IO.File.ReadAllText(Visited) <> "")
        Finally
            Environment.SetEnvironmentVariable("PATH", Paths)
        End Try
        ' Trim drops the line feed that echo adds after the address.
        Assert.Equal("https://www.beldanix.example/", IO.File.ReadAllText(Visited).Trim())
    End Sub

    <Fact>
    Public Sub MatrixReflectionAddsAFadingMirrorBelow()
        Dim Picture As New Bitmap(10, 40)
        Using Paint As Graphics = Graphics.FromImage(Picture)
            Paint.Clear(Color.Red)
        End Using
        Dim Reflected = New DrareLor.DrareLor().MatrixReflection(Picture, Color.White, 128)
        ' 40 + 40 * 128 / 255 rows: the picture, then its mirror fading into the back colour.
        Assert.Equal(New Size(10, 60), Reflected.Size)
        Dim Bmp = CType(Reflected, Bitmap)
        ' Row 10 lies in the original 40 rows, which stay red.
        Assert.Equal(Color.Red.ToArgb(), Bmp.GetPixel(5, 10).ToArgb())
        ' Red has no green and the back colour white has full green, so more green at row 58 than
        ' at row 42 shows the mirror fading toward the back colour.
        Assert.True(Bmp.GetPixel(5, 42).G < Bmp.GetPixel(5, 58).G)
    End Sub


    ' Paints a child control of the list, as Windows Forms does, onto paper of one colour.
    Private Shared Function Painted(ByVal Ctl As Control, ByVal Paper As Color) As Bitmap
        ' The bitmap has the control's own size, and clearing it to Paper first leaves any pixel
        ' the control did not paint in that colour.
        Dim Picture As New Bitmap(Ctl.Width, Ctl.Height)
        Dim Paint As Graphics = Graphics.FromImage(Picture)
        Paint.Clear(Paper)
        ' OnPaint is raised directly with a Graphics on the bitmap and a clip rectangle covering
        ' the whole control.
        Raise(Ctl, "OnPaint", New PaintEventArgs(Paint, New Rectangle(0, 0, Ctl.Width, Ctl.Height)))
        Return Picture
    End Function

    <Fact>
    Public Sub AWhitePageButtonWithFadingControlsIsStillFilled()
        Dim Host As New ListHost
        Dim List = Host.AddEmptyList()
        ' Fading controls are turned on in the theme step, before the rest of the set-up.
        List.XI_ThemesBasic(BubbleControls:=True)
        List.XI_SystemBasic("CoolCube", 20, 3)
        List.XI_HeadsCreate(0, 200, "Fruit")
        List.XI_HeadsBuild()
        For Each Row As String In Fruits
            List.XI_RowsCreate(Row)
        Next
        List.XI_RowsBuild(SortOrder.None)
        ' The colour is changed after the build, so the button must use the new white when it is
        ' painted below.
        List.XI_ColorMarrow = New Pen(Color.White)
        ' The point lies inside the round button, above its arrow.
        Assert.NotEqual(Color.Magenta.ToArgb(), Painted(Child(List, "BralerioConPaeA"), Color.Magenta).GetPixel(11, 4).ToArgb())
        Host.Close()
    End Sub

    <Fact>
    Public Sub ADashedImageGridLeavesTheListsOwnGridSolid()
        Dim Host As New ListHost
        Dim List = Host.AddList("Grid", DockStyle.Fill, Fruits)
        ' A dashed grid is turned on and then off again, so the list must afterwards draw its own
        ' grid solid.
        List.XI_ImageBackground("", ImageLayout.None, XIGridSpread:=True, XIActivateImage:=False)
        List.XI_ImageBackground("", ImageLayout.None, XIGridSpread:=False, XIActivateImage:=False)
        ' The top edge of the first row is drawn in the grid colour from end to end.
        Dim Picture = Painted(Child(List, "BralerioItems"), Color.Magenta)
        ' Every pixel of the top row from x 0 to 59 must be the grid colour; a gap left by dashes
        ' would show Magenta.
        Assert.All(Enumerable.Range(0, 60), Sub(X) Assert.Equal(List.XI_ColorGrid.Color.ToArgb(), Picture.GetPixel(X, 0).ToArgb()))
        Host.Close()
    End Sub

End Class
