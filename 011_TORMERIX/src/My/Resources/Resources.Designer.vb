Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private _resourceManager As Global.System.Resources.ResourceManager
        
        Private _resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New ImmaginiSegnaposto()
                    _resourceManager = temp
                End If
                Return _resourceManager
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon01 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("2012", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon02 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("2013", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon03 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("384", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon04 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("60", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon05 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("delete", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon06 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("image001", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon07 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("redo", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon08 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("Undo1", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon09 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("1259545888_learn_english_alphabet_letter_vowel_white_a2_128", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon10 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("1261774336_free_arrows_15__160_47", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon11 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("1271863883_justified_128", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon12 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("add", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon13 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("Add1", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon14 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("Add2", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon15 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("Add3", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NavigationBarIcon16 As System.Drawing.Bitmap
            Get
                Dim [object] As Object = ResourceManager.GetObject("Add5", _resourceCulture)
                Return CType([object],System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
