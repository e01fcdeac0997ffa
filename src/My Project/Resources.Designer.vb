Namespace My.Resources
    ''' <summary>The program's images (My Project/Resources.resx).</summary>
    Friend Module Resources
        Private ReadOnly ResourceManager As New Global.System.Resources.ResourceManager("ZalvoVan.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property aktar32() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("aktar32"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ayarlar64() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("ayarlar64"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tfontechlogo() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("tfontechlogo"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fatura16() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("fatura16"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fatura32() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("fatura32"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stok16() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("stok16"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property musteri16() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("musteri16"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property depo16() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("depo16"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property finans16() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("finans16"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _96__Dönüştürülmüş__01() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("_96__Dönüştürülmüş__01"), Bitmap)
            End Get
        End Property
    End Module
End Namespace
