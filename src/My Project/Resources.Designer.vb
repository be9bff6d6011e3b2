Namespace My.Resources

    'Esta classe foi gerada automaticamente a partir de Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Gerenciador_de_agua.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property WhatsApp_Image_2021_05_07_at_12_39_54() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WhatsApp_Image_2021_05_07_at_12_39_54"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property novo_logo_picpay() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("novo_logo_picpay"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property maxresdefault__2_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("maxresdefault__2_1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property qrcode_pix() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("qrcode_pix"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property como_pagar_picpay() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("como_pagar_picpay"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
