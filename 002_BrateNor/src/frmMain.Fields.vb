' Holds the shared state of the main form, which its other partial parts read and change: list
' view instances, drawing pens, undo and redo collections, window, font and update settings, and
' drag-and-drop flags. Field initializers run before the constructor body, so every field below
' exists by the time InitializeComponent runs. Dispose then releases the designer's component
' container, every pen declared here and the font, and it always ends by calling the base form's
' Dispose.
Imports System.Drawing.Text
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports System.Runtime.ConstrainedExecution
Imports System.Runtime.Hosting
Imports System.Runtime.Versioning
Imports System.Security
Imports System.Security.Policy
Imports System.Security.Permissions
Imports System.Diagnostics
Imports System.ComponentModel
Imports DrareLor

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "XIPROTECT"
    Private XIPreviewFocus As Integer = 0
#End Region

#Region "XIListViews"

    ''' <summary>
    ''' Each list view field is a separate DrareLor instance made when the form is constructed, and
    ''' each is public so the other partial parts of the form can reach it.
    ''' </summary>
    Public XIListViewGuide As New DrareLor.DrareLor()
    Public XIListViewSomething As New DrareLor.DrareLor()
    Public XIListViewSkins As New DrareLor.DrareLor()
    Public XIListViewStyle As New DrareLor.DrareLor()
    Public XIListViewRecent As New DrareLor.DrareLor()
    Public XIListViewTemplates As New DrareLor.DrareLor()
    Public XIListViewFont As New DrareLor.DrareLor()
    Public XIListViewText As New DrareLor.DrareLor()
    Public XIListViewBuild As New DrareLor.DrareLor()
    ''' <summary>
    ''' Starts at 0 before any list view has been chosen.
    ''' </summary>
    Private CurrentListView As Integer = 0

#End Region

#Region "XIPalette"

    Public BeldaNixColorTheme As Integer = 0
    Public XIIndependent As Boolean = True

    ''' <summary>
    ''' Each Pen wraps a GDI+ handle, which the Dispose override here releases along with the
    ''' components container.
    ''' </summary>
    Public CAA As New Pen(Color.FromArgb(135, 137, 157))
    ''' <summary>
    ''' Pens built with a color alone have the default width of one unit, unlike QAS below.
    ''' </summary>
    Public CAB As New Pen(Color.FromArgb(85, 87, 105))
    Public CAD As New Pen(Color.FromArgb(220, 213, 219))
    Public CAE As New Pen(Color.FromArgb(136, 138, 148))

    Public MMA As New Pen(Color.FromArgb(123, 125, 135))

    Public MBA As New Pen(Color.FromArgb(115, 120, 140))
    Public MBB As New Pen(Color.FromArgb(125, 130, 150))
    ''' <summary>
    ''' MBC has the same color as MBB, but it is a separate Pen object, so changing or disposing one
    ''' leaves the other alone; BBX, BBF and BBQ follow the same pattern.
    ''' </summary>
    Public MBC As New Pen(Color.FromArgb(125, 130, 150))

    Public QAS As New Pen(Color.FromArgb(101, 103, 123), 3)

    Public CXA As New Pen(Color.FromArgb(181, 190, 199))

    Public SSC As New Pen(Color.FromArgb(178, 180, 200))

    Public BBX As New Pen(Color.FromArgb(210, 210, 230))
    Public BBF As New Pen(Color.FromArgb(210, 210, 230))
    Public BBQ As New Pen(Color.FromArgb(210, 210, 230))

    Public COU As New Pen(Color.FromArgb(165, 130, 128))
    Public AOU As New Pen(Color.FromArgb(126, 140, 126))

    Public BOU As New Pen(Color.FromArgb(124, 130, 159))

    Public DOU As New Pen(Color.FromArgb(133, 135, 145))

    Public XOU As New Pen(Color.FromArgb(129, 155, 173))

#End Region

#Region "REDIT"

    Public XIRedoCount As Integer = 0
    ''' <summary>
    ''' The Visual Basic Collection indexes its items from 1, not 0, and can also look them up by
    ''' string key.
    ''' </summary>
    Public XIRedoBase As New Microsoft.VisualBasic.Collection

#End Region

#Region "UNDO"

    Public XIUndoKey As Integer = 10000
    Public XIUndoCount As Integer = 0
    Public XIUndoBase As New Microsoft.VisualBasic.Collection

#End Region

#Region "UI"

    'BeldaNix WINDOW STATE COMPATIBILITY
    Public XIWindowState As Integer = 1

    'BeldaNix UPDATE SERVICE
    Private South As String = ""
    ''' <summary>
    ''' These start as the literal text N/A rather than an empty string, so an emptiness check will
    ''' not treat them as unset.
    ''' </summary>
    Private StockOnlineAddress As String = "N/A"
    Private XIStockFile As String = "N/A"

    'BeldaNix PALETTE COMPATIBILITY
    Public StumbleBassy As Integer = 0
    Private StumbleGreece As String = "0"

    'BeldaNix FONT COMPATIBILITY
    Public XIFontType As Font = New Font("Arial", 8.25, FontStyle.Bold, GraphicsUnit.Point)

    'BeldaNix OPPACITY
    Dim XIOpacity As Double = 1

    'BeldaNix MDI COMPATIBILITY 2010
    Public XIWindows As Integer = 2
    Public SharedControl As Integer = 1

    'xi_Guide_Templates_TypeOf
    Private TemplatesTypeOf As String = "Professional"

    Private GetProcessesCount As Integer = 0

#End Region

#Region "UPDATES"

    Private XtremeCommand As String = ""
    Public XtremeIndex As Integer = 0

    'Updates
    Private XIUpdateBuild As Boolean = False
    Private XIUpdateHeads As Boolean = False
    Private XIUpdateRows As Boolean = False
    Private XIUpdateRating As Boolean = False

#End Region

#Region "XIListViewCOL"

    Public XI_COLINDEX As Integer = 0

#End Region

#Region "DRAGDROP"

    Private XI_DragCheckName As String = ""
    Private XI_PlateRelease As Boolean = True

#End Region

#Region "XIUPDATES"

    Public CheckOnlineUpdates As Boolean = True
    Private CheckOnlineVersion As String = "N/A"
    Private CheckOnlineAddress As String = "N/A"

#End Region

    ''' <summary>
    ''' InitializeComponent runs after all field initializers, so designer code can already use the
    ''' pens, font and list views.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added no components, so the check avoids
            ' a null dereference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing Then
                ' The temporary array lists all nineteen pen fields, and any that are Nothing are
                ' skipped.
                For Each p As Pen In New Pen() {CAA, CAB, CAD, CAE, MMA, MBA, MBB, MBC, QAS, CXA, SSC, BBX, BBF, BBQ, COU, AOU, BOU, DOU, XOU}
                    If p IsNot Nothing Then p.Dispose()
                Next
                ' The font and pens are freed only when disposing is True, because that path must
                ' not touch other managed objects during finalization.
                If XIFontType IsNot Nothing Then XIFontType.Dispose()
            End If
        Finally
            ' Putting this in Finally makes the base form dispose itself even if releasing a pen
            ' or the font throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
