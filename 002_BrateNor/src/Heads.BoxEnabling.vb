' Keeps the Heads form's grid of input controls in step with a count typed on frmMain. A private
' routine first disables every control in nine lettered rows, A through I. It then re-enables the
' first N rows, where N is the number read from frmMain.TGE. Each row holds nine controls named by
' its letter plus the suffixes HT, HW, HF, HA, RA, RM, HFF, RFF and HFS. Apart from those controls
' and frmMain's text box the routine keeps no state, so calling it again after the count changes
' rebuilds the enabled set from scratch.
Partial Public Class Heads
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is on the Enabled flags of the grid
    ''' controls. It is Private, so it is reached only from elsewhere in the Heads class, and it
    ''' must run after frmMain.TGE holds the intended count for the grid to match it.
    ''' </summary>
    Private Sub XI_TextEnabled()
        ' With On Error Resume Next, a statement that raises an error is skipped and execution
        ' moves on to the next one. One failing assignment therefore does not stop the remaining
        ' controls from being set, but the error is also never reported to the caller.
        On Error Resume Next
        ' Reset phase: every control of all nine rows is turned off before any are turned on. The
        ' cases below only ever set True, so without this reset a lowered count, say from 5 to 3,
        ' would leave rows D and E enabled.
        Me.TAHT.Enabled = False : Me.TAHW.Enabled = False : Me.TAHF.Enabled = False
        Me.TBHT.Enabled = False : Me.TBHW.Enabled = False : Me.TBHF.Enabled = False
        Me.TCHT.Enabled = False : Me.TCHW.Enabled = False : Me.TCHF.Enabled = False
        Me.TDHT.Enabled = False : Me.TDHW.Enabled = False : Me.TDHF.Enabled = False
        Me.TEHT.Enabled = False : Me.TEHW.Enabled = False : Me.TEHF.Enabled = False
        Me.TFHT.Enabled = False : Me.TFHW.Enabled = False : Me.TFHF.Enabled = False
        Me.TGHT.Enabled = False : Me.TGHW.Enabled = False : Me.TGHF.Enabled = False
        Me.THHT.Enabled = False : Me.THHW.Enabled = False : Me.THHF.Enabled = False
        Me.TIHT.Enabled = False : Me.TIHW.Enabled = False : Me.TIHF.Enabled = False
        ' This second reset block covers the HA, RA, RM, HFF and RFF controls of each row. The RA,
        ' RM and RFF names put an R after the row letter instead of an H, so finding all of one
        ' row's controls takes both name patterns.
        Me.TAHA.Enabled = False : Me.TARA.Enabled = False : Me.TARM.Enabled = False : Me.TAHFF.Enabled = False : Me.TARFF.Enabled = False
        Me.TBHA.Enabled = False : Me.TBRA.Enabled = False : Me.TBRM.Enabled = False : Me.TBHFF.Enabled = False : Me.TBRFF.Enabled = False
        Me.TCHA.Enabled = False : Me.TCRA.Enabled = False : Me.TCRM.Enabled = False : Me.TCHFF.Enabled = False : Me.TCRFF.Enabled = False
        Me.TDHA.Enabled = False : Me.TDRA.Enabled = False : Me.TDRM.Enabled = False : Me.TDHFF.Enabled = False : Me.TDRFF.Enabled = False
        Me.TEHA.Enabled = False : Me.TERA.Enabled = False : Me.TERM.Enabled = False : Me.TEHFF.Enabled = False : Me.TERFF.Enabled = False
        Me.TFHA.Enabled = False : Me.TFRA.Enabled = False : Me.TFRM.Enabled = False : Me.TFHFF.Enabled = False : Me.TFRFF.Enabled = False
        Me.TGHA.Enabled = False : Me.TGRA.Enabled = False : Me.TGRM.Enabled = False : Me.TGHFF.Enabled = False : Me.TGRFF.Enabled = False
        Me.THHA.Enabled = False : Me.THRA.Enabled = False : Me.THRM.Enabled = False : Me.THHFF.Enabled = False : Me.THRFF.Enabled = False
        Me.TIHA.Enabled = False : Me.TIRA.Enabled = False : Me.TIRM.Enabled = False : Me.TIHFF.Enabled = False : Me.TIRFF.Enabled = False
        ' The HFS controls are reset in their own two lines. Any new per-row field has to be added
        ' to this reset as well as to every case that enables its row.
        Me.TAHFS.Enabled = False : Me.TBHFS.Enabled = False : Me.TCHFS.Enabled = False : Me.TDHFS.Enabled = False : Me.TEHFS.Enabled = False
        Me.TFHFS.Enabled = False : Me.TGHFS.Enabled = False : Me.THHFS.Enabled = False : Me.TIHFS.Enabled = False


        ' Val reads the leading number from the text and skips spaces, so "3" and " 3 " both give
        ' 3 and "4x" gives 4, while empty or non-numeric text gives 0. Only whole values 1 to 9
        ' match a case. A value of 0, a negative, anything above 9, or a fraction such as 2.5
        ' matches none and leaves every control disabled.
        Select Case Val(frmMain.TGE.Text)
            ' Case N enables rows 1 through N in letter order, so the count decides how many rows
            ' are active, never which ones. With a count of 1, only row A's nine controls come on.
            Case 1
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TAHFS.Enabled = True
            ' Each case repeats the whole of the previous one and adds the next row: its three HT,
            ' HW and HF controls, its five HA, RA, RM, HFF and RFF controls, and its HFS control.
            ' Here that is rows A and B, 18 controls.
            Case 2
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TBHT.Enabled = True : Me.TBHW.Enabled = True : Me.TBHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TBHA.Enabled = True : Me.TBRA.Enabled = True : Me.TBRM.Enabled = True : Me.TBHFF.Enabled = True : Me.TBRFF.Enabled = True
                Me.TAHFS.Enabled = True : Me.TBHFS.Enabled = True
            Case 3
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TBHT.Enabled = True : Me.TBHW.Enabled = True : Me.TBHF.Enabled = True
                Me.TCHT.Enabled = True : Me.TCHW.Enabled = True : Me.TCHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TBHA.Enabled = True : Me.TBRA.Enabled = True : Me.TBRM.Enabled = True : Me.TBHFF.Enabled = True : Me.TBRFF.Enabled = True
                Me.TCHA.Enabled = True : Me.TCRA.Enabled = True : Me.TCRM.Enabled = True : Me.TCHFF.Enabled = True : Me.TCRFF.Enabled = True
                Me.TAHFS.Enabled = True : Me.TBHFS.Enabled = True : Me.TCHFS.Enabled = True
            ' The cases are cumulative copies, so any change to which controls make up a row has
            ' to be repeated in every case from that row's number up to 9. For row D that means
            ' cases 4 through 9.
            Case 4
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TBHT.Enabled = True : Me.TBHW.Enabled = True : Me.TBHF.Enabled = True
                Me.TCHT.Enabled = True : Me.TCHW.Enabled = True : Me.TCHF.Enabled = True
                Me.TDHT.Enabled = True : Me.TDHW.Enabled = True : Me.TDHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TBHA.Enabled = True : Me.TBRA.Enabled = True : Me.TBRM.Enabled = True : Me.TBHFF.Enabled = True : Me.TBRFF.Enabled = True
                Me.TCHA.Enabled = True : Me.TCRA.Enabled = True : Me.TCRM.Enabled = True : Me.TCHFF.Enabled = True : Me.TCRFF.Enabled = True
                Me.TDHA.Enabled = True : Me.TDRA.Enabled = True : Me.TDRM.Enabled = True : Me.TDHFF.Enabled = True : Me.TDRFF.Enabled = True
                Me.TAHFS.Enabled = True : Me.TBHFS.Enabled = True : Me.TCHFS.Enabled = True : Me.TDHFS.Enabled = True
            Case 5
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TBHT.Enabled = True : Me.TBHW.Enabled = True : Me.TBHF.Enabled = True
                Me.TCHT.Enabled = True : Me.TCHW.Enabled = True : Me.TCHF.Enabled = True
                Me.TDHT.Enabled = True : Me.TDHW.Enabled = True : Me.TDHF.Enabled = True
                Me.TEHT.Enabled = True : Me.TEHW.Enabled = True : Me.TEHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TBHA.Enabled = True : Me.TBRA.Enabled = True : Me.TBRM.Enabled = True : Me.TBHFF.Enabled = True : Me.TBRFF.Enabled = True
                Me.TCHA.Enabled = True : Me.TCRA.Enabled = True : Me.TCRM.Enabled = True : Me.TCHFF.Enabled = True : Me.TCRFF.Enabled = True
                Me.TDHA.Enabled = True : Me.TDRA.Enabled = True : Me.TDRM.Enabled = True : Me.TDHFF.Enabled = True : Me.TDRFF.Enabled = True
                Me.TEHA.Enabled = True : Me.TERA.Enabled = True : Me.TERM.Enabled = True : Me.TEHFF.Enabled = True : Me.TERFF.Enabled = True
                Me.TAHFS.Enabled = True : Me.TBHFS.Enabled = True : Me.TCHFS.Enabled = True : Me.TDHFS.Enabled = True : Me.TEHFS.Enabled = True
            ' A count of 6 adds row F. The HFS line at the end of each case lists one HFS control
            ' per enabled row, six here.
            Case 6
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TBHT.Enabled = True : Me.TBHW.Enabled = True : Me.TBHF.Enabled = True
                Me.TCHT.Enabled = True : Me.TCHW.Enabled = True : Me.TCHF.Enabled = True
                Me.TDHT.Enabled = True : Me.TDHW.Enabled = True : Me.TDHF.Enabled = True
                Me.TEHT.Enabled = True : Me.TEHW.Enabled = True : Me.TEHF.Enabled = True
                Me.TFHT.Enabled = True : Me.TFHW.Enabled = True : Me.TFHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TBHA.Enabled = True : Me.TBRA.Enabled = True : Me.TBRM.Enabled = True : Me.TBHFF.Enabled = True : Me.TBRFF.Enabled = True
                Me.TCHA.Enabled = True : Me.TCRA.Enabled = True : Me.TCRM.Enabled = True : Me.TCHFF.Enabled = True : Me.TCRFF.Enabled = True
                Me.TDHA.Enabled = True : Me.TDRA.Enabled = True : Me.TDRM.Enabled = True : Me.TDHFF.Enabled = True : Me.TDRFF.Enabled = True
                Me.TEHA.Enabled = True : Me.TERA.Enabled = True : Me.TERM.Enabled = True : Me.TEHFF.Enabled = True : Me.TERFF.Enabled = True
                Me.TFHA.Enabled = True : Me.TFRA.Enabled = True : Me.TFRM.Enabled = True : Me.TFHFF.Enabled = True : Me.TFRFF.Enabled = True
                Me.TAHFS.Enabled = True : Me.TBHFS.Enabled = True : Me.TCHFS.Enabled = True : Me.TDHFS.Enabled = True : Me.TEHFS.Enabled = True : Me.TFHFS.Enabled = True
            Case 7
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TBHT.Enabled = True : Me.TBHW.Enabled = True : Me.TBHF.Enabled = True
                Me.TCHT.Enabled = True : Me.TCHW.Enabled = True : Me.TCHF.Enabled = True
                Me.TDHT.Enabled = True : Me.TDHW.Enabled = True : Me.TDHF.Enabled = True
                Me.TEHT.Enabled = True : Me.TEHW.Enabled = True : Me.TEHF.Enabled = True
                Me.TFHT.Enabled = True : Me.TFHW.Enabled = True : Me.TFHF.Enabled = True
                Me.TGHT.Enabled = True : Me.TGHW.Enabled = True : Me.TGHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TBHA.Enabled = True : Me.TBRA.Enabled = True : Me.TBRM.Enabled = True : Me.TBHFF.Enabled = True : Me.TBRFF.Enabled = True
                Me.TCHA.Enabled = True : Me.TCRA.Enabled = True : Me.TCRM.Enabled = True : Me.TCHFF.Enabled = True : Me.TCRFF.Enabled = True
                Me.TDHA.Enabled = True : Me.TDRA.Enabled = True : Me.TDRM.Enabled = True : Me.TDHFF.Enabled = True : Me.TDRFF.Enabled = True
                Me.TEHA.Enabled = True : Me.TERA.Enabled = True : Me.TERM.Enabled = True : Me.TEHFF.Enabled = True : Me.TERFF.Enabled = True
                Me.TFHA.Enabled = True : Me.TFRA.Enabled = True : Me.TFRM.Enabled = True : Me.TFHFF.Enabled = True : Me.TFRFF.Enabled = True
                Me.TGHA.Enabled = True : Me.TGRA.Enabled = True : Me.TGRM.Enabled = True : Me.TGHFF.Enabled = True : Me.TGRFF.Enabled = True
                Me.TAHFS.Enabled = True : Me.TBHFS.Enabled = True : Me.TCHFS.Enabled = True : Me.TDHFS.Enabled = True : Me.TEHFS.Enabled = True : Me.TFHFS.Enabled = True : Me.TGHFS.Enabled = True
            ' A count of 8 adds row H. Row H's controls begin with TH, so THHT, THRA and the rest
            ' belong to that row and are not a separate prefix.
            Case 8
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TBHT.Enabled = True : Me.TBHW.Enabled = True : Me.TBHF.Enabled = True
                Me.TCHT.Enabled = True : Me.TCHW.Enabled = True : Me.TCHF.Enabled = True
                Me.TDHT.Enabled = True : Me.TDHW.Enabled = True : Me.TDHF.Enabled = True
                Me.TEHT.Enabled = True : Me.TEHW.Enabled = True : Me.TEHF.Enabled = True
                Me.TFHT.Enabled = True : Me.TFHW.Enabled = True : Me.TFHF.Enabled = True
                Me.TGHT.Enabled = True : Me.TGHW.Enabled = True : Me.TGHF.Enabled = True
                Me.THHT.Enabled = True : Me.THHW.Enabled = True : Me.THHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TBHA.Enabled = True : Me.TBRA.Enabled = True : Me.TBRM.Enabled = True : Me.TBHFF.Enabled = True : Me.TBRFF.Enabled = True
                Me.TCHA.Enabled = True : Me.TCRA.Enabled = True : Me.TCRM.Enabled = True : Me.TCHFF.Enabled = True : Me.TCRFF.Enabled = True
                Me.TDHA.Enabled = True : Me.TDRA.Enabled = True : Me.TDRM.Enabled = True : Me.TDHFF.Enabled = True : Me.TDRFF.Enabled = True
                Me.TEHA.Enabled = True : Me.TERA.Enabled = True : Me.TERM.Enabled = True : Me.TEHFF.Enabled = True : Me.TERFF.Enabled = True
                Me.TFHA.Enabled = True : Me.TFRA.Enabled = True : Me.TFRM.Enabled = True : Me.TFHFF.Enabled = True : Me.TFRFF.Enabled = True
                Me.TGHA.Enabled = True : Me.TGRA.Enabled = True : Me.TGRM.Enabled = True : Me.TGHFF.Enabled = True : Me.TGRFF.Enabled = True
                Me.THHA.Enabled = True : Me.THRA.Enabled = True : Me.THRM.Enabled = True : Me.THHFF.Enabled = True : Me.THRFF.Enabled = True
                Me.TAHFS.Enabled = True : Me.TBHFS.Enabled = True : Me.TCHFS.Enabled = True : Me.TDHFS.Enabled = True : Me.TEHFS.Enabled = True : Me.TFHFS.Enabled = True : Me.TGHFS.Enabled = True : Me.THHFS.Enabled = True
            ' A count of 9 is the largest handled and enables all nine rows, 81 controls, undoing
            ' the whole reset. A count above 9 does not fall back to this case; it matches nothing
            ' and leaves the grid fully disabled.
            Case 9
                Me.TAHT.Enabled = True : Me.TAHW.Enabled = True : Me.TAHF.Enabled = True
                Me.TBHT.Enabled = True : Me.TBHW.Enabled = True : Me.TBHF.Enabled = True
                Me.TCHT.Enabled = True : Me.TCHW.Enabled = True : Me.TCHF.Enabled = True
                Me.TDHT.Enabled = True : Me.TDHW.Enabled = True : Me.TDHF.Enabled = True
                Me.TEHT.Enabled = True : Me.TEHW.Enabled = True : Me.TEHF.Enabled = True
                Me.TFHT.Enabled = True : Me.TFHW.Enabled = True : Me.TFHF.Enabled = True
                Me.TGHT.Enabled = True : Me.TGHW.Enabled = True : Me.TGHF.Enabled = True
                Me.THHT.Enabled = True : Me.THHW.Enabled = True : Me.THHF.Enabled = True
                Me.TIHT.Enabled = True : Me.TIHW.Enabled = True : Me.TIHF.Enabled = True
                Me.TAHA.Enabled = True : Me.TARA.Enabled = True : Me.TARM.Enabled = True : Me.TAHFF.Enabled = True : Me.TARFF.Enabled = True
                Me.TBHA.Enabled = True : Me.TBRA.Enabled = True : Me.TBRM.Enabled = True : Me.TBHFF.Enabled = True : Me.TBRFF.Enabled = True
                Me.TCHA.Enabled = True : Me.TCRA.Enabled = True : Me.TCRM.Enabled = True : Me.TCHFF.Enabled = True : Me.TCRFF.Enabled = True
                Me.TDHA.Enabled = True : Me.TDRA.Enabled = True : Me.TDRM.Enabled = True : Me.TDHFF.Enabled = True : Me.TDRFF.Enabled = True
                Me.TEHA.Enabled = True : Me.TERA.Enabled = True : Me.TERM.Enabled = True : Me.TEHFF.Enabled = True : Me.TERFF.Enabled = True
                Me.TFHA.Enabled = True : Me.TFRA.Enabled = True : Me.TFRM.Enabled = True : Me.TFHFF.Enabled = True : Me.TFRFF.Enabled = True
                Me.TGHA.Enabled = True : Me.TGRA.Enabled = True : Me.TGRM.Enabled = True : Me.TGHFF.Enabled = True : Me.TGRFF.Enabled = True
                Me.THHA.Enabled = True : Me.THRA.Enabled = True : Me.THRM.Enabled = True : Me.THHFF.Enabled = True : Me.THRFF.Enabled = True
                Me.TIHA.Enabled = True : Me.TIRA.Enabled = True : Me.TIRM.Enabled = True : Me.TIHFF.Enabled = True : Me.TIRFF.Enabled = True
                ' This final line enables all nine HFS controls. After it the Select ends and the
                ' routine touches no other state.
                Me.TAHFS.Enabled = True : Me.TBHFS.Enabled = True : Me.TCHFS.Enabled = True : Me.TDHFS.Enabled = True : Me.TEHFS.Enabled = True : Me.TFHFS.Enabled = True : Me.TGHFS.Enabled = True : Me.THHFS.Enabled = True : Me.TIHFS.Enabled = True
        End Select
    End Sub
End Class
