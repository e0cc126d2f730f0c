Namespace My.Resources

    ''' <summary>
    ''' The images of Resources.resx (blank placeholders in Resources/).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("HSM_DSP.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property imgBack() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgBack"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgFileSave() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgFileSave"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgGraph() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgGraph"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
