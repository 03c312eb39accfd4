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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Liquiter.Resources", GetType(Resources).Assembly)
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
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property _Exit() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Exit", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AccessibilityChecker() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AccessibilityChecker", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AccessibilityChecker1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AccessibilityChecker1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AdpDiagramNewTable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AdpDiagramNewTable", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property AlignCenter() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AlignCenter", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property AlignLeft() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AlignLeft", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property AlignRight() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AlignRight", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ANAGRAFICA_STUDIO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANAGRAFICA STUDIO", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ArrangeByCompany() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ArrangeByCompany", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property Bold() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Bold", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property Breakpoint() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Breakpoint", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BroadcastSlideShow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BroadcastSlideShow", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ButtonTaskOfficeDiagnostic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonTaskOfficeDiagnostic", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ButtonTaskOfficeDiagnostic1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonTaskOfficeDiagnostic1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cedimento_accelerogramma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cedimento+accelerogramma", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ChartAreaChart2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartAreaChart2", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ChartAreaChart21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartAreaChart21", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ChartChangeType() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartChangeType", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ChartChangeType1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartChangeType1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ChartTypeAreaInsertDialog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartTypeAreaInsertDialog", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property CloseDocument() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("CloseDocument", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CLViewDialogHelpID() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CLViewDialogHelpID", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CommunicationsManager() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CommunicationsManager", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ContactCardShareNow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ContactCardShareNow", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ContainerLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ContainerLock", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Copy", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property Copy16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Copy16", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cpt_ip() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cpt_ip", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cpt_ip1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cpt_ip1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property Cut() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Cut", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property d50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d50", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dr", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DXF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DXF", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property exclamation34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exclamation34", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FileMenuPublishHeader() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FileMenuPublishHeader", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GroupContentTypeWorkflowsEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GroupContentTypeWorkflowsEdit", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GroupDataCalendarTool() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GroupDataCalendarTool", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GroupWorkflowDesignerManage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GroupWorkflowDesignerManage", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c10_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c10_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c11_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c11_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c14_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c14_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c15_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c15_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c16_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c16_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c17_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c17_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c18_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c18_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c20_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c20_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c24_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c24_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c25_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c25_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c28_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c28_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c38_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c38_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c49_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c49_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c5_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c5_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c7_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c7_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c9_s1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c9_s1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property img_liquiter_r1_c9_s11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img liquiter_r1_c9_s11", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IP", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IP1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IP1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IP2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IP2", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IP3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IP3", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property Italic() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Italic", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KeepMyVersion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KeepMyVersion", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KeepMyVersion1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KeepMyVersion1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LanguageCommands() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LanguageCommands", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LanguageCommands1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LanguageCommands1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LanguageCommands32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LanguageCommands32", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property liquefazione_terreni() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("liquefazione_terreni", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property localizza_su_mappa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("localizza_su_mappa", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NetworkDiagramBoxFieldsCollapsed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NetworkDiagramBoxFieldsCollapsed", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OutOfDateInvitation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OutOfDateInvitation", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PageScaleToFitWidth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PageScaleToFitWidth", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PagesMove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PagesMove", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PagesMove32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PagesMove32", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PanAndZoomWindow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PanAndZoomWindow", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property PanAndZoomWindow16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("PanAndZoomWindow16", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PanningHand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PanningHand", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Paste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Paste", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property Paste16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Paste16", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pinned() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pinned", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property PrintAttach() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintAttach", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrintDialogAccess() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintDialogAccess", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrintListRange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintListRange", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SaveAttachAs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveAttachAs", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SaveBusinessDataCatalogModel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveBusinessDataCatalogModel", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SaveItem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveItem", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SectionMove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SectionMove", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sposta_disegni() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sposta disegni", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Unpinned() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Unpinned", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property VersionsAndCheckout() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VersionsAndCheckout", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property ViewGoBack16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewGoBack16", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property ViewGoForward16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewGoForward16", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Warning", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomCurrent100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomCurrent100", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property ZoomCurrent100_16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomCurrent100_16", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomCurrent1001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomCurrent1001", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomIn", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomIn1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomIn1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property ZoomIn16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomIn16", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomOut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomOut", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomOut1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomOut1", resourceCulture)
                Return If(CType(obj,System.Drawing.Bitmap), New System.Drawing.Bitmap(16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property ZoomOut16() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomOut16", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property ZoomPageWidth() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomPageWidth", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Friend ReadOnly Property ZoomSelectedTasks() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomSelectedTasks", resourceCulture)
                Return If(CType(obj,System.Drawing.Icon), New System.Drawing.Icon(System.Drawing.SystemIcons.Application, 16, 16))
            End Get
        End Property
    End Module
End Namespace
