' Forwards a list action, named by a code string, to a host object chosen by XI_ParentIndex,
' passing the control's name, the selected row's first field and that row's absolute index.
' CommandRelease acts as a guard: a call that arrives while another is still running returns at
' once, and the guard is cleared at the end. Navigation and click codes are followed by a second
' XIGetText call to the same host. Focus is then moved as the existing comment describes.
#Region "Imports"

Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.Security.AccessControl
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Code selects the command sent to the host. External is passed on as the last argument only
    ''' for menu, drop, edit, undo and checkbox codes; the other codes pass XI_RowColumnIndex
    ''' instead.
    ''' </summary>
    Private Sub CommandCentral(ByVal Code As String, ByVal External As String)
        ' Because of this, a failing step is skipped and execution continues, so the line that
        ' resets CommandRelease is still reached.
        On Error Resume Next
        ' The focus timer is stopped before any check, so even an empty Code leaves it disabled.
        TmFocus.Enabled = False
        Select Case Code
            ' An empty Code returns before the guard is set, so it never blocks later calls.
            Case Is = ""
                Exit Sub
            Case Else
                Select Case CommandRelease
                    Case Is = True
                        Exit Sub
                    Case Else
                        CommandRelease = True
                End Select
        End Select
        ' Parent is untyped, so the XIListViewCommand calls below are resolved at run time on
        ' whatever object is chosen here.
        Dim Parent
        Parent = ""
        ' Values 1 to 12 pick the form, the control itself, or a Form, UserControl, Panel or
        ' PictureBox one to three levels up. Any other value falls back to ParentForm.
        Select Case XI_ParentIndex
            Case Is = 1
                Parent = Me.ParentForm
            Case Is = 2
                Parent = CType(Me.Parent, Windows.Forms.Form)
            Case Is = 3
                Parent = CType(Me.Parent.Parent, Windows.Forms.Form)
            Case Is = 4
                Parent = Me
            Case Is = 5
                Parent = CType(Me.Parent, Windows.Forms.UserControl)
            Case Is = 6
                Parent = CType(Me.Parent.Parent, Windows.Forms.UserControl)
            Case Is = 7
                Parent = CType(Me.Parent, Windows.Forms.Panel)
            Case Is = 8
                Parent = CType(Me.Parent.Parent, Windows.Forms.Panel)
            Case Is = 9
                Parent = CType(Me.Parent.Parent.Parent, Windows.Forms.Panel)
            Case Is = 10
                Parent = CType(Me.Parent, Windows.Forms.PictureBox)
            Case Is = 11
                Parent = CType(Me.Parent.Parent, Windows.Forms.PictureBox)
            Case Is = 12
                Parent = CType(Me.Parent.Parent.Parent, Windows.Forms.PictureBox)
            Case Else
                Parent = CType(Me.ParentForm, Windows.Forms.Form)
        End Select
        Dim SelectedItem As Integer
        ' This converts the visible row position into an index across the whole list. For example,
        ' RowSelected 3 with ShowFrom 20 gives 23.
        SelectedItem = RowSelected + ShowFrom
        Dim Holder As String
        ' RowColl is indexed by the visible position, not by the absolute index above.
        Holder = RowColl.Item(RowSelected)
        Dim Splitter As String()
        ' Only the part before the first "-{XIG}-" is sent. For example, "Alpha-{XIG}-x" gives
        ' "Alpha".
        Splitter = Split(Holder, "-{XIG}-")
        Dim RowData As String
        RowData = Splitter(0)
        Select Case Code
            Case Is = "XIMenuClick"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIMenuClick", RowData, SelectedItem, External)
            Case Is = "XIRightClick"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIRightClick", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XILeftClick"
                Parent.XIListViewCommand(Me.Name, Nothing, "XILeftClick", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIDoubleClick"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIDoubleClick", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIHeadsClick"
                ' A header click sends empty row data and passes XI_HeadSelected in place of the
                ' row index.
                Parent.XIListViewCommand(Me.Name, Nothing, "XIHeadsClick", "", XI_HeadSelected, XI_RowColumnIndex)
            Case Is = "XIRowsDrop"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIRowsDrop", RowData, SelectedItem, External)
            Case Is = "XIFilesDrop"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIFilesDrop", RowData, SelectedItem, External)
            Case Is = "XIRowEdit"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIRowEdit", RowData, SelectedItem, External)
            Case Is = "XIDownArrow"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIDownArrow", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIUpArrow"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIUpArrow", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIPageSearch"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIPageSearch", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIRowUndo"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIRowUndo", RowData, SelectedItem, External)
            Case Is = "XIPageGoTo"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIPageGoTo", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIPageGoBack"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIPageGoBack", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIPageGoFirst"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIPageGoFirst", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIPageGoNext"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIPageGoNext", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIPageGoLast"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIPageGoLast", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XICheckBox"
                Parent.XIListViewCommand(Me.Name, Nothing, "XICheckBox", RowData, SelectedItem, External)
        End Select

        ' These codes trigger a follow-up XIGetText call after the main command. XIPageShift has
        ' no case in the first Select, so it produces only this XIGetText call.
        Select Case Code
            Case Is = "XIDownArrow"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIGetText", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIUpArrow"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIGetText", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XILeftClick"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIGetText", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIDoubleClick"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIGetText", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIPageSearch"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIGetText", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIPageShift"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIGetText", RowData, SelectedItem, XI_RowColumnIndex)
            Case Is = "XIPageGoTo"
                Parent.XIListViewCommand(Me.Name, Nothing, "XIGetText", RowData, SelectedItem, XI_RowColumnIndex)
        End Select

        ' Focus is left alone while Ctrl is held. Otherwise it moves to BralerioForceFocus, unless
        ' BralerioTeck is visible.
        Select Case My.Computer.Keyboard.CtrlKeyDown
            Case Is = True

            Case Else
                ' This flag is set whenever Ctrl is up, even if BralerioTeck is visible and focus
                ' is not moved.
                XI_FocusForce = True
                Select Case BralerioTeck.Visible
                    Case Is = False
                        Select Case BralerioForceFocus.Focused
                            Case Is = False
                                BralerioForceFocus.Focus()
                        End Select
                End Select
        End Select
        ' Clearing the guard here lets the next command run.
        CommandRelease = False
    End Sub


End Class
