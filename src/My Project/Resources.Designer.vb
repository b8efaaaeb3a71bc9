Namespace My.Resources

    'Images de l'état de la relève (PictureBox1 de FrmMain), lues dans Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TestI.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property erreurICO() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("erreurICO"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fichier() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fichier"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property telechar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("telechar"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sucess() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sucess"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
