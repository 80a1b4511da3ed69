Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The online update check, 5 s after start when Online Updates is on. Update.txt on the
    ''' update server holds lines in the style of Stock.txt: "Version=" the newest build of the
    ''' control and "Address=" its download page. A newer build than the running one is offered
    ''' to the user; anything else, or no answer from the server, stays quiet.
    ''' </summary>
    Private Sub TmOnlineUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmOnlineUpdate.Tick

        On Error Resume Next

        TmOnlineUpdate.Enabled = False
        CheckOnlineVersion = "N/A"
        CheckOnlineAddress = "N/A"
        Select Case My.Computer.Network.IsAvailable

            Case True
                ReadOnlineUpdate("http://www.beldanix.example/updates/Update.txt")

        End Select
        Select Case NewerOnline(CheckOnlineVersion, XIListViewGuide.XI_VersionUpdate)

            Case True
                Stream.XI_Question(Languages.LV_08XI1, Languages.LV_08XI2 & " " & XIListViewGuide.XI_VersionUpdate & vbCrLf & Languages.LV_08XI3 & " " & CheckOnlineVersion, Languages.LV_08XI4, Languages.LV_01XI2, Languages.LV_01XI3, "")
                Select Case Ask.XI_YESMSG

                    Case 1
                        XIListViewGuide.XI_FoxWebVisit(CheckOnlineAddress)

                End Select

        End Select

    End Sub
    Private Sub ReadOnlineUpdate(ByVal UpdateAddress As String)

        Try

            Dim CutString() As String
            For Each FirstLine As String In Split(New System.Net.WebClient().DownloadString(UpdateAddress), vbLf)
                CutString = Split(Trim(Replace(FirstLine, vbCr, "")), "=", 2)
                Select Case CutString(0)

                    Case "Version" : CheckOnlineVersion = CutString(1)
                    Case "Address" : CheckOnlineAddress = CutString(1)

                End Select
            Next

        Catch Withered As Exception

        End Try

    End Sub
    ' Build numbers such as "1.0.0.0" are compared part by part; the running control's product
    ' version may carry a "+<commit>" ending from the build, which is left out. "N/A" or another
    ' text that is no build number is never newer.
    Private Function NewerOnline(ByVal Offered As String, ByVal Running As String) As Boolean

        Try

            Return New Version(Offered) > New Version(Split(Running, "+")(0))

        Catch Withered As Exception

            Return False

        End Try

    End Function

End Class
