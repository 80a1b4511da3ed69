' Moves colors between three places: the COL_ swatch controls on the form, the XIListViewBuild
' color settings, and the color fields held on Stream. SetBuildColors fills the swatches mostly
' from XIListViewBuild, with a few taken from Stream, pbPreview or swatches set earlier in the
' same method. SetStreamColors writes every swatch into its Stream field, and GetStreamColors
' copies the same fields back into the same swatches. UpdatePlate loads one RGB triple into the
' red, green and blue controls, records the index in XI_COLINDEX and calls XI_ColorPlate. Every
' method runs under On Error Resume Next, so a failing assignment is skipped and the lines after
' it still run.
Imports BrateNor.XITabControl
Imports System.Resources
Imports DrareLor.DrareLor
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub SetBuildColors()
        ' If reading a source fails, that swatch keeps its previous BackColor and the remaining
        ' lines still run.
        On Error Resume Next
        COL_CUSTOM01A.BackColor = XIListViewBuild.XI_ColorRows.Color
        COL_CUSTOM02A.BackColor = XIListViewBuild.XI_ColorHeadText.Color
        COL_CUSTOM03A.BackColor = XIListViewBuild.XI_ColorRowText.Color
        COL_CUSTOM04A.BackColor = XIListViewBuild.XI_ColorHighlight.Color
        COL_CUSTOM05A.BackColor = XIListViewBuild.XI_ColorAthena.Color
        ' Slot six comes from the preview box background and slot seven from Stream, unlike the
        ' other custom slots, which come from XIListViewBuild.
        COL_CUSTOM06A.BackColor = pbPreview.BackColor
        COL_CUSTOM07A.BackColor = Stream.XI_07COL4.Color
        COL_CUSTOM08A.BackColor = XIListViewBuild.XI_ColorRating.Color
        COL_CUSTOM09A.BackColor = XIListViewBuild.XI_ColorGrid.Color
        COL_CUSTOM10A.BackColor = XIListViewBuild.XI_ColorRowUplight.Color

        COL_ASTON01A.BackColor = XIListViewBuild.XI_ColorAstonHead.Color
        COL_ASTON02A.BackColor = XIListViewBuild.XI_ColorAstonText.Color
        COL_ASTON03A.BackColor = XIListViewBuild.XI_ColorAstonHighLight.Color

        COL_CRAZY01A.BackColor = XIListViewBuild.XI_ColorCrazyA.Color
        COL_CRAZY02A.BackColor = XIListViewBuild.XI_ColorCrazyB.Color
        COL_CRAZY03A.BackColor = XIListViewBuild.XI_ColorCrazyC.Color
        ' This copies a swatch assigned above, so it must stay after the COL_CUSTOM04A line or it
        ' will pick up the old color.
        COL_CRAZY04A.BackColor = COL_CUSTOM04A.BackColor

        ' When XI_31AD5 is False, the image swatches reuse custom slots 1, 9 and 4, which were
        ' already set above. When it is True, they take the values stored on Stream.
        Select Case Stream.XI_31AD5
            Case False
                COL_IMAGE01A.BackColor = COL_CUSTOM01A.BackColor
                COL_IMAGE02A.BackColor = COL_CUSTOM09A.BackColor
                COL_IMAGE03A.BackColor = COL_CUSTOM04A.BackColor
            Case True
                COL_IMAGE01A.BackColor = Stream.XI_01IML4.Color
                COL_IMAGE02A.BackColor = Stream.XI_02IML4.Color
                COL_IMAGE03A.BackColor = Stream.XI_03IML4.Color
        End Select

        ' The same flag picks the source of the single Miranda swatch: XIListViewBuild when False,
        ' Stream when True.
        Select Case Stream.XI_31AD5
            Case False
                COL_MIRANDA01A.BackColor = XIListViewBuild.XI_ColorMiranda.Color
            Case True
                COL_MIRANDA01A.BackColor = Stream.XI_01IMA4.Color
        End Select

    End Sub
    Public Sub SetStreamColors()
        ' Color.FromArgb with three arguments sets alpha to 255, so only RGB is stored. For
        ' example, a swatch of ARGB (128, 10, 20, 30) is written as (255, 10, 20, 30). The Pen's
        ' Color property returns the color it was built with.
        On Error Resume Next
        ' Each Stream field takes the color of the swatch with the matching number. The Aston,
        ' Crazy, Image and Miranda groups below follow the same pairing.
        Stream.XI_01COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM01A.BackColor.R, COL_CUSTOM01A.BackColor.G, COL_CUSTOM01A.BackColor.B)).Color
        Stream.XI_02COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM02A.BackColor.R, COL_CUSTOM02A.BackColor.G, COL_CUSTOM02A.BackColor.B)).Color
        Stream.XI_03COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM03A.BackColor.R, COL_CUSTOM03A.BackColor.G, COL_CUSTOM03A.BackColor.B)).Color
        Stream.XI_04COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM04A.BackColor.R, COL_CUSTOM04A.BackColor.G, COL_CUSTOM04A.BackColor.B)).Color
        Stream.XI_05COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM05A.BackColor.R, COL_CUSTOM05A.BackColor.G, COL_CUSTOM05A.BackColor.B)).Color
        Stream.XI_06COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM06A.BackColor.R, COL_CUSTOM06A.BackColor.G, COL_CUSTOM06A.BackColor.B)).Color
        Stream.XI_07COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM07A.BackColor.R, COL_CUSTOM07A.BackColor.G, COL_CUSTOM07A.BackColor.B)).Color
        Stream.XI_08COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM08A.BackColor.R, COL_CUSTOM08A.BackColor.G, COL_CUSTOM08A.BackColor.B)).Color
        Stream.XI_09COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM09A.BackColor.R, COL_CUSTOM09A.BackColor.G, COL_CUSTOM09A.BackColor.B)).Color
        Stream.XI_10COL4.Color = New Pen(Color.FromArgb(COL_CUSTOM10A.BackColor.R, COL_CUSTOM10A.BackColor.G, COL_CUSTOM10A.BackColor.B)).Color

        Stream.XI_01ATL4.Color = New Pen(Color.FromArgb(COL_ASTON01A.BackColor.R, COL_ASTON01A.BackColor.G, COL_ASTON01A.BackColor.B)).Color
        Stream.XI_02ATL4.Color = New Pen(Color.FromArgb(COL_ASTON02A.BackColor.R, COL_ASTON02A.BackColor.G, COL_ASTON02A.BackColor.B)).Color
        Stream.XI_03ATL4.Color = New Pen(Color.FromArgb(COL_ASTON03A.BackColor.R, COL_ASTON03A.BackColor.G, COL_ASTON03A.BackColor.B)).Color

        Stream.XI_01AZL4.Color = New Pen(Color.FromArgb(COL_CRAZY01A.BackColor.R, COL_CRAZY01A.BackColor.G, COL_CRAZY01A.BackColor.B)).Color
        Stream.XI_02AZL4.Color = New Pen(Color.FromArgb(COL_CRAZY02A.BackColor.R, COL_CRAZY02A.BackColor.G, COL_CRAZY02A.BackColor.B)).Color
        Stream.XI_03AZL4.Color = New Pen(Color.FromArgb(COL_CRAZY03A.BackColor.R, COL_CRAZY03A.BackColor.G, COL_CRAZY03A.BackColor.B)).Color
        Stream.XI_04AZL4.Color = New Pen(Color.FromArgb(COL_CRAZY04A.BackColor.R, COL_CRAZY04A.BackColor.G, COL_CRAZY04A.BackColor.B)).Color

        ' Image slots are saved from whatever the swatches hold at this point. After
        ' SetBuildColors with the flag False, that can be copies of custom slots 1, 9 and 4.
        Stream.XI_01IML4.Color = New Pen(Color.FromArgb(COL_IMAGE01A.BackColor.R, COL_IMAGE01A.BackColor.G, COL_IMAGE01A.BackColor.B)).Color
        Stream.XI_02IML4.Color = New Pen(Color.FromArgb(COL_IMAGE02A.BackColor.R, COL_IMAGE02A.BackColor.G, COL_IMAGE02A.BackColor.B)).Color
        Stream.XI_03IML4.Color = New Pen(Color.FromArgb(COL_IMAGE03A.BackColor.R, COL_IMAGE03A.BackColor.G, COL_IMAGE03A.BackColor.B)).Color

        Stream.XI_01IMA4.Color = New Pen(Color.FromArgb(COL_MIRANDA01A.BackColor.R, COL_MIRANDA01A.BackColor.G, COL_MIRANDA01A.BackColor.B)).Color

    End Sub
    Public Sub GetStreamColors()

        ' This is the mirror of SetStreamColors. Each swatch reads the RGB of its Stream field
        ' with alpha forced to 255, so writing and then reading back keeps RGB but not
        ' transparency.
        On Error Resume Next
        COL_CUSTOM01A.BackColor = New Pen(Color.FromArgb(Stream.XI_01COL4.Color.R, Stream.XI_01COL4.Color.G, Stream.XI_01COL4.Color.B)).Color
        COL_CUSTOM02A.BackColor = New Pen(Color.FromArgb(Stream.XI_02COL4.Color.R, Stream.XI_02COL4.Color.G, Stream.XI_02COL4.Color.B)).Color
        COL_CUSTOM03A.BackColor = New Pen(Color.FromArgb(Stream.XI_03COL4.Color.R, Stream.XI_03COL4.Color.G, Stream.XI_03COL4.Color.B)).Color
        COL_CUSTOM04A.BackColor = New Pen(Color.FromArgb(Stream.XI_04COL4.Color.R, Stream.XI_04COL4.Color.G, Stream.XI_04COL4.Color.B)).Color
        COL_CUSTOM05A.BackColor = New Pen(Color.FromArgb(Stream.XI_05COL4.Color.R, Stream.XI_05COL4.Color.G, Stream.XI_05COL4.Color.B)).Color
        COL_CUSTOM06A.BackColor = New Pen(Color.FromArgb(Stream.XI_06COL4.Color.R, Stream.XI_06COL4.Color.G, Stream.XI_06COL4.Color.B)).Color
        COL_CUSTOM07A.BackColor = New Pen(Color.FromArgb(Stream.XI_07COL4.Color.R, Stream.XI_07COL4.Color.G, Stream.XI_07COL4.Color.B)).Color
        COL_CUSTOM08A.BackColor = New Pen(Color.FromArgb(Stream.XI_08COL4.Color.R, Stream.XI_08COL4.Color.G, Stream.XI_08COL4.Color.B)).Color
        COL_CUSTOM09A.BackColor = New Pen(Color.FromArgb(Stream.XI_09COL4.Color.R, Stream.XI_09COL4.Color.G, Stream.XI_09COL4.Color.B)).Color
        COL_CUSTOM10A.BackColor = New Pen(Color.FromArgb(Stream.XI_10COL4.Color.R, Stream.XI_10COL4.Color.G, Stream.XI_10COL4.Color.B)).Color

        COL_ASTON01A.BackColor = New Pen(Color.FromArgb(Stream.XI_01ATL4.Color.R, Stream.XI_01ATL4.Color.G, Stream.XI_01ATL4.Color.B)).Color
        COL_ASTON02A.BackColor = New Pen(Color.FromArgb(Stream.XI_02ATL4.Color.R, Stream.XI_02ATL4.Color.G, Stream.XI_02ATL4.Color.B)).Color
        COL_ASTON03A.BackColor = New Pen(Color.FromArgb(Stream.XI_03ATL4.Color.R, Stream.XI_03ATL4.Color.G, Stream.XI_03ATL4.Color.B)).Color

        COL_CRAZY01A.BackColor = New Pen(Color.FromArgb(Stream.XI_01AZL4.Color.R, Stream.XI_01AZL4.Color.G, Stream.XI_01AZL4.Color.B)).Color
        COL_CRAZY02A.BackColor = New Pen(Color.FromArgb(Stream.XI_02AZL4.Color.R, Stream.XI_02AZL4.Color.G, Stream.XI_02AZL4.Color.B)).Color
        COL_CRAZY03A.BackColor = New Pen(Color.FromArgb(Stream.XI_03AZL4.Color.R, Stream.XI_03AZL4.Color.G, Stream.XI_03AZL4.Color.B)).Color
        COL_CRAZY04A.BackColor = New Pen(Color.FromArgb(Stream.XI_04AZL4.Color.R, Stream.XI_04AZL4.Color.G, Stream.XI_04AZL4.Color.B)).Color

        ' These image swatches are loaded straight from Stream, whatever the XI_31AD5 flag is,
        ' unlike in SetBuildColors.
        COL_IMAGE01A.BackColor = New Pen(Color.FromArgb(Stream.XI_01IML4.Color.R, Stream.XI_01IML4.Color.G, Stream.XI_01IML4.Color.B)).Color
        COL_IMAGE02A.BackColor = New Pen(Color.FromArgb(Stream.XI_02IML4.Color.R, Stream.XI_02IML4.Color.G, Stream.XI_02IML4.Color.B)).Color
        COL_IMAGE03A.BackColor = New Pen(Color.FromArgb(Stream.XI_03IML4.Color.R, Stream.XI_03IML4.Color.G, Stream.XI_03IML4.Color.B)).Color

        COL_MIRANDA01A.BackColor = New Pen(Color.FromArgb(Stream.XI_01IMA4.Color.R, Stream.XI_01IMA4.Color.G, Stream.XI_01IMA4.Color.B)).Color

    End Sub

    ''' <summary>
    ''' Index 0 leaves every control untouched. Any other index, for example 3, sets the three
    ''' controls to Rc, Gc and Bc, puts "3." in LMM and stores 3 in XI_COLINDEX before calling
    ''' XI_ColorPlate.
    ''' </summary>
    Public Sub UpdatePlate(ByVal Rc As Integer, ByVal Gc As Integer, ByVal Bc As Integer, ByVal NewColorIndex As Integer, ByVal OldColorIndex As Integer)

        On Error Resume Next
        Select Case NewColorIndex
            Case 0
            Case Else
                ' If a control rejects a value, the error is skipped and that control keeps its
                ' old value while the other two still update.
                COL_RED.Value = Rc
                COL_GREEN.Value = Gc
                COL_BLUE.Value = Bc
                ' The labels read back the control values rather than the arguments, so each label
                ' shows what its control actually holds after the assignment above.
                LAB_RED.Text = COL_RED.Value
                LAB_GREEN.Text = COL_GREEN.Value
                LAB_BLUE.Text = COL_BLUE.Value

                XI_COLINDEX = NewColorIndex
                ' The index is concatenated with a period for display. An index of 12, for
                ' example, shows as "12.".
                LMM.Text = NewColorIndex & "."
                XI_ColorPlate()
        End Select

    End Sub

End Class
