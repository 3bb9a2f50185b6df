Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ObviLin.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property AlarmOff() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AlarmOff"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AlarmOn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AlarmOn"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BttnPad() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BttnPad"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Film22_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Film22_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fn_Off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Fn_Off"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fn_On() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Fn_On"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GreenBttnPad() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GreenBttnPad"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Shooting() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Shooting"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SoundOff() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SoundOff"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SoundOn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SoundOn"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ico_32() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Ico_32"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Nastr() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Nastr"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
