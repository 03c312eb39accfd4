' Declares the controls of a ribbon-based output form as WithEvents fields, together with a few
' private state fields that every part of this partial class can share. Because the fields are
' WithEvents, handlers elsewhere in the class can attach to them with Handles clauses, and
' assigning a new control to a field moves those handlers to it. The DesignerGenerated attribute
' marks the class as maintained by the Windows Forms designer, so hand edits to these declarations
' may be rewritten.
Imports System.Object
Imports Dormeto

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class FormOutput
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is Friend, so any code in the same assembly can reach these controls
    ''' directly, not only this form.
    ''' </summary>
    Friend WithEvents C1CommandControl2 As C1.Win.C1Command.C1CommandControl
    Friend WithEvents ComboBoxFont As System.Windows.Forms.ComboBox
    Friend WithEvents C1CommandBold As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandItalic As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLeft As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandCenter As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandRight As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink9 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink10 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink11 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLinkCenter As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLinkRight As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command7 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command8 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Commandbullet As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink12 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents RibbonLabel3 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonLabel4 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents RibbonLabelPage As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonLabelLanguage As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonBozza As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLayout As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonWeb As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonZoomTracker As C1.Win.C1Ribbon.RibbonTrackBar
    Friend WithEvents RibbonLabelZoom As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents RibbonBottomToolBar1 As C1.Win.C1Ribbon.RibbonBottomToolBar
    Friend WithEvents RibbonTopToolBar1 As C1.Win.C1Ribbon.RibbonTopToolBar
    Friend WithEvents RibbonSeparator13 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButton4 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator3 As C1.Win.C1Ribbon.RibbonSeparator

#Region "VARIABILI"

    ''' <summary>
    ''' _File and _fileAperto are explicitly Private, and the Dim fields below are private as well,
    ''' because Dim at class level defaults to Private access.
    ''' </summary>
    Private _File As Salvataggio

    Dim FieldID As Integer

    Dim _TableID As Integer

    ''' <summary>
    ''' These four Single fields, like those on the next declaration, hold zero until assigned, so
    ''' code that reads them earlier gets zero.
    ''' </summary>
    Dim MargSup As Single
    Dim MargInf As Single
    Dim MargSin As Single
    Dim MargDes As Single

    ''' <summary>
    ''' One Dim with four names declares four separate Single fields.
    ''' </summary>
    Dim RientroSinistra, RientroDestra, SpaziaturaPrima, SpaziaturaDopo As Single

    Private _fileAperto As String

#End Region

End Class
