Imports System.Threading

' One program runs for all the tests, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' BrateNor's forms are default instances, one set to a thread, so every test runs its job on one
''' UI thread, where the program is started once as My.Application starts it: frmMain is shown,
''' shows the BeldaNix loading screen and fills its lists. The unregistered program opens About
''' at start; it is closed as a user closes it.
''' </summary>
Module Program

    Private Marshal As Control

    ' The program's own default form instances (My.Forms in BrateNor).
    Public ReadOnly Property AppForms As BrateNor.My.MyProject.MyForms
        Get
            Return BrateNor.My.MyProject.Forms
        End Get
    End Property

    Public Sub OnUiThread(ByVal Job As Action)
        If Marshal Is Nothing Then
            Dim Ready As New ManualResetEvent(False)
            Dim UiThread As New Thread(Sub()
                                           Marshal = New Control()
                                           Marshal.CreateControl()
                                           Ready.Set()
                                           Application.Run()
                                       End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
            Ready.WaitOne()
            ' The program's thread ends with the test run, before the run unloads its domain.
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Marshal.Invoke(New Action(AddressOf Application.ExitThread))
            ' Once dialogs have been shown on that thread, the runtime often fails to stop it when the
            ' run ends and the runner never exits: it is ended here first.
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                                Marshal.BeginInvoke(New Action(AddressOf Application.ExitThread))
                                                                UiThread.Join(5000)
                                                            End Sub
            Marshal.Invoke(New Action(AddressOf Start))
        End If
        Marshal.Invoke(New Action(AddressOf Quiet))
        Marshal.Invoke(Job)
    End Sub

    ' Each job starts once the start's timers (About and the stock file download) are done and no
    ' About is shown: About fades with the one fade that the job's dialogs use, and the timers
    ' must not fall on the runner's unloading at the end.
    Private Sub Quiet()
        PumpUntil(Function() Not AppForms.frmMain.TmLoad.Enabled AndAlso Not AppForms.frmMain.TmAcrobatic.Enabled AndAlso Not AppForms.About.Visible, 30)
    End Sub

    ' An Ask that has faded in and is not answered yet: a user answers it then, and once. All
    ' windows share one fade, so a click while it runs may leave the Ask half faded.
    Public Function AskWaiting() As Boolean
        With AppForms.Ask
            Return .Visible AndAlso .Opacity = 1 AndAlso .XI_YESMSG + .XI_NOMSG + .XI_CANMSG = 0
        End With
    End Function

    ' Pumps messages until Done is true or the seconds have passed.
    Public Function PumpUntil(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Integer = 60) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        While Not Done() AndAlso Now < Until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return Done()
    End Function

    ''' <summary>
    ''' Run as "BrateNor.Tests.exe Design", the program starts as My.Application starts it from its own
    ''' command line. Once its start has ended (the unregistered program shows About), the theme of the
    ''' design in hand is written out and the process ends.
    ''' </summary>
    <STAThread>
    Public Sub Main(ByVal Args As String())
        Dim Report As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Report.Tick, Sub()
                                    If Not AppForms.About.Visible Then Exit Sub
                                    Console.WriteLine(BrateNor.Stream.XI_56AS8)
                                    Environment.Exit(0)
                                End Sub
        Report.Start()
        BrateNor.My.MyProject.Application.Run(Args)
    End Sub

    Private Sub Start()
        Dim CloseAbout As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler CloseAbout.Tick, Sub()
                                        If AppForms.About.Visible Then AppForms.About.Close()
                                    End Sub
        CloseAbout.Start()
        AppForms.frmMain.Show()
        PumpUntil(Function() AppForms.frmMain.XIListViewFont.XI_RowsCount > 0 AndAlso Not AppForms.BeldaNix.Visible)
    End Sub

End Module
