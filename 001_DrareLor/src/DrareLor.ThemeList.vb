' Keeps an ordered list of colour theme names and returns a name by its 1-based position, plus a
' helper that turns an RGB triple into a 0 or 1 flag. XI_ThemesGet calls XI_AddColorThemes on
' every lookup, and the CollThemesDone flag makes the fill happen only the first time.
' CollThemesName, CollThemesDone, XI_ThemesCount and XI_ThemesIndex are the state these methods
' share with the rest of the class. Each method uses On Error Resume Next, so a failing statement
' is skipped and execution goes on with the next one.
#Region "Imports Areas"
Imports System
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Brush
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Drawing.Design
Imports System.Runtime.InteropServices
#End Region
Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

#Region "Usercontrol Colors Themes Area"

    '----------------------------------------------
    'ListView Colors Themes Area
    '----------------------------------------------
    ''' <summary>
    ''' Fills the theme name list once per control. Each name's position is the index XI_ThemesGet
    ''' takes, so add new names at the end or every later index shifts.
    ''' </summary>
    Private Sub XI_AddColorThemes()

        ' A failed Add or call here does not stop the fill; the method continues with the next
        ' line.
        On Error Resume Next

        ' The flag is set before any name is added, so every later call takes the branch below and
        ' leaves at once. For a Boolean, the ElseIf test is the same as a plain Else.
        If CollThemesDone = False Then

            CollThemesDone = True

        ElseIf CollThemesDone = True Then

            Exit Sub

        End If

        ' Clearing first makes "Custom" the first item, which is the position the fallback cases
        ' in XI_ThemesGet return.
        Me.CollThemesName.Clear()

        '----------------------------------------------------------
        'Themes
        '----------------------------------------------------------
        CollThemesName.Add("Custom")
        ' Positions follow the Add order: "Default" is 2, "StudioWhite" is 3, and so on down to
        ' "BralerioBarlow" at 160.
        CollThemesName.Add("Default")
        CollThemesName.Add("StudioWhite")
        CollThemesName.Add("StudioSmoke")
        CollThemesName.Add("StudioBlue")
        CollThemesName.Add("StudioGray")
        CollThemesName.Add("CartyWhite")
        CollThemesName.Add("CartySoft")
        CollThemesName.Add("CartyTone")
        CollThemesName.Add("CartySilke")
        CollThemesName.Add("SilverLight")
        CollThemesName.Add("SilverSoft")
        CollThemesName.Add("SilverTone")
        CollThemesName.Add("SnowWorld")
        CollThemesName.Add("SnowWash")
        CollThemesName.Add("GlobeLight")
        CollThemesName.Add("GlobeSoft")
        CollThemesName.Add("GlobeTone")
        CollThemesName.Add("RoyalGray")
        CollThemesName.Add("RoyalBlue")
        CollThemesName.Add("RoyalTone")
        CollThemesName.Add("RoyalDark")
        CollThemesName.Add("ClassicSmoke")
        CollThemesName.Add("ClassicFreeze")
        CollThemesName.Add("ClassicAcross")
        CollThemesName.Add("ClassicDried")
        CollThemesName.Add("ClassicOccas")
        CollThemesName.Add("CraftBlue")
        CollThemesName.Add("CraftGreen")
        CollThemesName.Add("CraftPurple")
        CollThemesName.Add("CraftGray")
        CollThemesName.Add("XrayBlue")
        CollThemesName.Add("XrayGreen")
        CollThemesName.Add("XrayRed")
        CollThemesName.Add("LimeGreen")
        CollThemesName.Add("LimeOrange")
        CollThemesName.Add("LimeBlue")
        CollThemesName.Add("StrongRed")
        CollThemesName.Add("StrongBlue")
        CollThemesName.Add("StrongGreen")
        CollThemesName.Add("CobraBlack")
        CollThemesName.Add("CobraBlue")
        CollThemesName.Add("CobraRed")
        CollThemesName.Add("CobraGreen")
        CollThemesName.Add("BarcuPurple")
        CollThemesName.Add("BarcuBlue")
        CollThemesName.Add("BarcuBlack")
        CollThemesName.Add("EastBlue")
        CollThemesName.Add("EastPurple")
        CollThemesName.Add("EastGreen")
        CollThemesName.Add("MayaPurple")
        CollThemesName.Add("MayaBlue")
        CollThemesName.Add("MayaBlack")
        CollThemesName.Add("CoopBlue")
        CollThemesName.Add("CoopGray")
        CollThemesName.Add("HouseSimtek")
        CollThemesName.Add("HouseLouvain")
        CollThemesName.Add("HouseWheel")
        CollThemesName.Add("HouseSilent")
        CollThemesName.Add("HouseVally")
        CollThemesName.Add("HouseMira")
        CollThemesName.Add("HouseDark")
        CollThemesName.Add("MediaBlack")
        CollThemesName.Add("MediaSoft")
        CollThemesName.Add("MediaLight")
        CollThemesName.Add("MediaMix")
        CollThemesName.Add("MediaTurn")
        CollThemesName.Add("LeonoBlue")
        CollThemesName.Add("LeonoGreen")
        CollThemesName.Add("LeonoRed")
        CollThemesName.Add("LeonoBrown")
        CollThemesName.Add("LeonoPurple")
        CollThemesName.Add("LeonoBlack")
        CollThemesName.Add("CubeBlue")
        CollThemesName.Add("CubeRed")
        CollThemesName.Add("CubeGreen")
        CollThemesName.Add("HighlandBlue")
        CollThemesName.Add("WaveBlue")
        CollThemesName.Add("NeroVesion")
        CollThemesName.Add("TeleBlue")
        CollThemesName.Add("CertifyColor")
        CollThemesName.Add("SeaWorld")
        CollThemesName.Add("SeaBlue")
        CollThemesName.Add("SeaNight")
        CollThemesName.Add("TeckWorld")
        CollThemesName.Add("CoolDynamic")
        CollThemesName.Add("DeepForest")
        CollThemesName.Add("ViraBlue")
        CollThemesName.Add("ViraGreen")
        CollThemesName.Add("ViraBrown")
        CollThemesName.Add("ClassyBlue")
        CollThemesName.Add("ClassyGreen")
        CollThemesName.Add("ClassyRed")
        CollThemesName.Add("ClassyBlack")
        CollThemesName.Add("RemedyBlue")
        CollThemesName.Add("RemedyGreen")
        CollThemesName.Add("RemedyRed")
        CollThemesName.Add("RemedyGray")
        CollThemesName.Add("RemedyBlack")
        CollThemesName.Add("ClineBlue")
        CollThemesName.Add("ClineGreen")
        CollThemesName.Add("ClineRed")
        CollThemesName.Add("ClineGray")
        CollThemesName.Add("OceanaBlue")
        CollThemesName.Add("OceanaGreen")
        CollThemesName.Add("OceanaRed")
        CollThemesName.Add("SteelBlue")
        CollThemesName.Add("SteelGreen")
        CollThemesName.Add("SteelPurple")
        CollThemesName.Add("SteelGray")
        CollThemesName.Add("SteelBlack")
        CollThemesName.Add("TranceState")
        CollThemesName.Add("TrancePsych")
        CollThemesName.Add("TranceStress")
        CollThemesName.Add("TranceEnergy")
        CollThemesName.Add("TranceDream")
        CollThemesName.Add("WaltBlue")
        CollThemesName.Add("WaltGreen")
        CollThemesName.Add("WaltRed")
        CollThemesName.Add("TenaBlue")
        CollThemesName.Add("TenaPurple")
        CollThemesName.Add("TenaTime")
        CollThemesName.Add("TenaLady")
        CollThemesName.Add("TenaCabana")
        CollThemesName.Add("TenaNight")
        CollThemesName.Add("AreaBlue")
        CollThemesName.Add("AreaGreen")
        CollThemesName.Add("AreaPurple")
        CollThemesName.Add("AreaBrown")
        CollThemesName.Add("AreaGray")
        CollThemesName.Add("AreaDark")
        CollThemesName.Add("TownBlue")
        CollThemesName.Add("TownPurple")
        CollThemesName.Add("TownDark")
        CollThemesName.Add("TownCape")
        CollThemesName.Add("TownYermo")
        CollThemesName.Add("TownClub")
        CollThemesName.Add("TownTrimp")
        CollThemesName.Add("TownDepth")
        CollThemesName.Add("BralerioWorld")
        CollThemesName.Add("BralerioBono")
        CollThemesName.Add("BralerioFancy")
        CollThemesName.Add("BralerioState")
        CollThemesName.Add("BralerioPuls")
        CollThemesName.Add("BralerioDream")
        CollThemesName.Add("BralerioCrew")
        CollThemesName.Add("BralerioDisco")
        CollThemesName.Add("BralerioOcean")
        CollThemesName.Add("BralerioCore")
        CollThemesName.Add("BralerioNoise")
        CollThemesName.Add("BralerioUrban")
        CollThemesName.Add("BralerioLegend")
        CollThemesName.Add("BralerioMagic")
        CollThemesName.Add("BralerioHouse")
        CollThemesName.Add("BralerioBreak")
        CollThemesName.Add("BralerioBounce")
        CollThemesName.Add("BralerioDune")
        CollThemesName.Add("BralerioArco")
        CollThemesName.Add("BralerioPenta")
        CollThemesName.Add("BralerioBarlow")

        ' Pending window messages are processed here, before the count is stored and control goes
        ' back to the caller.
        Application.DoEvents()

        ' After a full fill this holds 160. Later calls exit before reaching this line, so the
        ' value is set once per control.
        XI_ThemesCount = CollThemesName.Count()

    End Sub
    ''' <summary>
    ''' Returns the theme name at a 1-based position as an Object, after making sure the list
    ''' exists. By default it also records the requested position as the current theme index.
    ''' </summary>
    Public Function XI_ThemesGet(ByVal XIThemeIndex As Integer, Optional ByVal XISetTheme As Boolean = True) As Object

        On Error Resume Next

        ' Called on every lookup. It costs only a flag test after the first call.
        XI_AddColorThemes()

        ' Only a True XISetTheme, which is the default, updates XI_ThemesIndex. Passing False
        ' makes this a plain name lookup with no side effect.
        Select Case XISetTheme

            Case True

                ' The raw argument is stored even when it is out of range. For example, 0 is kept
                ' as 0 while the name returned below is "Custom".
                XI_ThemesIndex = XIThemeIndex

        End Select

        ' The two range cases are tested before Case Else, so the collection is only indexed with
        ' a value from 1 to Count.
        Select Case XIThemeIndex

            Case Is < 1

                ' Zero and negative positions fall back to item 1, "Custom". For example, -3 returns
                ' "Custom".
                Return CollThemesName.Item(1)

            ' Positions above Count also fall back to "Custom". With 160 names, 161 returns
            ' "Custom" while 160 returns "BralerioBarlow".
            Case Is > CollThemesName.Count

                Return CollThemesName.Item(1)

            Case Else

                ' Any position from 1 to Count comes back as itself. For example, 5 returns
                ' "StudioBlue" and 2 returns "Default".
                Return CollThemesName.Item(XIThemeIndex)

        End Select

    End Function
    ''' <summary>
    ''' Returns 0 only when red, green and blue are all 0, and 1 for every other triple. For
    ''' example, (0, 0, 0) gives 0, while (0, 0, 1) and (255, 0, 0) both give 1. The Integer comes
    ''' back boxed as an Object.
    ''' </summary>
    Private Function XI_CustomColor(ByVal CR As Integer, ByVal CG As Integer, ByVal CB As Integer) As Object

        On Error Resume Next

        ' Starting at 1 means any nonzero component leaves the result unchanged, because only the
        ' innermost case resets it.
        Dim MyRuleNumber As Integer = 1

        ' Each nested Select goes one level deeper only when its component is exactly 0. Negative
        ' values count as nonzero here, so (-1, 0, 0) returns 1.
        Select Case CR

            Case 0

                Select Case CG

                    Case 0

                        Select Case CB

                            Case 0

                                MyRuleNumber = 0

                        End Select

                End Select

        End Select

        Return MyRuleNumber

    End Function

#End Region

End Class
