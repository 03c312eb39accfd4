Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New ImmaginiSegnaposto()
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
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _699602_icon_93_document_file_dxf_128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_699602_icon_93_document_file_dxf_128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _699602_icon_93_document_file_dxf_1281() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_699602_icon_93_document_file_dxf_128 1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property aggiornamentoDisponibile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aggiornamentoDisponibile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property aggiornamentoNegato() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aggiornamentoNegato", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CLViewDialogHelpID() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CLViewDialogHelpID", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ContactCardShareNow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ContactCardShareNow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ContainerLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ContainerLock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Distanza() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Distanza", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DropCapOptionsDialog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DropCapOptionsDialog", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DXF_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DXF_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DXF_321() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DXF_32 1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DXF_322() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DXF_32 2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gdbico__4_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gdbico-(4)", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IconPencilTool() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IconPencilTool", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Impostazioni_internazionali() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Impostazioni_internazionali", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Info_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logo_dormeto_white_155() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo-dormeto-white-155", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OpenTargetURL1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenTargetURL1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property opzioni_analisi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("opzioni_analisi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OutOfDateInvitation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OutOfDateInvitation", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PanAndZoomWindow1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PanAndZoomWindow1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pencil_Tip_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pencil_Tip_16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pencil_Tip_161() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pencil_Tip_16 1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property placeholder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("placeholder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrintPreviewFullScreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintPreviewFullScreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SaveSelectionToHeaderGallery() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveSelectionToHeaderGallery", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property stratigrafia_3D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stratigrafia_3D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property to_slope() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("to_slope", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property to_slope_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("to_slope_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Untitled_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Untitled-9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomIn1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomIn1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomOut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomOut", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomSelectedTasks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomSelectedTasks", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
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
