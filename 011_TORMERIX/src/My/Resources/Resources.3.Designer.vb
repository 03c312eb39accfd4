Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    Partial Friend Module Resources

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24284), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24105), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource032() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24102), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource042() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24114), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource052() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24079), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource062() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24091), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource072() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24080), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource082() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24172), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource092() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24185), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24181), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource112() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24130), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource122() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(24159), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource132() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22955), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource142() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22945), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource152() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22974), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource162() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22922), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource172() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22919), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
