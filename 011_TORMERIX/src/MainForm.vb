' Designer-generated part of the application's main window. It declares the menus, group boxes,
' buttons, text boxes, labels, grid, image list and tooltip as fields, and keeps a few
' non-designer fields for converter objects and tree nodes. Construction first builds the controls
' through InitializeControls and then subscribes LoadOptions to the Load event, so that handler
' runs only once the controls exist. Dispose releases the components container before handing over
' to the base Form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public rather than Friend, so code outside the assembly that holds a reference to the form
    ''' can read or replace the tooltip.
    ''' </summary>
    Public _helpToolTip As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this partial class bind to these controls;
    ''' assigning a new object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Public WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SecondMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fourthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fifthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _sixthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents _firstGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _secondGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _thirdGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _fourthButton As System.Windows.Forms.Button
    Friend WithEvents _fifthButton As System.Windows.Forms.Button
    Friend WithEvents _sixthButton As System.Windows.Forms.Button
    Friend WithEvents _seventhButton As System.Windows.Forms.Button
    Friend WithEvents _firstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _secondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _firstComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _firstLabel As System.Windows.Forms.Label
    Friend WithEvents _secondLabel As System.Windows.Forms.Label
    Friend WithEvents _thirdLabel As System.Windows.Forms.Label
    Friend WithEvents _fourthLabel As System.Windows.Forms.Label
    Friend WithEvents _fourthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _fifthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _sixthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _seventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _eighthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _ninthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _eighthButton As System.Windows.Forms.Button
    Friend WithEvents _tenthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _eleventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _twelfthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _fifthLabel As System.Windows.Forms.Label
    Friend WithEvents _sixthLabel As System.Windows.Forms.Label
    Friend WithEvents _seventhLabel As System.Windows.Forms.Label
    Friend WithEvents _fifthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _thirteenthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _fourteenthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _fifteenthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _sixteenthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _seventeenthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _eighteenthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _eighthLabel As System.Windows.Forms.Label
    Friend WithEvents _ninthLabel As System.Windows.Forms.Label
    Friend WithEvents _tenthLabel As System.Windows.Forms.Label
    Friend WithEvents _eleventhLabel As System.Windows.Forms.Label
    Friend WithEvents _twelfthLabel As System.Windows.Forms.Label
    Friend WithEvents _thirteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _sixthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _fourteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _fifteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _sixteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _seventeenthLabel As System.Windows.Forms.Label
    Friend WithEvents _eighteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _nineteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _twentiethLabel As System.Windows.Forms.Label
    Friend WithEvents _firstButton2 As System.Windows.Forms.Button
    Friend WithEvents _eighthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _secondButton2 As System.Windows.Forms.Button
    Friend WithEvents _eleventhButton As System.Windows.Forms.Button
    ''' <summary>
    ''' A third-party grid control rather than a standard Windows Forms control, so its events and
    ''' properties follow that library, not DataGridView.
    ''' </summary>
    Friend WithEvents _firstGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents _iconImageList As System.Windows.Forms.ImageList
#Region "conversione"
    ''' <summary>
    ''' Declared with Dim at class level, these three fields are private and stay Nothing until
    ''' something assigns an instance; nothing in this part creates one.
    ''' </summary>
    Dim _firstConverter As TORMERIX.cFromVSFlexToC1Flex
    Dim _detailAdapter As TORMERIX.cFromVSFlexToC1Flex
    Dim _converter As TORMERIX.cFromVSFlexToC1Flex
#End Region

#Region "Nodo albero"
    ''' <summary>
    ''' Public tree node references start as Nothing, so readers must check them before use;
    ''' _lastAddedNode is private to the class.
    ''' </summary>
    Public ActiveNode As TreeNode
    Dim _lastAddedNode As TreeNode
#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor unless Just My Code is
    ''' turned off.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        'This call is required by the designer.
        InitializeControls()
        ' The handler is attached after InitializeControls, and Load fires before the form is
        ' first shown, so LoadOptions can rely on every control being created.
        AddHandler Load, AddressOf LoadOptions
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, so managed objects such as
        ' the component container are left alone.
        If disposing Then
            ' The container can be Nothing when no components were added to it, so it is disposed
            ' only if it exists.
            If Not (Me._components Is Nothing) Then
                Me._components.Dispose()
            End If

        End If
        ' Runs for both values of disposing, so the base Form always releases its window handle
        ' and child controls.
        MyBase.Dispose(disposing)

    End Sub
End Class
