<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDevolucaoCompra
    Inherits System.Windows.Forms.Form
#Region "Código gerado pelo Windows Form Designer"
    
    'Form é substituído para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    
    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer
    
    Private sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDevolucaoCompra))
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Me.Text3 = New System.Windows.Forms.TextBox()
		Me.Text1 = New System.Windows.Forms.TextBox()
		Me.Text13 = New System.Windows.Forms.TextBox()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Text5 = New System.Windows.Forms.TextBox()
		Me.Text7 = New System.Windows.Forms.TextBox()
		Me.Text10 = New System.Windows.Forms.TextBox()
		Me.Command10 = New System.Windows.Forms.Button()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.Text11 = New System.Windows.Forms.TextBox()
		Me.Text12 = New System.Windows.Forms.TextBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.button3 = New System.Windows.Forms.Button()
		Me.button2 = New System.Windows.Forms.Button()
		Me.button1 = New System.Windows.Forms.Button()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Grid1 = New System.Windows.Forms.DataGridView()
		Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ColumnNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ColumnQtde = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ColumnPreco = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ColumnValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ColumnMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Picture1 = New System.Windows.Forms.Panel()
		Me.Text4 = New System.Windows.Forms.TextBox()
		Me.Text2 = New System.Windows.Forms.TextBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.Text6 = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Text8 = New System.Windows.Forms.TextBox()
		Me.Text16 = New System.Windows.Forms.TextBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.Text14 = New System.Windows.Forms.TextBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.button4 = New System.Windows.Forms.Button()
		Me.Frame2.SuspendLayout
		CType(Me.Grid1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.Picture1.SuspendLayout
		Me.Frame3.SuspendLayout
		Me.Frame1.SuspendLayout
		Me.SuspendLayout
		'
		'Text3
		'
		Me.Text3.AcceptsReturn = true
		Me.Text3.BackColor = System.Drawing.SystemColors.Window
		Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.Location = New System.Drawing.Point(649, 15)
		Me.Text3.MaxLength = 0
		Me.Text3.Name = "Text3"
		Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text3.Size = New System.Drawing.Size(111, 22)
		Me.Text3.TabIndex = 3
		Me.Text3.Tag = "*"
		Me.Text3.Text = "Text3"
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = true
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(88, 41)
		Me.Text1.MaxLength = 150
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(487, 22)
		Me.Text1.TabIndex = 4
		Me.Text1.Text = "Text1"
		'
		'Text13
		'
		Me.Text13.AcceptsReturn = true
		Me.Text13.BackColor = System.Drawing.SystemColors.Window
		Me.Text13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text13.Location = New System.Drawing.Point(88, 15)
		Me.Text13.MaxLength = 0
		Me.Text13.Name = "Text13"
		Me.Text13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text13.Size = New System.Drawing.Size(91, 22)
		Me.Text13.TabIndex = 0
		Me.Text13.Text = "Text13"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(8, 6)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(327, 29)
		Me.Label16.TabIndex = 8
		Me.Label16.Text = "Devolução de compras"
		'
		'Text5
		'
		Me.Text5.AcceptsReturn = true
		Me.Text5.BackColor = System.Drawing.SystemColors.Window
		Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text5.Location = New System.Drawing.Point(649, 41)
		Me.Text5.MaxLength = 0
		Me.Text5.Name = "Text5"
		Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text5.Size = New System.Drawing.Size(111, 22)
		Me.Text5.TabIndex = 5
		Me.Text5.Tag = "*"
		Me.Text5.Text = "Text5"
		'
		'Text7
		'
		Me.Text7.AcceptsReturn = true
		Me.Text7.BackColor = System.Drawing.SystemColors.Window
		Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text7.Enabled = false
		Me.Text7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.Location = New System.Drawing.Point(180, 15)
		Me.Text7.MaxLength = 50
		Me.Text7.Name = "Text7"
		Me.Text7.ReadOnly = true
		Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text7.Size = New System.Drawing.Size(395, 22)
		Me.Text7.TabIndex = 1
		Me.Text7.TabStop = false
		Me.Text7.Tag = "*"
		Me.Text7.Text = "Text7"
		'
		'Text10
		'
		Me.Text10.AcceptsReturn = true
		Me.Text10.BackColor = System.Drawing.SystemColors.Window
		Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text10.Location = New System.Drawing.Point(10, 41)
		Me.Text10.MaxLength = 50
		Me.Text10.Name = "Text10"
		Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text10.Size = New System.Drawing.Size(40, 22)
		Me.Text10.TabIndex = 27
		Me.Text10.Tag = "*"
		Me.Text10.Text = "Tex10"
		Me.Text10.Visible = false
		'
		'Command10
		'
		Me.Command10.BackColor = System.Drawing.SystemColors.Control
		Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command10.Location = New System.Drawing.Point(580, 15)
		Me.Command10.Name = "Command10"
		Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command10.Size = New System.Drawing.Size(27, 22)
		Me.Command10.TabIndex = 2
		Me.Command10.TabStop = false
		Me.Command10.Text = "..."
		Me.Command10.UseVisualStyleBackColor = false
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(697, 472)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(79, 25)
		Me.Command1.TabIndex = 43
		Me.Command1.Text = "&Gravar"
		Me.Command1.UseVisualStyleBackColor = false
		'
		'Text11
		'
		Me.Text11.AcceptsReturn = true
		Me.Text11.BackColor = System.Drawing.Color.White
		Me.Text11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text11.Enabled = false
		Me.Text11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text11.Location = New System.Drawing.Point(394, 284)
		Me.Text11.MaxLength = 50
		Me.Text11.Name = "Text11"
		Me.Text11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text11.Size = New System.Drawing.Size(77, 22)
		Me.Text11.TabIndex = 26
		Me.Text11.TabStop = false
		Me.Text11.Text = "Text11"
		'
		'Text12
		'
		Me.Text12.AcceptsReturn = true
		Me.Text12.BackColor = System.Drawing.Color.Yellow
		Me.Text12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text12.Location = New System.Drawing.Point(642, 284)
		Me.Text12.MaxLength = 50
		Me.Text12.Name = "Text12"
		Me.Text12.ReadOnly = true
		Me.Text12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text12.Size = New System.Drawing.Size(118, 22)
		Me.Text12.TabIndex = 25
		Me.Text12.TabStop = false
		Me.Text12.Text = "Text12"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(608, 45)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(39, 15)
		Me.Label13.TabIndex = 34
		Me.Label13.Text = "Preço"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.button3)
		Me.Frame2.Controls.Add(Me.button2)
		Me.Frame2.Controls.Add(Me.button1)
		Me.Frame2.Controls.Add(Me.Text5)
		Me.Frame2.Controls.Add(Me.Text3)
		Me.Frame2.Controls.Add(Me.Text1)
		Me.Frame2.Controls.Add(Me.Text7)
		Me.Frame2.Controls.Add(Me.Text10)
		Me.Frame2.Controls.Add(Me.Text13)
		Me.Frame2.Controls.Add(Me.Command10)
		Me.Frame2.Controls.Add(Me.Text11)
		Me.Frame2.Controls.Add(Me.Text12)
		Me.Frame2.Controls.Add(Me.Label13)
		Me.Frame2.Controls.Add(Me.Label12)
		Me.Frame2.Controls.Add(Me.Label9)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.Controls.Add(Me.Label10)
		Me.Frame2.Controls.Add(Me.Label11)
		Me.Frame2.Controls.Add(Me.Grid1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(6, 150)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(769, 313)
		Me.Frame2.TabIndex = 46
		Me.Frame2.TabStop = false
		'
		'button3
		'
		Me.button3.FlatAppearance.BorderSize = 0
		Me.button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.button3.Image = CType(resources.GetObject("button3.Image"),System.Drawing.Image)
		Me.button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.button3.Location = New System.Drawing.Point(78, 284)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(65, 22)
		Me.button3.TabIndex = 70
		Me.button3.TabStop = false
		Me.button3.Text = "&Excluir"
		Me.button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.button3.UseVisualStyleBackColor = true
		'
		'button2
		'
		Me.button2.FlatAppearance.BorderSize = 0
		Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.button2.Image = CType(resources.GetObject("button2.Image"),System.Drawing.Image)
		Me.button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.button2.Location = New System.Drawing.Point(145, 284)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(65, 22)
		Me.button2.TabIndex = 69
		Me.button2.TabStop = false
		Me.button2.Text = "&Limpar"
		Me.button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.button2.UseVisualStyleBackColor = true
		'
		'button1
		'
		Me.button1.FlatAppearance.BorderSize = 0
		Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.button1.Image = CType(resources.GetObject("button1.Image"),System.Drawing.Image)
		Me.button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.button1.Location = New System.Drawing.Point(10, 284)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(65, 22)
		Me.button1.TabIndex = 68
		Me.button1.TabStop = false
		Me.button1.Text = "&Incluir"
		Me.button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.button1.UseVisualStyleBackColor = true
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(614, 19)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(33, 15)
		Me.Label12.TabIndex = 33
		Me.Label12.Text = "Qtde"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(41, 45)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(41, 15)
		Me.Label9.TabIndex = 32
		Me.Label9.Text = "Motivo"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(7, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(76, 15)
		Me.Label1.TabIndex = 31
		Me.Label1.Text = "Identificação"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(471, 287)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(168, 16)
		Me.Label10.TabIndex = 30
		Me.Label10.Text = "Total dos itens devolvidos:"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(216, 287)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(174, 16)
		Me.Label11.TabIndex = 29
		Me.Label11.Text = "Qtde. de itens devolvidos:"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Grid1
		'
		Me.Grid1.AllowUserToAddRows = false
		Me.Grid1.AllowUserToDeleteRows = false
		Me.Grid1.AllowUserToResizeRows = false
		Me.Grid1.BackgroundColor = System.Drawing.SystemColors.Control
		Me.Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
		Me.Grid1.ColumnHeadersHeight = 21
		Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnNome, Me.ColumnQtde, Me.ColumnPreco, Me.ColumnValor, Me.ColumnMotivo})
		DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid1.DefaultCellStyle = DataGridViewCellStyle4
		Me.Grid1.GridColor = System.Drawing.Color.Silver
		Me.Grid1.Location = New System.Drawing.Point(10, 68)
		Me.Grid1.MultiSelect = false
		Me.Grid1.Name = "Grid1"
		Me.Grid1.ReadOnly = true
		Me.Grid1.RowHeadersVisible = false
		Me.Grid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
		Me.Grid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
		Me.Grid1.RowTemplate.Height = 19
		Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.Grid1.Size = New System.Drawing.Size(750, 209)
		Me.Grid1.StandardTab = true
		Me.Grid1.TabIndex = 71
		'
		'ColumnCodigo
		'
		Me.ColumnCodigo.HeaderText = "Código"
		Me.ColumnCodigo.Name = "ColumnCodigo"
		Me.ColumnCodigo.ReadOnly = true
		Me.ColumnCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.ColumnCodigo.Visible = false
		'
		'ColumnNome
		'
		Me.ColumnNome.HeaderText = "Peça"
		Me.ColumnNome.Name = "ColumnNome"
		Me.ColumnNome.ReadOnly = true
		Me.ColumnNome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnQtde
		'
		Me.ColumnQtde.HeaderText = "Qtde"
		Me.ColumnQtde.Name = "ColumnQtde"
		Me.ColumnQtde.ReadOnly = true
		Me.ColumnQtde.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnPreco
		'
		Me.ColumnPreco.HeaderText = "Preço"
		Me.ColumnPreco.Name = "ColumnPreco"
		Me.ColumnPreco.ReadOnly = true
		Me.ColumnPreco.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnValor
		'
		Me.ColumnValor.HeaderText = "Valor"
		Me.ColumnValor.Name = "ColumnValor"
		Me.ColumnValor.ReadOnly = true
		Me.ColumnValor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnMotivo
		'
		Me.ColumnMotivo.HeaderText = "Motivo"
		Me.ColumnMotivo.Name = "ColumnMotivo"
		Me.ColumnMotivo.ReadOnly = true
		Me.ColumnMotivo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.ImageList1.Images.SetKeyName(0, "")
		Me.ImageList1.Images.SetKeyName(1, "")
		Me.ImageList1.Images.SetKeyName(2, "")
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.White
		Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture1.Controls.Add(Me.Label16)
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(-3, -2)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(799, 47)
		Me.Picture1.TabIndex = 42
		'
		'Text4
		'
		Me.Text4.AcceptsReturn = true
		Me.Text4.BackColor = System.Drawing.SystemColors.Window
		Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text4.Enabled = false
		Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text4.Location = New System.Drawing.Point(103, 70)
		Me.Text4.MaxLength = 0
		Me.Text4.Name = "Text4"
		Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text4.Size = New System.Drawing.Size(123, 22)
		Me.Text4.TabIndex = 13
		Me.Text4.TabStop = false
		Me.Text4.Text = "Text4"
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = true
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Enabled = false
		Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(103, 18)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(123, 22)
		Me.Text2.TabIndex = 12
		Me.Text2.TabStop = false
		Me.Text2.Text = "Text2"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(68, 74)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(33, 15)
		Me.Label6.TabIndex = 16
		Me.Label6.Text = "Data"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Text4)
		Me.Frame3.Controls.Add(Me.Text2)
		Me.Frame3.Controls.Add(Me.Text6)
		Me.Frame3.Controls.Add(Me.Label6)
		Me.Frame3.Controls.Add(Me.Label4)
		Me.Frame3.Controls.Add(Me.Label2)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(409, 49)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(366, 101)
		Me.Frame3.TabIndex = 44
		Me.Frame3.TabStop = false
		Me.Frame3.Text = "Devolução"
		'
		'Text6
		'
		Me.Text6.AcceptsReturn = true
		Me.Text6.BackColor = System.Drawing.SystemColors.Window
		Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text6.Enabled = false
		Me.Text6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.Location = New System.Drawing.Point(103, 44)
		Me.Text6.MaxLength = 0
		Me.Text6.Name = "Text6"
		Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text6.Size = New System.Drawing.Size(123, 22)
		Me.Text6.TabIndex = 11
		Me.Text6.TabStop = false
		Me.Text6.Text = "Text6"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(54, 22)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(47, 15)
		Me.Label4.TabIndex = 15
		Me.Label4.Text = "Código"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(68, 48)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(33, 15)
		Me.Label2.TabIndex = 14
		Me.Label2.Text = "Nota"
		'
		'Text8
		'
		Me.Text8.AcceptsReturn = true
		Me.Text8.BackColor = System.Drawing.SystemColors.Window
		Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text8.Enabled = false
		Me.Text8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text8.Location = New System.Drawing.Point(103, 44)
		Me.Text8.MaxLength = 0
		Me.Text8.Name = "Text8"
		Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text8.Size = New System.Drawing.Size(279, 22)
		Me.Text8.TabIndex = 20
		Me.Text8.TabStop = false
		Me.Text8.Text = "Text8"
		'
		'Text16
		'
		Me.Text16.AcceptsReturn = true
		Me.Text16.BackColor = System.Drawing.SystemColors.Window
		Me.Text16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text16.Enabled = false
		Me.Text16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text16.Location = New System.Drawing.Point(103, 70)
		Me.Text16.MaxLength = 0
		Me.Text16.Name = "Text16"
		Me.Text16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text16.Size = New System.Drawing.Size(123, 22)
		Me.Text16.TabIndex = 19
		Me.Text16.TabStop = false
		Me.Text16.Text = "Text16"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Text8)
		Me.Frame1.Controls.Add(Me.Text16)
		Me.Frame1.Controls.Add(Me.Text14)
		Me.Frame1.Controls.Add(Me.Label8)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label7)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(6, 49)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(397, 101)
		Me.Frame1.TabIndex = 45
		Me.Frame1.TabStop = false
		Me.Frame1.Text = "Compra"
		'
		'Text14
		'
		Me.Text14.AcceptsReturn = true
		Me.Text14.BackColor = System.Drawing.SystemColors.Window
		Me.Text14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text14.Enabled = false
		Me.Text14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text14.Location = New System.Drawing.Point(103, 18)
		Me.Text14.MaxLength = 0
		Me.Text14.Name = "Text14"
		Me.Text14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text14.Size = New System.Drawing.Size(123, 22)
		Me.Text14.TabIndex = 18
		Me.Text14.Text = "Text14"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(31, 48)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(70, 15)
		Me.Label8.TabIndex = 23
		Me.Label8.Text = "Fornecedor"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(68, 74)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(33, 15)
		Me.Label3.TabIndex = 22
		Me.Label3.Text = "Data"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(54, 22)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(47, 15)
		Me.Label7.TabIndex = 21
		Me.Label7.Text = "Código"
		'
		'button4
		'
		Me.button4.Location = New System.Drawing.Point(617, 472)
		Me.button4.Name = "button4"
		Me.button4.Size = New System.Drawing.Size(79, 25)
		Me.button4.TabIndex = 47
		Me.button4.Text = "&Cancelar"
		Me.button4.UseVisualStyleBackColor = false
		'
		'FrmDevolucaoCompra
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(783, 507)
		Me.ControlBox = false
		Me.Controls.Add(Me.button4)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = true
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "FrmDevolucaoCompra"
		Me.ShowInTaskbar = false
		Me.Text = "Devolução de compras"
		Me.Frame2.ResumeLayout(false)
		Me.Frame2.PerformLayout
		CType(Me.Grid1,System.ComponentModel.ISupportInitialize).EndInit
		Me.Picture1.ResumeLayout(false)
		Me.Frame3.ResumeLayout(false)
		Me.Frame3.PerformLayout
		Me.Frame1.ResumeLayout(false)
		Me.Frame1.PerformLayout
		Me.ResumeLayout(false)

End Sub
	Friend WithEvents button4 As System.Windows.Forms.Button
	Friend WithEvents ColumnMotivo As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnValor As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnPreco As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnQtde As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnNome As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
	Friend WithEvents button1 As System.Windows.Forms.Button
	Friend WithEvents button2 As System.Windows.Forms.Button
	Friend WithEvents button3 As System.Windows.Forms.Button
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Text14 As System.Windows.Forms.TextBox
	Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents Text16 As System.Windows.Forms.TextBox
	Friend WithEvents Text8 As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Text6 As System.Windows.Forms.TextBox
	Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Text2 As System.Windows.Forms.TextBox
	Friend WithEvents Text4 As System.Windows.Forms.TextBox
	Friend WithEvents Picture1 As System.Windows.Forms.Panel
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Text12 As System.Windows.Forms.TextBox
	Friend WithEvents Text11 As System.Windows.Forms.TextBox
	Friend WithEvents Command1 As System.Windows.Forms.Button
	Friend WithEvents Command10 As System.Windows.Forms.Button
	Friend WithEvents Text10 As System.Windows.Forms.TextBox
	Friend WithEvents Text7 As System.Windows.Forms.TextBox
	Friend WithEvents Text5 As System.Windows.Forms.TextBox
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Text13 As System.Windows.Forms.TextBox
	Friend WithEvents Text1 As System.Windows.Forms.TextBox
	Friend WithEvents Text3 As System.Windows.Forms.TextBox
#End Region
End Class
