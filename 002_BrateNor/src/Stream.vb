Imports System.IO


Partial Module Stream
    Dim MsgShowText$

#Region "XI Files Operations..."

   ' *****  Temporary File Settings... ***** '
   Public XI_SaveChange As Boolean = False
   Public XI_ReleaseBuild As Boolean = True
   Public XI_TryVisualBasicFile As Boolean = False
   Public XI_TryTemplatesFile As Boolean = False
   Public XI_CoordinateFile As String = ""
   Public XI_00CA0 As Integer = 99

   ' *****  Options... ***** '
   Public XI_60OP0 As Boolean = True 'Automatically open last loaded file on structure... (0=No/1=Yes)
   Public XI_60OP1 As Boolean = False 'Automatically open last building... (0=No/1=Yes)
   Public XI_60OP2 As Boolean = True 'Automatically generate source code on load structure (0=No/1=Yes)
   Public XI_60OP3 As Boolean = False 'Automatically generate source code on open file (0=No/1=Yes)
   Public XI_61OP0 As Boolean = True 'Always process ActiveX copy (.dll) (0=No/1=Yes)
   Public XI_61OP1 As Boolean = True 'Always process ActiveX to all integrated container (0=No/1=Yes)
   Public XI_61OP2 As Boolean = True 'Always publish .ocx to all other containers (0=No/1=Yes)
   Public XI_62OP0 As Boolean = True 'Always process custom icons file (0=No/1=Yes)
   Public XI_62OP1 As Boolean = True 'Always process graphic image (0=No/1=Yes)
   Public XI_63OP0 As Boolean = False 'Public state file (0=No/1=Yes)
   Public XI_11OU0 As Boolean = True 'Online updates (0=No/1=Yes)

   ' *****  Current System Protect... ***** '
   Public XI_31AD6 As String = Application.StartupPath & "\Icons\XILogo.ico"
   Public XI_69XI0 As String = "UserControl"
   Public XI_99XI0 As String = "0"
   Public XI_90XI9 As String = "0"
   Public XI_55UG0 As String = "Nordic BeldaNix Software..."


   Public XI_11AS8 As Boolean = True
   Public XI_56AS8 As String = "2"
   Public XI_57AS8 As String = "CoolCube"
   Public XI_61BC1 As String = "Bas" 'Build initialized state...

   'Level of windows options... [FormOptionsCopy]
   Public XI_20DS1 As Boolean = False 'Level Spell [0]
   Public XI_21DS1 As Boolean = False 'Features [1]
   Public XI_22DS1 As Boolean = False 'Windows Graphic Tags [2]
   Public XI_23DS1 As Boolean = True 'Moves Panel [3]
   Public XI_24DS1 As Boolean = True 'Autosize [4]
   Public XI_25DS1 As Boolean = False 'Python VBS Summate [5]
   Public XI_26DS1 As Boolean = False 'Docking Panel [6]
   Public XI_27DS1 As Boolean = True 'Disable Menus [7]
   Public XI_28DS1 As Boolean = False 'Align [8]

   Public XI_25PO1 As Boolean = False 'Audio...

   ''' <summary>
   ''' This option is an Integer, not a Boolean, and is not written to the settings file.
   ''' </summary>
   Public XI_69RM0 As Integer = 0 'Enabled Remote Server (0=No Remote/1=Allow Remotes)

    'Options of develop system... [,,,,Options]
    Public XI_19DS2 As Boolean = True 'Building coordinates (0=No/1=Yes)
    ''' <summary>
    ''' The default of 3 selects row D.
    ''' </summary>
    Public XI_19DS3 As Integer = 3 'Building coordinates row... [0=A .. 1=B .. 2=C .. 3=D ..4=E]..

   Public XI_41BN5 As Boolean = True
   Public XI_42BN5 As Boolean = True
   Public XI_43BN5 As Boolean = True

   Public XI_71CS2 As Boolean = True 'Load last .cex file... (0=No/1=Yes)
   Public XI_72CS2 As Boolean = False 'Saved image animated graphics... (0=No/1=Yes)
   Public XI_73CS2 As Boolean = False 'Load animated animation... (0=No/1=Yes)
   Public XI_74CS2 As Boolean = False

   Public XI_97GX7 As Boolean = False 'Support both safe and terminal service
   Public XI_98GX7 As Boolean = True 'Security read only state...

   ' *****  [Options...] ***** '
   Public XI_41ER0 As Boolean = False
   Public XI_42ER0 As Boolean = False
   Public XI_43ER0 As Boolean = True
   Public XI_44ER0 As Boolean = True
   Public XI_45ER0 As Boolean = True
   Public XI_46ER0 As Boolean = False

   ' *****  Development System May/2014... [Options...] ***** '
   Public XI_22MG1 As Boolean = True
   Public XI_87YO9 As Boolean = True
   Public XI_88YO9 As Boolean = False
   Public XI_11AP1 As Boolean = False
   Public XI_12AP1 As Boolean = False
   Public XI_52ET3 As Boolean = True
   Public XI_53ET3 As Boolean = True
   Public XI_74BK8 As Boolean = False

   Public XI_87KH9 As Boolean = True
   Public XI_87KH8 As Integer = 3
   Public XI_88KH9 As Boolean = False
   Public XI_89KH9 As Boolean = False
   Public XI_87KH7 As Integer = 10
   Public XI_90KH9 As Boolean = False
   Public XI_91KH9 As Boolean = False

   Public XI_36XN8 As Boolean = False
   Public XI_37XN8 As Boolean = False

   Public XI_14UC0 As Boolean = True 'show/hide end user tutorials...
   Public XI_15UC0 As Boolean = True 'show/hide web tutorials...

   Public XI_31AD5 As Boolean = False
   Public XI_32AD5 As Boolean = False
   Public XI_33AD5 As Boolean = False
   Public XI_34AD5 As Boolean = False
   Public XI_34AD6 As Integer = 8
   Public XI_35AD5 As Boolean = False
   Public XI_36AD5 As Boolean = False
   Public XI_36AD6 As Integer = 0
   Public XI_36AD7 As Integer = 0

   Public XI_14FO1 As String = "Segoe UI" 'Font Active ?... (frmOptions)
   Public XI_30FO1 As String = "{None}" 'Power Blue...
   Public XI_30FO2 As Integer = 0 'Load default symbol and services...

   Public XI_57FT3 As Boolean = False
   Public XI_57FT1 As Integer = 0
   Public XI_58FT3 As Boolean = False
   Public XI_57FT2 As Integer = 0

   ''' <summary>
   ''' The default of 561 tenths is 56.1 seconds.
   ''' </summary>
   Public XI_33EV8 As Integer = 561 'Maximum value of time slider... (1/10 second)

   Public XI_60TT5 As Integer = 0 'Object option...
   Public XI_61TT5 As Integer = 0 'Event option...
   Public XI_62TT5 As Integer = 0 'Link option...
   Public XI_63TT5 As Integer = 0 'Dispatch option...
   ''' <summary>
   ''' The default of 20 hundredths is 0.2 seconds.
   ''' </summary>
   Public XI_64TT5 As Integer = 20 'Pace base value [not zero]... (1/100 second)
   ''' <summary>
   ''' With the defaults, 250 / (25 + 20) gives about 5.6 seconds per revolution. The sum of this
   ''' value and XI_64TT5 must never be zero.
   ''' </summary>
   Public XI_65TT5 As Integer = 25 'Window path to (s) seconds =250/(XI_65TT5+XI_64TT5) * circle revolution

   ' *****  Center of Current State Position... ***** '
   Public XI_66TT5 As Integer = 3 'Line circle into (n). 1 mean center only
   Public XI_67TT5 As Integer = 0 'Origin distance factor 1 until (n)...
   Public XI_68TT5 As Integer = 1 'Destination distance factor 1 until (n)...
   Public XI_69TT5 As String = "A" 'Starting position of wall letter (A,B,C...)...
   Public XI_70TT5 As Integer = 1 'Starting position of window number (X,Y,Z...)...
   Public XI_71TT5 As Integer = 2 'Last selected windows (1=Origin/2=Destination/3=By path)...

   ' *****  Graphic Design Default Setting... ***** '
   Public XI_01IC0 As String = "XIN16x16.ico"
   Public XI_02IC0 As String = "XIQ16x16.ico"
   Public XI_01IM0 As String = "Preview.png" 'Default temporary image file... (.png)
   Public XI_01IM1 As Integer = 0 'Default background image number... (.png)
   ''' <summary>
   ''' These Pen objects are single instances shared by every caller for the life of the module.
   ''' Disposing one or changing its colour affects every drawing that uses it.
   ''' </summary>
   Public XI_01COL4 As New Pen(Color.FromArgb(135, 137, 157)) 'Default
   Public XI_02COL4 As New Pen(Color.FromArgb(240, 242, 244)) 'Window Infobox
   Public XI_03COL4 As New Pen(Color.FromArgb(240, 242, 244)) 'Label Button
   Public XI_04COL4 As New Pen(Color.FromArgb(149, 149, 179)) 'Button Parent
   Public XI_05COL4 As New Pen(Color.FromArgb(161, 161, 177)) 'Toolbar Menu
   Public XI_06COL4 As New Pen(Color.FromArgb(207, 207, 213)) 'Text Color
   Public XI_07COL4 As New Pen(Color.FromArgb(245, 245, 245)) 'Mouse Click
   Public XI_08COL4 As New Pen(Color.FromArgb(224, 227, 235)) 'Line Pen
   Public XI_09COL4 As New Pen(Color.FromArgb(245, 245, 245)) 'Pie Color
   Public XI_10COL4 As New Pen(Color.FromArgb(163, 126, 155)) 'Pink Color

   Public XI_01Atl4 As New Pen(Color.FromArgb(157, 165, 163)) 'Button Face Left
   Public XI_02Atl4 As New Pen(Color.FromArgb(232, 232, 243)) 'Button Face Mid
   Public XI_03Atl4 As New Pen(Color.FromArgb(200, 208, 217)) 'Button Face Right

   Public XI_01Azl4 As New Pen(Color.FromArgb(226, 225, 238)) 'Azure Top
   Public XI_02Azl4 As New Pen(Color.FromArgb(227, 225, 223)) 'Azure Center
   Public XI_03Azl4 As New Pen(Color.FromArgb(222, 223, 227)) 'Azure Bottom
   Public XI_04Azl4 As New Pen(Color.FromArgb(208, 218, 232)) 'Azure Left/Right

   Public XI_01Iml4 As New Pen(Color.FromArgb(210, 212, 222)) 'Button Image
   Public XI_02Iml4 As New Pen(Color.FromArgb(200, 202, 202)) 'Button Image Easter
   Public XI_03Iml4 As New Pen(Color.FromArgb(220, 222, 232)) 'Button Image Text Easter
   Public XI_01Ima4 As New Pen(Color.FromArgb(220, 222, 232)) 'Button Text Active...

   ''' <summary>
   ''' Border width is limited to 0 through 3.
   ''' </summary>
   Public XI_80ha3 As Integer = 3 'Graphic design border width... (0,1,2,3)
   Public XI_81ha3 As Integer = 125 'Object top number...
   Public XI_82ha3 As Integer = 220 'Links top number...

   Public XI_83ha3 As Integer = 90 'Camera Color left...
   Public XI_84ha3 As Integer = 90 'Camera Color top...
   Public XI_85ha3 As Integer = 90 'Camera Color right...
   Public XI_86ha3 As Integer = 90 'Camera Color bottom...
   Public XI_87ha3 As Integer = 90 'Camera Color bottom-up...
   Public XI_88ha3 As Integer = 90 'Camera Color Zero-up left...

   Public XI_89ha3 As Integer = 90 'Camera Color Zero-up left...

   ''' <summary>
   ''' Values 0 through 4 select the default image.
   ''' </summary>
   Public XI_81ha4 As Integer = 0 'Camera image file number.... [0,1,2,3,4,=default image]
   Public XI_82ha4 As Integer = 0
   Public XI_83ha4 As Integer = 0
   Public XI_84ha4 As Integer = 0
   Public XI_85ha4 As Integer = 0
   Public XI_86ha4 As Integer = 0
   Public XI_87ha4 As Integer = 0
   Public XI_88ha4 As Integer = 0
   Public XI_89ha4 As Integer = 0

   Public XI_81ha5 As String = "#" 'Camera color top... (A,B,C,D,HOME)
   Public XI_82ha5 As String = "BeldaNix"
   Public XI_83ha5 As String = "BeldaNix"
   Public XI_84ha5 As String = "BeldaNix"
   Public XI_85ha5 As String = "BeldaNix"
   Public XI_86ha5 As String = "BeldaNix"
   Public XI_87ha5 As String = "BeldaNix"
   Public XI_88ha5 As String = "BeldaNix"
   Public XI_89ha5 As String = "BeldaNix"

   Public XI_81ha6 As String = "Virtual design..." 'Camera left text box... (A,B,C,D,HOME)

   Public XI_80ha1 As Integer = 8
   Public XI_81ha1 As Integer = 8
   Public XI_82ha1 As Integer = 8
   Public XI_83ha1 As Integer = 8
   Public XI_84ha1 As Integer = 8
   Public XI_85ha1 As Integer = 8
   Public XI_86ha1 As Integer = 8
   Public XI_87ha1 As Integer = 8
   Public XI_88ha1 As Integer = 8

   Public XI_80ha2 As Integer = 8 'Camera strength top... (radian=0)
   Public XI_81ha2 As Integer = 8 'Camera strength left... (radian=1)
   Public XI_82ha2 As Integer = 8
   Public XI_83ha2 As Integer = 8
   Public XI_84ha2 As Integer = 8
   Public XI_85ha2 As Integer = 8
   Public XI_86ha2 As Integer = 8
   Public XI_87ha2 As Integer = 8
   Public XI_88ha2 As Integer = 8

   Public XI_80ha7 As Integer = 1 'Camera strength top... (angle=0)
   Public XI_81ha7 As Integer = 1 'Camera strength left... (angle=1)
   Public XI_82ha7 As Integer = 1
   Public XI_83ha7 As Integer = 1
   Public XI_84ha7 As Integer = 1
   Public XI_85ha7 As Integer = 1
   Public XI_86ha7 As Integer = 1
   Public XI_87ha7 As Integer = 1 'Rectangle
   Public XI_88ha7 As Integer = 1 'Rectangle fill

   Public XI_80ha8 As Integer = 1 'Camera image length firs top... (switch=0)
   Public XI_81ha8 As Integer = 1 'Camera image length firs left... (switch=1)
   Public XI_82ha8 As Integer = 1
   Public XI_83ha8 As Integer = 1
   Public XI_84ha8 As Integer = 1
   Public XI_85ha8 As Integer = 1
   Public XI_86ha8 As Integer = 1
   Public XI_87ha8 As Integer = 1
   Public XI_88ha8 As Integer = 1

   Public XI_80ha9 As Integer = 0 'Camera strength top... (angle=0)
   Public XI_81ha9 As Integer = 0 'Camera strength left... (angle=1)
   Public XI_82ha9 As Integer = 0
   Public XI_83ha9 As Integer = 0
   Public XI_84ha9 As Integer = 0
   Public XI_85ha9 As Integer = 0
   Public XI_86ha9 As Integer = 0
   Public XI_87ha9 As Integer = 0
   Public XI_88ha9 As Integer = 0

   Public XI_80hs1 As FontStyle = FontStyle.Bold
   Public XI_81hs1 As FontStyle = FontStyle.Bold 'Object
   Public XI_82hs1 As FontStyle = FontStyle.Bold 'Event
   Public XI_83hs1 As FontStyle = FontStyle.Bold 'Route
   Public XI_84hs1 As FontStyle = FontStyle.Bold 'Dispatch
   Public XI_85hs1 As FontStyle = FontStyle.Bold
   Public XI_86hs1 As FontStyle = FontStyle.Bold
   Public XI_87hs1 As FontStyle = FontStyle.Bold
   Public XI_88hs1 As FontStyle = FontStyle.Bold

   Public XI_80hc0 As FontStyle = FontStyle.Regular
   Public XI_80hc1 As Integer = 1 'Radar Brush...(0=No/1=Brush)

   ' *****  GW Protection... ***** '
   Public XI_55GW1 As Integer = 1 'Designer mode... (0=No/1=Yes)...

#End Region

#Region "XI Options Files Operations..."
    ''' <summary>
    ''' Default location until MakeDocumentsPath replaces it.
    ''' </summary>
    Public XI_OptionsPath As String = Application.StartupPath & "\Settings\"
    Public XITextColl As New Collection
    ' *****  Files Settings... ***** '
    Public Sub SaveOptions(ByVal FileName As String)
        ' A locked file or an unwritable folder is skipped silently. The method then returns
        ' without reporting that nothing was saved.
        On Error Resume Next
        Select Case True
            Case File.Exists(FileName)
                File.Delete(FileName)
        End Select
        ' FreeFile gives a file number not in use at the moment. It is closed at the end, so each
        ' call uses its own handle.
        Dim FileNum As String = FreeFile()
        FileOpen(FileNum, FileName, OpenMode.Output)
        ' Print adds no line break of its own, so every line ends with an explicit vbNewLine.
        Print(FileNum, vbNewLine)
        Print(FileNum, vbNewLine)
        Print(FileNum, "BrateNor - Settings and Properties." & vbNewLine)
        Print(FileNum, vbNewLine)

        ' Only the keys written here survive a restart. Every other field in this module starts
        ' from its default each run.
        Print(FileNum, "[Systems Properties]" & vbNewLine)
        ' Booleans concatenate as "True" or "False", which is the text LoadOptions converts back.
        Print(FileNum, "60OP0=" & XI_60OP0 & vbNewLine)
        Print(FileNum, "60OP1=" & XI_60OP1 & vbNewLine)
        Print(FileNum, "60OP2=" & XI_60OP2 & vbNewLine)
        Print(FileNum, "60OP3=" & XI_60OP3 & vbNewLine)
        Print(FileNum, "61OP0=" & XI_61OP0 & vbNewLine)
        Print(FileNum, "61OP1=" & XI_61OP1 & vbNewLine)
        Print(FileNum, "61OP2=" & XI_61OP2 & vbNewLine)
        Print(FileNum, "62OP0=" & XI_62OP0 & vbNewLine)
        Print(FileNum, "62OP1=" & XI_62OP1 & vbNewLine)
        Print(FileNum, "63OP0=" & XI_63OP0 & vbNewLine)
        Print(FileNum, vbNewLine)

                '  Startup Editors...
                Print(FileNum, "[Main Position]" & vbNewLine)
                ' Only 1 and 2 write a key. Any other value leaves [Main Position] without an
                ' entry, and loading then keeps the current frmMain.XIWindows.
                Select Case frmMain.XIWindows
                    Case 1
                        Print(FileNum, "20MW0=2" & vbNewLine)
                    Case 2
                        Print(FileNum, "20MW0=1" & vbNewLine)
                End Select

                ' *****  Current Languages... ***** '
                Print(FileNum, vbNewLine)
                Print(FileNum, "[Current Languages]" & vbNewLine)
                Print(FileNum, "25LU0=" & XI_LanguagesCurrent & vbNewLine)

        ' *****  Online Updates... ***** '
        Print(FileNum, vbNewLine)
        Print(FileNum, "[Online Updates]" & vbNewLine)
        Print(FileNum, "11OU0=" & XI_11OU0 & vbNewLine)
        Print(FileNum, vbNewLine)

        FileClose(FileNum)
    End Sub

    Public Sub LoadOptions(ByVal FileName As String)
        ' Read, conversion and file errors are all skipped, so the wait cursor is still reset at
        ' the end and nothing is reported to the caller.
        On Error Resume Next
        ' A missing file is not an error. Every option keeps its default from this module.
        If File.Exists(FileName) = False Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Dim FileNum As String = FreeFile()
        FileOpen(FileNum, FileName, OpenMode.Input)
        Dim sr As String = FileNum

        Do Until EOF(FileNum)
            ' Lets the form repaint while the file is read line by line.
            Application.DoEvents()
            Dim LineRead$ = LineInput(FileNum)
            Dim st() As String = Split(LineRead$, "=")

            '  *****  Systems Properties... ****** '
            Select Case LineRead$
                ' Blank lines, including the leading ones written by SaveOptions, carry no key.
                Case ""
                    '
                Case Else
                    ' Lines without "=" (section headers, the title line) leave the whole line in
                    ' st(0), match no key and are ignored, so keys must stay unique across the
                    ' whole file because sections are not tracked. Only the text between the first
                    ' and second "=" is taken as the value.
                    Select Case st(0)
                        ' The stored text "True" or "False" is converted to Boolean on assignment.
                        ' Under On Error Resume Next, a value that cannot convert skips the
                        ' assignment and the current value stays.
                        Case "60OP0" : XI_60OP0 = st(1)
                        Case "60OP1" : XI_60OP1 = st(1)
                        Case "60OP2" : XI_60OP2 = st(1)
                        Case "60OP3" : XI_60OP3 = st(1)
                        Case "61OP0" : XI_61OP0 = st(1)
                        Case "61OP1" : XI_61OP1 = st(1)
                        Case "61OP2" : XI_61OP2 = st(1)
                        Case "62OP0" : XI_62OP0 = st(1)
                        Case "62OP1" : XI_62OP1 = st(1)
                        Case "63OP0" : XI_63OP0 = st(1)

                        '  *****  Main Position... window editor... ****** '
                        Case "20MW0" : frmMain.XIWindows = st(1)

                        '  *****  Current Languages... ****** '
                        Case "25LU0" : XI_LanguagesCurrent = st(1)

                        '  *****  Online Updates... ****** '
                        Case "11OU0" : XI_11OU0 = st(1)

                    End Select
            End Select
        Loop

        sr = Nothing
        FileClose(FileNum)
        ' The check boxes are filled only after the whole file is read. When the file is missing
        ' the method exits earlier, and the boxes keep whatever they held before. Window position
        ' and language have no box here.
        Options.CH_AutoOpenProject.Checked = XI_60OP0
        Options.CH_AutoOpenBuild.Checked = XI_60OP1
        Options.CH_AutoBuildProject.Checked = XI_60OP2
        Options.CH_AutoBuildFile.Checked = XI_60OP3

        Options.CH_AlwaysActiveXCopy.Checked = XI_61OP0
        Options.CH_IntegratedActiveX.Checked = XI_61OP1
        Options.CH_IntegratedControls.Checked = XI_61OP2

        Options.CH_AlwaysIconCopy.Checked = XI_62OP0
        Options.CH_AlwaysImageCopy.Checked = XI_62OP1
        Options.CH_PublicState.Checked = XI_63OP0

        Options.CH_OnlineUpdates.Checked = XI_11OU0
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub MakeDocumentsPath()
        On Error Resume Next
        ' Both folders are checked before being created, so repeated calls leave existing content
        ' alone.
        Dim UsersDocumentsPath$ = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & "Nordic BeldaNix Software"
        Select Case True
            Case Directory.Exists(UsersDocumentsPath$)
                '
            Case Else
                Directory.CreateDirectory(UsersDocumentsPath$)
        End Select

        Select Case True
            Case Directory.Exists(UsersDocumentsPath$ & "\XIListView")
                '
            Case Else
                Directory.CreateDirectory(UsersDocumentsPath$ & "\XIListView")
        End Select

        ' The options and recent lists share one folder under Documents. This replaces the
        ' startup-path defaults, so it must run before SaveOptions or LoadOptions to use that
        ' location.
        XI_OptionsPath = UsersDocumentsPath$ & "\XIListView" & "\"
        XI_RecentPath = UsersDocumentsPath$ & "\XIListView" & "\"

    End Sub

    ''' <summary>
    ''' Same default folder as XI_OptionsPath. MakeDocumentsPath moves both together.
    ''' </summary>
    Public XI_RecentPath As String = Application.StartupPath & "\Settings\"
    Public ColRecent As New Collection
    Private RecentCount As Integer = 0
    Private XIViewStyle As String = "CaseyClassic"

    Public XI_TemplatesPath As String = Application.StartupPath & "\Templates\"

#End Region

#Region "Saving/Loading file..."
    Public GetProjectFile As String = ""
    Private GetControlCodes As Boolean = False
    Public CollControlCodes As New Collection


#End Region

#Region "One application..."
    ' *****  One instance decelerations... ***** '
    Private XITempFile As String = System.IO.Path.GetTempPath & "\" & "NG1X45.dat"
    Private XITempKey As String = "23627"

#End Region

#Region "Image Cache..."
    ''' <summary>
    ''' Handles are passed as 32-bit Integer values in these declarations.
    ''' </summary>
    Private Declare Function CreateDC Lib "gdi32" Alias "CreateDCA" (ByVal lpDriverName As String, ByVal lpDeviceName As String, ByVal lpOutput As String, ByVal lpInitData As String) As Integer
    Private Declare Function CreateCompatibleDC Lib "GDI32" (ByVal hDC As Integer) As Integer
    Private Declare Function CreateCompatibleBitmap Lib "GDI32" (ByVal hDC As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Integer
    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function SelectObject Lib "GDI32" (ByVal hDC As Integer, ByVal hObject As Integer) As Integer
    Private Declare Function BitBlt Lib "GDI32" (ByVal srchDC As Integer, ByVal srcX As Integer, ByVal srcY As Integer, ByVal srcW As Integer, ByVal srcH As Integer, ByVal desthDC As Integer, ByVal destX As Integer, ByVal destY As Integer, ByVal op As Integer) As Integer
    Private Declare Function DeleteDC Lib "GDI32" (ByVal hDC As Integer) As Integer
    Private Declare Function DeleteObject Lib "GDI32" (ByVal hObj As Integer) As Integer

    ''' <summary>
    ''' BitBlt raster code that copies the source pixels directly onto the destination.
    ''' </summary>
    Private Const SRCCOPY = &HCC0020

#End Region

    Private oBackground As Bitmap
    Private FW As Integer
    Private FH As Integer
End Module
