<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIPdr
    Inherits VBLibrary.VB6MdiForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public mnuArqOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuCadOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuCadAuxOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuApropOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuContOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuIntFin As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuCustomOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuAjuOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.mnuArqOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {Me.mnuArqOpc_000, Me.mnuArqOpc_002, Me.mnuArqOpc_003, Me.mnuArqOpc_004, Me.mnuArqOpc_006})
        Me.mnuAjuOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {Me.mnuAjuOpc_000, Me.mnuAjuOpc_002})
        Me.ObjectIsInitializing = False
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIPdr))
    Me.ImageList1 = New VBLibrary.VB6ImageList()
    Me.ImageList1_Control = New System.Windows.Forms.ImageList(Me.components)
    Me.Timer1 = New VBLibrary.VB6Timer(Me.components)
    Me.Toolbar = New VBLibrary.VB6Toolbar()
    Me.Toolbar_Control = New System.Windows.Forms.ToolStrip()
    Me.Toolbar_Button1 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button2 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button3 = New System.Windows.Forms.ToolStripSeparator()
    Me.Toolbar_Button4 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button5 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button6 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button7 = New System.Windows.Forms.ToolStripSeparator()
    Me.Toolbar_Button8 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button9 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button10 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button11 = New System.Windows.Forms.ToolStripSeparator()
    Me.Toolbar_Button12 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button13 = New System.Windows.Forms.ToolStripButton()
    Me.Toolbar_Button99 = New System.Windows.Forms.ToolStripButton()
    Me.picSelEmp = New VBLibrary.VB6PictureBox()
    Me.cbEmpresa = New VBLibrary.VB6ComboBox()
    Me.cmdFecha = New VBLibrary.VB6CommandButton()
    Me.Label1 = New VBLibrary.VB6Label()
    Me.stBar = New VBLibrary.VB6StatusBar()
    Me.stBar_Control = New System.Windows.Forms.StatusStrip()
    Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.MenuStrip1 = New VBLibrary.VB6MainMenu()
    Me.mnuArquivo = New VBLibrary.VB6Menu()
    Me.mnuArqOpc_000 = New VBLibrary.VB6Menu()
    Me.mnuArqOpc_001 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuArqOpc_002 = New VBLibrary.VB6Menu()
    Me.mnuArqOpc_003 = New VBLibrary.VB6Menu()
    Me.mnuArqOpc_004 = New VBLibrary.VB6Menu()
    Me.mnuArqOpc_005 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuArqOpc_006 = New VBLibrary.VB6Menu()
    Me.mnuAjuda = New VBLibrary.VB6Menu()
    Me.mnuAjuOpc_000 = New VBLibrary.VB6Menu()
    Me.mnuAjuOpc_001 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuAjuOpc_002 = New VBLibrary.VB6Menu()
    CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Toolbar_Control.SuspendLayout()
    CType(Me.picSelEmp, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.picSelEmp.SuspendLayout()
    CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.stBar_Control.SuspendLayout()
    Me.MenuStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'ImageList1
    '
    Me.ImageList1.ImageList = Me.ImageList1_Control
    Me.ImageList1.MaskColor = System.Drawing.Color.Silver
    Me.ImageList1.Name = "ImageList1"
    Me.ImageList1.Name6 = "ImageList1"
    Me.ImageList1.ParentForm = CType(Me, VBLibrary.IVB6ComponentContainer)
    '
    'ImageList1_Control
    '
    Me.ImageList1_Control.ImageStream = CType(resources.GetObject("ImageList1_Control.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1_Control.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1_Control.Images.SetKeyName(0, "")
    Me.ImageList1_Control.Images.SetKeyName(1, "")
    Me.ImageList1_Control.Images.SetKeyName(2, "")
    Me.ImageList1_Control.Images.SetKeyName(3, "")
    Me.ImageList1_Control.Images.SetKeyName(4, "")
    Me.ImageList1_Control.Images.SetKeyName(5, "")
    Me.ImageList1_Control.Images.SetKeyName(6, "")
    Me.ImageList1_Control.Images.SetKeyName(7, "")
    Me.ImageList1_Control.Images.SetKeyName(8, "")
    Me.ImageList1_Control.Images.SetKeyName(9, "")
    Me.ImageList1_Control.Images.SetKeyName(10, "")
    Me.ImageList1_Control.Images.SetKeyName(11, "")
    Me.ImageList1_Control.Images.SetKeyName(12, "")
    Me.ImageList1_Control.Images.SetKeyName(13, "")
    '
    'Timer1
    '
    Me.Timer1.Interval = 100
    Me.Timer1.Name6 = "Timer1"
    Me.Timer1.ParentForm = CType(Me, VBLibrary.IVB6ComponentContainer)
    '
    'Toolbar
    '
    Me.Toolbar.ButtonHeight = 329.7451!
    Me.Toolbar.ButtonWidth = 345.0425!
    Me.Toolbar.ImageList = Me.ImageList1
    Me.Toolbar.Location = New System.Drawing.Point(0, 24)
    Me.Toolbar.Name = "Toolbar"
    Me.Toolbar.Size = New System.Drawing.Size(2, 2)
    Me.Toolbar.ToolStrip = Me.Toolbar_Control
    '
    'Toolbar_Control
    '
    Me.Toolbar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Control.ImageList = Me.ImageList1.ImageList
    Me.Toolbar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Toolbar_Button1, Me.Toolbar_Button2, Me.Toolbar_Button3, Me.Toolbar_Button4, Me.Toolbar_Button5, Me.Toolbar_Button6, Me.Toolbar_Button7, Me.Toolbar_Button8, Me.Toolbar_Button9, Me.Toolbar_Button10, Me.Toolbar_Button11, Me.Toolbar_Button12, Me.Toolbar_Button13, Me.Toolbar_Button99})
    Me.Toolbar_Control.Location = New System.Drawing.Point(0, 24)
    Me.Toolbar_Control.Name = "Toolbar_Control"
    Me.Toolbar_Control.Size = New System.Drawing.Size(620, 25)
    Me.Toolbar_Control.TabIndex = 5
    '
    'Toolbar_Button1
    '
    Me.Toolbar_Button1.AutoSize = False
    Me.Toolbar_Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button1.ImageIndex = 0
    Me.Toolbar_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button1.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button1.Name = "Toolbar_Button1"
    Me.Toolbar_Button1.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button1.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "SAI" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button1.ToolTipText = "Encerra o Programa"
    '
    'Toolbar_Button2
    '
    Me.Toolbar_Button2.AutoSize = False
    Me.Toolbar_Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button2.ImageIndex = 13
    Me.Toolbar_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button2.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button2.Name = "Toolbar_Button2"
    Me.Toolbar_Button2.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button2.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "EMPRESA" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button2.ToolTipText = "Seleciona Empresa"
    '
    'Toolbar_Button3
    '
    Me.Toolbar_Button3.AutoSize = False
    Me.Toolbar_Button3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button3.Name = "Toolbar_Button3"
    Me.Toolbar_Button3.Size = New System.Drawing.Size(7, 22)
    Me.Toolbar_Button3.Tag = "Style" & Global.Microsoft.VisualBasic.ChrW(13) & "3" & Global.Microsoft.VisualBasic.ChrW(10)
    '
    'Toolbar_Button4
    '
    Me.Toolbar_Button4.AutoSize = False
    Me.Toolbar_Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button4.ImageIndex = 2
    Me.Toolbar_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button4.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button4.Name = "Toolbar_Button4"
    Me.Toolbar_Button4.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button4.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "CALENDAR" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button4.ToolTipText = "Abre o Calendário"
    '
    'Toolbar_Button5
    '
    Me.Toolbar_Button5.AutoSize = False
    Me.Toolbar_Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button5.ImageIndex = 3
    Me.Toolbar_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button5.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button5.Name = "Toolbar_Button5"
    Me.Toolbar_Button5.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button5.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "CALC" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button5.ToolTipText = "Abre a Calculadora do Windows"
    '
    'Toolbar_Button6
    '
    Me.Toolbar_Button6.AutoSize = False
    Me.Toolbar_Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button6.ImageIndex = 4
    Me.Toolbar_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button6.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button6.Name = "Toolbar_Button6"
    Me.Toolbar_Button6.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button6.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "AJUDA" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button6.ToolTipText = "Abre a Ajuda on-line"
    '
    'Toolbar_Button7
    '
    Me.Toolbar_Button7.AutoSize = False
    Me.Toolbar_Button7.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button7.Name = "Toolbar_Button7"
    Me.Toolbar_Button7.Size = New System.Drawing.Size(7, 22)
    Me.Toolbar_Button7.Tag = "Style" & Global.Microsoft.VisualBasic.ChrW(13) & "3" & Global.Microsoft.VisualBasic.ChrW(10)
    '
    'Toolbar_Button8
    '
    Me.Toolbar_Button8.AutoSize = False
    Me.Toolbar_Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button8.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button8.ImageIndex = 5
    Me.Toolbar_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button8.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button8.Name = "Toolbar_Button8"
    Me.Toolbar_Button8.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button8.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "APRPROJ" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button8.ToolTipText = "Apropria Projetos"
    '
    'Toolbar_Button9
    '
    Me.Toolbar_Button9.AutoSize = False
    Me.Toolbar_Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button9.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button9.ImageIndex = 6
    Me.Toolbar_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button9.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button9.Name = "Toolbar_Button9"
    Me.Toolbar_Button9.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button9.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "APRCCUSTO" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button9.ToolTipText = "Apropria Centros de Custo"
    '
    'Toolbar_Button10
    '
    Me.Toolbar_Button10.AutoSize = False
    Me.Toolbar_Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button10.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button10.ImageIndex = 7
    Me.Toolbar_Button10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button10.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button10.Name = "Toolbar_Button10"
    Me.Toolbar_Button10.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button10.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "RATMOV" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button10.ToolTipText = "Rateio do Movimento Variável"
    '
    'Toolbar_Button11
    '
    Me.Toolbar_Button11.AutoSize = False
    Me.Toolbar_Button11.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button11.Name = "Toolbar_Button11"
    Me.Toolbar_Button11.Size = New System.Drawing.Size(7, 22)
    Me.Toolbar_Button11.Tag = "Style" & Global.Microsoft.VisualBasic.ChrW(13) & "3" & Global.Microsoft.VisualBasic.ChrW(10)
    '
    'Toolbar_Button12
    '
    Me.Toolbar_Button12.AutoSize = False
    Me.Toolbar_Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button12.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button12.ImageIndex = 8
    Me.Toolbar_Button12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button12.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button12.Name = "Toolbar_Button12"
    Me.Toolbar_Button12.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button12.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "GERACTBL" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button12.ToolTipText = "Gera COntabilização"
    '
    'Toolbar_Button13
    '
    Me.Toolbar_Button13.AutoSize = False
    Me.Toolbar_Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button13.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button13.ImageIndex = 9
    Me.Toolbar_Button13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.Toolbar_Button13.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button13.Name = "Toolbar_Button13"
    Me.Toolbar_Button13.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button13.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "EXPORTA" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button13.ToolTipText = "Relatório/Exportação Contábil"
    '
    'Toolbar_Button99
    '
    Me.Toolbar_Button99.AutoSize = False
    Me.Toolbar_Button99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Toolbar_Button99.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Toolbar_Button99.Image = CType(resources.GetObject("Toolbar_Button99.Image"), System.Drawing.Image)
    Me.Toolbar_Button99.ImageTransparentColor = System.Drawing.Color.Silver
    Me.Toolbar_Button99.Name = "Toolbar_Button99"
    Me.Toolbar_Button99.Size = New System.Drawing.Size(23, 22)
    Me.Toolbar_Button99.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "GRAVATELA" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.Toolbar_Button99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.Toolbar_Button99.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.Toolbar_Button99.ToolTipText = "Grava a tela"
    '
    'picSelEmp
    '
    Me.picSelEmp.BackColor = System.Drawing.SystemColors.Control
    Me.picSelEmp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
    Me.picSelEmp.Controls.Add(Me.cbEmpresa)
    Me.picSelEmp.Controls.Add(Me.cmdFecha)
    Me.picSelEmp.Controls.Add(Me.Label1)
    Me.picSelEmp.Dock = System.Windows.Forms.DockStyle.Top
    Me.picSelEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.picSelEmp.ForeColor = System.Drawing.SystemColors.ControlText
    Me.picSelEmp.Location = New System.Drawing.Point(0, 49)
    Me.picSelEmp.Name = "picSelEmp"
    Me.picSelEmp.Size = New System.Drawing.Size(620, 29)
    Me.picSelEmp.TabIndex = 1
    '
    'cbEmpresa
    '
    Me.cbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbEmpresa.Location = New System.Drawing.Point(109, 2)
    Me.cbEmpresa.Name = "cbEmpresa"
    Me.cbEmpresa.Size = New System.Drawing.Size(441, 21)
    Me.cbEmpresa.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
    Me.cbEmpresa.TabIndex = 3
    '
    'cmdFecha
    '
    Me.cmdFecha.BackColor = System.Drawing.SystemColors.Control
    Me.cmdFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdFecha.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdFecha.Location = New System.Drawing.Point(556, 1)
    Me.cmdFecha.Name = "cmdFecha"
    Me.cmdFecha.Size = New System.Drawing.Size(54, 23)
    Me.cmdFecha.TabIndex = 2
    Me.cmdFecha.Text = "&Fecha"
    Me.cmdFecha.UseVisualStyleBackColor = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(5, 5)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(98, 13)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Selecione Empresa"
    '
    'stBar
    '
    Me.stBar.Location = New System.Drawing.Point(0, 333)
    Me.stBar.Name = "stBar"
    Me.stBar.Size = New System.Drawing.Size(2, 2)
    Me.stBar.StatusStrip = Me.stBar_Control
    '
    'stBar_Control
    '
    Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
    Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3})
    Me.stBar_Control.Location = New System.Drawing.Point(0, 333)
    Me.stBar_Control.Name = "stBar_Control"
    Me.stBar_Control.ShowItemToolTips = True
    Me.stBar_Control.Size = New System.Drawing.Size(620, 22)
    Me.stBar_Control.TabIndex = 0
    '
    'stBar_Panel1
    '
    Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
    Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
    Me.stBar_Panel1.DoubleClickEnabled = True
    Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.stBar_Panel1.Name = "stBar_Panel1"
    Me.stBar_Panel1.Size = New System.Drawing.Size(4, 17)
    Me.stBar_Panel1.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "2" & Global.Microsoft.VisualBasic.ChrW(10) & "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "2000" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.stBar_Panel1.ToolTipText = "DSN (BD) em uso"
    '
    'stBar_Panel2
    '
    Me.stBar_Panel2.AutoSize = False
    Me.stBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
    Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
    Me.stBar_Panel2.DoubleClickEnabled = True
    Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.stBar_Panel2.Name = "stBar_Panel2"
    Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
    Me.stBar_Panel2.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
    Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.stBar_Panel2.ToolTipText = "Empresa correntemente selecionada"
    '
    'stBar_Panel3
    '
    Me.stBar_Panel3.AutoSize = False
    Me.stBar_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
    Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
    Me.stBar_Panel3.DoubleClickEnabled = True
    Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.stBar_Panel3.Name = "stBar_Panel3"
    Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
    Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.stBar_Panel3.ToolTipText = "Status do Módulo"
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArquivo, Me.mnuAjuda})
    Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Size = New System.Drawing.Size(620, 24)
    Me.MenuStrip1.TabIndex = 3
    '
    'mnuArquivo
    '
    Me.mnuArquivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArqOpc_000, Me.mnuArqOpc_001, Me.mnuArqOpc_002, Me.mnuArqOpc_003, Me.mnuArqOpc_004, Me.mnuArqOpc_005, Me.mnuArqOpc_006})
    Me.mnuArquivo.Name = "mnuArquivo"
    Me.mnuArquivo.Size = New System.Drawing.Size(55, 20)
    Me.mnuArquivo.Text = "&Arquivo"
    '
    'mnuArqOpc_000
    '
    Me.mnuArqOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mnuArqOpc_000.Name = "mnuArqOpc_000"
    Me.mnuArqOpc_000.Size = New System.Drawing.Size(193, 22)
    Me.mnuArqOpc_000.Text = "Seleção de &Empresa..."
    '
    'mnuArqOpc_001
    '
    Me.mnuArqOpc_001.Name = "mnuArqOpc_001"
    Me.mnuArqOpc_001.Size = New System.Drawing.Size(190, 6)
    '
    'mnuArqOpc_002
    '
    Me.mnuArqOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mnuArqOpc_002.Name = "mnuArqOpc_002"
    Me.mnuArqOpc_002.Size = New System.Drawing.Size(193, 22)
    Me.mnuArqOpc_002.Text = "&Altera a Senha..."
    '
    'mnuArqOpc_003
    '
    Me.mnuArqOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mnuArqOpc_003.Name = "mnuArqOpc_003"
    Me.mnuArqOpc_003.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
    Me.mnuArqOpc_003.Size = New System.Drawing.Size(193, 22)
    Me.mnuArqOpc_003.Text = "Bloqueia Módulo"
    '
    'mnuArqOpc_004
    '
    Me.mnuArqOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mnuArqOpc_004.Name = "mnuArqOpc_004"
    Me.mnuArqOpc_004.Size = New System.Drawing.Size(193, 22)
    Me.mnuArqOpc_004.Text = "&Mostra títulos Toolbar"
    '
    'mnuArqOpc_005
    '
    Me.mnuArqOpc_005.Name = "mnuArqOpc_005"
    Me.mnuArqOpc_005.Size = New System.Drawing.Size(190, 6)
    '
    'mnuArqOpc_006
    '
    Me.mnuArqOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mnuArqOpc_006.Name = "mnuArqOpc_006"
    Me.mnuArqOpc_006.Size = New System.Drawing.Size(193, 22)
    Me.mnuArqOpc_006.Text = "&Sair"
    '
    'mnuAjuda
    '
    Me.mnuAjuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAjuOpc_000, Me.mnuAjuOpc_001, Me.mnuAjuOpc_002})
    Me.mnuAjuda.Name = "mnuAjuda"
    Me.mnuAjuda.Size = New System.Drawing.Size(46, 20)
    Me.mnuAjuda.Text = "Aj&uda"
    '
    'mnuAjuOpc_000
    '
    Me.mnuAjuOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mnuAjuOpc_000.Name = "mnuAjuOpc_000"
    Me.mnuAjuOpc_000.Size = New System.Drawing.Size(181, 22)
    Me.mnuAjuOpc_000.Text = "&Procurar ajuda sobre..."
    '
    'mnuAjuOpc_001
    '
    Me.mnuAjuOpc_001.Name = "mnuAjuOpc_001"
    Me.mnuAjuOpc_001.Size = New System.Drawing.Size(178, 6)
    '
    'mnuAjuOpc_002
    '
    Me.mnuAjuOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mnuAjuOpc_002.Name = "mnuAjuOpc_002"
    Me.mnuAjuOpc_002.Size = New System.Drawing.Size(181, 22)
    Me.mnuAjuOpc_002.Text = "&Sobre o Humanus..."
    '
    'MDIPdr
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(620, 355)
    Me.Controls.Add(Me.stBar)
    Me.Controls.Add(Me.picSelEmp)
    Me.Controls.Add(Me.Toolbar_Control)
    Me.Controls.Add(Me.Toolbar)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.stBar_Control)
    Me.HideMainMenuOnChildFormActivate = True
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(119, 55)
    Me.MainMenuStrip = Me.MenuStrip1
    Me.MinimumSize = New System.Drawing.Size(636, 394)
    Me.Name = "MDIPdr"
    Me.Opacity = 0R
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Tag = "MOD_pdr"
    Me.Text = "CR PDR v.8.0"
    Me.Controls.SetChildIndex(Me.stBar_Control, 0)
    Me.Controls.SetChildIndex(Me.MenuStrip1, 0)
    Me.Controls.SetChildIndex(Me.Toolbar, 0)
    Me.Controls.SetChildIndex(Me.Toolbar_Control, 0)
    Me.Controls.SetChildIndex(Me.picSelEmp, 0)
    Me.Controls.SetChildIndex(Me.stBar, 0)
    CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Toolbar_Control.ResumeLayout(False)
    Me.Toolbar_Control.PerformLayout()
    CType(Me.picSelEmp, System.ComponentModel.ISupportInitialize).EndInit()
    Me.picSelEmp.ResumeLayout(False)
    Me.picSelEmp.PerformLayout()
    CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.stBar_Control.ResumeLayout(False)
    Me.stBar_Control.PerformLayout()
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

    End Sub
    Public WithEvents ImageList1 As VBLibrary.VB6ImageList
    Public WithEvents Timer1 As VBLibrary.VB6Timer
    Public WithEvents Toolbar As VBLibrary.VB6Toolbar
    Public WithEvents picSelEmp As VBLibrary.VB6PictureBox
    Public WithEvents cbEmpresa As VBLibrary.VB6ComboBox
    Public WithEvents cmdFecha As VBLibrary.VB6CommandButton
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents MenuStrip1 As VBLibrary.VB6MainMenu
    Public WithEvents mnuArquivo As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_001 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuArqOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_005 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuArqOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuAjuda As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_001 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAjuOpc_002 As VBLibrary.VB6Menu
    Public WithEvents Toolbar_Control As System.Windows.Forms.ToolStrip
    Public WithEvents Toolbar_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button7 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button8 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button9 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button10 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button11 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button12 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button13 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button99 As System.Windows.Forms.ToolStripButton
    Public WithEvents ImageList1_Control As System.Windows.Forms.ImageList
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
End Class
