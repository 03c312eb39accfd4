Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    Partial Friend Module Resources
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24350), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24427), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24423), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24444), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24392), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24389), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource07() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24401), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource08() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24237), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24250), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24246), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24195), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24223), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24213), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24290), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24318), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24267), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ImageResource17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.TORMERIX.My.Resources.ResourceManager.GetObject(ResourceStrings.LookupString(24263), _resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    End Module
End Namespace
