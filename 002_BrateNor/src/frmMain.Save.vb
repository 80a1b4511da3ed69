Partial Public Class frmMain

    ''' <summary>
    ''' Saves the current design to its control source file, the file OpenSubType reads back: a
    ''' class whose "BeldaNix Statement." region holds one line for every key OpenSubType reads,
    ''' followed by the "Your Own Free Codes." lines kept in CollControlCodes. The designer part is
    ''' written beside it, and a project file in the same folder gets the control's entries.
    ''' </summary>
    Public Sub XISaveFileTry()
        ' A failing step is skipped and the next one runs, but a file that can't be written ends
        ' the save, as in SaveAsTemplates and SaveDesigner.
        On Error Resume Next
        ' FileName begins as the text LIX shows. Only the save dialog below can replace it, and
        ' every later step uses this one path: the delete, the write, the designer path, the
        ' project folder, LIX and the recent list.
        Dim FileName As String = LIX.Text
        ' ControlName is set once from FileName and used in three places: the class line, the
        ' designer file name, and the call to OpenProjectFile.
        Dim ControlName As String
        ' ProjectFiles holds the *.vbproj paths found beside the saved file. Its length decides
        ' whether OpenProjectFile is called, and it is also passed to that call.
        Dim ProjectFiles() As String
        ' F holds the file number that FreeFile hands out. Every Print and the FileClose use it,
        ' so it must stay unchanged while the file is open.
        Dim F As String

        ' OpenSubType shows the file it opened in LIX, so a design opened from a control source
        ' file is saved back to it. The start-up text or a templates file there means the design
        ' has no control source file yet, and the user is asked for one.
        Select Case Microsoft.VisualBasic.Right(FileName, 3)
            ' This case is empty on purpose: a name ending in ".vb" keeps FileName and shows no
            ' dialog. The test is case-sensitive, so "Panel1.vb" skips the dialog while
            ' "Panel1.VB" falls to Case Else and the user is asked for a file.
            Case ".vb"
            Case Else
                ' DefaultExt is "vb", so a name typed without an extension, such as "Gauge", comes
                ' back as "Gauge.vb". That name then passes the designer check and the write
                ' below.
                Dim SFD As New SaveFileDialog
                With SFD
                    .Filter = "Visual Basic (*.vb)|*.vb"
                    .DefaultExt = "vb"
                    .Title = "BrateNor..."
                    ' Any result other than OK, such as Cancel or closing the dialog, leaves
                    ' before anything is written. The cursor has not been changed yet, so there is
                    ' nothing to restore.
                    Select Case .ShowDialog
                        Case DialogResult.OK
                            ' The chosen path replaces LIX.Text only in this local variable. LIX
                            ' itself is updated at the end, once both files have been written.
                            FileName = .FileName
                        Case Else
                            Exit Sub
                    End Select
                End With
        End Select
        ' OpenSubType refuses a designer file, so none is written as the control source file.
        Select Case FileName.Contains("Designer.vb")
            ' Contains looks anywhere in the full path and is case-sensitive.
            ' "C:\P\Gauge.Designer.vb" and even "C:\P\MyDesigner.vb" are refused, while
            ' "C:\P\gauge.designer.vb" is not caught here.
            Case True
                ' MsgBox returns the button pressed, and that result is kept as text in
                ' MsgShowText. Leaving here needs no cursor reset because the wait cursor is set
                ' only after this check.
                MsgShowText = CStr(MsgBox(Languages.ER_45EE2, MsgBoxStyle.Exclamation, "BrateNor..."))
                Exit Sub
        End Select

        ' The wait cursor starts here. Each exit after this point sets Cursors.Default again
        ' before leaving, and so does the normal end of the method.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The file name without ".vb" names the control. The class name swaps spaces for "_", as
        ' SaveDesigner does, while the project entries use the file name itself.
        ControlName = System.IO.Path.GetFileNameWithoutExtension(FileName)
        ' The editor boxes are copied into the settings first, as SaveAsTemplates does.
        SetNewSettings()
        ' A file that can't be replaced (locked, read-only or in a missing folder) leaves the
        ' design unsaved, as does a designer part that SaveDesigner can't write.
        Err.Clear()
        ' The old file is removed first, so the new text never mixes with old lines. Err was
        ' cleared just before, so the check after FileOpen sees only errors from this delete, from
        ' FreeFile, or from the open itself.
        If System.IO.File.Exists(FileName) Then System.IO.File.Delete(FileName)
        ' FreeFile gives a file number no other open file holds at this moment, so this write
        ' can't clash with another file opened through the same numbered-file functions.
        F = FreeFile()
        ' OpenMode.Output starts the file empty. Everything written below is the whole new
        ' content.
        FileOpen(F, FileName, OpenMode.Output)
        ' On an error the cursor is reset and the method stops. LIX, the recent list and
        ' XI_SaveChange stay as they were, so the design still counts as unsaved.
        If Err.Number <> 0 Then Windows.Forms.Cursor.Current = Cursors.Default : Exit Sub
        ' Print adds no line end of its own, which is why each call appends vbNewLine. Example:
        ' "C:\P\My Gauge.vb" gives ControlName "My Gauge" and the line "Public Class My_Gauge".
        Print(F, "Public Class " & Replace(ControlName, " ", "_") & vbNewLine)
        Print(F, vbNewLine)
        ' The Panel and PictureBox designer parts call MyClass.New() and leave Sub New() to this part.
        Select Case XI_69XI0
            ' The match is exact and case-sensitive. Any other kind name, "panel" included, gets
            ' no Sub New in this part.
            Case "Panel", "PictureBox"
                Print(F, "    Public Sub New()" & vbNewLine)
                Print(F, "        MyBase.New()" & vbNewLine)
                Print(F, "        InitializeComponent()" & vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, vbNewLine)
        End Select
        ' One line for every key OpenSubType reads, in its order. The key is written in the case
        ' OpenSubType compares, and the value as the quoted text it takes from the line: Booleans
        ' as True or False, font styles as the integer of their flags. The build number is the
        ' current one, which OpenSubType compares with on the next open. A pen is written as the
        ' colour OpenSubType reads from the text after "Color.FromArgb(" up to "))"; its alpha is
        ' not kept. A double quote, apostrophe, tab, double space or " = " in a text value does not
        ' come back whole, because OpenSubType cuts or folds the line there.
        Print(F, "#Region ""BeldaNix Statement.""" & vbNewLine)
        ' XI_69XI0 is the same value that chose the constructor above, so the kind name is written
        ' out along with the settings it governs.
        Print(F, "    Public XI_69XI0 As String = """ & XI_69XI0 & """" & vbNewLine)
        Print(F, "    Public XI_99XI0 As String = """ & XI_99XI0 & """" & vbNewLine)
        ' A Boolean joined with & turns into "True" or "False". With XI_11AS8 set, the line reads:
        ' Public XI_11AS8 As Boolean = "True".
        Print(F, "    Public XI_11AS8 As Boolean = """ & XI_11AS8 & """" & vbNewLine)
        Print(F, "    Public XI_56AS8 As String = """ & XI_56AS8 & """" & vbNewLine)
        Print(F, "    Public XI_57AS8 As String = """ & XI_57AS8 & """" & vbNewLine)
        Print(F, "    Public XI_61BC1 As String = """ & XI_61BC1 & """" & vbNewLine)
        Print(F, "    Public XI_20DS1 As Boolean = """ & XI_20DS1 & """" & vbNewLine)
        Print(F, "    Public XI_21DS1 As Boolean = """ & XI_21DS1 & """" & vbNewLine)
        Print(F, "    Public XI_22DS1 As Boolean = """ & XI_22DS1 & """" & vbNewLine)
        Print(F, "    Public XI_23DS1 As Boolean = """ & XI_23DS1 & """" & vbNewLine)
        Print(F, "    Public XI_24DS1 As Boolean = """ & XI_24DS1 & """" & vbNewLine)
        Print(F, "    Public XI_25DS1 As Boolean = """ & XI_25DS1 & """" & vbNewLine)
        Print(F, "    Public XI_26DS1 As Boolean = """ & XI_26DS1 & """" & vbNewLine)
        Print(F, "    Public XI_27DS1 As Boolean = """ & XI_27DS1 & """" & vbNewLine)
        Print(F, "    Public XI_28DS1 As Boolean = """ & XI_28DS1 & """" & vbNewLine)
        Print(F, "    Public XI_25PO1 As Boolean = """ & XI_25PO1 & """" & vbNewLine)
        ' An Integer joined with & is written in plain digits, with a leading minus sign when
        ' negative. A value of 3 gives: Public XI_69RM0 As Integer = "3".
        Print(F, "    Public XI_69RM0 As Integer = """ & XI_69RM0 & """" & vbNewLine)
        ' The Boolean XI_19DS2 and the Integer XI_19DS3 follow each other here. They are written
        ' in the same quoted form as every other plain value.
        Print(F, "    Public XI_19DS2 As Boolean = """ & XI_19DS2 & """" & vbNewLine)
        Print(F, "    Public XI_19DS3 As Integer = """ & XI_19DS3 & """" & vbNewLine)
        Print(F, "    Public XI_41BN5 As Boolean = """ & XI_41BN5 & """" & vbNewLine)
        Print(F, "    Public XI_42BN5 As Boolean = """ & XI_42BN5 & """" & vbNewLine)
        Print(F, "    Public XI_43BN5 As Boolean = """ & XI_43BN5 & """" & vbNewLine)
        Print(F, "    Public XI_71CS2 As Boolean = """ & XI_71CS2 & """" & vbNewLine)
        Print(F, "    Public XI_72CS2 As Boolean = """ & XI_72CS2 & """" & vbNewLine)
        Print(F, "    Public XI_73CS2 As Boolean = """ & XI_73CS2 & """" & vbNewLine)
        Print(F, "    Public XI_74CS2 As Boolean = """ & XI_74CS2 & """" & vbNewLine)
        Print(F, "    Public XI_97GX7 As Boolean = """ & XI_97GX7 & """" & vbNewLine)
        Print(F, "    Public XI_98GX7 As Boolean = """ & XI_98GX7 & """" & vbNewLine)
        Print(F, "    Public XI_41ER0 As Boolean = """ & XI_41ER0 & """" & vbNewLine)
        Print(F, "    Public XI_42ER0 As Boolean = """ & XI_42ER0 & """" & vbNewLine)
        Print(F, "    Public XI_43ER0 As Boolean = """ & XI_43ER0 & """" & vbNewLine)
        Print(F, "    Public XI_44ER0 As Boolean = """ & XI_44ER0 & """" & vbNewLine)
        Print(F, "    Public XI_45ER0 As Boolean = """ & XI_45ER0 & """" & vbNewLine)
        Print(F, "    Public XI_46ER0 As Boolean = """ & XI_46ER0 & """" & vbNewLine)
        Print(F, "    Public XI_22MG1 As Boolean = """ & XI_22MG1 & """" & vbNewLine)
        Print(F, "    Public XI_87YO9 As Boolean = """ & XI_87YO9 & """" & vbNewLine)
        Print(F, "    Public XI_88YO9 As Boolean = """ & XI_88YO9 & """" & vbNewLine)
        Print(F, "    Public XI_11AP1 As Boolean = """ & XI_11AP1 & """" & vbNewLine)
        Print(F, "    Public XI_12AP1 As Boolean = """ & XI_12AP1 & """" & vbNewLine)
        Print(F, "    Public XI_52ET3 As Boolean = """ & XI_52ET3 & """" & vbNewLine)
        Print(F, "    Public XI_53ET3 As Boolean = """ & XI_53ET3 & """" & vbNewLine)
        Print(F, "    Public XI_74BK8 As Boolean = """ & XI_74BK8 & """" & vbNewLine)
        Print(F, "    Public XI_87KH9 As Boolean = """ & XI_87KH9 & """" & vbNewLine)
        Print(F, "    Public XI_87KH8 As Integer = """ & XI_87KH8 & """" & vbNewLine)
        Print(F, "    Public XI_88KH9 As Boolean = """ & XI_88KH9 & """" & vbNewLine)
        Print(F, "    Public XI_89KH9 As Boolean = """ & XI_89KH9 & """" & vbNewLine)
        Print(F, "    Public XI_87KH7 As Integer = """ & XI_87KH7 & """" & vbNewLine)
        Print(F, "    Public XI_90KH9 As Boolean = """ & XI_90KH9 & """" & vbNewLine)
        Print(F, "    Public XI_91KH9 As Boolean = """ & XI_91KH9 & """" & vbNewLine)
        Print(F, "    Public XI_36XN8 As Boolean = """ & XI_36XN8 & """" & vbNewLine)
        Print(F, "    Public XI_37XN8 As Boolean = """ & XI_37XN8 & """" & vbNewLine)
        Print(F, "    Public XI_14UC0 As Boolean = """ & XI_14UC0 & """" & vbNewLine)
        Print(F, "    Public XI_15UC0 As Boolean = """ & XI_15UC0 & """" & vbNewLine)
        Print(F, "    Public XI_31AD5 As Boolean = """ & XI_31AD5 & """" & vbNewLine)
        Print(F, "    Public XI_32AD5 As Boolean = """ & XI_32AD5 & """" & vbNewLine)
        Print(F, "    Public XI_33AD5 As Boolean = """ & XI_33AD5 & """" & vbNewLine)
        Print(F, "    Public XI_36AD5 As Boolean = """ & XI_36AD5 & """" & vbNewLine)
        Print(F, "    Public XI_36AD6 As Integer = """ & XI_36AD6 & """" & vbNewLine)
        Print(F, "    Public XI_36AD7 As Integer = """ & XI_36AD7 & """" & vbNewLine)
        Print(F, "    Public XI_34AD5 As Boolean = """ & XI_34AD5 & """" & vbNewLine)
        Print(F, "    Public XI_34AD6 As Integer = """ & XI_34AD6 & """" & vbNewLine)
        Print(F, "    Public XI_35AD5 As Boolean = """ & XI_35AD5 & """" & vbNewLine)
        ' String values go between the quotes exactly as they are, with no escaping. "Segoe UI"
        ' gives: Public XI_14FO1 As String = "Segoe UI".
        Print(F, "    Public XI_14FO1 As String = """ & XI_14FO1 & """" & vbNewLine)
        Print(F, "    Public XI_30FO1 As String = """ & XI_30FO1 & """" & vbNewLine)
        Print(F, "    Public XI_30FO2 As Integer = """ & XI_30FO2 & """" & vbNewLine)
        Print(F, "    Public XI_57FT3 As Boolean = """ & XI_57FT3 & """" & vbNewLine)
        Print(F, "    Public XI_57FT1 As Integer = """ & XI_57FT1 & """" & vbNewLine)
        Print(F, "    Public XI_58FT3 As Boolean = """ & XI_58FT3 & """" & vbNewLine)
        Print(F, "    Public XI_57FT2 As Integer = """ & XI_57FT2 & """" & vbNewLine)
        Print(F, "    Public XI_33EV8 As Integer = """ & XI_33EV8 & """" & vbNewLine)
        Print(F, "    Public XI_60TT5 As Integer = """ & XI_60TT5 & """" & vbNewLine)
        Print(F, "    Public XI_61TT5 As Integer = """ & XI_61TT5 & """" & vbNewLine)
        Print(F, "    Public XI_62TT5 As Integer = """ & XI_62TT5 & """" & vbNewLine)
        Print(F, "    Public XI_63TT5 As Integer = """ & XI_63TT5 & """" & vbNewLine)
        Print(F, "    Public XI_64TT5 As Integer = """ & XI_64TT5 & """" & vbNewLine)
        Print(F, "    Public XI_65TT5 As Integer = """ & XI_65TT5 & """" & vbNewLine)
        Print(F, "    Public XI_66TT5 As Integer = """ & XI_66TT5 & """" & vbNewLine)
        Print(F, "    Public XI_67TT5 As Integer = """ & XI_67TT5 & """" & vbNewLine)
        Print(F, "    Public XI_68TT5 As Integer = """ & XI_68TT5 & """" & vbNewLine)
        ' XI_69TT5 is the one String among the TT5 Integers. It is still written as plain quoted
        ' text, like the others in this block.
        Print(F, "    Public XI_69TT5 As String = """ & XI_69TT5 & """" & vbNewLine)
        Print(F, "    Public XI_70TT5 As Integer = """ & XI_70TT5 & """" & vbNewLine)
        Print(F, "    Public XI_71TT5 As Integer = """ & XI_71TT5 & """" & vbNewLine)
        ' A pen is written as its three colour components separated by ", ". Red 255, green 128
        ' and blue 0 give: Public XI_01COL4 As New Pen(Color.FromArgb(255, 128, 0)).
        Print(F, "    Public XI_01COL4 As New Pen(Color.FromArgb(" & XI_01COL4.Color.R & ", " & XI_01COL4.Color.G & ", " & XI_01COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_02COL4 As New Pen(Color.FromArgb(" & XI_02COL4.Color.R & ", " & XI_02COL4.Color.G & ", " & XI_02COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_03COL4 As New Pen(Color.FromArgb(" & XI_03COL4.Color.R & ", " & XI_03COL4.Color.G & ", " & XI_03COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_04COL4 As New Pen(Color.FromArgb(" & XI_04COL4.Color.R & ", " & XI_04COL4.Color.G & ", " & XI_04COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_05COL4 As New Pen(Color.FromArgb(" & XI_05COL4.Color.R & ", " & XI_05COL4.Color.G & ", " & XI_05COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_06COL4 As New Pen(Color.FromArgb(" & XI_06COL4.Color.R & ", " & XI_06COL4.Color.G & ", " & XI_06COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_07COL4 As New Pen(Color.FromArgb(" & XI_07COL4.Color.R & ", " & XI_07COL4.Color.G & ", " & XI_07COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_08COL4 As New Pen(Color.FromArgb(" & XI_08COL4.Color.R & ", " & XI_08COL4.Color.G & ", " & XI_08COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_09COL4 As New Pen(Color.FromArgb(" & XI_09COL4.Color.R & ", " & XI_09COL4.Color.G & ", " & XI_09COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_10COL4 As New Pen(Color.FromArgb(" & XI_10COL4.Color.R & ", " & XI_10COL4.Color.G & ", " & XI_10COL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_01ATL4 As New Pen(Color.FromArgb(" & XI_01ATL4.Color.R & ", " & XI_01ATL4.Color.G & ", " & XI_01ATL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_02ATL4 As New Pen(Color.FromArgb(" & XI_02ATL4.Color.R & ", " & XI_02ATL4.Color.G & ", " & XI_02ATL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_03ATL4 As New Pen(Color.FromArgb(" & XI_03ATL4.Color.R & ", " & XI_03ATL4.Color.G & ", " & XI_03ATL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_01AZL4 As New Pen(Color.FromArgb(" & XI_01AZL4.Color.R & ", " & XI_01AZL4.Color.G & ", " & XI_01AZL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_02AZL4 As New Pen(Color.FromArgb(" & XI_02AZL4.Color.R & ", " & XI_02AZL4.Color.G & ", " & XI_02AZL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_03AZL4 As New Pen(Color.FromArgb(" & XI_03AZL4.Color.R & ", " & XI_03AZL4.Color.G & ", " & XI_03AZL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_04AZL4 As New Pen(Color.FromArgb(" & XI_04AZL4.Color.R & ", " & XI_04AZL4.Color.G & ", " & XI_04AZL4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_01IML4 As New Pen(Color.FromArgb(" & XI_01IML4.Color.R & ", " & XI_01IML4.Color.G & ", " & XI_01IML4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_02IML4 As New Pen(Color.FromArgb(" & XI_02IML4.Color.R & ", " & XI_02IML4.Color.G & ", " & XI_02IML4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_03IML4 As New Pen(Color.FromArgb(" & XI_03IML4.Color.R & ", " & XI_03IML4.Color.G & ", " & XI_03IML4.Color.B & "))" & vbNewLine)
        Print(F, "    Public XI_01IMA4 As New Pen(Color.FromArgb(" & XI_01IMA4.Color.R & ", " & XI_01IMA4.Color.G & ", " & XI_01IMA4.Color.B & "))" & vbNewLine)
        ' After the pens, the lines return to the quoted form used for plain values, starting with
        ' the HA3 integers.
        Print(F, "    Public XI_80HA3 As Integer = """ & XI_80HA3 & """" & vbNewLine)
        Print(F, "    Public XI_81HA3 As Integer = """ & XI_81HA3 & """" & vbNewLine)
        Print(F, "    Public XI_82HA3 As Integer = """ & XI_82HA3 & """" & vbNewLine)
        Print(F, "    Public XI_83HA3 As Integer = """ & XI_83HA3 & """" & vbNewLine)
        Print(F, "    Public XI_84HA3 As Integer = """ & XI_84HA3 & """" & vbNewLine)
        Print(F, "    Public XI_85HA3 As Integer = """ & XI_85HA3 & """" & vbNewLine)
        Print(F, "    Public XI_86HA3 As Integer = """ & XI_86HA3 & """" & vbNewLine)
        Print(F, "    Public XI_87HA3 As Integer = """ & XI_87HA3 & """" & vbNewLine)
        Print(F, "    Public XI_88HA3 As Integer = """ & XI_88HA3 & """" & vbNewLine)
        Print(F, "    Public XI_89HA3 As Integer = """ & XI_89HA3 & """" & vbNewLine)
        Print(F, "    Public XI_81HA4 As Integer = """ & XI_81HA4 & """" & vbNewLine)
        Print(F, "    Public XI_82HA4 As Integer = """ & XI_82HA4 & """" & vbNewLine)
        Print(F, "    Public XI_83HA4 As Integer = """ & XI_83HA4 & """" & vbNewLine)
        Print(F, "    Public XI_84HA4 As Integer = """ & XI_84HA4 & """" & vbNewLine)
        Print(F, "    Public XI_85HA4 As Integer = """ & XI_85HA4 & """" & vbNewLine)
        Print(F, "    Public XI_86HA4 As Integer = """ & XI_86HA4 & """" & vbNewLine)
        Print(F, "    Public XI_87HA4 As Integer = """ & XI_87HA4 & """" & vbNewLine)
        Print(F, "    Public XI_88HA4 As Integer = """ & XI_88HA4 & """" & vbNewLine)
        Print(F, "    Public XI_89HA4 As Integer = """ & XI_89HA4 & """" & vbNewLine)
        ' The HA5 and HA6 values are Strings and are written between quotes unchanged, so an empty
        ' value gives a pair of quotes with nothing between them.
        Print(F, "    Public XI_81HA5 As String = """ & XI_81HA5 & """" & vbNewLine)
        Print(F, "    Public XI_82HA5 As String = """ & XI_82HA5 & """" & vbNewLine)
        Print(F, "    Public XI_83HA5 As String = """ & XI_83HA5 & """" & vbNewLine)
        Print(F, "    Public XI_84HA5 As String = """ & XI_84HA5 & """" & vbNewLine)
        Print(F, "    Public XI_85HA5 As String = """ & XI_85HA5 & """" & vbNewLine)
        Print(F, "    Public XI_86HA5 As String = """ & XI_86HA5 & """" & vbNewLine)
        Print(F, "    Public XI_87HA5 As String = """ & XI_87HA5 & """" & vbNewLine)
        Print(F, "    Public XI_88HA5 As String = """ & XI_88HA5 & """" & vbNewLine)
        Print(F, "    Public XI_89HA5 As String = """ & XI_89HA5 & """" & vbNewLine)
        Print(F, "    Public XI_81HA6 As String = """ & XI_81HA6 & """" & vbNewLine)
        Print(F, "    Public XI_80HA1 As Integer = """ & XI_80HA1 & """" & vbNewLine)
        Print(F, "    Public XI_81HA1 As Integer = """ & XI_81HA1 & """" & vbNewLine)
        Print(F, "    Public XI_82HA1 As Integer = """ & XI_82HA1 & """" & vbNewLine)
        Print(F, "    Public XI_83HA1 As Integer = """ & XI_83HA1 & """" & vbNewLine)
        Print(F, "    Public XI_84HA1 As Integer = """ & XI_84HA1 & """" & vbNewLine)
        Print(F, "    Public XI_85HA1 As Integer = """ & XI_85HA1 & """" & vbNewLine)
        Print(F, "    Public XI_86HA1 As Integer = """ & XI_86HA1 & """" & vbNewLine)
        Print(F, "    Public XI_87HA1 As Integer = """ & XI_87HA1 & """" & vbNewLine)
        Print(F, "    Public XI_88HA1 As Integer = """ & XI_88HA1 & """" & vbNewLine)
        Print(F, "    Public XI_80HA2 As Integer = """ & XI_80HA2 & """" & vbNewLine)
        Print(F, "    Public XI_81HA2 As Integer = """ & XI_81HA2 & """" & vbNewLine)
        Print(F, "    Public XI_82HA2 As Integer = """ & XI_82HA2 & """" & vbNewLine)
        Print(F, "    Public XI_83HA2 As Integer = """ & XI_83HA2 & """" & vbNewLine)
        Print(F, "    Public XI_84HA2 As Integer = """ & XI_84HA2 & """" & vbNewLine)
        Print(F, "    Public XI_85HA2 As Integer = """ & XI_85HA2 & """" & vbNewLine)
        Print(F, "    Public XI_86HA2 As Integer = """ & XI_86HA2 & """" & vbNewLine)
        Print(F, "    Public XI_87HA2 As Integer = """ & XI_87HA2 & """" & vbNewLine)
        Print(F, "    Public XI_88HA2 As Integer = """ & XI_88HA2 & """" & vbNewLine)
        Print(F, "    Public XI_80HA7 As Integer = """ & XI_80HA7 & """" & vbNewLine)
        Print(F, "    Public XI_81HA7 As Integer = """ & XI_81HA7 & """" & vbNewLine)
        Print(F, "    Public XI_82HA7 As Integer = """ & XI_82HA7 & """" & vbNewLine)
        Print(F, "    Public XI_83HA7 As Integer = """ & XI_83HA7 & """" & vbNewLine)
        Print(F, "    Public XI_84HA7 As Integer = """ & XI_84HA7 & """" & vbNewLine)
        Print(F, "    Public XI_85HA7 As Integer = """ & XI_85HA7 & """" & vbNewLine)
        Print(F, "    Public XI_86HA7 As Integer = """ & XI_86HA7 & """" & vbNewLine)
        Print(F, "    Public XI_87HA7 As Integer = """ & XI_87HA7 & """" & vbNewLine)
        Print(F, "    Public XI_88HA7 As Integer = """ & XI_88HA7 & """" & vbNewLine)
        Print(F, "    Public XI_80HA8 As Integer = """ & XI_80HA8 & """" & vbNewLine)
        Print(F, "    Public XI_81HA8 As Integer = """ & XI_81HA8 & """" & vbNewLine)
        Print(F, "    Public XI_82HA8 As Integer = """ & XI_82HA8 & """" & vbNewLine)
        Print(F, "    Public XI_83HA8 As Integer = """ & XI_83HA8 & """" & vbNewLine)
        Print(F, "    Public XI_84HA8 As Integer = """ & XI_84HA8 & """" & vbNewLine)
        Print(F, "    Public XI_85HA8 As Integer = """ & XI_85HA8 & """" & vbNewLine)
        Print(F, "    Public XI_86HA8 As Integer = """ & XI_86HA8 & """" & vbNewLine)
        Print(F, "    Public XI_87HA8 As Integer = """ & XI_87HA8 & """" & vbNewLine)
        Print(F, "    Public XI_88HA8 As Integer = """ & XI_88HA8 & """" & vbNewLine)
        Print(F, "    Public XI_80HA9 As Integer = """ & XI_80HA9 & """" & vbNewLine)
        Print(F, "    Public XI_81HA9 As Integer = """ & XI_81HA9 & """" & vbNewLine)
        Print(F, "    Public XI_82HA9 As Integer = """ & XI_82HA9 & """" & vbNewLine)
        Print(F, "    Public XI_83HA9 As Integer = """ & XI_83HA9 & """" & vbNewLine)
        Print(F, "    Public XI_84HA9 As Integer = """ & XI_84HA9 & """" & vbNewLine)
        Print(F, "    Public XI_85HA9 As Integer = """ & XI_85HA9 & """" & vbNewLine)
        Print(F, "    Public XI_86HA9 As Integer = """ & XI_86HA9 & """" & vbNewLine)
        Print(F, "    Public XI_87HA9 As Integer = """ & XI_87HA9 & """" & vbNewLine)
        Print(F, "    Public XI_88HA9 As Integer = """ & XI_88HA9 & """" & vbNewLine)
        ' CInt turns the FontStyle flags into their sum: Bold is 1, Italic 2, Underline 4 and
        ' Strikeout 8. Bold with Italic is written as "3", and Regular as "0".
        Print(F, "    Public XI_80HS1 As FontStyle = """ & CInt(XI_80HS1) & """" & vbNewLine)
        Print(F, "    Public XI_81HS1 As FontStyle = """ & CInt(XI_81HS1) & """" & vbNewLine)
        Print(F, "    Public XI_82HS1 As FontStyle = """ & CInt(XI_82HS1) & """" & vbNewLine)
        Print(F, "    Public XI_83HS1 As FontStyle = """ & CInt(XI_83HS1) & """" & vbNewLine)
        Print(F, "    Public XI_84HS1 As FontStyle = """ & CInt(XI_84HS1) & """" & vbNewLine)
        Print(F, "    Public XI_85HS1 As FontStyle = """ & CInt(XI_85HS1) & """" & vbNewLine)
        Print(F, "    Public XI_86HS1 As FontStyle = """ & CInt(XI_86HS1) & """" & vbNewLine)
        Print(F, "    Public XI_87HS1 As FontStyle = """ & CInt(XI_87HS1) & """" & vbNewLine)
        Print(F, "    Public XI_88HS1 As FontStyle = """ & CInt(XI_88HS1) & """" & vbNewLine)
        ' XI_80HC0 is a FontStyle as well and goes through the same CInt conversion, even though
        ' its neighbour XI_80HC1 is an Integer.
        Print(F, "    Public XI_80HC0 As FontStyle = """ & CInt(XI_80HC0) & """" & vbNewLine)
        Print(F, "    Public XI_80HC1 As Integer = """ & XI_80HC1 & """" & vbNewLine)
        ' XI_55GW1 is written between the font and image values in the same quoted Integer form.
        Print(F, "    Public XI_55GW1 As Integer = """ & XI_55GW1 & """" & vbNewLine)
        Print(F, "    Public XI_01IC0 As String = """ & XI_01IC0 & """" & vbNewLine)
        Print(F, "    Public XI_02IC0 As String = """ & XI_02IC0 & """" & vbNewLine)
        Print(F, "    Public XI_01IM0 As String = """ & XI_01IM0 & """" & vbNewLine)
        Print(F, "    Public XI_01IM1 As Integer = """ & XI_01IM1 & """" & vbNewLine)
        ' This line closes the settings region. The free-code section comes next with one blank
        ' line between them.
        Print(F, "#End Region" & vbNewLine)
        Print(F, vbNewLine)
        ' OpenSubType keeps the "Your Own Free Codes." marker line and every line after it to the end
        ' of the file, the closing "End Class" too. A design that has none yet gets an empty region.
        Select Case CollControlCodes.Count
            ' With no stored lines, this branch writes an empty free-code region and then the
            ' closing "End Class". That keeps the generated class complete for a design that has
            ' never been saved.
            Case 0
                Print(F, "#Region ""Your Own Free Codes.""" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "#End Region" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "End Class" & vbNewLine)
            Case Else
                ' Stored lines are printed exactly as kept, one per line. Nothing is added after
                ' them, so the class ends with whatever "End Class" line CollControlCodes already
                ' holds.
                For Each FileData As String In CollControlCodes
                    Print(F, FileData & vbNewLine)
                Next
        End Select
        ' The control source file is closed before the designer part is written. This frees the
        ' file number, and the finished text stays on disk even if a later step fails.
        FileClose(F)

        ' Clearing Err here means the check after the call sees only errors raised by
        ' SaveDesigner, not earlier ones that were skipped while printing.
        Err.Clear()
        ' The designer file sits in the same folder and takes ControlName with its spaces kept.
        ' "C:\P\My Gauge.vb" gives "C:\P\My Gauge.Designer.vb", and "My Gauge" is passed in as the
        ' name.
        SaveDesigner(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(FileName), ControlName & ".Designer.vb"), ControlName)
        ' If this fails, the control source file written above stays on disk, but LIX, the recent
        ' list and XI_SaveChange are left unchanged.
        If Err.Number <> 0 Then Windows.Forms.Cursor.Current = Cursors.Default : Exit Sub

        ' The project file is found as OpenSubType finds it: the last one in the folder is kept.
        ' OpenProjectFile adds the control's entries as the Options check boxes say, and refuses
        ' when the folder holds more than one.
        ProjectFiles = System.IO.Directory.GetFiles(System.IO.Path.GetDirectoryName(FileName), "*.vbproj")
        ' After this loop GetProjectFile holds the last path returned. When the folder has no
        ' project file, the loop doesn't run and GetProjectFile keeps whatever it held before.
        For Each XIDoing As String In ProjectFiles
            GetProjectFile = XIDoing
        Next
        Select Case ProjectFiles.Length
            ' With no project file in the folder, OpenProjectFile is not called at all. That skips
            ' the stale GetProjectFile value the loop left in place.
            Case 0
            Case Else
                ' ProjectFiles.Length is passed along so the callee knows how many project files
                ' the folder held. With two files, the count 2 reaches OpenProjectFile.
                OpenProjectFile(GetProjectFile, ControlName, ProjectFiles.Length)
        End Select

        ' Once LIX holds the ".vb" path, the next save skips the dialog and writes straight to
        ' this file.
        LIX.Text = FileName
        ' The full path, folder included, goes to AddRecent.
        AddRecent(FileName)
        ' The cursor goes back to default only after every step above has run.
        Windows.Forms.Cursor.Current = Cursors.Default
        ' Marks the saved state as unchanged.
        XI_SaveChange = False
    End Sub

End Class
