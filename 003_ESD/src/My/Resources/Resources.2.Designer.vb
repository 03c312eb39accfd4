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
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim h As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringResources.GetString(11268), GetType(Resources).Assembly)
                    resourceMan = h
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
                Dim h As Globalization.CultureInfo = resourceCulture
                Return h
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property alert() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(11316), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check_mark_icon_32() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(11514), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dormeto_logo_b() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(11439), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_close_window_white() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(11446), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo_dormeto_white_without_group() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(12154), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reg_close() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(12262), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reg_open() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(12182), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shutterstock_114542047() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(11853), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property update() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(11891), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yes_ok_check_mark_checkmark_tick_green() As System.Drawing.Bitmap
            Get
                Dim i As Object = ResourceManager.GetObject(StringResources.GetString(11832), resourceCulture)
                Return CType(i, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
