<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_LATERALSPREADING
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Pict_Esporta As System.Windows.Forms.Panel
    Public WithEvents Tb_Spessore As System.Windows.Forms.TextBox
    Public WithEvents Tb_PendenzaTerreno As System.Windows.Forms.TextBox
    Public WithEvents Tb_DistanzaEpicentrale As System.Windows.Forms.TextBox
    Public WithEvents Tb_magnitudo As System.Windows.Forms.TextBox
    Public WithEvents Tb_ContenutoMedioFini As System.Windows.Forms.TextBox
    Public WithEvents Tb_DimensioneGrani As System.Windows.Forms.TextBox
    Public WithEvents Tb_RapportoHL As System.Windows.Forms.TextBox
    Public WithEvents Tb_Spostamentolaterale As System.Windows.Forms.TextBox
    Public WithEvents PushButtonReport As System.Windows.Forms.Button
    Public WithEvents PushButtonVerifica As System.Windows.Forms.Button
    Public CmDialog1Open As System.Windows.Forms.OpenFileDialog
    Public CmDialog1Save As System.Windows.Forms.SaveFileDialog
    Public CmDialog1Print As System.Windows.Forms.PrintDialog
    Public WithEvents _Label8_14 As System.Windows.Forms.Label
    Public WithEvents _Label8_9 As System.Windows.Forms.Label
    Public WithEvents _Label8_7 As System.Windows.Forms.Label
    Public WithEvents _Label8_6 As System.Windows.Forms.Label
    Public WithEvents _Label8_5 As System.Windows.Forms.Label
    Public WithEvents _Label8_4 As System.Windows.Forms.Label
    Public WithEvents _Label8_3 As System.Windows.Forms.Label
    Public WithEvents _Label8_1 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Label2_panel As System.Windows.Forms.Label
    Public WithEvents _Label8_0 As System.Windows.Forms.Label
    Public WithEvents _Label8_2 As System.Windows.Forms.Label
    Public WithEvents _Label8_8 As System.Windows.Forms.Label
    Public WithEvents _Label8_10 As System.Windows.Forms.Label
    Public WithEvents _Label8_11 As System.Windows.Forms.Label
    Public WithEvents _Label8_12 As System.Windows.Forms.Label
    Public WithEvents _Label8_13 As System.Windows.Forms.Label
    Public WithEvents _Label8_15 As System.Windows.Forms.Label
    Public WithEvents _Label8_16 As System.Windows.Forms.Label
    Public WithEvents _Label8_17 As System.Windows.Forms.Label
    Public WithEvents _Label8_18 As System.Windows.Forms.Label
    Public WithEvents _Label8_19 As System.Windows.Forms.Label
    Public WithEvents _Label8_20 As System.Windows.Forms.Label
    Public WithEvents _Label8_22 As System.Windows.Forms.Label
    Public WithEvents _Label8_21 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'e può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_LATERALSPREADING))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pict_Esporta = New System.Windows.Forms.Panel()
        Me.TXTextControl1 = New TXTextControl.TextControl()
        Me.Tb_Spessore = New System.Windows.Forms.TextBox()
        Me.Tb_PendenzaTerreno = New System.Windows.Forms.TextBox()
        Me.Tb_DistanzaEpicentrale = New System.Windows.Forms.TextBox()
        Me.Tb_magnitudo = New System.Windows.Forms.TextBox()
        Me.Tb_ContenutoMedioFini = New System.Windows.Forms.TextBox()
        Me.Tb_DimensioneGrani = New System.Windows.Forms.TextBox()
        Me.Tb_RapportoHL = New System.Windows.Forms.TextBox()
        Me.Tb_Spostamentolaterale = New System.Windows.Forms.TextBox()
        Me.PushButtonReport = New System.Windows.Forms.Button()
        Me.PushButtonVerifica = New System.Windows.Forms.Button()
        Me.CmDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CmDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CmDialog1Print = New System.Windows.Forms.PrintDialog()
        Me._Label8_14 = New System.Windows.Forms.Label()
        Me._Label8_9 = New System.Windows.Forms.Label()
        Me._Label8_7 = New System.Windows.Forms.Label()
        Me._Label8_6 = New System.Windows.Forms.Label()
        Me._Label8_5 = New System.Windows.Forms.Label()
        Me._Label8_4 = New System.Windows.Forms.Label()
        Me._Label8_3 = New System.Windows.Forms.Label()
        Me._Label8_1 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label2_panel = New System.Windows.Forms.Label()
        Me._Label8_0 = New System.Windows.Forms.Label()
        Me._Label8_2 = New System.Windows.Forms.Label()
        Me._Label8_8 = New System.Windows.Forms.Label()
        Me._Label8_10 = New System.Windows.Forms.Label()
        Me._Label8_11 = New System.Windows.Forms.Label()
        Me._Label8_12 = New System.Windows.Forms.Label()
        Me._Label8_13 = New System.Windows.Forms.Label()
        Me._Label8_15 = New System.Windows.Forms.Label()
        Me._Label8_16 = New System.Windows.Forms.Label()
        Me._Label8_17 = New System.Windows.Forms.Label()
        Me._Label8_18 = New System.Windows.Forms.Label()
        Me._Label8_19 = New System.Windows.Forms.Label()
        Me._Label8_20 = New System.Windows.Forms.Label()
        Me._Label8_22 = New System.Windows.Forms.Label()
        Me._Label8_21 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Pict_Esporta.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pict_Esporta
        '
        Me.Pict_Esporta.BackColor = System.Drawing.SystemColors.Control
        Me.Pict_Esporta.Controls.Add(Me.TXTextControl1)
        Me.Pict_Esporta.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict_Esporta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pict_Esporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pict_Esporta.Location = New System.Drawing.Point(96, 360)
        Me.Pict_Esporta.Name = "Pict_Esporta"
        Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Esporta.Size = New System.Drawing.Size(415, 273)
        Me.Pict_Esporta.TabIndex = 35
        Me.Pict_Esporta.TabStop = True
        Me.Pict_Esporta.Visible = False
        '
        'TXTextControl1
        '
        Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TXTextControl1.Location = New System.Drawing.Point(48, 57)
        Me.TXTextControl1.Name = "TXTextControl1"
        Me.TXTextControl1.PageMargins.Bottom = 79
        Me.TXTextControl1.PageMargins.Left = 79
        Me.TXTextControl1.PageMargins.Right = 79
        Me.TXTextControl1.PageMargins.Top = 79
        Me.TXTextControl1.Size = New System.Drawing.Size(201, 154)
        Me.TXTextControl1.TabIndex = 37
        Me.TXTextControl1.ViewMode = CType(256, TXTextControl.ViewMode)
        '
        'Tb_Spessore
        '
        Me.Tb_Spessore.AcceptsReturn = True
        Me.Tb_Spessore.BackColor = System.Drawing.SystemColors.Window
        Me.Tb_Spessore.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tb_Spessore.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Spessore.ForeColor = System.Drawing.Color.Black
        Me.Tb_Spessore.Location = New System.Drawing.Point(736, 41)
        Me.Tb_Spessore.MaxLength = 0
        Me.Tb_Spessore.Name = "Tb_Spessore"
        Me.Tb_Spessore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tb_Spessore.Size = New System.Drawing.Size(51, 22)
        Me.Tb_Spessore.TabIndex = 0
        Me.Tb_Spessore.Text = "1"
        Me.Tb_Spessore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tb_PendenzaTerreno
        '
        Me.Tb_PendenzaTerreno.AcceptsReturn = True
        Me.Tb_PendenzaTerreno.BackColor = System.Drawing.SystemColors.Window
        Me.Tb_PendenzaTerreno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tb_PendenzaTerreno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_PendenzaTerreno.ForeColor = System.Drawing.Color.Black
        Me.Tb_PendenzaTerreno.Location = New System.Drawing.Point(735, 184)
        Me.Tb_PendenzaTerreno.MaxLength = 0
        Me.Tb_PendenzaTerreno.Name = "Tb_PendenzaTerreno"
        Me.Tb_PendenzaTerreno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tb_PendenzaTerreno.Size = New System.Drawing.Size(51, 22)
        Me.Tb_PendenzaTerreno.TabIndex = 1
        Me.Tb_PendenzaTerreno.Text = "0"
        Me.Tb_PendenzaTerreno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tb_DistanzaEpicentrale
        '
        Me.Tb_DistanzaEpicentrale.AcceptsReturn = True
        Me.Tb_DistanzaEpicentrale.BackColor = System.Drawing.SystemColors.Window
        Me.Tb_DistanzaEpicentrale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tb_DistanzaEpicentrale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_DistanzaEpicentrale.ForeColor = System.Drawing.Color.Black
        Me.Tb_DistanzaEpicentrale.Location = New System.Drawing.Point(735, 155)
        Me.Tb_DistanzaEpicentrale.MaxLength = 0
        Me.Tb_DistanzaEpicentrale.Name = "Tb_DistanzaEpicentrale"
        Me.Tb_DistanzaEpicentrale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tb_DistanzaEpicentrale.Size = New System.Drawing.Size(51, 22)
        Me.Tb_DistanzaEpicentrale.TabIndex = 2
        Me.Tb_DistanzaEpicentrale.Text = "15"
        Me.Tb_DistanzaEpicentrale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tb_magnitudo
        '
        Me.Tb_magnitudo.AcceptsReturn = True
        Me.Tb_magnitudo.BackColor = System.Drawing.SystemColors.Window
        Me.Tb_magnitudo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tb_magnitudo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_magnitudo.ForeColor = System.Drawing.Color.Black
        Me.Tb_magnitudo.Location = New System.Drawing.Point(735, 128)
        Me.Tb_magnitudo.MaxLength = 0
        Me.Tb_magnitudo.Name = "Tb_magnitudo"
        Me.Tb_magnitudo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tb_magnitudo.Size = New System.Drawing.Size(51, 22)
        Me.Tb_magnitudo.TabIndex = 3
        Me.Tb_magnitudo.Text = "7"
        Me.Tb_magnitudo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tb_ContenutoMedioFini
        '
        Me.Tb_ContenutoMedioFini.AcceptsReturn = True
        Me.Tb_ContenutoMedioFini.BackColor = System.Drawing.SystemColors.Window
        Me.Tb_ContenutoMedioFini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tb_ContenutoMedioFini.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ContenutoMedioFini.ForeColor = System.Drawing.Color.Black
        Me.Tb_ContenutoMedioFini.Location = New System.Drawing.Point(736, 96)
        Me.Tb_ContenutoMedioFini.MaxLength = 0
        Me.Tb_ContenutoMedioFini.Name = "Tb_ContenutoMedioFini"
        Me.Tb_ContenutoMedioFini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tb_ContenutoMedioFini.Size = New System.Drawing.Size(51, 22)
        Me.Tb_ContenutoMedioFini.TabIndex = 4
        Me.Tb_ContenutoMedioFini.Text = "5"
        Me.Tb_ContenutoMedioFini.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tb_DimensioneGrani
        '
        Me.Tb_DimensioneGrani.AcceptsReturn = True
        Me.Tb_DimensioneGrani.BackColor = System.Drawing.SystemColors.Window
        Me.Tb_DimensioneGrani.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tb_DimensioneGrani.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_DimensioneGrani.ForeColor = System.Drawing.Color.Black
        Me.Tb_DimensioneGrani.Location = New System.Drawing.Point(736, 68)
        Me.Tb_DimensioneGrani.MaxLength = 0
        Me.Tb_DimensioneGrani.Name = "Tb_DimensioneGrani"
        Me.Tb_DimensioneGrani.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tb_DimensioneGrani.Size = New System.Drawing.Size(51, 22)
        Me.Tb_DimensioneGrani.TabIndex = 5
        Me.Tb_DimensioneGrani.Text = "0.3"
        Me.Tb_DimensioneGrani.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tb_RapportoHL
        '
        Me.Tb_RapportoHL.AcceptsReturn = True
        Me.Tb_RapportoHL.BackColor = System.Drawing.SystemColors.Window
        Me.Tb_RapportoHL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tb_RapportoHL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_RapportoHL.ForeColor = System.Drawing.Color.Black
        Me.Tb_RapportoHL.Location = New System.Drawing.Point(736, 214)
        Me.Tb_RapportoHL.MaxLength = 0
        Me.Tb_RapportoHL.Name = "Tb_RapportoHL"
        Me.Tb_RapportoHL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tb_RapportoHL.Size = New System.Drawing.Size(51, 22)
        Me.Tb_RapportoHL.TabIndex = 6
        Me.Tb_RapportoHL.Text = "32"
        Me.Tb_RapportoHL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tb_Spostamentolaterale
        '
        Me.Tb_Spostamentolaterale.AcceptsReturn = True
        Me.Tb_Spostamentolaterale.BackColor = System.Drawing.SystemColors.Window
        Me.Tb_Spostamentolaterale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tb_Spostamentolaterale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Spostamentolaterale.ForeColor = System.Drawing.Color.Black
        Me.Tb_Spostamentolaterale.Location = New System.Drawing.Point(734, 269)
        Me.Tb_Spostamentolaterale.MaxLength = 0
        Me.Tb_Spostamentolaterale.Name = "Tb_Spostamentolaterale"
        Me.Tb_Spostamentolaterale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tb_Spostamentolaterale.Size = New System.Drawing.Size(51, 22)
        Me.Tb_Spostamentolaterale.TabIndex = 7
        Me.Tb_Spostamentolaterale.Text = "0"
        Me.Tb_Spostamentolaterale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PushButtonReport
        '
        Me.PushButtonReport.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonReport.Location = New System.Drawing.Point(711, 311)
        Me.PushButtonReport.Name = "PushButtonReport"
        Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonReport.Size = New System.Drawing.Size(74, 25)
        Me.PushButtonReport.TabIndex = 33
        Me.PushButtonReport.Tag = "145"
        Me.PushButtonReport.Text = "Report"
        Me.PushButtonReport.UseVisualStyleBackColor = False
        '
        'PushButtonVerifica
        '
        Me.PushButtonVerifica.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonVerifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonVerifica.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonVerifica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonVerifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonVerifica.Location = New System.Drawing.Point(603, 311)
        Me.PushButtonVerifica.Name = "PushButtonVerifica"
        Me.PushButtonVerifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonVerifica.Size = New System.Drawing.Size(103, 25)
        Me.PushButtonVerifica.TabIndex = 34
        Me.PushButtonVerifica.Tag = "143"
        Me.PushButtonVerifica.Text = "Calcola"
        Me.PushButtonVerifica.UseVisualStyleBackColor = False
        '
        '_Label8_14
        '
        Me._Label8_14.AutoSize = True
        Me._Label8_14.BackColor = System.Drawing.Color.Transparent
        Me._Label8_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_14.Location = New System.Drawing.Point(43, 277)
        Me._Label8_14.Name = "_Label8_14"
        Me._Label8_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_14.Size = New System.Drawing.Size(123, 14)
        Me._Label8_14.TabIndex = 32
        Me._Label8_14.Tag = "440"
        Me._Label8_14.Text = "Spostamento laterale"
        '
        '_Label8_9
        '
        Me._Label8_9.AutoSize = True
        Me._Label8_9.BackColor = System.Drawing.Color.Transparent
        Me._Label8_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_9.Location = New System.Drawing.Point(43, 222)
        Me._Label8_9.Name = "_Label8_9"
        Me._Label8_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_9.Size = New System.Drawing.Size(336, 14)
        Me._Label8_9.TabIndex = 31
        Me._Label8_9.Tag = "439"
        Me._Label8_9.Text = "Rapporto tra l'altezza della faccia H e la distanza dalla faccia L"
        '
        '_Label8_7
        '
        Me._Label8_7.AutoSize = True
        Me._Label8_7.BackColor = System.Drawing.Color.Transparent
        Me._Label8_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_7.Location = New System.Drawing.Point(43, 76)
        Me._Label8_7.Name = "_Label8_7"
        Me._Label8_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_7.Size = New System.Drawing.Size(194, 14)
        Me._Label8_7.TabIndex = 30
        Me._Label8_7.Tag = "436"
        Me._Label8_7.Text = "Dimensione media dei grani inclusi "
        '
        '_Label8_6
        '
        Me._Label8_6.AutoSize = True
        Me._Label8_6.BackColor = System.Drawing.Color.Transparent
        Me._Label8_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_6.Location = New System.Drawing.Point(43, 104)
        Me._Label8_6.Name = "_Label8_6"
        Me._Label8_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_6.Size = New System.Drawing.Size(495, 14)
        Me._Label8_6.TabIndex = 29
        Me._Label8_6.Tag = "437"
        Me._Label8_6.Text = "Contenuto medio dei fini inclusi in H15 (frazione di sedimenti passante al setacc" & _
    "io n° 200)"
        '
        '_Label8_5
        '
        Me._Label8_5.AutoSize = True
        Me._Label8_5.BackColor = System.Drawing.Color.Transparent
        Me._Label8_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_5.Location = New System.Drawing.Point(43, 136)
        Me._Label8_5.Name = "_Label8_5"
        Me._Label8_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_5.Size = New System.Drawing.Size(64, 14)
        Me._Label8_5.TabIndex = 28
        Me._Label8_5.Tag = "441"
        Me._Label8_5.Text = "Magnitudo"
        '
        '_Label8_4
        '
        Me._Label8_4.AutoSize = True
        Me._Label8_4.BackColor = System.Drawing.Color.Transparent
        Me._Label8_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_4.Location = New System.Drawing.Point(43, 163)
        Me._Label8_4.Name = "_Label8_4"
        Me._Label8_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_4.Size = New System.Drawing.Size(115, 14)
        Me._Label8_4.TabIndex = 27
        Me._Label8_4.Tag = "390"
        Me._Label8_4.Text = "Distanza Epicentrale"
        '
        '_Label8_3
        '
        Me._Label8_3.AutoSize = True
        Me._Label8_3.BackColor = System.Drawing.Color.Transparent
        Me._Label8_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_3.Location = New System.Drawing.Point(43, 192)
        Me._Label8_3.Name = "_Label8_3"
        Me._Label8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_3.Size = New System.Drawing.Size(129, 14)
        Me._Label8_3.TabIndex = 26
        Me._Label8_3.Tag = "438"
        Me._Label8_3.Text = "Pendenza del terreno "
        '
        '_Label8_1
        '
        Me._Label8_1.AutoSize = True
        Me._Label8_1.BackColor = System.Drawing.Color.Transparent
        Me._Label8_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_1.Location = New System.Drawing.Point(43, 49)
        Me._Label8_1.Name = "_Label8_1"
        Me._Label8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_1.Size = New System.Drawing.Size(362, 14)
        Me._Label8_1.TabIndex = 25
        Me._Label8_1.Tag = "435"
        Me._Label8_1.Text = "Spessore cumulato dei sedimenti granulari con (N1)60<=15 colpi"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label39.Location = New System.Drawing.Point(673, 363)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(291, 25)
        Me.Label39.TabIndex = 24
        Me.Label39.Text = "Lateral Spreading"
        Me.Label39.Visible = False
        '
        'Label2_panel
        '
        Me.Label2_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2_panel.Location = New System.Drawing.Point(7, 7)
        Me.Label2_panel.Name = "Label2_panel"
        Me.Label2_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2_panel.Size = New System.Drawing.Size(967, 24)
        Me.Label2_panel.TabIndex = 23
        Me.Label2_panel.Tag = "442"
        Me.Label2_panel.Text = "I modelli di calcolo sono stati sviluppati da Bartlett e Youd (1995), validi per " & _
    "superfici piane vicino ad argini (s=0) e superfici leggermente inclinate. "
        '
        '_Label8_0
        '
        Me._Label8_0.AutoSize = True
        Me._Label8_0.BackColor = System.Drawing.Color.Transparent
        Me._Label8_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_0.Location = New System.Drawing.Point(647, 49)
        Me._Label8_0.Name = "_Label8_0"
        Me._Label8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_0.Size = New System.Drawing.Size(29, 14)
        Me._Label8_0.TabIndex = 22
        Me._Label8_0.Text = "H15"
        '
        '_Label8_2
        '
        Me._Label8_2.AutoSize = True
        Me._Label8_2.BackColor = System.Drawing.Color.Transparent
        Me._Label8_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_2.Location = New System.Drawing.Point(647, 136)
        Me._Label8_2.Name = "_Label8_2"
        Me._Label8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_2.Size = New System.Drawing.Size(16, 14)
        Me._Label8_2.TabIndex = 21
        Me._Label8_2.Text = "M"
        '
        '_Label8_8
        '
        Me._Label8_8.AutoSize = True
        Me._Label8_8.BackColor = System.Drawing.Color.Transparent
        Me._Label8_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_8.Location = New System.Drawing.Point(647, 104)
        Me._Label8_8.Name = "_Label8_8"
        Me._Label8_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_8.Size = New System.Drawing.Size(27, 14)
        Me._Label8_8.TabIndex = 20
        Me._Label8_8.Text = "F15"
        '
        '_Label8_10
        '
        Me._Label8_10.AutoSize = True
        Me._Label8_10.BackColor = System.Drawing.Color.Transparent
        Me._Label8_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_10.Location = New System.Drawing.Point(647, 76)
        Me._Label8_10.Name = "_Label8_10"
        Me._Label8_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_10.Size = New System.Drawing.Size(53, 14)
        Me._Label8_10.TabIndex = 19
        Me._Label8_10.Text = "D50(15)"
        '
        '_Label8_11
        '
        Me._Label8_11.AutoSize = True
        Me._Label8_11.BackColor = System.Drawing.Color.Transparent
        Me._Label8_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_11.Location = New System.Drawing.Point(647, 163)
        Me._Label8_11.Name = "_Label8_11"
        Me._Label8_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_11.Size = New System.Drawing.Size(14, 14)
        Me._Label8_11.TabIndex = 18
        Me._Label8_11.Text = "R"
        '
        '_Label8_12
        '
        Me._Label8_12.AutoSize = True
        Me._Label8_12.BackColor = System.Drawing.Color.Transparent
        Me._Label8_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_12.Location = New System.Drawing.Point(647, 192)
        Me._Label8_12.Name = "_Label8_12"
        Me._Label8_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_12.Size = New System.Drawing.Size(14, 14)
        Me._Label8_12.TabIndex = 17
        Me._Label8_12.Text = "S"
        '
        '_Label8_13
        '
        Me._Label8_13.AutoSize = True
        Me._Label8_13.BackColor = System.Drawing.Color.Transparent
        Me._Label8_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_13.Location = New System.Drawing.Point(647, 222)
        Me._Label8_13.Name = "_Label8_13"
        Me._Label8_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_13.Size = New System.Drawing.Size(85, 14)
        Me._Label8_13.TabIndex = 16
        Me._Label8_13.Text = "W=(H/L)*100"
        '
        '_Label8_15
        '
        Me._Label8_15.AutoSize = True
        Me._Label8_15.BackColor = System.Drawing.Color.Transparent
        Me._Label8_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_15.Location = New System.Drawing.Point(647, 277)
        Me._Label8_15.Name = "_Label8_15"
        Me._Label8_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_15.Size = New System.Drawing.Size(21, 14)
        Me._Label8_15.TabIndex = 15
        Me._Label8_15.Text = "DL"
        '
        '_Label8_16
        '
        Me._Label8_16.AutoSize = True
        Me._Label8_16.BackColor = System.Drawing.Color.Transparent
        Me._Label8_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_16.Location = New System.Drawing.Point(796, 161)
        Me._Label8_16.Name = "_Label8_16"
        Me._Label8_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_16.Size = New System.Drawing.Size(24, 14)
        Me._Label8_16.TabIndex = 14
        Me._Label8_16.Text = "Km"
        '
        '_Label8_17
        '
        Me._Label8_17.AutoSize = True
        Me._Label8_17.BackColor = System.Drawing.Color.Transparent
        Me._Label8_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_17.Location = New System.Drawing.Point(796, 103)
        Me._Label8_17.Name = "_Label8_17"
        Me._Label8_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_17.Size = New System.Drawing.Size(19, 14)
        Me._Label8_17.TabIndex = 13
        Me._Label8_17.Text = "%"
        '
        '_Label8_18
        '
        Me._Label8_18.AutoSize = True
        Me._Label8_18.BackColor = System.Drawing.Color.Transparent
        Me._Label8_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_18.Location = New System.Drawing.Point(796, 75)
        Me._Label8_18.Name = "_Label8_18"
        Me._Label8_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_18.Size = New System.Drawing.Size(27, 14)
        Me._Label8_18.TabIndex = 12
        Me._Label8_18.Text = "mm"
        '
        '_Label8_19
        '
        Me._Label8_19.AutoSize = True
        Me._Label8_19.BackColor = System.Drawing.Color.Transparent
        Me._Label8_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_19.Location = New System.Drawing.Point(796, 47)
        Me._Label8_19.Name = "_Label8_19"
        Me._Label8_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_19.Size = New System.Drawing.Size(17, 14)
        Me._Label8_19.TabIndex = 11
        Me._Label8_19.Text = "m"
        '
        '_Label8_20
        '
        Me._Label8_20.AutoSize = True
        Me._Label8_20.BackColor = System.Drawing.Color.Transparent
        Me._Label8_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_20.Location = New System.Drawing.Point(796, 189)
        Me._Label8_20.Name = "_Label8_20"
        Me._Label8_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_20.Size = New System.Drawing.Size(19, 14)
        Me._Label8_20.TabIndex = 10
        Me._Label8_20.Text = "%"
        '
        '_Label8_22
        '
        Me._Label8_22.AutoSize = True
        Me._Label8_22.BackColor = System.Drawing.Color.Transparent
        Me._Label8_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_22.Location = New System.Drawing.Point(796, 220)
        Me._Label8_22.Name = "_Label8_22"
        Me._Label8_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_22.Size = New System.Drawing.Size(19, 14)
        Me._Label8_22.TabIndex = 9
        Me._Label8_22.Text = "%"
        '
        '_Label8_21
        '
        Me._Label8_21.AutoSize = True
        Me._Label8_21.BackColor = System.Drawing.Color.Transparent
        Me._Label8_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_21.Location = New System.Drawing.Point(796, 273)
        Me._Label8_21.Name = "_Label8_21"
        Me._Label8_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_21.Size = New System.Drawing.Size(17, 14)
        Me._Label8_21.TabIndex = 8
        Me._Label8_21.Text = "m"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(623, 360)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.TabIndex = 38
        Me.Image1.TabStop = False
        Me.Image1.Visible = False
        '
        'FRM_LATERALSPREADING
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Pict_Esporta)
        Me.Controls.Add(Me.Tb_Spessore)
        Me.Controls.Add(Me.Tb_PendenzaTerreno)
        Me.Controls.Add(Me.Tb_DistanzaEpicentrale)
        Me.Controls.Add(Me.Tb_magnitudo)
        Me.Controls.Add(Me.Tb_ContenutoMedioFini)
        Me.Controls.Add(Me.Tb_DimensioneGrani)
        Me.Controls.Add(Me.Tb_RapportoHL)
        Me.Controls.Add(Me.Tb_Spostamentolaterale)
        Me.Controls.Add(Me.PushButtonReport)
        Me.Controls.Add(Me.PushButtonVerifica)
        Me.Controls.Add(Me._Label8_14)
        Me.Controls.Add(Me._Label8_9)
        Me.Controls.Add(Me._Label8_7)
        Me.Controls.Add(Me._Label8_6)
        Me.Controls.Add(Me._Label8_5)
        Me.Controls.Add(Me._Label8_4)
        Me.Controls.Add(Me._Label8_3)
        Me.Controls.Add(Me._Label8_1)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label2_panel)
        Me.Controls.Add(Me._Label8_0)
        Me.Controls.Add(Me._Label8_2)
        Me.Controls.Add(Me._Label8_8)
        Me.Controls.Add(Me._Label8_10)
        Me.Controls.Add(Me._Label8_11)
        Me.Controls.Add(Me._Label8_12)
        Me.Controls.Add(Me._Label8_13)
        Me.Controls.Add(Me._Label8_15)
        Me.Controls.Add(Me._Label8_16)
        Me.Controls.Add(Me._Label8_17)
        Me.Controls.Add(Me._Label8_18)
        Me.Controls.Add(Me._Label8_19)
        Me.Controls.Add(Me._Label8_20)
        Me.Controls.Add(Me._Label8_22)
        Me.Controls.Add(Me._Label8_21)
        Me.Controls.Add(Me.Image1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FRM_LATERALSPREADING"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1029, 657)
        Me.Pict_Esporta.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
End Class
