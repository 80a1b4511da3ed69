' Builds a sample popup menu for the list view preview and handles the editor text boxes on the
' main form. Most boxes check their text against a fixed set of accepted values and rebuild only
' the matching part of the preview: the build, the heads or the rows. TLN and XISetBuildVal do not
' rebuild directly. They store a value in a shared field, raise one or more XIUpdate flags and
' restart TmUpdate. A burst of edits within 100 ms therefore ends in a single timer tick that acts
' on the combined flags. Each handler hands focus back to its own box.
Option Explicit On

Imports DrareLor.DrareLor


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Fills the preview menu with seven entries: five text items and two "-" separators. Each item
    ''' carries a tab and an optional icon token, and the menu is laid out with 140 passed to
    ''' XI_MenuBuild.
    ''' </summary>
    Public Sub XIPreviewMenuCreate()
        On Error Resume Next

        Dim LI$
        Dim LF$
        Dim WK$
        Dim WN$

        ' The first LI value is only a placeholder, because the Select below always replaces it.
        LI = "{XRS}{The Icon Name without .ico}"

        ' Strips ".ico" so the file name becomes a resource key; for example "Star.ico" gives
        ' "Star" and the token "{XRS}{Star}".
        WN = Replace(XI_01IC0, ".ico", "")
        ' If no resource has that name, the error is skipped and LF stays unset. An unset string
        ' compares equal to "", so LI is cleared and the items show no icon.
        LF = My.Resources.ResourceManager.GetObject(WN).ToString
        Select Case LF
            Case "" : LI = ""
            Case Else : LI = "{XRS}{" & WN & "}"
        End Select

        WK = Application.StartupPath & "\XIR16x16.ico"

        Select Case System.IO.File.Exists(WK)
            Case False : WK = ""
            Case Else
        End Select

        With XIListViewBuild
            .XI_MenuClear()
            .XI_MenuCreate("Your Text..." & vbTab & LI)
            .XI_MenuCreate("Your Text..." & vbTab & LI)
            .XI_MenuCreate("-")
            ' The third and fourth text items never get an icon token, whatever the resource
            ' lookup found.
            .XI_MenuCreate("Your Text..." & vbTab)
            .XI_MenuCreate("Your Text..." & vbTab)
            .XI_MenuCreate("-")
            .XI_MenuCreate("Your Text..." & vbTab & LI)
            .XI_MenuBuild(140)
        End With
    End Sub

    ''' <summary>
    ''' Accepts only the exact strings "0" to "22". Any other text, such as "23", "" or " 5", leaves
    ''' the preview unchanged until a valid value is typed.
    ''' </summary>
    Private Sub TAE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAE.TextChanged
        On Error Resume Next

        Select Case TAE.Text

            Case "0" : XIPreviewBuildUpdate()
            Case "1" : XIPreviewBuildUpdate()
            Case "2" : XIPreviewBuildUpdate()
            Case "3" : XIPreviewBuildUpdate()
            Case "4" : XIPreviewBuildUpdate()
            Case "5" : XIPreviewBuildUpdate()
            Case "6" : XIPreviewBuildUpdate()
            Case "7" : XIPreviewBuildUpdate()
            Case "8" : XIPreviewBuildUpdate()
            Case "9" : XIPreviewBuildUpdate()
            Case "10" : XIPreviewBuildUpdate()
            Case "11" : XIPreviewBuildUpdate()
            Case "12" : XIPreviewBuildUpdate()
            Case "13" : XIPreviewBuildUpdate()
            Case "14" : XIPreviewBuildUpdate()
            Case "15" : XIPreviewBuildUpdate()
            Case "16" : XIPreviewBuildUpdate()
            Case "17" : XIPreviewBuildUpdate()
            Case "18" : XIPreviewBuildUpdate()
            Case "19" : XIPreviewBuildUpdate()
            Case "20" : XIPreviewBuildUpdate()
            Case "21" : XIPreviewBuildUpdate()
            Case "22" : XIPreviewBuildUpdate()

        End Select

        TAE.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as TAE, with the accepted range limited to "0"–"6".
    ''' </summary>
    Private Sub TBE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBE.TextChanged
        On Error Resume Next
        Select Case TBE.Text

            Case "0" : XIPreviewBuildUpdate()
            Case "1" : XIPreviewBuildUpdate()
            Case "2" : XIPreviewBuildUpdate()
            Case "3" : XIPreviewBuildUpdate()
            Case "4" : XIPreviewBuildUpdate()
            Case "5" : XIPreviewBuildUpdate()
            Case "6" : XIPreviewBuildUpdate()
        End Select

        TBE.Focus()
    End Sub

    ''' <summary>
    ''' Accepted range is "0"–"5"; other text does not rebuild.
    ''' </summary>
    Private Sub TCE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCE.TextChanged
        On Error Resume Next
        Select Case TCE.Text

            Case "0" : XIPreviewBuildUpdate()
            Case "1" : XIPreviewBuildUpdate()
            Case "2" : XIPreviewBuildUpdate()
            Case "3" : XIPreviewBuildUpdate()
            Case "4" : XIPreviewBuildUpdate()
            Case "5" : XIPreviewBuildUpdate()
        End Select

        TCE.Focus()
    End Sub

    ''' <summary>
    ''' The Select matches the values 0 to 3 and -1 to -3 but does nothing with them. The rebuild
    ''' below runs for every text, including partial input such as "-".
    ''' </summary>
    Private Sub TDE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDE.TextChanged
        On Error Resume Next
        Select Case TDE.Text

            Case "0"
            Case "1"
            Case "2"
            Case "3"
            Case "-1"
            Case "-2"
            Case "-3"
        End Select

        XIPreviewBuildUpdate()
        TDE.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds only for the listed sizes 16, 20, 24, 32, 48, 64 and 96. Typing "32" passes through
    ''' "3" first, which is ignored.
    ''' </summary>
    Private Sub TEE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEE.TextChanged
        On Error Resume Next
        Select Case TEE.Text

            Case "16" : XIPreviewBuildUpdate()
            Case "20" : XIPreviewBuildUpdate()
            Case "24" : XIPreviewBuildUpdate()
            Case "32" : XIPreviewBuildUpdate()
            Case "48" : XIPreviewBuildUpdate()
            Case "64" : XIPreviewBuildUpdate()
            Case "96" : XIPreviewBuildUpdate()
        End Select

        TEE.Focus()
    End Sub

    ''' <summary>
    ''' Has no validation, so every keystroke rebuilds both the build and the rows, in that order.
    ''' </summary>
    Private Sub TFE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFE.TextChanged
        On Error Resume Next

        XIPreviewBuildUpdate()
        XIPreviewRowsCreate()
        TFE.Focus()
    End Sub

    ''' <summary>
    ''' Only a single digit is accepted, so "12" is rejected and XI_30FO2 keeps the 1 set by the
    ''' first keystroke.
    ''' </summary>
    Private Sub TLN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TLN.TextChanged
        On Error Resume Next

        Dim XBOO As Boolean = False

        Select Case TLN.Text

            Case "0" : XBOO = True
            Case "1" : XBOO = True
            Case "2" : XBOO = True
            Case "3" : XBOO = True
            Case "4" : XBOO = True
            Case "5" : XBOO = True
            Case "6" : XBOO = True
            Case "7" : XBOO = True
            Case "8" : XBOO = True
            Case "9" : XBOO = True
            Case Else : XBOO = False

        End Select

        Select Case XBOO

            Case True
                ' Converting is safe here because the text is already known to be one digit.
                XI_30FO2 = CInt(TLN.Text)

                XIUpdateRows = True
                ' Disabling and re-enabling the timer restarts its 100 ms countdown. Rapid edits
                ' therefore push the tick back instead of queuing several row rebuilds.
                TmUpdate.Enabled = False
                TmUpdate.Interval = 100
                TmUpdate.Enabled = True
        End Select
        TLN.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the heads only for "1"–"9"; "0" and multi-digit text are ignored.
    ''' </summary>
    Private Sub TGE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TGE.TextChanged
        On Error Resume Next
        Select Case TGE.Text

            Case "1" : XIPreviewHeadsCreate()
            Case "2" : XIPreviewHeadsCreate()
            Case "3" : XIPreviewHeadsCreate()
            Case "4" : XIPreviewHeadsCreate()
            Case "5" : XIPreviewHeadsCreate()
            Case "6" : XIPreviewHeadsCreate()
            Case "7" : XIPreviewHeadsCreate()
            Case "8" : XIPreviewHeadsCreate()
            Case "9" : XIPreviewHeadsCreate()

        End Select
        TGE.Focus()
    End Sub

    ''' <summary>
    ''' Copies a single value into all nine head boxes on the Heads form and into the matching
    ''' XI_8xHA4 fields. Blank and "0" skip the copy, but the heads and colours are still rebuilt
    ''' below.
    ''' </summary>
    Private Sub THE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THE.TextChanged
        On Error Resume Next
        Select Case THE.Text
            Case ""
            Case "0"
            Case Else
                With Heads
                    .TAHF.Text = THE.Text
                    .TBHF.Text = THE.Text
                    .TCHF.Text = THE.Text
                    .TDHF.Text = THE.Text
                    .TEHF.Text = THE.Text
                    .TFHF.Text = THE.Text
                    .TGHF.Text = THE.Text
                    .THHF.Text = THE.Text
                    .TIHF.Text = THE.Text

                    ' The fields are read back from the Heads boxes just filled. Non-numeric text
                    ' makes CInt fail, and that assignment is skipped, so the field keeps its
                    ' previous value.
                    XI_81HA4 = CInt(.TAHF.Text)
                    XI_82HA4 = CInt(.TBHF.Text)
                    XI_83HA4 = CInt(.TCHF.Text)
                    XI_84HA4 = CInt(.TDHF.Text)
                    XI_85HA4 = CInt(.TEHF.Text)
                    XI_86HA4 = CInt(.TFHF.Text)
                    XI_87HA4 = CInt(.TGHF.Text)
                    XI_88HA4 = CInt(.THHF.Text)
                    XI_89HA4 = CInt(.TIHF.Text)
                End With
        End Select
        ' The heads are rebuilt before the colours are reapplied, and this happens on every
        ' change, whichever branch ran.
        XIPreviewHeadsCreate()
        XIPreviewColors()
        THE.Focus()
    End Sub

    ''' <summary>
    ''' Accepted values "1"–"6" rebuild the rows; any other text is ignored.
    ''' </summary>
    Private Sub TIE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIE.TextChanged
        On Error Resume Next
        Select Case TIE.Text

            Case "1" : XIPreviewRowsCreate()
            Case "2" : XIPreviewRowsCreate()
            Case "3" : XIPreviewRowsCreate()
            Case "4" : XIPreviewRowsCreate()
            Case "5" : XIPreviewRowsCreate()
            Case "6" : XIPreviewRowsCreate()

        End Select

        TIE.Focus()
    End Sub

    ''' <summary>
    ''' Only "N", "A" and "D" are accepted. Any other text is replaced with "A", which raises this
    ''' event again; that second pass matches "A" and rebuilds the rows, so a wrong letter ends up
    ''' as "A".
    ''' </summary>
    Private Sub TJE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJE.TextChanged
        On Error Resume Next
        Select Case TJE.Text

            Case "N" : XIPreviewRowsCreate()
            Case "A" : XIPreviewRowsCreate()
            Case "D" : XIPreviewRowsCreate()
            Case Else : TJE.Text = "A"
        End Select
        TJE.Focus()
    End Sub

    ''' <summary>
    ''' Accepts "0"–"6" and rebuilds the heads, not the rows.
    ''' </summary>
    Private Sub TKE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TKE.TextChanged
        On Error Resume Next
        Select Case TKE.Text

            Case "0" : XIPreviewHeadsCreate()
            Case "1" : XIPreviewHeadsCreate()
            Case "2" : XIPreviewHeadsCreate()
            Case "3" : XIPreviewHeadsCreate()
            Case "4" : XIPreviewHeadsCreate()
            Case "5" : XIPreviewHeadsCreate()
            Case "6" : XIPreviewHeadsCreate()

        End Select


        TKE.Focus()
    End Sub

    ''' <summary>
    ''' Accepts "0"–"6" and rebuilds the rows.
    ''' </summary>
    Private Sub TLE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TLE.TextChanged
        On Error Resume Next
        Select Case TLE.Text

            Case "0" : XIPreviewRowsCreate()
            Case "1" : XIPreviewRowsCreate()
            Case "2" : XIPreviewRowsCreate()
            Case "3" : XIPreviewRowsCreate()
            Case "4" : XIPreviewRowsCreate()
            Case "5" : XIPreviewRowsCreate()
            Case "6" : XIPreviewRowsCreate()

        End Select
        TLE.Focus()
    End Sub

    ''' <summary>
    ''' Maps a build code to the shared field it sets and to the preview parts that must refresh.
    ''' The refresh itself is left to the next TmUpdate tick.
    ''' </summary>
    Private Sub XISetBuildVal(ByVal BuildCode As String, ByVal CodeVal As Integer)
        On Error Resume Next

        ' The flags are cleared by TmUpdate_Tick once it has run, so an earlier call's flags
        ' within the 100 ms window still reach the next tick.

        Select Case BuildCode

            Case "34AD5" : XI_34AD6 = CodeVal : XIUpdateBuild = True
            ' This code refreshes heads, rating and rows but not the build. The "89KH9" code on
            ' the next line does the reverse for heads and build.
            Case "87KH9" : XI_87KH8 = CodeVal : XIUpdateHeads = True : XIUpdateRating = True : XIUpdateRows = True
            Case "89KH9" : XI_87KH7 = CodeVal : XIUpdateBuild = True : XIUpdateRating = True : XIUpdateRows = True 'Updates Rows Build and Rating
            Case "57FT3" : XI_57FT1 = CodeVal : XIUpdateBuild = True
            Case "58FT3" : XI_57FT2 = CodeVal : XIUpdateBuild = True
            ' Stores the value without raising any update flag, so it takes effect only when
            ' another flag triggers a refresh.
            Case "19DS2" : XI_19DS3 = CodeVal
            Case "69RM0" : XI_69RM0 = CodeVal : XIUpdateBuild = True
            ' "NA" and any unlisted code change no field, but the timer below is still restarted.
            Case "NA" 'DO NOTHING

        End Select

        ' Restarting the timer on every call keeps pushing back the tick until calls stop for 100
        ' ms.
        TmUpdate.Enabled = False
        TmUpdate.Interval = 100
        TmUpdate.Enabled = True

    End Sub


End Class
