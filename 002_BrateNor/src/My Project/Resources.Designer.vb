Namespace My.Resources

    ''' <summary>
    ''' The program's own resources (My Project\Resources.resx): its icons, also looked up by name
    ''' ("{XRS}{name}") through ResourceManager.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("BrateNor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property XIA48x48() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("XIA48x48"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property XIG256x256() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("XIG256x256"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property XIN16x16() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("XIN16x16"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property XIX16x16() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("XIX16x16"), System.Drawing.Icon)
            End Get
        End Property

    End Module

End Namespace
