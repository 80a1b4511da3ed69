' Declares the controls of a Windows Forms window as WithEvents fields so that handlers can bind
' to them with Handles clauses. The constructor builds the controls through InitializeComponent,
' and Dispose releases the shared component container before the base form's own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Heads : Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause on these fields receive their events, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents LHNT As System.Windows.Forms.Label
    Friend WithEvents TIHFS As System.Windows.Forms.TextBox
    Friend WithEvents THHFS As System.Windows.Forms.TextBox
    Friend WithEvents TGHFS As System.Windows.Forms.TextBox
    Friend WithEvents TFHFS As System.Windows.Forms.TextBox
    Friend WithEvents TEHFS As System.Windows.Forms.TextBox
    Friend WithEvents TDHFS As System.Windows.Forms.TextBox
    Friend WithEvents TCHFS As System.Windows.Forms.TextBox
    Friend WithEvents TBHFS As System.Windows.Forms.TextBox
    Friend WithEvents TAHFS As System.Windows.Forms.TextBox
    Friend WithEvents TARS As System.Windows.Forms.TextBox
    Friend WithEvents TARR As System.Windows.Forms.TextBox
    Friend WithEvents LSNT As System.Windows.Forms.Label
    Friend WithEvents LTNT As System.Windows.Forms.Label
    Friend WithEvents LKNT As System.Windows.Forms.Label
    Friend WithEvents LJNT As System.Windows.Forms.Label
    Friend WithEvents LINT As System.Windows.Forms.Label
    Friend WithEvents LUNT As System.Windows.Forms.Label
    Friend WithEvents TAGW As System.Windows.Forms.TextBox
    Friend WithEvents TMBF As System.Windows.Forms.TextBox
    Friend WithEvents TMAF As System.Windows.Forms.TextBox
    Friend WithEvents LMAA As System.Windows.Forms.Label
    Friend WithEvents LMBA As System.Windows.Forms.Label
    Friend WithEvents pbLine02A As System.Windows.Forms.PictureBox
    Friend WithEvents pbLine01A As System.Windows.Forms.PictureBox
    Friend WithEvents YESMSG As System.Windows.Forms.Label
    Friend WithEvents CANMSG As System.Windows.Forms.Label
    Friend WithEvents LMRM As System.Windows.Forms.Label
    Friend WithEvents TMRM As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents TmFocus As System.Windows.Forms.Timer

    ''' <summary>
    ''' Field initializers run before the constructor body, so this is zero before
    ''' InitializeComponent is called.
    ''' </summary>
    Dim XI_UpdateCode As Integer = 0

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the container throws.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
