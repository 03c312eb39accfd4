Option Strict On
Option Explicit On


Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property BitmapResource013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22546), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22638), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource033() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22651), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource043() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22647), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource053() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22604), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource063() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22617), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource073() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22613), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource083() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23457), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource093() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23486), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource103() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23434), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource113() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23431), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource123() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23452), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource133() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23529), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource143() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23525), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource153() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23538), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource163() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23502), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BitmapResource173() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23492), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
