Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23505), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23342), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23354), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23351), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23299), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23320), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap07() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23318), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap08() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23404), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23417), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23415), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23372), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property NavigationIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23383), _resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23200), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23171), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23173), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23185), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBitmap16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23276), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
