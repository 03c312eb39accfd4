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
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property Manager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(ResourceStrings.LookupString(35100), GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property ImageOne() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(35193), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageTwo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(35187), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageThree() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(35136), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageFour() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(35153), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageFive() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(35007), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageSix() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(34974), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageSeven() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(34964), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageEight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(35043), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageNine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(35060), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImageTen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject(ResourceStrings.LookupString(35021), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
