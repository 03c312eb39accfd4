Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22867), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22703), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource032() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22715), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource042() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22704), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource052() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22669), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource062() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22682), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource072() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22679), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource082() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22755), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource092() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22776), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22772), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource112() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22721), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource122() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22749), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource132() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22570), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource142() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22566), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource152() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22579), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource162() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22543), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BitmapResource172() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.LookupString(22533), _resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
