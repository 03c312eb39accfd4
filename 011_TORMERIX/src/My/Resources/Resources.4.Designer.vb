Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22931), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23016), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23012), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23025), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22990), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(23003), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource07() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22992), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource08() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22828), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22841), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22837), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22786), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22814), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22891), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22887), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22909), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22858), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22854), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
