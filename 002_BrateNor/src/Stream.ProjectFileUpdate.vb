Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

Partial Module Stream


    ''' <summary>
    ''' Rewrites a project file in place so that it references DrareLor.dll and lists
    ''' SetControlName's two source files, then copies the DLL, icons and images into the project's
    ''' folders. The new text is built line by line in frmMain.XIGREF and saved over FileName. Which
    ''' of these steps run depends on the option check boxes.
    ''' </summary>
    Friend Sub OpenProjectFile(ByVal FileName As String, ByVal SetControlName As String, ByVal ProjectCount As Integer)
        ' Any failing statement is skipped and the routine carries on. A missing file, a failed
        ' copy or a short split therefore never stops the later steps.
        On Error Resume Next
        If System.IO.File.Exists(FileName) = False Then Exit Sub
        ' DrareLor.dll must sit beside the running program. It is copied into the project further
        ' down, so without it nothing is changed.
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\DrareLor.dll") = False Then Exit Sub

        Dim MyFile1 As String
        Dim FileRead As String
        Dim NewLine As String = vbNewLine
        Dim AddArray As String()
        Dim AddArrayString As String
        Dim ComFileD1 As Boolean = False
        Dim ActiveXChange As Boolean = False
        Dim ActiveXReplace As Boolean = False
        Dim DirectoryPath As String
        Dim BP1 As String
        Dim BP2 As String
        Dim SaveInFile As Boolean = True

        ' Only a single project is handled. Any other count clears GetProjectFile, warns the user
        ' and leaves the file untouched.
        Select Case ProjectCount
            Case 1
                'Visual Studio fent 1 project to open and manage
            Case Else
                GetProjectFile = ""
                MsgShowText = MsgBox(Languages.ER_45EE3, MsgBoxStyle.Exclamation, "BrateNor...")
                Exit Sub
        End Select

        ' XIGREF is the output buffer. Every line assigned to SelectedText is inserted at the
        ' caret, which then moves past it. Clearing the box first means the lines end up in the
        ' order they are written.
        frmMain.XIGREF.Text = ""
        Cursor.Current = Cursors.WaitCursor

        ' XI_99XI0 holds the DrareLor version that references are compared with and rewritten to.
        XI_99XI0 = frmMain.XIListViewBuild.XI_VersionUpdate
        MyFile1 = FreeFile()
        ' The first pass only looks for existing Compile entries for the control. It sets
        ' ComFileD1 if either the .Designer.vb entry or the .vb entry is found, so the second pass
        ' adds neither.
        FileOpen(MyFile1, FileName, OpenMode.Input)
        With MyFile1
            While Not EOF(MyFile1)
                FileRead = LineInput(MyFile1)
                Select Case FileRead.Contains("<Compile Include=""" & SetControlName & ".Designer.vb"">")
                    Case True
                        ComFileD1 = True
                End Select
                Select Case FileRead.Contains("<Compile Include=""" & SetControlName & ".vb"">")
                    Case True
                        ComFileD1 = True
                End Select
            End While
        End With
        FileClose(MyFile1)

        MyFile1 = FreeFile()
        ' The second pass copies every line into XIGREF, changing or adding lines along the way.
        FileOpen(MyFile1, FileName, OpenMode.Input)
        With MyFile1
            While Not EOF(MyFile1)
                FileRead = LineInput(MyFile1)
                Select Case FileRead
                    ' Once the closing tag is read, lines are written without a line ending, so
                    ' the saved file does not end with an empty line.
                    Case "</Project>"
                        NewLine = ""
                End Select
                ' This character sequence is stripped wherever it occurs in a line before the line
                ' is examined or written.
                Select Case FileRead.Contains("ï»¿")
                    Case True
                        FileRead = Replace(FileRead, "ï»¿", "")
                End Select

                Select Case Options.CH_IntegratedActiveX.Checked 'Check
                    Case True
                        Select Case FileRead.Contains("<Reference Include=""DrareLor, Version=")
                            Case True
                                AddArrayString = ""
                                AddArray = Split(FileRead, "DrareLor, Version=")
                                AddArrayString = AddArray(1)
                                AddArray = Split(AddArrayString, ", Culture=neutral")
                                Select Case AddArray(0)
                                    Case XI_99XI0
                                        ActiveXChange = False
                                    Case Else
                                        ' A differing version is replaced by XI_99XI0 throughout
                                        ' the line. The old value is kept in XI_90XI9 for the
                                        ' update message shown after the DLL is copied.
                                        FileRead = Replace(FileRead, AddArray(0), XI_99XI0)
                                        XI_90XI9 = AddArray(0)
                                        ActiveXChange = True
                                End Select
                                ' ActiveXReplace is set whether or not the version changed, so no
                                ' second reference block is inserted later.
                                ActiveXReplace = True
                        End Select
                        Select Case ActiveXReplace
                            Case True
                                'do nothing
                            Case Else
                                ' If no DrareLor reference has been seen by the time the System
                                ' reference line is read, a full reference block is written first.
                                ' The System line itself follows at the end of the loop.
                                Select Case FileRead
                                    Case "    <Reference Include=""System"" />"
                                        ActiveXReplace = True
                                        frmMain.XIGREF.SelectedText = "    <Reference Include=""DrareLor, Version=" & XI_99XI0 & ", Culture=neutral, processorArchitecture=MSIL"">" & vbCrLf
                                        frmMain.XIGREF.SelectedText = "      <SpecificVersion>False</SpecificVersion>" & vbCrLf
                                        ' This HintPath is the folder the DLL is copied to further
                                        ' down when the copy option is on.
                                        frmMain.XIGREF.SelectedText = "      <HintPath>.\XIBralerio\DrareLor\DrareLor.dll</HintPath>" & vbCrLf
                                        frmMain.XIGREF.SelectedText = "    </Reference>" & vbCrLf
                                End Select
                        End Select
                    Case False 'Uncheck
                End Select

                Select Case Options.CH_IntegratedControls.Checked 'Check
                    Case True
                        ' The entries are added at most once, because ComFileD1 is set as soon as
                        ' they are written.
                        Select Case ComFileD1
                            Case False
                                Select Case FileRead
                                    ' Only a closing tag indented by exactly four spaces matches.
                                    ' The first such line closes its own entry, then opens the
                                    ' Designer entry and the .vb entry. The original closing line,
                                    ' written at the end of the loop, then closes the new .vb
                                    ' entry.
                                    Case "    </Compile>"
                                        ComFileD1 = True
                                        frmMain.XIGREF.SelectedText = "    </Compile>" & vbCrLf
                                        frmMain.XIGREF.SelectedText = "    <Compile Include=""" & SetControlName & ".Designer.vb"">" & vbCrLf
                                        frmMain.XIGREF.SelectedText = "      <DependentUpon>" & SetControlName & ".vb</DependentUpon>" & vbCrLf
                                        frmMain.XIGREF.SelectedText = "    </Compile>" & vbCrLf
                                        frmMain.XIGREF.SelectedText = "    <Compile Include=""" & SetControlName & ".vb"">" & vbCrLf
                                        ' The SubType written is XI_69XI0, the same value that
                                        ' picks the template in SaveDesigner.
                                        frmMain.XIGREF.SelectedText = "      <SubType>" & XI_69XI0 & "</SubType>" & vbCrLf
                                End Select
                            Case True
                                'already there
                        End Select
                    Case False 'Uncheck
                End Select

                ' Every line from the file is written here, after anything inserted before it.
                frmMain.XIGREF.SelectedText = FileRead & NewLine
            End While
        End With
        FileClose(MyFile1)


        DirectoryPath = Path.GetDirectoryName(FileName)

        ' SaveInFile is never changed, so the save always runs. The save happens only while
        ' FileName still exists.
        Select Case SaveInFile
            Case True
                Select Case System.IO.File.Exists(FileName)
                    Case True
                        ' The old file is deleted first, then the buffer is written as plain text
                        ' under the same name.
                        System.IO.File.Delete(FileName)
                        frmMain.XIGREF.SaveFile(FileName, RichTextBoxStreamType.PlainText)
                End Select
        End Select

        Cursor.Current = Cursors.Default

        ' ActiveX Progress
        Select Case Options.CH_AlwaysActiveXCopy.Checked 'Check                                              
            Case True
                'Always copy DrareLor.dll to Project Directory
                Select Case Directory.Exists(DirectoryPath & "\XIBralerio\DrareLor")
                    Case False
                        Directory.CreateDirectory(DirectoryPath & "\XIBralerio\DrareLor")
                    Case True
                        '.NET DrareLor file found
                End Select
                ' File.Copy here does not overwrite, so an existing copy is deleted first. Without
                ' the delete the copy would fail and be skipped silently.
                Select Case System.IO.File.Exists(DirectoryPath & "\XIBralerio\DrareLor\DrareLor.dll")
                    Case True
                        System.IO.File.Delete(DirectoryPath & "\XIBralerio\DrareLor\DrareLor.dll")
                End Select
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\DrareLor.dll", DirectoryPath & "\XIBralerio\DrareLor\DrareLor.dll")
                ' Checking after the copy is how a skipped failure becomes visible to the user.
                Select Case System.IO.File.Exists(DirectoryPath & "\XIBralerio\DrareLor\DrareLor.dll")
                    Case False
                        MsgShowText = MsgBox("Err XI0145: Missing ActiveX - DrareLor.dll file in Directory:" & vbCrLf & DirectoryPath & "\XIBralerio\DrareLor\" & vbCrLf & vbCrLf & "Without the ActiveX file your Visual Studio Project shows errors." & vbCrLf & "Try a manuel copy of DrareLor.dll to Directory...", MsgBoxStyle.Exclamation, "BrateNor...")
                    Case True
                        Select Case ActiveXChange
                            Case True
                                MsgShowText = MsgBox("Please notes: A New DrareLor.dll update version Will be copied" & vbCrLf & "to your project. Old Build: " & XI_90XI9 & " New Build: " & XI_99XI0 & vbCrLf & vbCrLf & "Please open your project and Rebuild it. Close the project and start it again...", MsgBoxStyle.Exclamation, "BrateNor...")
                        End Select
                End Select
                ' This only shows where the DLL was placed; nothing is copied or changed.
                Select Case System.IO.File.Exists(DirectoryPath & "\XIBralerioListView.dll")
                    Case True
                        MsgShowText = MsgBox("Please notes: The DrareLor.dll ActiveX file in your Visual Studio" & vbCrLf & "Project is located in Directory:" & vbCrLf & vbCrLf & DirectoryPath & "\XIBralerio\DrareLor\DrareLor.dll", MsgBoxStyle.Exclamation, "BrateNor...")
                End Select
        End Select
        'End ActiveX progress

        'Working in Debug and Release Directory?
        BP1 = DirectoryPath & "\bin\Release\BeldaNix\"
        ' The BeldaNix folders under both bin\Release and bin\Debug are created whatever the
        ' options say, so the icon and image copies below have a target.
        BP2 = DirectoryPath & "\bin\Debug\BeldaNix\"
        Select Case Directory.Exists(BP1)
            Case False
                Directory.CreateDirectory(BP1)
        End Select
        Select Case Directory.Exists(BP2)
            Case False
                Directory.CreateDirectory(BP2)
        End Select

        ' Icon Progress
        Select Case Options.CH_AlwaysIconCopy.Checked 'Check                                                
            Case True
                'Always copy Icon to Project Directory
                Select Case System.IO.File.Exists(BP1 & XI_01IC0)
                    Case True
                        System.IO.File.Delete(BP1 & XI_01IC0)
                End Select
                Select Case System.IO.File.Exists(BP1 & XI_02IC0)
                    Case True
                        System.IO.File.Delete(BP1 & XI_02IC0)
                End Select
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Icons\" & XI_01IC0, BP1 & XI_01IC0)
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Icons\" & XI_02IC0, BP1 & XI_02IC0)
                Select Case System.IO.File.Exists(BP2 & XI_01IC0)
                    Case True
                        System.IO.File.Delete(BP2 & XI_01IC0)
                End Select
                Select Case System.IO.File.Exists(BP2 & XI_02IC0)
                    Case True
                        System.IO.File.Delete(BP2 & XI_02IC0)
                End Select
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Icons\" & XI_01IC0, BP2 & XI_01IC0)
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Icons\" & XI_02IC0, BP2 & XI_02IC0)
            Case False
                'nothing copy
        End Select
        'End Icon progress

        ' Image Progress
        Select Case Options.CH_AlwaysImageCopy.Checked 'Check                                                
            Case True
                ' The single image file XI_01IM0 is replaced the same way in both build folders.
                Select Case System.IO.File.Exists(BP1 & XI_01IM0)
                    Case True
                        System.IO.File.Delete(BP1 & XI_01IM0)
                End Select
                Select Case System.IO.File.Exists(BP2 & XI_01IM0)
                    Case True
                        System.IO.File.Delete(BP2 & XI_01IM0)
                End Select
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Images\" & XI_01IM0, BP1 & XI_01IM0)
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Images\" & XI_01IM0, BP2 & XI_01IM0)
            Case False
                'nothing copy
        End Select
        'End Image progress

    End Sub

    ''' <summary>
    ''' Encrypts the contents of XITempFile into FileName and deletes the temporary file afterwards.
    ''' Any failure is swallowed by the empty Catch.
    ''' </summary>
    Private Sub XI_Encrypt(ByVal sPassword As String, ByVal FileName As String)
        Try
            Dim iData As Integer
            Dim oFileStream As New FileStream(XITempFile, FileMode.Open)
            Dim oDestStream As New FileStream(FileName, FileMode.Create)
            Dim oRijndael As New RijndaelManaged()
            Dim bKey() As Byte

            ' The password is padded to at least 8 characters. UnicodeEncoding uses two bytes per
            ' character, so an 8-character password gives 16 bytes, which is a 128-bit key.
            bKey = New UnicodeEncoding().GetBytes(sPassword.PadRight(8, "*"c))
            ' The same bytes serve as both key and IV. XI_Decrypt must build them the same way to
            ' read the file back.
            Dim oCryptoStream As New CryptoStream(oDestStream, oRijndael.CreateEncryptor(bKey, bKey), CryptoStreamMode.Write)
            ' Copies one byte at a time until ReadByte returns -1 at the end of the stream.
            Do
                iData = oFileStream.ReadByte
                If iData = -1 Then Exit Do
                oCryptoStream.WriteByte(CByte(iData))
            Loop
            oFileStream.Close()
            ' Closing the CryptoStream writes the final padded block. It must therefore close
            ' before the destination stream, or the file is left incomplete.
            oCryptoStream.Close()
            oDestStream.Close()
            If File.Exists(XITempFile) Then File.Delete(XITempFile)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Reverses XI_Encrypt by decrypting FileName into XITempFile with the key built from the same
    ''' password.
    ''' </summary>
    Private Sub XI_Decrypt(ByVal sPassword As String, ByVal FileName As String)
        Dim iData As Integer
        Dim oDestStream As FileStream
        Dim oCryptoStream As CryptoStream
        Dim oRijndael As RijndaelManaged
        Dim bKey() As Byte
        Dim oFileStream As FileStream

        ' Any older XITempFile is removed first, so a leftover file cannot pass for a successful
        ' decrypt.
        If File.Exists(XITempFile) Then File.Delete(XITempFile)

        Try
            bKey = New UnicodeEncoding().GetBytes(sPassword.PadRight(8, "*"c))
            oFileStream = New FileStream(FileName, FileMode.Open)
            oDestStream = New FileStream(XITempFile, FileMode.Create)
            oRijndael = New RijndaelManaged()
            ' The CryptoStream wraps the source in read mode, so each ReadByte returns a decrypted
            ' byte.
            oCryptoStream = New CryptoStream(oFileStream, oRijndael.CreateDecryptor(bKey, bKey), CryptoStreamMode.Read)
            Do
                iData = oCryptoStream.ReadByte
                If iData = -1 Then Exit Do
                oDestStream.WriteByte(CByte(iData))
            Loop
            oDestStream.Close()
            oCryptoStream.Close()
            oFileStream.Close()
        Catch
            ' A failed decrypt leaves no XITempFile, so the caller's File.Exists check answers.
            oDestStream?.Close() : oFileStream?.Close()
            File.Delete(XITempFile)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a value named BrateNor.xi under the .vb OpenWithProgids key, which lists the program
    ''' among the Open With choices for .vb files. Errors such as missing write rights are ignored.
    ''' </summary>
    Public Sub RegistryVisual()
        Try
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\.vb\OpenWithProgids", "BrateNor.xi", "", Microsoft.Win32.RegistryValueKind.String)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Registers the extension FileName under HKEY_CLASSES_ROOT with the class name ProductName
    ''' &amp; FileName. For example, "BrateNor" and ".xi" give the class BrateNor.xi, the same name
    ''' RegistryVisual adds.
    ''' </summary>
    Public Sub RegistryClass(ByVal ProductName As String, ByVal FileName As String, ByVal UseIconFile As Boolean, ByVal FileIcon As String)
        ' Each registry call that fails is skipped, so a partly written registration is possible.
        On Error Resume Next
        My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("\Applications\BrateNor.exe")
        My.Computer.Registry.ClassesRoot.CreateSubKey(FileName)
        ' The extension key's default value names the class key that is created next.
        My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\" & FileName, "", ProductName & FileName, Microsoft.Win32.RegistryValueKind.String)

        My.Computer.Registry.ClassesRoot.CreateSubKey(ProductName & FileName)

        My.Computer.Registry.ClassesRoot.CreateSubKey(ProductName & FileName & "\DefaultIcon")
        ' The default icon is either the first icon in the program's own exe or the first icon in
        ' FileIcon.
        Select Case UseIconFile 'icon paths
            Case False
                My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\" & ProductName & FileName & "\DefaultIcon", "", System.Windows.Forms.Application.StartupPath & "\" & ProductName & ".exe,0", Microsoft.Win32.RegistryValueKind.String)
            Case True
                My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\" & ProductName & FileName & "\DefaultIcon", "", FileIcon & ",0", Microsoft.Win32.RegistryValueKind.String)
        End Select
        My.Computer.Registry.ClassesRoot.CreateSubKey(ProductName & FileName & "\shell\edit\command")
        ' The Edit verb opens the file in Notepad, while Open starts the program with the file
        ' path as %1.
        My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\" & ProductName & FileName & "\shell\edit\command", "", "notepad.exe %1", Microsoft.Win32.RegistryValueKind.String)

        My.Computer.Registry.ClassesRoot.CreateSubKey(ProductName & FileName & "\shell\open\command")
        My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\" & ProductName & FileName & "\shell\open\command", "", System.Windows.Forms.Application.StartupPath & "\" & ProductName & ".exe %1", Microsoft.Win32.RegistryValueKind.String)

        My.Computer.Registry.ClassesRoot.Close()
    End Sub

    ''' <summary>
    ''' Finds the file path given on the command line and stores it in XI_CoordinateFile as a full
    ''' path.
    ''' </summary>
    Public Sub FileEnvironment(ByVal FileName As String)
        On Error Resume Next
        Dim AddSplit As String()
        Dim SetY As String
        Select Case Environment.CommandLine.Contains("""") 'If (" sign existing in arg
            Case True
                ' With quotes, the text after the first closing quote and space is the argument.
                ' For example, "C:\App\BrateNor.exe" D:\a.xi gives AddSplit(1) = D:\a.xi.
                AddSplit = Split(Environment.CommandLine, """ ")
                XI_CoordinateFile = System.IO.Path.GetFullPath(AddSplit(1))
            Case False 'Mono quotes no path without spaces: the file follows the first space
                ' Without quotes, everything after the first space is taken as the path.
                AddSplit = Split(Environment.CommandLine, " ", 2)
                ' With no argument, AddSplit(1) raises an error that is skipped, so
                ' XI_CoordinateFile keeps its earlier value.
                XI_CoordinateFile = System.IO.Path.GetFullPath(AddSplit(1))
        End Select

        Select Case XI_CoordinateFile
            Case ""
                ' With nothing found yet, the path is taken only if the last four characters of
                ' the command line equal FileName, ignoring case.
                Select Case UCase(Right(Environment.CommandLine, 4))
                    Case UCase(FileName)
                        AddSplit = Split(Environment.CommandLine, """ ")
                        XI_CoordinateFile = AddSplit(1)
                        XI_CoordinateFile = System.IO.Path.GetFullPath(AddSplit(1))
                    Case Else

                End Select
                Exit Sub
            Case Else
        End Select

        Select Case XI_CoordinateFile
            Case ""
                SetY = "." & Replace(UCase(Right(Environment.CommandLine, 4)), """", "")
                Select Case UCase(SetY)
                    Case UCase(FileName)
                        AddSplit = Split(Environment.CommandLine, """ ")
                        XI_CoordinateFile = Replace(AddSplit(1), """", "")
                        XI_CoordinateFile = System.IO.Path.GetFullPath(XI_CoordinateFile)
                    Case Else
                End Select
                Exit Sub
            Case Else
        End Select

        Select Case XI_CoordinateFile
            Case ""
                Select Case UCase(Right(Environment.CommandLine, 4))
                    Case UCase(FileName)
                        AddSplit = Split(Environment.CommandLine, """ ")
                        XI_CoordinateFile = AddSplit(1)
                        XI_CoordinateFile = System.IO.Path.GetFullPath(XI_CoordinateFile)
                    Case Else

                End Select
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Copies the area around the preview panel from the screen into oBackground and puts it on the
    ''' clipboard.
    ''' </summary>
    Public Sub CaptureScreen()
        On Error Resume Next
        Dim hDCEcran As Integer, hDCMem As Integer, hBmp As Integer, w As Integer, h As Integer, x As Integer, y As Integer, i As Integer, OldhBmp As Integer

        hDCEcran = CreateDC("DISPLAY", "", "", "")
        hDCMem = CreateCompatibleDC(hDCEcran)

        FW = GetDeviceCaps(hDCEcran, 8)
        FH = GetDeviceCaps(hDCEcran, 10)
        ' The bitmap takes the size FW by FH read from the display device context.
        hBmp = CreateCompatibleBitmap(hDCEcran, FW, FH)
        OldhBmp = SelectObject(hDCMem, hBmp)

        ' The margins widen the area by 5 pixels on each side and start it 20 pixels higher. This
        ' extends the copy beyond the panel's edges, above all upward.
        x = frmMain.Left + frmMain.plPreview.Left - 5
        y = frmMain.Top + frmMain.plPreview.Top - 20
        w = frmMain.plPreview.Width + 10
        h = frmMain.plPreview.Height + 25

        ' The area is copied to the same coordinates inside the bitmap, so only that part is
        ' filled and the rest stays blank.
        i = BitBlt(hDCMem, x, y, w, h, hDCEcran, x, y, SRCCOPY)

        ' Selecting the old bitmap back releases hBmp from the memory DC. This lets the bitmap be
        ' converted after both DCs are deleted.
        hBmp = SelectObject(hDCMem, OldhBmp)
        i = DeleteDC(hDCEcran)
        i = DeleteDC(hDCMem)

        ' Bitmap.FromHbitmap makes its own copy of the pixels, so the GDI bitmap can be deleted
        ' right after.
        oBackground = Bitmap.FromHbitmap(New System.IntPtr(hBmp))
        DeleteObject(hBmp)
        My.Computer.Clipboard.SetImage(oBackground)
    End Sub

End Module
