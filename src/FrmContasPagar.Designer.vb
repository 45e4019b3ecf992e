<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContasPagar
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
	'Pode ser modificado usando o Windows Form Designer.  
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContasPagar))
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.label6 = New System.Windows.Forms.Label
		Me.txtNumero = New System.Windows.Forms.TextBox
		Me.DTPicker1 = New System.Windows.Forms.DateTimePicker
		Me.DTPicker2 = New System.Windows.Forms.DateTimePicker
		Me.Command5 = New System.Windows.Forms.Button
		Me.Text15 = New System.Windows.Forms.TextBox
		Me.Text10 = New System.Windows.Forms.TextBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.Command2 = New System.Windows.Forms.Button
		Me.Picture2 = New System.Windows.Forms.Panel
		Me.Command3 = New System.Windows.Forms.Button
		Me.Label4 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Grid1 = New System.Windows.Forms.DataGridView
		Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnNome = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnVencimento = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnTipo = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnDocto = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnParcela = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnValorPago = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.visualizarBaixasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.visualizarOrigemDessaContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.alterarAContaSelecionadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.excluirAContaSelecionadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.Label3 = New System.Windows.Forms.Label
		Me.Command4 = New System.Windows.Forms.Button
		Me.Frame1.SuspendLayout()
		Me.Picture2.SuspendLayout()
		Me.Frame2.SuspendLayout()
		CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.contextMenuStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Enabled = False
		Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(624, 329)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(103, 22)
		Me.Text2.TabIndex = 11
		Me.Text2.TabStop = False
		'
		'Combo1
		'
		Me.Combo1.BackColor = System.Drawing.SystemColors.Window
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo1.Items.AddRange(New Object() {"Todas", "Por período", "Por fornecedor", "Por fornecedor e período"})
		Me.Combo1.Location = New System.Drawing.Point(8, 32)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(167, 24)
		Me.Combo1.TabIndex = 0
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(5, 15)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(52, 16)
		Me.Label5.TabIndex = 20
		Me.Label5.Text = "Mostrar"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.label6)
		Me.Frame1.Controls.Add(Me.txtNumero)
		Me.Frame1.Controls.Add(Me.DTPicker1)
		Me.Frame1.Controls.Add(Me.DTPicker2)
		Me.Frame1.Controls.Add(Me.Combo1)
		Me.Frame1.Controls.Add(Me.Command5)
		Me.Frame1.Controls.Add(Me.Text15)
		Me.Frame1.Controls.Add(Me.Text10)
		Me.Frame1.Controls.Add(Me.Command1)
		Me.Frame1.Controls.Add(Me.Label5)
		Me.Frame1.Controls.Add(Me.Label12)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(10, 44)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(885, 74)
		Me.Frame1.TabIndex = 28
		Me.Frame1.TabStop = False
		'
		'label6
		'
		Me.label6.BackColor = System.Drawing.Color.Transparent
		Me.label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.label6.Location = New System.Drawing.Point(456, 15)
		Me.label6.Name = "label6"
		Me.label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label6.Size = New System.Drawing.Size(92, 16)
		Me.label6.TabIndex = 22
		Me.label6.Text = "Numero Nota"
		Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtNumero
		'
		Me.txtNumero.AcceptsReturn = True
		Me.txtNumero.BackColor = System.Drawing.Color.White
		Me.txtNumero.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumero.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNumero.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumero.Location = New System.Drawing.Point(458, 33)
		Me.txtNumero.MaxLength = 50
		Me.txtNumero.Name = "txtNumero"
		Me.txtNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumero.Size = New System.Drawing.Size(104, 22)
		Me.txtNumero.TabIndex = 4
		Me.txtNumero.Tag = "*"
		'
		'DTPicker1
		'
		Me.DTPicker1.CustomFormat = "dd/MM/yyyy"
		Me.DTPicker1.Font = New System.Drawing.Font("Arial", 9.75!)
		Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.DTPicker1.Location = New System.Drawing.Point(564, 33)
		Me.DTPicker1.Name = "DTPicker1"
		Me.DTPicker1.Size = New System.Drawing.Size(90, 22)
		Me.DTPicker1.TabIndex = 5
		'
		'DTPicker2
		'
		Me.DTPicker2.CustomFormat = "dd/MM/yyyy"
		Me.DTPicker2.Font = New System.Drawing.Font("Arial", 9.75!)
		Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.DTPicker2.Location = New System.Drawing.Point(677, 33)
		Me.DTPicker2.Name = "DTPicker2"
		Me.DTPicker2.Size = New System.Drawing.Size(90, 22)
		Me.DTPicker2.TabIndex = 6
		'
		'Command5
		'
		Me.Command5.BackColor = System.Drawing.SystemColors.Control
		Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command5.Location = New System.Drawing.Point(424, 32)
		Me.Command5.Name = "Command5"
		Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command5.Size = New System.Drawing.Size(28, 24)
		Me.Command5.TabIndex = 3
		Me.Command5.TabStop = False
		Me.Command5.Text = "..."
		Me.Command5.UseVisualStyleBackColor = False
		'
		'Text15
		'
		Me.Text15.AcceptsReturn = True
		Me.Text15.BackColor = System.Drawing.Color.White
		Me.Text15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text15.Enabled = False
		Me.Text15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text15.Location = New System.Drawing.Point(236, 33)
		Me.Text15.MaxLength = 50
		Me.Text15.Name = "Text15"
		Me.Text15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text15.Size = New System.Drawing.Size(185, 22)
		Me.Text15.TabIndex = 2
		Me.Text15.TabStop = False
		Me.Text15.Tag = "*"
		'
		'Text10
		'
		Me.Text10.AcceptsReturn = True
		Me.Text10.BackColor = System.Drawing.Color.White
		Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text10.Location = New System.Drawing.Point(181, 33)
		Me.Text10.MaxLength = 50
		Me.Text10.Name = "Text10"
		Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text10.Size = New System.Drawing.Size(53, 22)
		Me.Text10.TabIndex = 1
		Me.Text10.Tag = "*"
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(774, 32)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(83, 24)
		Me.Command1.TabIndex = 7
		Me.Command1.Text = "Mostrar"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(563, 15)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(52, 16)
		Me.Label12.TabIndex = 18
		Me.Label12.Text = "Período"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(656, 36)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(15, 16)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "a"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(179, 15)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(73, 16)
		Me.Label2.TabIndex = 16
		Me.Label2.Text = "Fornecedor"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.Color.Yellow
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(775, 329)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.ReadOnly = True
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(103, 22)
		Me.Text1.TabIndex = 12
		Me.Text1.TabStop = False
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.Color.Black
		Me.Label17.Location = New System.Drawing.Point(14, 6)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(186, 29)
		Me.Label17.TabIndex = 22
		Me.Label17.Text = "Contas a pagar"
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(8, 328)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(79, 25)
		Me.Command2.TabIndex = 9
		Me.Command2.Text = "Baixar"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'Picture2
		'
		Me.Picture2.BackColor = System.Drawing.Color.White
		Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture2.Controls.Add(Me.Label17)
		Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture2.Location = New System.Drawing.Point(-3, -3)
		Me.Picture2.Name = "Picture2"
		Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture2.Size = New System.Drawing.Size(931, 45)
		Me.Picture2.TabIndex = 29
		'
		'Command3
		'
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(89, 328)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(79, 25)
		Me.Command3.TabIndex = 10
		Me.Command3.Text = "Opções"
		Me.Command3.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(537, 332)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(87, 16)
		Me.Label4.TabIndex = 14
		Me.Label4.Text = "Qtde. doctos:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.Grid1)
		Me.Frame2.Controls.Add(Me.Text2)
		Me.Frame2.Controls.Add(Me.Text1)
		Me.Frame2.Controls.Add(Me.Command2)
		Me.Frame2.Controls.Add(Me.Command3)
		Me.Frame2.Controls.Add(Me.Label4)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(10, 118)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(885, 361)
		Me.Frame2.TabIndex = 7
		Me.Frame2.TabStop = False
		'
		'Grid1
		'
		Me.Grid1.AllowUserToAddRows = False
		Me.Grid1.AllowUserToDeleteRows = False
		Me.Grid1.AllowUserToResizeRows = False
		Me.Grid1.BackgroundColor = System.Drawing.SystemColors.Control
		Me.Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.Grid1.ColumnHeadersHeight = 21
		Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnNome, Me.ColumnVencimento, Me.ColumnTipo, Me.ColumnDocto, Me.ColumnParcela, Me.ColumnValorPago, Me.ColumnTotal, Me.Column1})
		Me.Grid1.ContextMenuStrip = Me.contextMenuStrip1
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid1.DefaultCellStyle = DataGridViewCellStyle2
		Me.Grid1.GridColor = System.Drawing.Color.Silver
		Me.Grid1.Location = New System.Drawing.Point(8, 23)
		Me.Grid1.MultiSelect = False
		Me.Grid1.Name = "Grid1"
		Me.Grid1.ReadOnly = True
		Me.Grid1.RowHeadersVisible = False
		Me.Grid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Grid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
		Me.Grid1.RowTemplate.Height = 19
		Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.Grid1.Size = New System.Drawing.Size(870, 300)
		Me.Grid1.StandardTab = True
		Me.Grid1.TabIndex = 8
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
		Me.ColumnNome.HeaderText = "Fornecedor"
		Me.ColumnNome.Name = "ColumnNome"
		Me.ColumnNome.ReadOnly = True
		Me.ColumnNome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnVencimento
		'
		Me.ColumnVencimento.HeaderText = "Vencimento"
		Me.ColumnVencimento.Name = "ColumnVencimento"
		Me.ColumnVencimento.ReadOnly = True
		Me.ColumnVencimento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnTipo
		'
		Me.ColumnTipo.HeaderText = "Tipo docto."
		Me.ColumnTipo.Name = "ColumnTipo"
		Me.ColumnTipo.ReadOnly = True
		Me.ColumnTipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnDocto
		'
		Me.ColumnDocto.HeaderText = "Numero docto"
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
		'ColumnValorPago
		'
		Me.ColumnValorPago.HeaderText = "Valor pago"
		Me.ColumnValorPago.Name = "ColumnValorPago"
		Me.ColumnValorPago.ReadOnly = True
		Me.ColumnValorPago.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnTotal
		'
		Me.ColumnTotal.HeaderText = "Total"
		Me.ColumnTotal.Name = "ColumnTotal"
		Me.ColumnTotal.ReadOnly = True
		Me.ColumnTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'Column1
		'
		Me.Column1.HeaderText = "Tipo da conta"
		Me.Column1.Name = "Column1"
		Me.Column1.ReadOnly = True
		Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column1.Visible = False
		'
		'contextMenuStrip1
		'
		Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.visualizarBaixasToolStripMenuItem, Me.visualizarOrigemDessaContaToolStripMenuItem, Me.alterarAContaSelecionadaToolStripMenuItem, Me.excluirAContaSelecionadaToolStripMenuItem})
		Me.contextMenuStrip1.Name = "contextMenuStrip1"
		Me.contextMenuStrip1.Size = New System.Drawing.Size(230, 92)
		'
		'visualizarBaixasToolStripMenuItem
		'
		Me.visualizarBaixasToolStripMenuItem.Name = "visualizarBaixasToolStripMenuItem"
		Me.visualizarBaixasToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
		Me.visualizarBaixasToolStripMenuItem.Text = "Visualizar baixas"
		'
		'visualizarOrigemDessaContaToolStripMenuItem
		'
		Me.visualizarOrigemDessaContaToolStripMenuItem.Name = "visualizarOrigemDessaContaToolStripMenuItem"
		Me.visualizarOrigemDessaContaToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
		Me.visualizarOrigemDessaContaToolStripMenuItem.Text = "Visualizar origem dessa conta"
		'
		'alterarAContaSelecionadaToolStripMenuItem
		'
		Me.alterarAContaSelecionadaToolStripMenuItem.Name = "alterarAContaSelecionadaToolStripMenuItem"
		Me.alterarAContaSelecionadaToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
		Me.alterarAContaSelecionadaToolStripMenuItem.Text = "Alterar a conta selecionada"
		'
		'excluirAContaSelecionadaToolStripMenuItem
		'
		Me.excluirAContaSelecionadaToolStripMenuItem.Name = "excluirAContaSelecionadaToolStripMenuItem"
		Me.excluirAContaSelecionadaToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
		Me.excluirAContaSelecionadaToolStripMenuItem.Text = "Excluir a conta selecionada"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(737, 332)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(40, 16)
		Me.Label3.TabIndex = 13
		Me.Label3.Text = "Total:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Command4
		'
		Me.Command4.BackColor = System.Drawing.SystemColors.Control
		Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command4.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Location = New System.Drawing.Point(806, 487)
		Me.Command4.Name = "Command4"
		Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command4.Size = New System.Drawing.Size(89, 25)
		Me.Command4.TabIndex = 13
		Me.Command4.Text = "&Sair"
		Me.Command4.UseVisualStyleBackColor = False
		'
		'FrmContasPagar
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.Command4
		Me.ClientSize = New System.Drawing.Size(906, 526)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Picture2)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Command4)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmContasPagar"
		Me.ShowInTaskbar = False
		Me.Text = "Financeiros"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Picture2.ResumeLayout(False)
		Me.Picture2.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.contextMenuStrip1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents txtNumero As System.Windows.Forms.TextBox
	Friend WithEvents label6 As System.Windows.Forms.Label
	Friend WithEvents excluirAContaSelecionadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents alterarAContaSelecionadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents visualizarOrigemDessaContaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents visualizarBaixasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnTotal As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnValorPago As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnParcela As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnDocto As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnTipo As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnVencimento As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
	Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
	Friend WithEvents ColumnNome As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
	Friend WithEvents Command4 As System.Windows.Forms.Button
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Command3 As System.Windows.Forms.Button
	Friend WithEvents Picture2 As System.Windows.Forms.Panel
	Friend WithEvents Command2 As System.Windows.Forms.Button
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Text1 As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Command1 As System.Windows.Forms.Button
	Friend WithEvents Text10 As System.Windows.Forms.TextBox
	Friend WithEvents Text15 As System.Windows.Forms.TextBox
	Friend WithEvents Command5 As System.Windows.Forms.Button
	Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
	Friend WithEvents Text2 As System.Windows.Forms.TextBox
End Class
