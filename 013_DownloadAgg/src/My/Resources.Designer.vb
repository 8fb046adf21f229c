Namespace My.Resources

    '''<summary>
    '''  The project's resources: the images of the form's buttons.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DownloadAgg.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property CloudDownload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CloudDownload"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property esci() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("esci"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
