<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFichaDoCliente
    Inherits System.Windows.Forms.Form

    'NOTA: a procedura a seguir è richiesta da Progettazione Windows Form
    'Puo essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFichaDoCliente))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DTPicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnEmiss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVencto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValoriginal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValorPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValorBase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnJuros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDocto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnParcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDataUltimoPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnObs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.relatórioDeComprasDoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirAFichaDoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.imprimirAFichaSelecionadaDoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.imprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.consultarCadastroDoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.recalcularSaldoCredorDoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.visualizarBaixasDaContaSelecionadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.visualizarObservacoesDaContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.visualizarAOrigemDesteLancamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.excluirJurosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.excluirContasSelecionadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.selecionarTudoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.atualizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.alterarAContaSelecionadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.visualizarReparcelamentoDeContasDoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirEnvelopeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValorOriginal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNumeroDocto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnParcela1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValorPago1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDataBaixa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHoraBaixa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Grid3 = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPeca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnQtde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPreco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTotal1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVendedo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.button10 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.Grid4 = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.button11 = New System.Windows.Forms.Button()
        Me.button12 = New System.Windows.Forms.Button()
        Me.button13 = New System.Windows.Forms.Button()
        Me.Grid5 = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Picture1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuStrip1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage3.SuspendLayout()
        CType(Me.Grid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage4.SuspendLayout()
        CType(Me.Grid5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.Label15)
        Me.Picture1.Controls.Add(Me.Label14)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(-4, -4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(876, 55)
        Me.Picture1.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(280, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(518, 17)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Label15"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(280, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(518, 17)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Label14"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(405, 33)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Ficha do cliente "
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Combo3)
        Me.Frame3.Controls.Add(Me.Text1)
        Me.Frame3.Controls.Add(Me.Text2)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(10, 56)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(366, 75)
        Me.Frame3.TabIndex = 16
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Cliente"
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.SystemColors.Window
        Me.Combo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo3.Location = New System.Drawing.Point(63, 41)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo3.Size = New System.Drawing.Size(296, 24)
        Me.Combo3.TabIndex = 18
        Me.Combo3.TabStop = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Enabled = False
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(63, 15)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(73, 22)
        Me.Text1.TabIndex = 12
        Me.Text1.Tag = "*"
        Me.Text1.Text = "Text1"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Enabled = False
        Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(137, 15)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(221, 22)
        Me.Text2.TabIndex = 11
        Me.Text2.Tag = "*"
        Me.Text2.Text = "Text2"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(52, 16)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Mostrar"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Código"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.DTPicker1)
        Me.Frame1.Controls.Add(Me.DTPicker2)
        Me.Frame1.Controls.Add(Me.Combo2)
        Me.Frame1.Controls.Add(Me.Combo1)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(380, 56)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(446, 75)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Filtro"
        '
        'DTPicker1
        '
        Me.DTPicker1.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker1.Location = New System.Drawing.Point(347, 15)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(90, 22)
        Me.DTPicker1.TabIndex = 10
        '
        'DTPicker2
        '
        Me.DTPicker2.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker2.Location = New System.Drawing.Point(347, 42)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(90, 22)
        Me.DTPicker2.TabIndex = 11
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.SystemColors.Window
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Items.AddRange(New Object() {"Contas pendentes", "Contas vencidas", "Contas pendentes por período"})
        Me.Combo2.Location = New System.Drawing.Point(72, 41)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(189, 24)
        Me.Combo2.TabIndex = 3
        Me.Combo2.TabStop = False
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Items.AddRange(New Object() {"Todas contas"})
        Me.Combo1.Location = New System.Drawing.Point(72, 14)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(189, 24)
        Me.Combo1.TabIndex = 2
        Me.Combo1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(59, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Contas"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(59, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Situação"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(274, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(69, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Data Final"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(274, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(69, 16)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Data incial"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(10, 138)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(818, 376)
        Me.SSTab1.TabIndex = 31
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.button4)
        Me._SSTab1_TabPage0.Controls.Add(Me.button3)
        Me._SSTab1_TabPage0.Controls.Add(Me.button2)
        Me._SSTab1_TabPage0.Controls.Add(Me.button1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Grid1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label9)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label3)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text6)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text7)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text3)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(810, 350)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Contas a receber"
        '
        'button4
        '
        Me.button4.FlatAppearance.BorderSize = 0
        Me.button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button4.Image = CType(resources.GetObject("button4.Image"), System.Drawing.Image)
        Me.button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button4.Location = New System.Drawing.Point(227, 322)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(70, 23)
        Me.button4.TabIndex = 68
        Me.button4.TabStop = False
        Me.button4.Text = "&Incluir"
        Me.button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button4.UseVisualStyleBackColor = True
        '
        'button3
        '
        Me.button3.FlatAppearance.BorderSize = 0
        Me.button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button3.Image = CType(resources.GetObject("button3.Image"), System.Drawing.Image)
        Me.button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button3.Location = New System.Drawing.Point(152, 322)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(74, 23)
        Me.button3.TabIndex = 67
        Me.button3.TabStop = False
        Me.button3.Text = "&Opções"
        Me.button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button3.UseVisualStyleBackColor = True
        '
        'button2
        '
        Me.button2.FlatAppearance.BorderSize = 0
        Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button2.Image = CType(resources.GetObject("button2.Image"), System.Drawing.Image)
        Me.button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button2.Location = New System.Drawing.Point(73, 322)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(78, 23)
        Me.button2.TabIndex = 66
        Me.button2.TabStop = False
        Me.button2.Text = "&Parcelar"
        Me.button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button2.UseVisualStyleBackColor = True
        '
        'button1
        '
        Me.button1.FlatAppearance.BorderSize = 0
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button1.Image = CType(resources.GetObject("button1.Image"), System.Drawing.Image)
        Me.button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button1.Location = New System.Drawing.Point(2, 322)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(70, 23)
        Me.button1.TabIndex = 65
        Me.button1.TabStop = False
        Me.button1.Text = "&Baixar"
        Me.button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid1.ColumnHeadersHeight = 21
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnNome, Me.ColumnEmiss, Me.ColumnVencto, Me.ColumnValoriginal, Me.ColumnValorPago, Me.ColumnValorBase, Me.ColumnJuros, Me.ColumnTotal, Me.ColumnDocto, Me.ColumnParcela, Me.ColumnDataUltimoPagamento, Me.ColumnObs})
        Me.Grid1.ContextMenuStrip = Me.contextMenuStrip1
        Me.Grid1.GridColor = System.Drawing.Color.Silver
        Me.Grid1.Location = New System.Drawing.Point(4, 7)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid1.RowTemplate.Height = 19
        Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(799, 309)
        Me.Grid1.StandardTab = True
        Me.Grid1.TabIndex = 45
        '
        'ColumnCodigo
        '
        Me.ColumnCodigo.HeaderText = "Código"
        Me.ColumnCodigo.Name = "ColumnCodigo"
        Me.ColumnCodigo.ReadOnly = True
        Me.ColumnCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCodigo.Visible = False
        '
        'ColumnNome
        '
        Me.ColumnNome.HeaderText = "Sel"
        Me.ColumnNome.Name = "ColumnNome"
        Me.ColumnNome.ReadOnly = True
        Me.ColumnNome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnEmiss
        '
        Me.ColumnEmiss.HeaderText = "Emissão"
        Me.ColumnEmiss.Name = "ColumnEmiss"
        Me.ColumnEmiss.ReadOnly = True
        Me.ColumnEmiss.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnVencto
        '
        Me.ColumnVencto.HeaderText = "Vencto."
        Me.ColumnVencto.Name = "ColumnVencto"
        Me.ColumnVencto.ReadOnly = True
        Me.ColumnVencto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnValoriginal
        '
        Me.ColumnValoriginal.HeaderText = "Val original"
        Me.ColumnValoriginal.Name = "ColumnValoriginal"
        Me.ColumnValoriginal.ReadOnly = True
        Me.ColumnValoriginal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnValorPago
        '
        Me.ColumnValorPago.HeaderText = "Valor pago"
        Me.ColumnValorPago.Name = "ColumnValorPago"
        Me.ColumnValorPago.ReadOnly = True
        Me.ColumnValorPago.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnValorBase
        '
        Me.ColumnValorBase.HeaderText = "Valor base"
        Me.ColumnValorBase.Name = "ColumnValorBase"
        Me.ColumnValorBase.ReadOnly = True
        Me.ColumnValorBase.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnJuros
        '
        Me.ColumnJuros.HeaderText = "Juros"
        Me.ColumnJuros.Name = "ColumnJuros"
        Me.ColumnJuros.ReadOnly = True
        Me.ColumnJuros.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnTotal
        '
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DarkBlue
        Me.ColumnTotal.DefaultCellStyle = DataGridViewCellStyle1
        Me.ColumnTotal.HeaderText = "Total"
        Me.ColumnTotal.Name = "ColumnTotal"
        Me.ColumnTotal.ReadOnly = True
        Me.ColumnTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnDocto
        '
        Me.ColumnDocto.HeaderText = "Docto"
        Me.ColumnDocto.Name = "ColumnDocto"
        Me.ColumnDocto.ReadOnly = True
        Me.ColumnDocto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnParcela
        '
        Me.ColumnParcela.HeaderText = "Parcela"
        Me.ColumnParcela.Name = "ColumnParcela"
        Me.ColumnParcela.ReadOnly = True
        Me.ColumnParcela.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnDataUltimoPagamento
        '
        Me.ColumnDataUltimoPagamento.HeaderText = "Data do ultimo pagamento"
        Me.ColumnDataUltimoPagamento.Name = "ColumnDataUltimoPagamento"
        Me.ColumnDataUltimoPagamento.ReadOnly = True
        Me.ColumnDataUltimoPagamento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnDataUltimoPagamento.Visible = False
        '
        'ColumnObs
        '
        Me.ColumnObs.HeaderText = "Obs"
        Me.ColumnObs.Name = "ColumnObs"
        Me.ColumnObs.ReadOnly = True
        Me.ColumnObs.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.relatórioDeComprasDoClienteToolStripMenuItem, Me.toolStripSeparator1, Me.imprimirAFichaDoClienteToolStripMenuItem, Me.imprimirAFichaSelecionadaDoClienteToolStripMenuItem, Me.imprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItem, Me.toolStripMenuItem2, Me.toolStripMenuItem3, Me.toolStripMenuItem4, Me.toolStripSeparator2, Me.consultarCadastroDoClienteToolStripMenuItem, Me.recalcularSaldoCredorDoClienteToolStripMenuItem, Me.toolStripSeparator3, Me.visualizarBaixasDaContaSelecionadaToolStripMenuItem, Me.visualizarObservacoesDaContaToolStripMenuItem, Me.visualizarAOrigemDesteLancamentoToolStripMenuItem, Me.toolStripSeparator4, Me.excluirJurosToolStripMenuItem, Me.excluirContasSelecionadasToolStripMenuItem, Me.toolStripSeparator5, Me.selecionarTudoToolStripMenuItem, Me.toolStripSeparator6, Me.atualizarToolStripMenuItem, Me.alterarAContaSelecionadaToolStripMenuItem, Me.visualizarReparcelamentoDeContasDoClienteToolStripMenuItem, Me.toolStripSeparator7, Me.imprimirEnvelopeToolStripMenuItem, Me.toolStripSeparator8, Me.criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem, Me.visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.ShowImageMargin = False
        Me.contextMenuStrip1.Size = New System.Drawing.Size(406, 514)
        '
        'relatórioDeComprasDoClienteToolStripMenuItem
        '
        Me.relatórioDeComprasDoClienteToolStripMenuItem.Name = "relatórioDeComprasDoClienteToolStripMenuItem"
        Me.relatórioDeComprasDoClienteToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.relatórioDeComprasDoClienteToolStripMenuItem.Text = "Relatório de compras do cliente"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(402, 6)
        '
        'imprimirAFichaDoClienteToolStripMenuItem
        '
        Me.imprimirAFichaDoClienteToolStripMenuItem.Name = "imprimirAFichaDoClienteToolStripMenuItem"
        Me.imprimirAFichaDoClienteToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.imprimirAFichaDoClienteToolStripMenuItem.Text = "Imprimir a ficha do cliente"
        '
        'imprimirAFichaSelecionadaDoClienteToolStripMenuItem
        '
        Me.imprimirAFichaSelecionadaDoClienteToolStripMenuItem.Name = "imprimirAFichaSelecionadaDoClienteToolStripMenuItem"
        Me.imprimirAFichaSelecionadaDoClienteToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.imprimirAFichaSelecionadaDoClienteToolStripMenuItem.Text = "Imprimir a ficha selecionada do cliente"
        '
        'imprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItem
        '
        Me.imprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItem.Name = "imprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItem"
        Me.imprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.imprimirNotaPromissoriaDasParcelasSelecionadasToolStripMenuItem.Text = "Imprimir nota promissória das parcelas selecionadas"
        '
        'toolStripMenuItem2
        '
        Me.toolStripMenuItem2.Name = "toolStripMenuItem2"
        Me.toolStripMenuItem2.Size = New System.Drawing.Size(405, 22)
        Me.toolStripMenuItem2.Text = "Imprimir carnê de pagamento das parcelas selecionadas (modelo 1)"
        '
        'toolStripMenuItem3
        '
        Me.toolStripMenuItem3.Name = "toolStripMenuItem3"
        Me.toolStripMenuItem3.Size = New System.Drawing.Size(405, 22)
        Me.toolStripMenuItem3.Text = "Imprimir carnê de pagamento das parcelas selecionadas (modelo 2)"
        '
        'toolStripMenuItem4
        '
        Me.toolStripMenuItem4.Name = "toolStripMenuItem4"
        Me.toolStripMenuItem4.Size = New System.Drawing.Size(405, 22)
        Me.toolStripMenuItem4.Text = "Imprimir carnê para impressora zebra"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(402, 6)
        '
        'consultarCadastroDoClienteToolStripMenuItem
        '
        Me.consultarCadastroDoClienteToolStripMenuItem.Name = "consultarCadastroDoClienteToolStripMenuItem"
        Me.consultarCadastroDoClienteToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.consultarCadastroDoClienteToolStripMenuItem.Text = "Consultar cadastro do cliente"
        '
        'recalcularSaldoCredorDoClienteToolStripMenuItem
        '
        Me.recalcularSaldoCredorDoClienteToolStripMenuItem.Name = "recalcularSaldoCredorDoClienteToolStripMenuItem"
        Me.recalcularSaldoCredorDoClienteToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.recalcularSaldoCredorDoClienteToolStripMenuItem.Text = "Recalcular saldo credor do cliente"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(402, 6)
        '
        'visualizarBaixasDaContaSelecionadaToolStripMenuItem
        '
        Me.visualizarBaixasDaContaSelecionadaToolStripMenuItem.Name = "visualizarBaixasDaContaSelecionadaToolStripMenuItem"
        Me.visualizarBaixasDaContaSelecionadaToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.visualizarBaixasDaContaSelecionadaToolStripMenuItem.Text = "Visualizar baixas da conta selecionada"
        '
        'visualizarObservacoesDaContaToolStripMenuItem
        '
        Me.visualizarObservacoesDaContaToolStripMenuItem.Name = "visualizarObservacoesDaContaToolStripMenuItem"
        Me.visualizarObservacoesDaContaToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.visualizarObservacoesDaContaToolStripMenuItem.Text = "Visualizar observações da conta"
        '
        'visualizarAOrigemDesteLancamentoToolStripMenuItem
        '
        Me.visualizarAOrigemDesteLancamentoToolStripMenuItem.Name = "visualizarAOrigemDesteLancamentoToolStripMenuItem"
        Me.visualizarAOrigemDesteLancamentoToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.visualizarAOrigemDesteLancamentoToolStripMenuItem.Text = "Visualizar a origem deste lançamento"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(402, 6)
        '
        'excluirJurosToolStripMenuItem
        '
        Me.excluirJurosToolStripMenuItem.Name = "excluirJurosToolStripMenuItem"
        Me.excluirJurosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.excluirJurosToolStripMenuItem.Text = "Excluir juros"
        '
        'excluirContasSelecionadasToolStripMenuItem
        '
        Me.excluirContasSelecionadasToolStripMenuItem.Name = "excluirContasSelecionadasToolStripMenuItem"
        Me.excluirContasSelecionadasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.excluirContasSelecionadasToolStripMenuItem.Text = "Excluir contas selecionadas"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(402, 6)
        '
        'selecionarTudoToolStripMenuItem
        '
        Me.selecionarTudoToolStripMenuItem.Name = "selecionarTudoToolStripMenuItem"
        Me.selecionarTudoToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.selecionarTudoToolStripMenuItem.Text = "Selecionar tudo"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(402, 6)
        '
        'atualizarToolStripMenuItem
        '
        Me.atualizarToolStripMenuItem.Name = "atualizarToolStripMenuItem"
        Me.atualizarToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.atualizarToolStripMenuItem.Text = "Atualizar"
        '
        'alterarAContaSelecionadaToolStripMenuItem
        '
        Me.alterarAContaSelecionadaToolStripMenuItem.Name = "alterarAContaSelecionadaToolStripMenuItem"
        Me.alterarAContaSelecionadaToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.alterarAContaSelecionadaToolStripMenuItem.Text = "Alterar a conta selecionada"
        '
        'visualizarReparcelamentoDeContasDoClienteToolStripMenuItem
        '
        Me.visualizarReparcelamentoDeContasDoClienteToolStripMenuItem.Name = "visualizarReparcelamentoDeContasDoClienteToolStripMenuItem"
        Me.visualizarReparcelamentoDeContasDoClienteToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.visualizarReparcelamentoDeContasDoClienteToolStripMenuItem.Text = "Visualizar reparcelamento de contas do cliente"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(402, 6)
        '
        'imprimirEnvelopeToolStripMenuItem
        '
        Me.imprimirEnvelopeToolStripMenuItem.Name = "imprimirEnvelopeToolStripMenuItem"
        Me.imprimirEnvelopeToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.imprimirEnvelopeToolStripMenuItem.Text = "Imprimir Envelope"
        '
        'toolStripSeparator8
        '
        Me.toolStripSeparator8.Name = "toolStripSeparator8"
        Me.toolStripSeparator8.Size = New System.Drawing.Size(402, 6)
        '
        'criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem
        '
        Me.criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem.Name = "criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem"
        Me.criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.criarNotificacaoDeCobrancaDasContasSelecionadasToolStripMenuItem.Text = "Criar notificação de cobrança das contas selecionadas"
        '
        'visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem
        '
        Me.visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem.Name = "visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem"
        Me.visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.visualizarNotificacoesDeCobrancaDesseClienteToolStripMenuItem.Text = "Visualizar notificações de cobrança desse cliente"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(379, 325)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 16)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Itens sel.:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(668, 325)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Total:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(532, 325)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(43, 16)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Juros:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.SystemColors.Window
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.Enabled = False
        Me.Text6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text6.Location = New System.Drawing.Point(448, 322)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text6.Size = New System.Drawing.Size(77, 22)
        Me.Text6.TabIndex = 29
        Me.Text6.TabStop = False
        Me.Text6.Tag = "*"
        Me.Text6.Text = "Text6"
        '
        'Text7
        '
        Me.Text7.AcceptsReturn = True
        Me.Text7.BackColor = System.Drawing.Color.Yellow
        Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text7.Location = New System.Drawing.Point(710, 322)
        Me.Text7.MaxLength = 0
        Me.Text7.Name = "Text7"
        Me.Text7.ReadOnly = True
        Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text7.Size = New System.Drawing.Size(93, 22)
        Me.Text7.TabIndex = 30
        Me.Text7.TabStop = False
        Me.Text7.Tag = "*"
        Me.Text7.Text = "Text7"
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Enabled = False
        Me.Text3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(581, 322)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(77, 22)
        Me.Text3.TabIndex = 31
        Me.Text3.TabStop = False
        Me.Text3.Tag = "*"
        Me.Text3.Text = "Text3"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.button7)
        Me._SSTab1_TabPage1.Controls.Add(Me.button6)
        Me._SSTab1_TabPage1.Controls.Add(Me.button5)
        Me._SSTab1_TabPage1.Controls.Add(Me.Grid2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label17)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label16)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text10)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text9)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(810, 350)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Contas recebidas"
        '
        'button7
        '
        Me.button7.FlatAppearance.BorderSize = 0
        Me.button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button7.Image = CType(resources.GetObject("button7.Image"), System.Drawing.Image)
        Me.button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button7.Location = New System.Drawing.Point(183, 322)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(78, 22)
        Me.button7.TabIndex = 68
        Me.button7.TabStop = False
        Me.button7.Text = "&Origem"
        Me.button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button7.UseVisualStyleBackColor = True
        '
        'button6
        '
        Me.button6.FlatAppearance.BorderSize = 0
        Me.button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button6.Image = CType(resources.GetObject("button6.Image"), System.Drawing.Image)
        Me.button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button6.Location = New System.Drawing.Point(4, 322)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(88, 23)
        Me.button6.TabIndex = 67
        Me.button6.TabStop = False
        Me.button6.Text = "&Ver baixas"
        Me.button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button6.UseVisualStyleBackColor = True
        '
        'button5
        '
        Me.button5.FlatAppearance.BorderSize = 0
        Me.button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button5.Image = CType(resources.GetObject("button5.Image"), System.Drawing.Image)
        Me.button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button5.Location = New System.Drawing.Point(96, 322)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(78, 22)
        Me.button5.TabIndex = 63
        Me.button5.TabStop = False
        Me.button5.Text = "&Reabrir"
        Me.button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button5.UseVisualStyleBackColor = True
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.AllowUserToResizeRows = False
        Me.Grid2.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid2.ColumnHeadersHeight = 21
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn2, Me.ColumnValorOriginal, Me.ColumnNumeroDocto, Me.ColumnParcela1, Me.ColumnValorPago1, Me.ColumnDataBaixa, Me.ColumnHoraBaixa, Me.ColumnTipo})
        Me.Grid2.GridColor = System.Drawing.Color.Silver
        Me.Grid2.Location = New System.Drawing.Point(4, 7)
        Me.Grid2.MultiSelect = False
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.RowHeadersVisible = False
        Me.Grid2.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid2.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid2.RowTemplate.Height = 19
        Me.Grid2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(799, 309)
        Me.Grid2.StandardTab = True
        Me.Grid2.TabIndex = 41
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.ReadOnly = True
        Me.dataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dataGridViewTextBoxColumn1.Visible = False
        '
        'dataGridViewTextBoxColumn2
        '
        Me.dataGridViewTextBoxColumn2.HeaderText = "Vencimento"
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn2.ReadOnly = True
        Me.dataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnValorOriginal
        '
        Me.ColumnValorOriginal.HeaderText = "Valor original"
        Me.ColumnValorOriginal.Name = "ColumnValorOriginal"
        Me.ColumnValorOriginal.ReadOnly = True
        Me.ColumnValorOriginal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnNumeroDocto
        '
        Me.ColumnNumeroDocto.HeaderText = "Numero docto"
        Me.ColumnNumeroDocto.Name = "ColumnNumeroDocto"
        Me.ColumnNumeroDocto.ReadOnly = True
        Me.ColumnNumeroDocto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnParcela1
        '
        Me.ColumnParcela1.HeaderText = "Parcela"
        Me.ColumnParcela1.Name = "ColumnParcela1"
        Me.ColumnParcela1.ReadOnly = True
        Me.ColumnParcela1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnValorPago1
        '
        Me.ColumnValorPago1.HeaderText = "Valor pago"
        Me.ColumnValorPago1.Name = "ColumnValorPago1"
        Me.ColumnValorPago1.ReadOnly = True
        Me.ColumnValorPago1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnDataBaixa
        '
        Me.ColumnDataBaixa.HeaderText = "Data da baixa"
        Me.ColumnDataBaixa.Name = "ColumnDataBaixa"
        Me.ColumnDataBaixa.ReadOnly = True
        Me.ColumnDataBaixa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnHoraBaixa
        '
        Me.ColumnHoraBaixa.HeaderText = "Hora da baixa"
        Me.ColumnHoraBaixa.Name = "ColumnHoraBaixa"
        Me.ColumnHoraBaixa.ReadOnly = True
        Me.ColumnHoraBaixa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnTipo
        '
        Me.ColumnTipo.HeaderText = "Tipo"
        Me.ColumnTipo.Name = "ColumnTipo"
        Me.ColumnTipo.ReadOnly = True
        Me.ColumnTipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(669, 325)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Total:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(464, 325)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(83, 16)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Qtde. contas"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text10
        '
        Me.Text10.AcceptsReturn = True
        Me.Text10.BackColor = System.Drawing.Color.Yellow
        Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.Location = New System.Drawing.Point(710, 322)
        Me.Text10.MaxLength = 0
        Me.Text10.Name = "Text10"
        Me.Text10.ReadOnly = True
        Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text10.Size = New System.Drawing.Size(93, 22)
        Me.Text10.TabIndex = 26
        Me.Text10.TabStop = False
        Me.Text10.Tag = "*"
        Me.Text10.Text = "Text10"
        '
        'Text9
        '
        Me.Text9.AcceptsReturn = True
        Me.Text9.BackColor = System.Drawing.Color.White
        Me.Text9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text9.Location = New System.Drawing.Point(556, 322)
        Me.Text9.MaxLength = 0
        Me.Text9.Name = "Text9"
        Me.Text9.ReadOnly = True
        Me.Text9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text9.Size = New System.Drawing.Size(93, 22)
        Me.Text9.TabIndex = 27
        Me.Text9.TabStop = False
        Me.Text9.Tag = "*"
        Me.Text9.Text = "Text9"
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.Grid3)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(810, 350)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Últimas compras"
        '
        'Grid3
        '
        Me.Grid3.AllowUserToAddRows = False
        Me.Grid3.AllowUserToDeleteRows = False
        Me.Grid3.AllowUserToResizeRows = False
        Me.Grid3.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid3.ColumnHeadersHeight = 21
        Me.Grid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn3, Me.dataGridViewTextBoxColumn4, Me.ColumnPeca, Me.ColumnQtde, Me.ColumnPreco, Me.ColumnTotal1, Me.ColumnData, Me.ColumnHora, Me.ColumnVendedo})
        Me.Grid3.GridColor = System.Drawing.Color.Silver
        Me.Grid3.Location = New System.Drawing.Point(4, 7)
        Me.Grid3.MultiSelect = False
        Me.Grid3.Name = "Grid3"
        Me.Grid3.ReadOnly = True
        Me.Grid3.RowHeadersVisible = False
        Me.Grid3.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid3.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid3.RowTemplate.Height = 19
        Me.Grid3.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid3.Size = New System.Drawing.Size(799, 338)
        Me.Grid3.StandardTab = True
        Me.Grid3.TabIndex = 20
        '
        'dataGridViewTextBoxColumn3
        '
        Me.dataGridViewTextBoxColumn3.HeaderText = "codigo da venda"
        Me.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3"
        Me.dataGridViewTextBoxColumn3.ReadOnly = True
        Me.dataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dataGridViewTextBoxColumn3.Visible = False
        '
        'dataGridViewTextBoxColumn4
        '
        Me.dataGridViewTextBoxColumn4.HeaderText = "codgio do item"
        Me.dataGridViewTextBoxColumn4.Name = "dataGridViewTextBoxColumn4"
        Me.dataGridViewTextBoxColumn4.ReadOnly = True
        Me.dataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dataGridViewTextBoxColumn4.Visible = False
        '
        'ColumnPeca
        '
        Me.ColumnPeca.HeaderText = "Peça"
        Me.ColumnPeca.Name = "ColumnPeca"
        Me.ColumnPeca.ReadOnly = True
        Me.ColumnPeca.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnQtde
        '
        Me.ColumnQtde.HeaderText = "Qtde"
        Me.ColumnQtde.Name = "ColumnQtde"
        Me.ColumnQtde.ReadOnly = True
        Me.ColumnQtde.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnPreco
        '
        Me.ColumnPreco.HeaderText = "Preço"
        Me.ColumnPreco.Name = "ColumnPreco"
        Me.ColumnPreco.ReadOnly = True
        Me.ColumnPreco.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnTotal1
        '
        Me.ColumnTotal1.HeaderText = "Total"
        Me.ColumnTotal1.Name = "ColumnTotal1"
        Me.ColumnTotal1.ReadOnly = True
        Me.ColumnTotal1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnData
        '
        Me.ColumnData.HeaderText = "Data"
        Me.ColumnData.Name = "ColumnData"
        Me.ColumnData.ReadOnly = True
        Me.ColumnData.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnHora
        '
        Me.ColumnHora.HeaderText = "Hora"
        Me.ColumnHora.Name = "ColumnHora"
        Me.ColumnHora.ReadOnly = True
        Me.ColumnHora.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnVendedo
        '
        Me.ColumnVendedo.HeaderText = "Vendedor"
        Me.ColumnVendedo.Name = "ColumnVendedo"
        Me.ColumnVendedo.ReadOnly = True
        Me.ColumnVendedo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.button10)
        Me._SSTab1_TabPage3.Controls.Add(Me.button9)
        Me._SSTab1_TabPage3.Controls.Add(Me.button8)
        Me._SSTab1_TabPage3.Controls.Add(Me.Grid4)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label13)
        Me._SSTab1_TabPage3.Controls.Add(Me.Text8)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(810, 350)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Saldo Credor"
        '
        'button10
        '
        Me.button10.FlatAppearance.BorderSize = 0
        Me.button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button10.Image = CType(resources.GetObject("button10.Image"), System.Drawing.Image)
        Me.button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button10.Location = New System.Drawing.Point(140, 322)
        Me.button10.Name = "button10"
        Me.button10.Size = New System.Drawing.Size(69, 23)
        Me.button10.TabIndex = 71
        Me.button10.TabStop = False
        Me.button10.Text = "&Excluir"
        Me.button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button10.UseVisualStyleBackColor = True
        '
        'button9
        '
        Me.button9.FlatAppearance.BorderSize = 0
        Me.button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button9.Image = CType(resources.GetObject("button9.Image"), System.Drawing.Image)
        Me.button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button9.Location = New System.Drawing.Point(69, 322)
        Me.button9.Name = "button9"
        Me.button9.Size = New System.Drawing.Size(69, 23)
        Me.button9.TabIndex = 70
        Me.button9.TabStop = False
        Me.button9.Text = "&Editar"
        Me.button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button9.UseVisualStyleBackColor = True
        '
        'button8
        '
        Me.button8.FlatAppearance.BorderSize = 0
        Me.button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button8.Image = CType(resources.GetObject("button8.Image"), System.Drawing.Image)
        Me.button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button8.Location = New System.Drawing.Point(6, 322)
        Me.button8.Name = "button8"
        Me.button8.Size = New System.Drawing.Size(61, 23)
        Me.button8.TabIndex = 69
        Me.button8.TabStop = False
        Me.button8.Text = "&Novo"
        Me.button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button8.UseVisualStyleBackColor = True
        '
        'Grid4
        '
        Me.Grid4.AllowUserToAddRows = False
        Me.Grid4.AllowUserToDeleteRows = False
        Me.Grid4.AllowUserToResizeRows = False
        Me.Grid4.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid4.ColumnHeadersHeight = 21
        Me.Grid4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn5, Me.dataGridViewTextBoxColumn6, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.Grid4.GridColor = System.Drawing.Color.Silver
        Me.Grid4.Location = New System.Drawing.Point(4, 7)
        Me.Grid4.MultiSelect = False
        Me.Grid4.Name = "Grid4"
        Me.Grid4.ReadOnly = True
        Me.Grid4.RowHeadersVisible = False
        Me.Grid4.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid4.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid4.RowTemplate.Height = 19
        Me.Grid4.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid4.Size = New System.Drawing.Size(799, 309)
        Me.Grid4.StandardTab = True
        Me.Grid4.TabIndex = 42
        '
        'dataGridViewTextBoxColumn5
        '
        Me.dataGridViewTextBoxColumn5.HeaderText = "Código"
        Me.dataGridViewTextBoxColumn5.Name = "dataGridViewTextBoxColumn5"
        Me.dataGridViewTextBoxColumn5.ReadOnly = True
        Me.dataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dataGridViewTextBoxColumn5.Visible = False
        '
        'dataGridViewTextBoxColumn6
        '
        Me.dataGridViewTextBoxColumn6.HeaderText = "Tipo do lancamento B = baixa de contas a receber M = lancamento de movimento de cre" & _
    "dito D = devolução de vendas"
        Me.dataGridViewTextBoxColumn6.Name = "dataGridViewTextBoxColumn6"
        Me.dataGridViewTextBoxColumn6.ReadOnly = True
        Me.dataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dataGridViewTextBoxColumn6.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Data"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.HeaderText = "Hora"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        Me.Column3.HeaderText = "Descrição"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        Me.Column4.HeaderText = "Valor"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column5
        '
        Me.Column5.HeaderText = "Tipo"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        Me.Column6.HeaderText = "Acumulado"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(550, 325)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(145, 16)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Saldo credor do cliente:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text8
        '
        Me.Text8.AcceptsReturn = True
        Me.Text8.BackColor = System.Drawing.SystemColors.Window
        Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text8.Location = New System.Drawing.Point(698, 322)
        Me.Text8.MaxLength = 0
        Me.Text8.Name = "Text8"
        Me.Text8.ReadOnly = True
        Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text8.Size = New System.Drawing.Size(105, 22)
        Me.Text8.TabIndex = 28
        Me.Text8.Text = "Text8"
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.Controls.Add(Me.button11)
        Me._SSTab1_TabPage4.Controls.Add(Me.button12)
        Me._SSTab1_TabPage4.Controls.Add(Me.button13)
        Me._SSTab1_TabPage4.Controls.Add(Me.Grid5)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(810, 350)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Contatos"
        '
        'button11
        '
        Me.button11.FlatAppearance.BorderSize = 0
        Me.button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button11.Image = CType(resources.GetObject("button11.Image"), System.Drawing.Image)
        Me.button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button11.Location = New System.Drawing.Point(138, 322)
        Me.button11.Name = "button11"
        Me.button11.Size = New System.Drawing.Size(69, 23)
        Me.button11.TabIndex = 74
        Me.button11.TabStop = False
        Me.button11.Text = "&Excluir"
        Me.button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button11.UseVisualStyleBackColor = True
        '
        'button12
        '
        Me.button12.FlatAppearance.BorderSize = 0
        Me.button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button12.Image = CType(resources.GetObject("button12.Image"), System.Drawing.Image)
        Me.button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button12.Location = New System.Drawing.Point(67, 322)
        Me.button12.Name = "button12"
        Me.button12.Size = New System.Drawing.Size(69, 23)
        Me.button12.TabIndex = 73
        Me.button12.TabStop = False
        Me.button12.Text = "&Editar"
        Me.button12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button12.UseVisualStyleBackColor = True
        '
        'button13
        '
        Me.button13.FlatAppearance.BorderSize = 0
        Me.button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button13.Image = CType(resources.GetObject("button13.Image"), System.Drawing.Image)
        Me.button13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button13.Location = New System.Drawing.Point(4, 322)
        Me.button13.Name = "button13"
        Me.button13.Size = New System.Drawing.Size(61, 23)
        Me.button13.TabIndex = 72
        Me.button13.TabStop = False
        Me.button13.Text = "&Novo"
        Me.button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.button13.UseVisualStyleBackColor = True
        '
        'Grid5
        '
        Me.Grid5.AllowUserToAddRows = False
        Me.Grid5.AllowUserToDeleteRows = False
        Me.Grid5.AllowUserToResizeRows = False
        Me.Grid5.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid5.ColumnHeadersHeight = 21
        Me.Grid5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn7, Me.dataGridViewTextBoxColumn8, Me.Column7, Me.Column8})
        Me.Grid5.GridColor = System.Drawing.Color.Silver
        Me.Grid5.Location = New System.Drawing.Point(4, 7)
        Me.Grid5.MultiSelect = False
        Me.Grid5.Name = "Grid5"
        Me.Grid5.ReadOnly = True
        Me.Grid5.RowHeadersVisible = False
        Me.Grid5.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid5.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid5.RowTemplate.Height = 19
        Me.Grid5.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid5.Size = New System.Drawing.Size(799, 309)
        Me.Grid5.StandardTab = True
        Me.Grid5.TabIndex = 21
        '
        'dataGridViewTextBoxColumn7
        '
        Me.dataGridViewTextBoxColumn7.HeaderText = "Código"
        Me.dataGridViewTextBoxColumn7.Name = "dataGridViewTextBoxColumn7"
        Me.dataGridViewTextBoxColumn7.ReadOnly = True
        Me.dataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dataGridViewTextBoxColumn7.Visible = False
        '
        'dataGridViewTextBoxColumn8
        '
        Me.dataGridViewTextBoxColumn8.HeaderText = "Data"
        Me.dataGridViewTextBoxColumn8.Name = "dataGridViewTextBoxColumn8"
        Me.dataGridViewTextBoxColumn8.ReadOnly = True
        Me.dataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column7
        '
        Me.Column7.HeaderText = "Funcionário"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column8
        '
        Me.Column8.HeaderText = "Descrição"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Text11
        '
        Me.Text11.AcceptsReturn = True
        Me.Text11.BackColor = System.Drawing.SystemColors.Window
        Me.Text11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.Location = New System.Drawing.Point(545, 518)
        Me.Text11.MaxLength = 0
        Me.Text11.Name = "Text11"
        Me.Text11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text11.Size = New System.Drawing.Size(81, 20)
        Me.Text11.TabIndex = 35
        Me.Text11.Text = "Text11"
        Me.Text11.Visible = False
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.Enabled = False
        Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(441, 518)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(93, 22)
        Me.Text4.TabIndex = 34
        Me.Text4.Tag = "*"
        Me.Text4.Text = "Text4"
        Me.Text4.Visible = False
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.BackColor = System.Drawing.SystemColors.Window
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.Enabled = False
        Me.Text5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5.Location = New System.Drawing.Point(641, 516)
        Me.Text5.MaxLength = 0
        Me.Text5.Name = "Text5"
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5.Size = New System.Drawing.Size(93, 22)
        Me.Text5.TabIndex = 33
        Me.Text5.Tag = "*"
        Me.Text5.Text = "Text5"
        Me.Text5.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(743, 521)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(85, 25)
        Me.Command1.TabIndex = 32
        Me.Command1.Text = "&Sair"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'FrmFichaDoCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command1
        Me.ClientSize = New System.Drawing.Size(838, 556)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFichaDoCliente"
        Me.ShowInTaskbar = False
        Me.Text = "Financeiros"
        Me.Picture1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        CType(Me.Grid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        CType(Me.Grid5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
