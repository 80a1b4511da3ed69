Partial Public Class Heads
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Close fades the dialog out without applying anything, as the Enter key on it does.
    ''' </summary>
    Private Sub CANMSG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CANMSG.Click
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub

    ''' <summary>
    ''' Row alignment of heads 6 to 9, as TARA to TERA: code 3.
    ''' </summary>
    Private Sub TFRA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TFRA.TextChanged, TGRA.TextChanged, THRA.TextChanged, TIRA.TextChanged
        On Error Resume Next
        Select Case CheckAlignment(CStr(sender.Text))
            Case 1 : Exit Sub
        End Select
        UpdateChanged(3)
    End Sub

    ''' <summary>
    ''' Head font size, head font style, row font size and row margin of the nine heads, as TAHF to
    ''' TIHF: code 2.
    ''' </summary>
    Private Sub TAHFF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TAHFF.TextChanged, TBHFF.TextChanged, TCHFF.TextChanged, TDHFF.TextChanged, TEHFF.TextChanged, _
        TFHFF.TextChanged, TGHFF.TextChanged, THHFF.TextChanged, TIHFF.TextChanged, _
        TAHFS.TextChanged, TBHFS.TextChanged, TCHFS.TextChanged, TDHFS.TextChanged, TEHFS.TextChanged, _
        TFHFS.TextChanged, TGHFS.TextChanged, THHFS.TextChanged, TIHFS.TextChanged, _
        TARFF.TextChanged, TBRFF.TextChanged, TCRFF.TextChanged, TDRFF.TextChanged, TERFF.TextChanged, _
        TFRFF.TextChanged, TGRFF.TextChanged, THRFF.TextChanged, TIRFF.TextChanged, _
        TARM.TextChanged, TBRM.TextChanged, TCRM.TextChanged, TDRM.TextChanged, TERM.TextChanged, _
        TFRM.TextChanged, TGRM.TextChanged, THRM.TextChanged, TIRM.TextChanged
        On Error Resume Next
        UpdateChanged(2)
    End Sub

    ''' <summary>
    ''' Row text style and size, as TXHR: code 1 rebuilds the preview rows.
    ''' </summary>
    Private Sub TARS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TARS.TextChanged, TARR.TextChanged
        On Error Resume Next
        UpdateChanged(1)
    End Sub

    ''' <summary>
    ''' Grid width and the Miranda range, as TMRM: code 4 rebuilds the whole preview.
    ''' </summary>
    Private Sub TAGW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TAGW.TextChanged, TMAF.TextChanged, TMBF.TextChanged
        On Error Resume Next
        UpdateChanged(4)
    End Sub
End Class
