Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports Microsoft.Win32
Imports DrareLor.BeldaNixEnum

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl


#Region "XI_LoadSettings:"

    ''' <summary>
    ''' Points XIListViewBuild at this control, so every With block in this region configures the
    ''' control itself. WithColumnStructure False re-applies only the appearance settings. True also
    ''' rebuilds the column headers, which ends by clearing the rows. The rating setup runs last in
    ''' both cases. On Error Resume Next makes a failing step be skipped while the remaining steps
    ''' still run.
    ''' </summary>
    Private Sub XI_LoadSettings(Optional WithColumnStructure As Boolean = True)
        On Error Resume Next
        XIListViewBuild = Me

        ' Both branches make the same XI_CreateSettings call; True adds the header rebuild,
        ' passing the texts held in XI_81HA5 through XI_89HA5.
        Select Case WithColumnStructure
            Case False
                With Me.XIListViewBuild
                    .XI_CreateSettings(XI_56AS8, XI_57AS8, XI_27DS1)
                End With
            Case True
                With Me.XIListViewBuild
                    .XI_CreateSettings(XI_56AS8, XI_57AS8, XI_27DS1)
                    .XI_CreateHeads(XI_81HA5, XI_82HA5, XI_83HA5, XI_84HA5, XI_85HA5, XI_86HA5, XI_87HA5, XI_88HA5, XI_89HA5)
                End With
        End Select

        XI_CreateRating()
    End Sub

    ''' <summary>
    ''' Copies the override, grid, page and row fields onto the builder, applies the base style, and
    ''' then layers the theme calls on top. The ColorBackGround argument is written into XI_27DS1
    ''' before that field is passed to every XI_ThemesBasic call. XI_LoadSettings passes XI_27DS1
    ''' itself, so from there the field keeps its value.
    ''' </summary>
    Private Sub XI_CreateSettings(Optional ThemeIndex As Integer = 1, Optional StyleName As String = "CoolCube", Optional ColorBackGround As Boolean = False)
        On Error Resume Next

        Select Case ColorBackGround
            Case False
                XI_27DS1 = False
            Case True
                XI_27DS1 = True
        End Select

        With Me.XIListViewBuild
            .XI_OverrideHeads = Me.XI_36XN8
            .XI_OverrideShows = Me.XI_37XN8
            .XI_GridWidth = Me.XI_55GW1
            .XI_PageCyklus = Me.XI_14UC0
            .XI_RowCyklus = Me.XI_15UC0

            ' The base style is applied before any theme call; StyleName defaults to "CoolCube"
            ' when a caller omits it.
            .XI_SystemBasic(StyleName, XI_64TT5, XI_65TT5, XI_97GX7, XI_98GX7, XI_41ER0, XI_42ER0, XI_88YO9, XI_43ER0, XI_44ER0, XI_11AP1, XI_12AP1, XI_74BK8, XI_45ER0, XI_46ER0, XI_71CS2, XI_24DS1, XI_25DS1, XI_26DS1, XI_69RM0)

            ' Only ThemeIndex 1 passes the XI_01COL4 to XI_05COL4 colours and runs the background,
            ' Aston, Crazy, Miranda, uplight and grid steps. Any other index passes Nothing for
            ' those five colours and repeats only the XI_ThemesBasic layering.
            Select Case ThemeIndex
                Case 1

                    ' XI_ThemesBasic runs one to four times with identical arguments except the
                    ' eighth and the last. The eighth is XI_06COL4 when XI_20DS1 is True, and the
                    ' last is XI_07COL4 when XI_21DS1 is True. The last call made therefore
                    ' carries every enabled extra colour. Example: XI_20DS1 True and XI_21DS1
                    ' False gives the calls here and at the next block, and the second passes
                    ' XI_06COL4 with Nothing last.
                    .XI_ThemesBasic(XI_01COL4, XI_02COL4, XI_03COL4, XI_04COL4, XI_05COL4, XI_27DS1, XI_28DS1, Nothing, ThemeIndex, XI_22DS1, XI_41BN5, XI_43BN5, XI_42BN5, XI_23DS1, XI_72CS2, XI_73CS2, XI_53ET3, XI_60TT5, XI_61TT5, XI_62TT5, XI_63TT5, Nothing)

                    Select Case XI_20DS1
                        Case True
                            .XI_ThemesBasic(XI_01COL4, XI_02COL4, XI_03COL4, XI_04COL4, XI_05COL4, XI_27DS1, XI_28DS1, XI_06COL4, ThemeIndex, XI_22DS1, XI_41BN5, XI_43BN5, XI_42BN5, XI_23DS1, XI_72CS2, XI_73CS2, XI_53ET3, XI_60TT5, XI_61TT5, XI_62TT5, XI_63TT5, Nothing)
                    End Select

                    Select Case XI_21DS1
                        Case True
                            .XI_ThemesBasic(XI_01COL4, XI_02COL4, XI_03COL4, XI_04COL4, XI_05COL4, XI_27DS1, XI_28DS1, Nothing, ThemeIndex, XI_22DS1, XI_41BN5, XI_43BN5, XI_42BN5, XI_23DS1, XI_72CS2, XI_73CS2, XI_53ET3, XI_60TT5, XI_61TT5, XI_62TT5, XI_63TT5, XI_07COL4)
                    End Select

                    ' This block handles both flags being True; without it the last call made
                    ' would be the one that passes Nothing in place of XI_06COL4.
                    Select Case XI_20DS1
                        Case True
                            Select Case XI_21DS1
                                Case True
                                    .XI_ThemesBasic(XI_01COL4, XI_02COL4, XI_03COL4, XI_04COL4, XI_05COL4, XI_27DS1, XI_28DS1, XI_06COL4, ThemeIndex, XI_22DS1, XI_41BN5, XI_43BN5, XI_42BN5, XI_23DS1, XI_72CS2, XI_73CS2, XI_53ET3, XI_60TT5, XI_61TT5, XI_62TT5, XI_63TT5, XI_07COL4)
                            End Select
                    End Select
                    Select Case XI_31AD5
                        Case False
                            ' With XI_31AD5 False the background image gets an empty name and
                            ' Nothing images. True passes the literal text shown as the file name,
                            ' centre layout, and the images XI_01IML4 to XI_03IML4.
                            .XI_ImageBackground("", ImageLayout.None, Nothing, Nothing, Nothing, False, False, True, False)
                        Case True
                            .XI_ImageBackground("Type Image FileName Here", ImageLayout.Center, XI_01IML4, XI_02IML4, XI_03IML4, False, False, True, True)
                    End Select
                    Select Case XI_32AD5
                        Case False
                            ' Both branches are the same call; the final Boolean simply equals
                            ' XI_32AD5. The Miranda call below follows the same pattern with
                            ' XI_36AD5.
                            .XI_ThemesAston(XI_01ATL4, XI_02ATL4, XI_03ATL4, False)
                        Case True
                            .XI_ThemesAston(XI_01ATL4, XI_02ATL4, XI_03ATL4, True)
                    End Select
                    Select Case XI_33AD5
                        Case True
                            ' The Crazy theme call is made only when XI_33AD5 is True; when it is
                            ' False nothing is called.
                            .XI_ThemesCrazy(XI_01AZL4, XI_02AZL4, XI_03AZL4, XI_04AZL4, True, True)
                    End Select
                    Select Case XI_36AD5
                        Case False
                            .XI_ThemesMiranda(XI_01IMA4, XI_36AD6, XI_36AD7, False)
                        Case True
                            .XI_ThemesMiranda(XI_01IMA4, XI_36AD6, XI_36AD7, True)
                    End Select
                    Select Case XI_25PO1
                        Case False
                            ' The uplight colour XI_10COL4 is passed only when XI_25PO1 enables
                            ' it; otherwise Nothing and False are passed.
                            .XI_RowUplight(Nothing, False)
                        Case True
                            .XI_RowUplight(XI_10COL4, True)
                    End Select
                    Select Case XI_74CS2
                        Case True
                            ' The grid colour XI_09COL4 is applied only when XI_74CS2 is True.
                            .XI_ThemesGrid(XI_09COL4)
                    End Select
                ' Any ThemeIndex other than 1 lands here, including 0 and negative values.
                Case Else
                    .XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, XI_27DS1, XI_28DS1, Nothing, ThemeIndex, XI_22DS1, XI_41BN5, XI_43BN5, XI_42BN5, XI_23DS1, XI_72CS2, XI_73CS2, XI_53ET3, XI_60TT5, XI_61TT5, XI_62TT5, XI_63TT5, Nothing)
                    Select Case XI_20DS1
                        Case True
                            .XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, XI_27DS1, XI_28DS1, XI_06COL4, ThemeIndex, XI_22DS1, XI_41BN5, XI_43BN5, XI_42BN5, XI_23DS1, XI_72CS2, XI_73CS2, XI_53ET3, XI_60TT5, XI_61TT5, XI_62TT5, XI_63TT5, Nothing)
                    End Select
                    Select Case XI_21DS1
                        Case True
                            .XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, XI_27DS1, XI_28DS1, Nothing, ThemeIndex, XI_22DS1, XI_41BN5, XI_43BN5, XI_42BN5, XI_23DS1, XI_72CS2, XI_73CS2, XI_53ET3, XI_60TT5, XI_61TT5, XI_62TT5, XI_63TT5, XI_07COL4)
                    End Select
                    Select Case XI_20DS1
                        Case True
                            Select Case XI_21DS1
                                Case True
                                    .XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, XI_27DS1, XI_28DS1, XI_06COL4, ThemeIndex, XI_22DS1, XI_41BN5, XI_43BN5, XI_42BN5, XI_23DS1, XI_72CS2, XI_73CS2, XI_53ET3, XI_60TT5, XI_61TT5, XI_62TT5, XI_63TT5, XI_07COL4)
                            End Select
                    End Select
            End Select

            ' XI_57FT3 False forces the header text decoration to XIColumnUnderline.XI_None, and
            ' True uses XI_57FT1. The rows below follow the same pattern, using flag XI_58FT3 with
            ' value XI_57FT2.
            Select Case XI_57FT3
                Case False
                    .XI_OverrideTextHeads = XIColumnUnderline.XI_None
                Case True
                    .XI_OverrideTextHeads = XI_57FT1
            End Select

            Select Case XI_58FT3
                Case False
                    .XI_OverrideTextRows = XIColumnUnderline.XI_None
                Case True
                    .XI_OverrideTextRows = XI_57FT2
            End Select

            ' This runs for every ThemeIndex; the first argument equals XI_34AD5.
            Select Case XI_34AD5
                Case False
                    .XI_IndexMotion(False, XI_34AD6, XI_35AD5)
                Case True
                    .XI_IndexMotion(True, XI_34AD6, XI_35AD5)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the header set from XI_80HA3 columns, giving each column its own group of fields.
    ''' The optional icon file is attached only to the column whose number equals XI_70TT5. After
    ''' the headers are built, the rows are cleared.
    ''' </summary>
    Private Sub XI_CreateHeads(Optional ByVal H01_Text As String = "Head Text:", Optional ByVal H02_Text As String = "Head Text:", Optional ByVal H03_Text As String = "Head Text:", Optional ByVal H04_Text As String = "Head Text:", Optional ByVal H05_Text As String = "Head Text:", Optional ByVal H06_Text As String = "Head Text:", Optional ByVal H07_Text As String = "Head Text:", Optional ByVal H08_Text As String = "Head Text:", Optional ByVal H09_Text As String = "Head Text:")
        On Error Resume Next

        Dim vData As String
        Dim I As Integer
        Dim XIIcon, TempIcon As String

        XIIcon = "{XRS}{The Icon Name without .ico}"
        TempIcon = Replace(XI_01IC0, ".ico", "")
        vData = My.Resources.ResourceManager.GetObject(TempIcon).ToString
        Select Case vData
            Case ""
                XIIcon = ""
            Case Else
                XIIcon = "{XRS}{" & TempIcon & "}"
        End Select

        ' The header icon is XIH16x16.ico in the application startup folder. The path becomes
        ' empty if that file is missing or if XI_70TT5 is 0. Since the loop starts at 1, no column
        ' could match 0 anyway.
        Dim FileName As String = Application.StartupPath & "\" & "XIH16x16.ico"
        Select Case File.Exists(FileName)
            Case False
                FileName = ""
        End Select
        Select Case XI_70TT5
            Case 0
                FileName = ""
        End Select
        Dim HeadIcon As String = FileName

        With Me.XIListViewBuild
            ' The existing headers are cleared before they are recreated, so repeated calls do not
            ' stack columns.
            .XI_HeadsClear(False)

            ' Values of XI_80HA3 above 9 match no Case and create nothing more, so at most nine
            ' columns are built; 0 or less creates none. Example: XI_70TT5 = 3 with the icon
            ' present gives column 3 the path and every other column "".
            For I = 1 To XI_80HA3
                Select Case I
                    Case XI_70TT5 : FileName = HeadIcon
                    Case Else : FileName = ""
                End Select

                Select Case I
                    ' The field groups are offset by one. Column n reads XI_(80+n)HA3 and
                    ' XI_(80+n)HA4, but XI_(79+n)HA1, HS1, HA2, HA7, HA8 and HA9. For example,
                    ' column 1 uses XI_81HA3 with XI_80HA1. All columns share the font XI_14FO1.
                    Case 1 : .XI_HeadsCreate(.XI_HeadStatic, XI_81HA3, H01_Text, XI_14FO1, XI_80HA1, XI_80HS1, XI_80HA2, XI_80HA7, XI_80HA8, XI_81HA4, XI_80HA9, FileName)
                    Case 2 : .XI_HeadsCreate(.XI_HeadStatic, XI_82HA3, H02_Text, XI_14FO1, XI_81HA1, XI_81HS1, XI_81HA2, XI_81HA7, XI_81HA8, XI_82HA4, XI_81HA9, FileName)
                    Case 3 : .XI_HeadsCreate(.XI_HeadStatic, XI_83HA3, H03_Text, XI_14FO1, XI_82HA1, XI_82HS1, XI_82HA2, XI_82HA7, XI_82HA8, XI_83HA4, XI_82HA9, FileName)
                    Case 4 : .XI_HeadsCreate(.XI_HeadStatic, XI_84HA3, H04_Text, XI_14FO1, XI_83HA1, XI_83HS1, XI_83HA2, XI_83HA7, XI_83HA8, XI_84HA4, XI_83HA9, FileName)
                    Case 5 : .XI_HeadsCreate(.XI_HeadStatic, XI_85HA3, H05_Text, XI_14FO1, XI_84HA1, XI_84HS1, XI_84HA2, XI_84HA7, XI_84HA8, XI_85HA4, XI_84HA9, FileName)
                    Case 6 : .XI_HeadsCreate(.XI_HeadStatic, XI_86HA3, H06_Text, XI_14FO1, XI_85HA1, XI_85HS1, XI_85HA2, XI_85HA7, XI_85HA8, XI_86HA4, XI_85HA9, FileName)
                    Case 7 : .XI_HeadsCreate(.XI_HeadStatic, XI_87HA3, H07_Text, XI_14FO1, XI_86HA1, XI_86HS1, XI_86HA2, XI_86HA7, XI_86HA8, XI_87HA4, XI_86HA9, FileName)
                    Case 8 : .XI_HeadsCreate(.XI_HeadStatic, XI_88HA3, H08_Text, XI_14FO1, XI_87HA1, XI_87HS1, XI_87HA2, XI_87HA7, XI_87HA8, XI_88HA4, XI_87HA9, FileName)
                    Case 9 : .XI_HeadsCreate(.XI_HeadStatic, XI_89HA3, H09_Text, XI_14FO1, XI_88HA1, XI_88HS1, XI_88HA2, XI_88HA7, XI_88HA8, XI_89HA4, XI_88HA9, FileName)
                End Select
            Next

            ' The headers are built only after every column is created, and then the rows are
            ' cleared, so changing the column structure discards the existing rows.
            .XI_HeadsBuild(XI_22MG1)
            .XI_RowsClear(False)
        End With
    End Sub

    ''' <summary>
    ''' A disabled rating passes fixed values (0 and 5 with False flags). An enabled rating passes
    ''' the XI_87KH to XI_90KH fields, and adds the colour XI_08COL4 only when XI_91KH9 is True.
    ''' </summary>
    Private Sub XI_CreateRating()
        On Error Resume Next
        With Me.XIListViewBuild
            Select Case XI_87KH9
                Case False
                    .XI_Rating(False, 0, False, 5, False, Nothing)
                Case True
                    Select Case XI_91KH9
                        Case False
                            .XI_Rating(XI_88KH9, XI_87KH8, XI_89KH9, XI_87KH7, XI_90KH9, Nothing)
                        Case True
                            .XI_Rating(XI_88KH9, XI_87KH8, XI_89KH9, XI_87KH7, XI_90KH9, XI_08COL4)
                    End Select
            End Select
        End With
    End Sub

#End Region

#Region "Control Software"

    ''' <summary>
    ''' Reads the plaintext in XITempFile byte by byte and writes a Rijndael-encrypted copy to
    ''' FileName. The key is the password padded with '*' to at least 8 characters and encoded as
    ''' UTF-16, so "abc" becomes "abc*****", which is 16 bytes. The same bytes serve as key and IV.
    ''' On any exception the method returns silently and XITempFile is not deleted.
    ''' </summary>
    Private Sub XI_Encrypt(sPassword As String, FileName As String)
        Try
            Dim B As Integer
            Dim fsIn As New FileStream(XITempFile, FileMode.Open)
            Dim fsOut As New FileStream(FileName, FileMode.Create)

            Dim Algorithm = New RijndaelManaged()
            Dim X As New UnicodeEncoding
            Dim Key() As Byte = X.GetBytes(sPassword.PadRight(8, "*"c))
            Dim desEncrypt As New CryptoStream(fsOut, Algorithm.CreateEncryptor(Key, Key), CryptoStreamMode.Write)
            ' B starts at 0 so the loop is entered; ReadByte returns -1 at end of file, which ends
            ' the loop.
            While (Not (B = -1))
                B = fsIn.ReadByte
                If (Not (B = -1)) Then desEncrypt.WriteByte(CType(B, Byte))
            End While
            fsIn.Close()
            ' The CryptoStream must be closed before fsOut, because closing it writes the final
            ' padded block into the stream underneath.
            desEncrypt.Close()
            fsOut.Close()

            ' The plaintext temp file is removed only after encryption finished without an
            ' exception.
            Select Case File.Exists(XITempFile)
                Case True
                    File.Delete(XITempFile)
            End Select
            Exit Sub
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reverses XI_Encrypt into XITempFile, deriving the key and IV exactly the same way, so the
    ''' same password is needed. Any stale XITempFile is deleted first, so a leftover plaintext from
    ''' an earlier run is never mistaken for a fresh result.
    ''' </summary>
    Private Sub XI_Decrypt(sPassword As String, FileName As String)
        Select Case File.Exists(XITempFile)
            Case True
                File.Delete(XITempFile)
        End Select

        Dim fsEncrypted As FileStream = Nothing, fsOutput As FileStream = Nothing
        Try
            Dim X As New UnicodeEncoding
            Dim Key() As Byte = X.GetBytes(sPassword.PadRight(8, "*"c))

            Dim B As Integer
            fsEncrypted = New FileStream(FileName, FileMode.Open)
            fsOutput = New FileStream(XITempFile, FileMode.Create)

            Dim Algorithm As New RijndaelManaged()
            Dim desDecrypt As New CryptoStream(fsEncrypted, Algorithm.CreateDecryptor(Key, Key), CryptoStreamMode.Read)

            ' A wrong password typically surfaces as a CryptographicException when the padding of
            ' the last block is checked, which sends control to the Catch.
            While (Not (B = -1))
                B = desDecrypt.ReadByte
                If (Not (B = -1)) Then fsOutput.WriteByte(CType(B, Byte))
            End While
            fsOutput.Close()
            desDecrypt.Close()
            fsEncrypted.Close()
            Exit Sub
        Catch ex As Exception
            ' A failed decrypt leaves no XITempFile, so the caller's File.Exists check answers.
            fsOutput?.Close() : fsEncrypted?.Close()
            File.Delete(XITempFile)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a mailto URI and hands it to the shell through Process.Start. The result is True
    ''' unless Process.Start throws. The prefix check ignores case. Subject "S" and body "B" give
    ''' "?subject=S&amp;body=B"; an empty subject gives "?body=B". Both values are appended as
    ''' given.
    ''' </summary>
    Public Function XI_FoxSendEmail(Optional ByVal XIAddress As String = "support@vendor.example", Optional ByVal XISubject As String = "XISupport", Optional ByVal XIBody As String = "Hi BeldaNix.") As Boolean
        XI_FoxSendEmail = True
        Dim XIRunCall As String = XIAddress
        If LCase(Strings.Left(XIRunCall, 7)) <> "mailto:" Then XIRunCall = "mailto:" & XIRunCall
        If XISubject <> "" Then XIRunCall = XIRunCall & "?subject=" & XISubject
        If XIBody <> "" Then
            XIRunCall = XIRunCall & IIf(XISubject = "", "?", "&")
            XIRunCall = XIRunCall & "body=" & XIBody
        End If

        Try
            Process.Start(XIRunCall)
        Catch ex As Exception
            XI_FoxSendEmail = False
        End Try
    End Function

    Public Sub XI_FoxWebVisit(ByVal Website As String)
        On Error Resume Next
        Select Case Website.Contains("http://") Or Website.Contains("https://")
            Case False : Exit Sub
        End Select

        Dim XIBool As Boolean = False
        If InStr(1, Website, "php", CompareMethod.Text) <> 0 Then XIBool = True
        If InStr(1, Website, "asp", CompareMethod.Text) <> 0 Then XIBool = True
        If InStr(1, Website, "?id=", CompareMethod.Text) <> 0 Then XIBool = True
        If InStr(1, Website, "=", CompareMethod.Text) <> 0 Then XIBool = True

        Select Case XIBool
            Case False : Shell("EXPLORER " & Website, AppWinStyle.NormalNoFocus)
            Case True : Process.Start(Website)
        End Select
    End Sub

    ''' <summary>
    ''' Chooses the unit by the number of characters in Bytes, not by its numeric value, and
    ''' truncates with Left instead of rounding. "1536" has 4 characters, 1536/1024 = 1.5, and Left
    ''' 1 gives "1 KB". Nine characters are shown in MB, and ten or more in GB with two decimals, so
    ''' "2147483648" gives "2.00 GB". The result is "N/A" when CorylusTravel equals the literal
    ''' code.
    ''' </summary>
    Public Function XI_FoxConvertBytes(ByVal Bytes As String)
        On Error Resume Next

        Select Case WakeAcademic
            Case True : XI_Registered("")
        End Select

        Select Case CorylusTravel
            Case "R45SAW-00"
                XI_FoxConvertBytes = "N/A"
                Exit Function
        End Select

        Dim RetXI As String = ""

        Select Case Len(Bytes)
            Case "1" : RetXI = Bytes & " Bytes"
            Case "2" : RetXI = Bytes & " Bytes"
            Case "3" : RetXI = Bytes & " Bytes"
            Case "4" : RetXI = Strings.Left(CStr(Bytes / 1024), 1) & " KB"
            Case "5" : RetXI = Strings.Left(CStr(Bytes / 1024), 2) & " KB"
            Case "6" : RetXI = Strings.Left(CStr(Bytes / 1024), 3) & " KB"
            Case "7" : RetXI = Strings.Left(CStr((Bytes / 1024) / 1024), 4) & " MB"
            Case "8" : RetXI = Strings.Left(CStr((Bytes / 1024) / 1024), 4) & " MB"
            Case "9" : RetXI = Strings.Left(CStr((Bytes / 1024) / 1024), 5) & " MB"
            Case Else
                Dim XIBytes As Double = 0
                ' For an empty string the division fails, On Error Resume Next skips this line,
                ' and XIBytes stays 0, giving "0.00 GB".
                XIBytes = Double.Parse(Bytes / 1073741824)
                RetXI = XIBytes.ToString("#,##0.00") & " GB"
        End Select

        XI_FoxConvertBytes = RetXI
    End Function

    ''' <summary>
    ''' Adds a constant to each channel through the fifth (translation) row of the ColorMatrix, with
    ''' 0–255 inputs scaled to 0–1. For example, red 51 adds 0.2 to red. The image is changed in
    ''' place. The licence-code exit returns the default False.
    ''' </summary>
    Public Function MatrixColor(ByVal img As Image, ByVal red As Single, ByVal green As Single, ByVal blue As Single, Optional ByVal alpha As Single = 0.0) As Boolean
        On Error Resume Next

        Select Case WakeAcademic
            Case True : XI_Registered("")
        End Select

        Select Case CorylusTravel
            Case "R45SAW-00" : Exit Function
        End Select

        Dim XIRed As Single = red / 255
        Dim XIGreen As Single = green / 255
        Dim XIBlue As Single = blue / 255
        Dim XIAlpha As Single = alpha / 255

        Dim cm As New ColorMatrix(New Single()() _
        {New Single() {1, 0, 0, 0, 0}, _
        New Single() {0, 1, 0, 0, 0}, _
        New Single() {0, 0, 1, 0, 0}, _
        New Single() {0, 0, 0, 1, 0}, _
        New Single() {XIRed, XIGreen, XIBlue, XIAlpha, 1}})

        Return MatrixAdjust(img, cm)
    End Function

    ''' <summary>
    ''' Copies img into BMP first and then draws that copy back onto img through the colour matrix,
    ''' so the source pixels are not overwritten while they are read. Returns False if any step
    ''' throws, for example when Graphics.FromImage rejects an indexed pixel format.
    ''' </summary>
    Private Function MatrixAdjust(ByVal img As Image, ByVal cm As ColorMatrix) As Boolean
        Try
            Dim BMP As New Bitmap(img)
            Dim G As Graphics
            Dim Ia As New ImageAttributes()
            Dim R As New Rectangle(0, 0, img.Width, img.Height)
            G = Graphics.FromImage(img)
            Ia.SetColorMatrix(cm)
            G.DrawImage(BMP, R, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, Ia)
            G.Dispose()
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each output channel becomes 0.299R + 0.587G + 0.114B and alpha is kept, so pure red turns
    ''' into a grey of 0.299.
    ''' </summary>
    Public Function MatrixGrayscale(ByVal img As Image) As Boolean
        On Error Resume Next

        Select Case WakeAcademic
            Case True : XI_Registered("")
        End Select

        Select Case CorylusTravel
            Case "R45SAW-00" : Exit Function
        End Select

        Dim cm As New ColorMatrix(New Single()() _
        {New Single() {0.299, 0.299, 0.299, 0, 0}, _
        New Single() {0.587, 0.587, 0.587, 0, 0}, _
        New Single() {0.114, 0.114, 0.114, 0, 0}, _
        New Single() {0, 0, 0, 1, 0}, _
        New Single() {0, 0, 0, 0, 1}})
        Return MatrixAdjust(img, cm)
    End Function

    ''' <summary>
    ''' The -1 scale plus the 1 offset in the fifth row maps each colour channel to 1 minus its
    ''' value, so 0.2 becomes 0.8; alpha is unchanged.
    ''' </summary>
    Public Function MatrixNegative(ByVal img As Image) As Boolean
        On Error Resume Next

        Select Case WakeAcademic
            Case True : XI_Registered("")
        End Select

        Select Case CorylusTravel
            Case "R45SAW-00" : Exit Function
        End Select

        Dim cm As New ColorMatrix(New Single()() _
        {New Single() {-1, 0, 0, 0, 0}, _
        New Single() {0, -1, 0, 0, 0}, _
        New Single() {0, 0, -1, 0, 0}, _
        New Single() {0, 0, 0, 1, 0}, _
        New Single() {1, 1, 1, 0, 1}})
        Return MatrixAdjust(img, cm)
    End Function

#End Region

End Class
