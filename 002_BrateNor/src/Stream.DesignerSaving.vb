' Writes a Visual Basic designer partial-class source file for a generated control, picking one of
' three fixed templates by the value of XI_69XI0 and naming the class after the caller's control
' name. SaveDesigner runs in one pass: it clears any existing file, takes a free file number,
' opens the file for output, prints the chosen template line by line and closes the file. On any
' error it releases the file number if one was opened and rethrows the captured exception to the
' caller.
Partial Module Stream

    Public Sub SaveDesigner(ByVal FileName As String, ByVal SetControlName As String)
        ' A failing step here stops the routine: the file number is released and the error is
        ' passed on to the caller if the delete, open or writes fail.
        On Error GoTo SaveFailed
        Dim F As String
        ' Removes any earlier output first. A delete that fails, for example on a locked file,
        ' jumps to SaveFailed before a file number is taken.
        If System.IO.File.Exists(FileName) Then
            System.IO.File.Delete(FileName)
        End If

        ' Only spaces are replaced, so "My Panel" becomes "My_Panel" in the emitted Partial Class
        ' line. Other characters that are not allowed in an identifier pass through unchanged.
        SetControlName = Replace(SetControlName, " ", "_")

        ' The integer from FreeFile is held as text in F and converted back to a number on each
        ' FileOpen, Print and FileClose call. F stays Nothing until this line runs, and the error
        ' handler relies on that.
        F = FreeFile()


        ' Print writes its text without adding a line end, which is why every template string
        ' carries its own vbNewLine.
        FileOpen(F, FileName, OpenMode.Output)
        ' Only these three values produce content. With any other value the file is still created,
        ' opened and closed, but it stays empty.
        Select Case XI_69XI0
            Case "UserControl"
                ' This is the only template that carries the DesignerGenerated attribute and sets
                ' AutoScaleMode to Font. It emits no constructor, so the class keeps whatever
                ' constructors its other partial part declares.
                Print(F, "<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _" & vbNewLine)
                Print(F, "Partial Class " & SetControlName & vbNewLine)
                Print(F, "    Inherits System.Windows.Forms.UserControl" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'UserControl overrides dispose to clean up the component list." & vbNewLine)
                Print(F, "    <System.Diagnostics.DebuggerNonUserCode()> _" & vbNewLine)
                Print(F, "    Protected Overrides Sub Dispose(ByVal disposing As Boolean)" & vbNewLine)
                Print(F, "        Try" & vbNewLine)
                Print(F, "            If disposing AndAlso components IsNot Nothing Then" & vbNewLine)
                Print(F, "                components.Dispose()" & vbNewLine)
                Print(F, "            End If" & vbNewLine)
                Print(F, "        Finally" & vbNewLine)
                Print(F, "            MyBase.Dispose(disposing)" & vbNewLine)
                Print(F, "        End Try" & vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'Required by the Windows Form Designer" & vbNewLine)
                Print(F, "    Private components As System.ComponentModel.IContainer" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'NOTE: The following procedure is required by the Windows Form Designer" & vbNewLine)
                Print(F, "    'It can be modified using the Windows Form Designer.  " & vbNewLine)
                Print(F, "    'Do not modify it using the code editor." & vbNewLine)
                Print(F, "    <System.Diagnostics.DebuggerStepThrough()> _" & vbNewLine)
                Print(F, "    Private Sub InitializeComponent()" & vbNewLine)
                Print(F, "        components = New System.ComponentModel.Container()" & vbNewLine)
                Print(F, "        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font" & vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, "End Class" & vbNewLine)

            ' This template adds a constructor that takes an IContainer and registers the instance
            ' with it. The constructor chains to MyClass.New(), so the other partial part of the
            ' emitted class must declare a parameterless Sub New. Because an explicit constructor
            ' exists here, no default constructor is generated for it.
            Case "Panel"
                Print(F, "Partial Class " & SetControlName & vbNewLine)
                Print(F, "    Inherits System.Windows.Forms.Panel" & vbNewLine)
                Print(F, "    <System.Diagnostics.DebuggerNonUserCode()> _" & vbNewLine)
                Print(F, "    Public Sub New(ByVal container As System.ComponentModel.IContainer)" & vbNewLine)
                Print(F, "        MyClass.New()" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "        'Required for Windows.Forms Class Composition Designer support" & vbNewLine)
                Print(F, "        If (container IsNot Nothing) Then" & vbNewLine)
                Print(F, "            container.Add(Me)" & vbNewLine)
                Print(F, "        End If" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'Component overrides dispose to clean up the component list." & vbNewLine)
                Print(F, "    <System.Diagnostics.DebuggerNonUserCode()> _" & vbNewLine)
                Print(F, "    Protected Overrides Sub Dispose(ByVal disposing As Boolean)" & vbNewLine)
                Print(F, "        Try" & vbNewLine)
                Print(F, "            If disposing AndAlso components IsNot Nothing Then" & vbNewLine)
                Print(F, "                components.Dispose()" & vbNewLine)
                Print(F, "            End If" & vbNewLine)
                Print(F, "        Finally" & vbNewLine)
                Print(F, "            MyBase.Dispose(disposing)" & vbNewLine)
                Print(F, "        End Try" & vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'Required by the Component Designer" & vbNewLine)
                Print(F, "    Private components As System.ComponentModel.IContainer" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'NOTE: The following procedure is required by the Component Designer" & vbNewLine)
                Print(F, "    'It can be modified using the Component Designer." & vbNewLine)
                Print(F, "    'Do not modify it using the code editor." & vbNewLine)
                Print(F, "    <System.Diagnostics.DebuggerStepThrough()> _" & vbNewLine)
                Print(F, "    Private Sub InitializeComponent()" & vbNewLine)
                Print(F, "        components = New System.ComponentModel.Container()" & vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "End Class" & vbNewLine)

            ' This text matches the Panel template line for line except for the Inherits line. A
            ' change to one of them is not carried over to the other.
            Case "PictureBox"
                Print(F, "Partial Class " & SetControlName & vbNewLine)
                Print(F, "    Inherits System.Windows.Forms.PictureBox" & vbNewLine)
                Print(F, "    <System.Diagnostics.DebuggerNonUserCode()> _" & vbNewLine)
                Print(F, "    Public Sub New(ByVal container As System.ComponentModel.IContainer)" & vbNewLine)
                Print(F, "        MyClass.New()" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "        'Required for Windows.Forms Class Composition Designer support" & vbNewLine)
                Print(F, "        If (container IsNot Nothing) Then" & vbNewLine)
                Print(F, "            container.Add(Me)" & vbNewLine)
                Print(F, "        End If" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'Component overrides dispose to clean up the component list." & vbNewLine)
                Print(F, "    <System.Diagnostics.DebuggerNonUserCode()> _" & vbNewLine)
                Print(F, "    Protected Overrides Sub Dispose(ByVal disposing As Boolean)" & vbNewLine)
                Print(F, "        Try" & vbNewLine)
                Print(F, "            If disposing AndAlso components IsNot Nothing Then" & vbNewLine)
                Print(F, "                components.Dispose()" & vbNewLine)
                Print(F, "            End If" & vbNewLine)
                Print(F, "        Finally" & vbNewLine)
                Print(F, "            MyBase.Dispose(disposing)" & vbNewLine)
                Print(F, "        End Try" & vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'Required by the Component Designer" & vbNewLine)
                Print(F, "    Private components As System.ComponentModel.IContainer" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "    'NOTE: The following procedure is required by the Component Designer" & vbNewLine)
                Print(F, "    'It can be modified using the Component Designer." & vbNewLine)
                Print(F, "    'Do not modify it using the code editor." & vbNewLine)
                Print(F, "    <System.Diagnostics.DebuggerStepThrough()> _" & vbNewLine)
                Print(F, "    Private Sub InitializeComponent()" & vbNewLine)
                Print(F, "        components = New System.ComponentModel.Container()" & vbNewLine)
                Print(F, "    End Sub" & vbNewLine)
                Print(F, vbNewLine)
                Print(F, "End Class" & vbNewLine)

        End Select

        ' Closing here flushes and releases the file on success. Exit Sub then stops execution
        ' from falling into the handler below.
        FileClose(F)
        Exit Sub

SaveFailed:
        ' The error is captured as an exception object before FileClose runs, so the error that is
        ' rethrown is the original failure.
        Dim Failure As Exception = Err.GetException()
        ' When the failure came before FreeFile, F is still Nothing, and Visual Basic treats
        ' Nothing as equal to "", so no close is attempted on a file that was never opened.
        If F <> "" Then FileClose(F)
        ' The caller receives the original exception, and nothing is left open under this
        ' routine's file number.
        Throw Failure

    End Sub

End Module
