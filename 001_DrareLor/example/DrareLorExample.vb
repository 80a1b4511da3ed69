''' <summary>
''' Puts a DrareLor on a form and fills it in the four steps the control paints on its empty
''' face: themes, system, heads, rows. Given a number of seconds as its argument, the window
''' closes itself after that time; without one it stays open.
''' </summary>
Module Example

    Sub Main(ByVal Args() As String)
        Application.EnableVisualStyles()
        Dim Host As New Form With {.Text = "DrareLor example", .Width = 700, .Height = 500, .StartPosition = FormStartPosition.CenterScreen}
        Dim List As New DrareLor.DrareLor With {.Dock = DockStyle.Fill}
        Host.Controls.Add(List)
        AddHandler Host.Shown, Sub() FillList(List)
        If Args.Length > 0 Then
            Dim Closer As New Timer With {.Interval = CInt(Val(Args(0)) * 1000)}
            AddHandler Closer.Tick, Sub() Host.Close()
            Closer.Start()
        End If
        Application.Run(Host)
    End Sub

    Private Sub FillList(ByVal List As DrareLor.DrareLor)
        With List
            '1: colour theme
            .XI_ThemesBasic()
            '2: style, row height and rows per page
            .XI_SystemBasic("CoolCube", 20, 10)
            '3: heads
            .XI_HeadsClear()
            .XI_HeadsCreate(.XI_HeadStatic, 220, "Planet")
            .XI_HeadsCreate(.XI_HeadStatic, 150, "Moons")
            .XI_HeadsCreate(.XI_HeadStatic, 150, "Distance (AU)")
            .XI_HeadsBuild()
            '4: rows
            .XI_RowsClear()
            .XI_RowsCreate("Mercury" & vbTab & "0" & vbTab & "0.39")
            .XI_RowsCreate("Venus" & vbTab & "0" & vbTab & "0.72")
            .XI_RowsCreate("Earth" & vbTab & "1" & vbTab & "1.00")
            .XI_RowsCreate("Mars" & vbTab & "2" & vbTab & "1.52")
            .XI_RowsCreate("Jupiter" & vbTab & "95" & vbTab & "5.20")
            .XI_RowsCreate("Saturn" & vbTab & "146" & vbTab & "9.58")
            .XI_RowsCreate("Uranus" & vbTab & "28" & vbTab & "19.2")
            .XI_RowsCreate("Neptune" & vbTab & "16" & vbTab & "30.1")
            .XI_RowsBuild(SortOrder.None)
        End With
    End Sub

End Module
