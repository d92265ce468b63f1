' Placeholder images of the library: each name the forms use returns a blank picture from Resources.resx.
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("JK_Bibliotekax_4.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property DRUKUJ_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DRUKUJ_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DZWONEK_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DZWONEK_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FLAGA_CZERWONA_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FLAGA_CZERWONA_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FLAGA_ZIELONA_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FLAGA_ZIELONA_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Grad_niebieski_Jasny2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Grad_niebieski_Jasny2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Informacja() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Informacja"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property JK_soft() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("JK_soft"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KLODKA_32X32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("KLODKA_32X32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KLUCZE_win_16X16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("KLUCZE_win_16X16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KOSZ16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("KOSZ16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LUPA_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LUPA_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property META_CZERWONA_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("META_CZERWONA_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property META_ZIELONA_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("META_ZIELONA_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OK_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OK_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PLUS_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PLUS_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Piorun_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Piorun_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pomaranczowy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pomaranczowy"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Puste_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Puste_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pytanie() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pytanie"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DRUKUJ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DRUKUJ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Grad_niebieski_Jasny31() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Grad_niebieski_Jasny31"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OK"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PIORUN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PIORUN"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TreeView_Rozwin_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TreeView_Rozwin_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TreeView_Zwin_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TreeView_Zwin_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W_LEWO() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W_LEWO"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W_PRAWO() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W_PRAWO"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Zwin_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zwin_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rozwin_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rozwin_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property koperta_zamknieta_16x16x32bit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("koperta_zamknieta_16x16x32bit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property STOPY2_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("STOPY2_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property STOPY_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("STOPY_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Uwaga() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Uwaga"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZAPISZ_OK_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZAPISZ_OK_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZENTEZO_IC_16x161() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ZENTEZO_IC_16x161"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
