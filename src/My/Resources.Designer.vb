Namespace My.Resources

    'Afbeeldingen en geluiden van het spel, uit Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Labyrint.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Achtergrond() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Achtergrond"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property huis() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("huis"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pijl_n_niet() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pijl_n_niet"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pijl_n_rust() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pijl_n_rust"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pijl_o_niet() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pijl_o_niet"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pijl_o_rust() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pijl_o_rust"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pijl_z_niet() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pijl_z_niet"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pijl_z_rust() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pijl_z_rust"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pijl_w_niet() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pijl_w_niet"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pijl_w_rust() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pijl_w_rust"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cursor_s_r_t() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cursor_s_r_t"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cursor_s_g_t() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cursor_s_g_t"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cursor_s_b_t() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cursor_s_b_t"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cursor_c_r_t() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cursor_c_r_t"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cursor_c_g_t() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cursor_c_g_t"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cursor_c_b_t() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cursor_c_b_t"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Begin() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Begin")
            End Get
        End Property

        Friend ReadOnly Property Einde() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Einde")
            End Get
        End Property

        Friend ReadOnly Property Einde_auto() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Einde_auto")
            End Get
        End Property
    End Module
End Namespace
