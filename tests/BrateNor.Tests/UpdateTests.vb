Imports System.IO
Imports System.Reflection

''' <summary>
''' The start checks against the stand-in update server (stubs/UpdateServer, started by .ci/run):
''' each test places the file it serves, then raises the timer's Tick as the program's start does.
''' </summary>
Public Class UpdateTests

    ''' <summary>
    ''' Non-public instance members: the protected OnClick and OnTick raisers and frmMain's private
    ''' fields read below.
    ''' </summary>
    Private Shared ReadOnly Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    ''' <summary>
    ''' Found once, when the class is first used, and shared by all its tests.
    ''' </summary>
    Private Shared ReadOnly Served As String = FindServed()

    Private Shared Function FindServed() As String
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the build output one folder at a time; the trailing slash is trimmed
        ' first, since GetDirectoryName of a path ending in "/" returns that same folder.
        Do Until Directory.Exists(Path.Combine(Folder, "stubs/UpdateServer/www/updates"))
            Folder = Path.GetDirectoryName(Folder.TrimEnd("/"c))
        Loop
        Return Path.Combine(Folder, "stubs/UpdateServer/www/updates")
    End Function

    ' Raises the timer's Tick; an Ask the job opens is answered No
    ' and its title and first message returned ("" when none was shown).
    Private Shared Function Tick(ByVal Timer As System.Windows.Forms.Timer) As String
        Dim Asked As String = ""
        ' A second timer that checks every 100 ms; its Tick only runs while messages are
        ' processed, which during the invoke below happens when the job shows Ask and waits for an
        ' answer.
        Dim Answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Answer.Tick, Sub()
                                    If AskWaiting() Then
                                        ' Title and message are joined by a line feed so a caller
                                        ' can look for either part in one string.
                                        Asked = AppForms.Ask.Text & vbLf & AppForms.Ask.LAMSG.Text
                                        ' Raising OnClick on NOMSG clicks No as a user would,
                                        ' which lets the job waiting on Ask go on.
                                        GetType(Control).GetMethod("OnClick", Hidden).Invoke(AppForms.Ask.NOMSG, {EventArgs.Empty})
                                    End If
                                End Sub
        Answer.Start()
        ' OnTick raises the Tick event at once on this thread without waiting for the timer's
        ' interval; the call returns when the job ends.
        GetType(System.Windows.Forms.Timer).GetMethod("OnTick", Hidden).Invoke(Timer, {EventArgs.Empty})
        ' Stops the answering timer so it cannot click an Ask shown later by another test.
        Answer.Dispose()
        Return Asked
    End Function

    Private Shared Function UpdateCheck(ByVal Offer As String) As String
        Dim UpdateFile As String = Path.Combine(Served, "Update.txt")
        ' The served file is kept and written back in Finally, so the next test finds it unchanged
        ' even if the check throws; Update.txt must already exist, or ReadAllText throws.
        Dim Kept As String = File.ReadAllText(UpdateFile)
        Try
            ' An empty offer removes the file so the check finds no update information; any other
            ' offer is served as a Version line and an Address line.
            If Offer = "" Then File.Delete(UpdateFile) Else File.WriteAllText(UpdateFile, "Version=" & Offer & vbLf & "Address=http://www.beldanix.example/download/" & vbLf)
            Return Tick(AppForms.frmMain.TmOnlineUpdate)
        Finally
            File.WriteAllText(UpdateFile, Kept)
        End Try
    End Function

    <Fact>
    Public Sub BlacklistedKeyShowsTheWarningAndAbout()
        OnUiThread(Sub()
                       Dim StockFile As String = Path.Combine(Served, "Stock.txt")
                       ' The key frmMain holds in its private South field is served as the only
                       ' Stock entry.
                       Dim Held As String = GetType(BrateNor.frmMain).GetField("South", Hidden).GetValue(AppForms.frmMain)
                       ' Taken before the tick so the check below is on this very About instance.
                       Dim AboutBefore As Form = AppForms.About
                       ' Cleared so the title check shows the tick set it.
                       AppForms.frmMain.TrayIcon.BalloonTipTitle = ""
                       Try
                           File.WriteAllText(StockFile, "Stock=" & Held & vbLf)
                           Tick(AppForms.frmMain.TmAcrobatic)
                       Finally
                           ' Deleted even if the tick throws, so later ticks are served no Stock
                           ' entry.
                           File.Delete(StockFile)
                       End Try
                       Assert.Equal("Invalid Registration Code...", AppForms.frmMain.TrayIcon.BalloonTipTitle)
                       Assert.True(AboutBefore.IsDisposed)
                       ' Takes the balloon down while the UI thread runs (else it fails the run's end).
                       AppForms.frmMain.TrayIcon.Visible = False : AppForms.frmMain.TrayIcon.Visible = True
                   End Sub)
    End Sub

    <Fact>
    Public Sub NewerBuildOfferedShowsTheUpdateMessage()
        OnUiThread(Sub()
                       ' Offered as a version number expected above any running build.
                       Dim Asked As String = UpdateCheck("99.0.0.0")
                       Assert.Contains(BrateNor.Languages.LV_08XI1, Asked)
                       Assert.Contains(BrateNor.Languages.LV_08XI3 & " 99.0.0.0", Asked)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RunningBuildOfferedStaysQuiet()
        OnUiThread(Sub()
                       ' Keeps the part of XI_VersionUpdate before the first "+", or the whole
                       ' string if it has none.
                       Dim Running As String = Split(AppForms.frmMain.XIListViewGuide.XI_VersionUpdate, "+")(0)
                       Assert.Equal("", UpdateCheck(Running))
                       ' Offering the running build shows nothing but still records the offered
                       ' version in CheckOnlineVersion.
                       Assert.Equal(Running, GetType(BrateNor.frmMain).GetField("CheckOnlineVersion", Hidden).GetValue(AppForms.frmMain))
                   End Sub)
    End Sub

    <Fact>
    Public Sub NoUpdateInformationStaysQuiet()
        OnUiThread(Sub()
                       Assert.Equal("", UpdateCheck(""))
                       ' With no Update.txt served, CheckOnlineVersion holds "N/A".
                       Assert.Equal("N/A", GetType(BrateNor.frmMain).GetField("CheckOnlineVersion", Hidden).GetValue(AppForms.frmMain))
                   End Sub)
    End Sub

End Class
