<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComparativoGraficoVendasPeriodo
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
	Friend WithEvents components As System.ComponentModel.IContainer
	
	'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
	'Pode ser modificado usando o Windows Form Designer.  
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
		Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
		Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComparativoGraficoVendasPeriodo))
		Me.button1 = New System.Windows.Forms.Button()
		Me.label1 = New System.Windows.Forms.Label()
		Me.comboBox1 = New System.Windows.Forms.ComboBox()
		Me.comboBox2 = New System.Windows.Forms.ComboBox()
		Me.label2 = New System.Windows.Forms.Label()
		Me.Grid1 = New System.Windows.Forms.DataGridView()
		Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ColumnNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ColumnNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.button2 = New System.Windows.Forms.Button()
		Me.button3 = New System.Windows.Forms.Button()
		Me.chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
		Me.label3 = New System.Windows.Forms.Label()
		CType(Me.Grid1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.chart1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'button1
		'
		Me.button1.Location = New System.Drawing.Point(332, 5)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(75, 23)
		Me.button1.TabIndex = 2
		Me.button1.Text = "Ok"
		Me.button1.UseVisualStyleBackColor = true
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 6)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(28, 21)
		Me.label1.TabIndex = 1
		Me.label1.Text = "Mês"
		Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'comboBox1
		'
		Me.comboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.comboBox1.FormattingEnabled = true
		Me.comboBox1.Items.AddRange(New Object() {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"})
		Me.comboBox1.Location = New System.Drawing.Point(46, 6)
		Me.comboBox1.MaxDropDownItems = 12
		Me.comboBox1.Name = "comboBox1"
		Me.comboBox1.Size = New System.Drawing.Size(157, 21)
		Me.comboBox1.TabIndex = 0
		Me.comboBox1.Tag = ""
		'
		'comboBox2
		'
		Me.comboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.comboBox2.FormattingEnabled = true
		Me.comboBox2.Location = New System.Drawing.Point(241, 6)
		Me.comboBox2.MaxDropDownItems = 15
		Me.comboBox2.Name = "comboBox2"
		Me.comboBox2.Size = New System.Drawing.Size(85, 21)
		Me.comboBox2.TabIndex = 1
		'
		'label2
		'
		Me.label2.Location = New System.Drawing.Point(209, 6)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(26, 21)
		Me.label2.TabIndex = 3
		Me.label2.Text = "Ano"
		Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Grid1
		'
		Me.Grid1.AllowUserToAddRows = false
		Me.Grid1.AllowUserToDeleteRows = false
		Me.Grid1.AllowUserToResizeRows = false
		Me.Grid1.BackgroundColor = System.Drawing.SystemColors.Control
		Me.Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.Grid1.ColumnHeadersHeight = 21
		Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnNome, Me.ColumnNumero})
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid1.DefaultCellStyle = DataGridViewCellStyle2
		Me.Grid1.GridColor = System.Drawing.Color.Silver
		Me.Grid1.Location = New System.Drawing.Point(12, 34)
		Me.Grid1.MultiSelect = false
		Me.Grid1.Name = "Grid1"
		Me.Grid1.ReadOnly = true
		Me.Grid1.RowHeadersVisible = false
		Me.Grid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
		Me.Grid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
		Me.Grid1.RowTemplate.Height = 19
		Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.Grid1.Size = New System.Drawing.Size(395, 201)
		Me.Grid1.StandardTab = true
		Me.Grid1.TabIndex = 3
		'
		'ColumnCodigo
		'
		Me.ColumnCodigo.HeaderText = "Mes"
		Me.ColumnCodigo.Name = "ColumnCodigo"
		Me.ColumnCodigo.ReadOnly = true
		Me.ColumnCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.ColumnCodigo.Visible = false
		'
		'ColumnNome
		'
		Me.ColumnNome.HeaderText = "Mês"
		Me.ColumnNome.Name = "ColumnNome"
		Me.ColumnNome.ReadOnly = true
		Me.ColumnNome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnNumero
		'
		Me.ColumnNumero.HeaderText = "Ano"
		Me.ColumnNumero.Name = "ColumnNumero"
		Me.ColumnNumero.ReadOnly = true
		Me.ColumnNumero.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'button2
		'
		Me.button2.Location = New System.Drawing.Point(332, 241)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(75, 23)
		Me.button2.TabIndex = 4
		Me.button2.Text = "&Imprimir"
		Me.button2.UseVisualStyleBackColor = true
		'
		'button3
		'
		Me.button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.button3.Location = New System.Drawing.Point(255, 241)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(75, 23)
		Me.button3.TabIndex = 5
		Me.button3.Text = "&Cancelar"
		Me.button3.UseVisualStyleBackColor = true
		'
		'chart1
		'
		ChartArea1.AxisX.LineColor = System.Drawing.Color.Gray
		ChartArea1.AxisX.MajorGrid.Enabled = false
		ChartArea1.AxisX.MajorTickMark.Enabled = false
		ChartArea1.AxisY.LabelStyle.Format = "R$ 0.00"
		ChartArea1.AxisY.LineColor = System.Drawing.Color.Gray
		ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.Gray
		ChartArea1.AxisY.MajorTickMark.LineColor = System.Drawing.Color.Gray
		ChartArea1.Name = "ChartArea1"
		Me.chart1.ChartAreas.Add(ChartArea1)
		Me.chart1.Enabled = false
		Legend1.Enabled = false
		Legend1.Name = "Legend1"
		Me.chart1.Legends.Add(Legend1)
		Me.chart1.Location = New System.Drawing.Point(4, 270)
		Me.chart1.Name = "chart1"
		Series1.ChartArea = "ChartArea1"
		Series1.Legend = "Legend1"
		Series1.Name = "Series1"
		Me.chart1.Series.Add(Series1)
		Me.chart1.Size = New System.Drawing.Size(900, 500)
		Me.chart1.TabIndex = 6
		Me.chart1.Text = "chart1"
		Me.chart1.Visible = false
		'
		'label3
		'
		Me.label3.Location = New System.Drawing.Point(12, 244)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(223, 16)
		Me.label3.TabIndex = 7
		Me.label3.Text = "Pressione DEL para excluir o período"
		'
		'FrmComparativoGraficoVendasPeriodo
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.button3
		Me.ClientSize = New System.Drawing.Size(424, 276)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.Grid1)
		Me.Controls.Add(Me.button3)
		Me.Controls.Add(Me.button2)
		Me.Controls.Add(Me.chart1)
		Me.Controls.Add(Me.comboBox2)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.comboBox1)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.button1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = true
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "FrmComparativoGraficoVendasPeriodo"
		Me.ShowInTaskbar = false
		Me.Text = "Comparativo gráfico de vendas por período"
		CType(Me.Grid1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chart1,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
	End Sub
	Friend WithEvents label3 As System.Windows.Forms.Label
	Friend WithEvents chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
	Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
	Friend WithEvents button3 As System.Windows.Forms.Button
	Friend WithEvents button2 As System.Windows.Forms.Button
	Friend WithEvents ColumnNumero As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnNome As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents label2 As System.Windows.Forms.Label
	Friend WithEvents comboBox2 As System.Windows.Forms.ComboBox
	Friend WithEvents comboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents label1 As System.Windows.Forms.Label
	Friend WithEvents button1 As System.Windows.Forms.Button
End Class
