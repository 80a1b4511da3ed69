Namespace My

    ''' <summary>
    ''' The application part: the default instance of frmMain is the main form. frmMain_Load shows
    ''' the BeldaNix loading screen itself, so the application has no splash screen.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BrateNor.frmMain
        End Sub

    End Class

End Namespace
