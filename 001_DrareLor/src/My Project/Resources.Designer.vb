Namespace My.Resources

    ''' <summary>
    ''' The control's own resources (My Project\Resources.resx): the icons that it draws.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("DrareLor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

    End Module

End Namespace
