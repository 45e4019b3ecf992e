<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCancelamentoCFeSAT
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCancelamentoCFeSAT))
        Me.TextObs = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextCodigoAutorizado = New System.Windows.Forms.TextBox()
        Me.TextNomeAutorizado = New System.Windows.Forms.TextBox()
        Me.TextCodigoVenda = New System.Windows.Forms.TextBox()
        Me.TextNomeCliente = New System.Windows.Forms.TextBox()
        Me.TextCodigoCliente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.TextValorFinal = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.LabelCFe = New System.Windows.Forms.Label()
        Me.TextTotal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelPecasAdicionadas = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ColumnCodigoItemVenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPreco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFuncionario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCodigoPeca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelNumeroNota = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.LabelDataVenda = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LabelHoraVenda = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LabelCondicaoPagto = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.CmdConfirmar = New System.Windows.Forms.Button()
        Me.CmdCancelar = New System.Windows.Forms.Button()
        Me.Frame3.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextObs
        '
        Me.TextObs.AcceptsReturn = True
        Me.TextObs.BackColor = System.Drawing.SystemColors.Window
        Me.TextObs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextObs.Enabled = False
        Me.TextObs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextObs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextObs.Location = New System.Drawing.Point(70, 90)
        Me.TextObs.MaxLength = 0
        Me.TextObs.Name = "TextObs"
        Me.TextObs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextObs.Size = New System.Drawing.Size(387, 22)
        Me.TextObs.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(9, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(327, 29)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Cancelar CFe-SAT"
        '
        'TextCodigoAutorizado
        '
        Me.TextCodigoAutorizado.AcceptsReturn = True
        Me.TextCodigoAutorizado.BackColor = System.Drawing.SystemColors.Window
        Me.TextCodigoAutorizado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextCodigoAutorizado.Enabled = False
        Me.TextCodigoAutorizado.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCodigoAutorizado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextCodigoAutorizado.Location = New System.Drawing.Point(70, 66)
        Me.TextCodigoAutorizado.MaxLength = 0
        Me.TextCodigoAutorizado.Name = "TextCodigoAutorizado"
        Me.TextCodigoAutorizado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextCodigoAutorizado.Size = New System.Drawing.Size(81, 22)
        Me.TextCodigoAutorizado.TabIndex = 15
        '
        'TextNomeAutorizado
        '
        Me.TextNomeAutorizado.AcceptsReturn = True
        Me.TextNomeAutorizado.BackColor = System.Drawing.SystemColors.Window
        Me.TextNomeAutorizado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextNomeAutorizado.Enabled = False
        Me.TextNomeAutorizado.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextNomeAutorizado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextNomeAutorizado.Location = New System.Drawing.Point(152, 66)
        Me.TextNomeAutorizado.MaxLength = 0
        Me.TextNomeAutorizado.Name = "TextNomeAutorizado"
        Me.TextNomeAutorizado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextNomeAutorizado.Size = New System.Drawing.Size(305, 22)
        Me.TextNomeAutorizado.TabIndex = 12
        Me.TextNomeAutorizado.TabStop = False
        '
        'TextCodigoVenda
        '
        Me.TextCodigoVenda.AcceptsReturn = True
        Me.TextCodigoVenda.BackColor = System.Drawing.SystemColors.Window
        Me.TextCodigoVenda.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextCodigoVenda.Enabled = False
        Me.TextCodigoVenda.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCodigoVenda.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextCodigoVenda.Location = New System.Drawing.Point(70, 18)
        Me.TextCodigoVenda.MaxLength = 0
        Me.TextCodigoVenda.Name = "TextCodigoVenda"
        Me.TextCodigoVenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextCodigoVenda.Size = New System.Drawing.Size(81, 22)
        Me.TextCodigoVenda.TabIndex = 10
        Me.TextCodigoVenda.TabStop = False
        '
        'TextNomeCliente
        '
        Me.TextNomeCliente.AcceptsReturn = True
        Me.TextNomeCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TextNomeCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextNomeCliente.Enabled = False
        Me.TextNomeCliente.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextNomeCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextNomeCliente.Location = New System.Drawing.Point(152, 42)
        Me.TextNomeCliente.MaxLength = 0
        Me.TextNomeCliente.Name = "TextNomeCliente"
        Me.TextNomeCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextNomeCliente.Size = New System.Drawing.Size(305, 22)
        Me.TextNomeCliente.TabIndex = 8
        Me.TextNomeCliente.TabStop = False
        '
        'TextCodigoCliente
        '
        Me.TextCodigoCliente.AcceptsReturn = True
        Me.TextCodigoCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TextCodigoCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextCodigoCliente.Enabled = False
        Me.TextCodigoCliente.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCodigoCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextCodigoCliente.Location = New System.Drawing.Point(70, 42)
        Me.TextCodigoCliente.MaxLength = 0
        Me.TextCodigoCliente.Name = "TextCodigoCliente"
        Me.TextCodigoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextCodigoCliente.Size = New System.Drawing.Size(81, 22)
        Me.TextCodigoCliente.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, 15)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Obs"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Autorizado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(5, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(64, 15)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Código"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.TextValorFinal)
        Me.Frame3.Controls.Add(Me.label7)
        Me.Frame3.Controls.Add(Me.label5)
        Me.Frame3.Controls.Add(Me.LabelCFe)
        Me.Frame3.Controls.Add(Me.TextTotal)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.LabelPecasAdicionadas)
        Me.Frame3.Controls.Add(Me.Grid1)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(6, 170)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(775, 281)
        Me.Frame3.TabIndex = 58
        Me.Frame3.TabStop = False
        '
        'TextValorFinal
        '
        Me.TextValorFinal.AcceptsReturn = True
        Me.TextValorFinal.BackColor = System.Drawing.Color.Yellow
        Me.TextValorFinal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextValorFinal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextValorFinal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextValorFinal.Location = New System.Drawing.Point(653, 245)
        Me.TextValorFinal.MaxLength = 50
        Me.TextValorFinal.Name = "TextValorFinal"
        Me.TextValorFinal.ReadOnly = True
        Me.TextValorFinal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextValorFinal.Size = New System.Drawing.Size(113, 21)
        Me.TextValorFinal.TabIndex = 69
        Me.TextValorFinal.TabStop = False
        '
        'label7
        '
        Me.label7.BackColor = System.Drawing.Color.Transparent
        Me.label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label7.Location = New System.Drawing.Point(585, 241)
        Me.label7.Name = "label7"
        Me.label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label7.Size = New System.Drawing.Size(62, 29)
        Me.label7.TabIndex = 70
        Me.label7.Text = "Valor final"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label5
        '
        Me.label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.ForeColor = System.Drawing.Color.Navy
        Me.label5.Location = New System.Drawing.Point(10, 218)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(40, 18)
        Me.label5.TabIndex = 68
        Me.label5.Text = "CF-e:"
        '
        'LabelCFe
        '
        Me.LabelCFe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCFe.ForeColor = System.Drawing.Color.Navy
        Me.LabelCFe.Location = New System.Drawing.Point(52, 218)
        Me.LabelCFe.Name = "LabelCFe"
        Me.LabelCFe.Size = New System.Drawing.Size(393, 18)
        Me.LabelCFe.TabIndex = 67
        '
        'TextTotal
        '
        Me.TextTotal.AcceptsReturn = True
        Me.TextTotal.BackColor = System.Drawing.Color.Cyan
        Me.TextTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextTotal.Location = New System.Drawing.Point(653, 216)
        Me.TextTotal.MaxLength = 50
        Me.TextTotal.Name = "TextTotal"
        Me.TextTotal.ReadOnly = True
        Me.TextTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextTotal.Size = New System.Drawing.Size(113, 21)
        Me.TextTotal.TabIndex = 65
        Me.TextTotal.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(613, 212)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(34, 29)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "Total"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPecasAdicionadas
        '
        Me.LabelPecasAdicionadas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPecasAdicionadas.Location = New System.Drawing.Point(455, 219)
        Me.LabelPecasAdicionadas.Name = "LabelPecasAdicionadas"
        Me.LabelPecasAdicionadas.Size = New System.Drawing.Size(152, 18)
        Me.LabelPecasAdicionadas.TabIndex = 65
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
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigoItemVenda, Me.ColumnCodigo, Me.ColumnNome, Me.Column1, Me.ColumnPreco, Me.ColumnTotal, Me.ColumnFuncionario, Me.ColumnCodigoPeca})
        Me.Grid1.GridColor = System.Drawing.Color.Silver
        Me.Grid1.Location = New System.Drawing.Point(10, 17)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid1.RowTemplate.Height = 19
        Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(756, 188)
        Me.Grid1.StandardTab = True
        Me.Grid1.TabIndex = 32
        '
        'ColumnCodigoItemVenda
        '
        Me.ColumnCodigoItemVenda.HeaderText = "Codigo"
        Me.ColumnCodigoItemVenda.Name = "ColumnCodigoItemVenda"
        Me.ColumnCodigoItemVenda.ReadOnly = True
        Me.ColumnCodigoItemVenda.Visible = False
        '
        'ColumnCodigo
        '
        Me.ColumnCodigo.HeaderText = "Peça"
        Me.ColumnCodigo.Name = "ColumnCodigo"
        Me.ColumnCodigo.ReadOnly = True
        Me.ColumnCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnNome
        '
        Me.ColumnNome.HeaderText = "Qtde"
        Me.ColumnNome.Name = "ColumnNome"
        Me.ColumnNome.ReadOnly = True
        Me.ColumnNome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column1
        '
        Me.Column1.HeaderText = "Preço"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnPreco
        '
        Me.ColumnPreco.HeaderText = "Unitario"
        Me.ColumnPreco.Name = "ColumnPreco"
        Me.ColumnPreco.ReadOnly = True
        Me.ColumnPreco.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnTotal
        '
        Me.ColumnTotal.HeaderText = "Total"
        Me.ColumnTotal.Name = "ColumnTotal"
        Me.ColumnTotal.ReadOnly = True
        Me.ColumnTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnFuncionario
        '
        Me.ColumnFuncionario.HeaderText = "Funcionário"
        Me.ColumnFuncionario.Name = "ColumnFuncionario"
        Me.ColumnFuncionario.ReadOnly = True
        Me.ColumnFuncionario.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnCodigoPeca
        '
        Me.ColumnCodigoPeca.HeaderText = "CodigoPeca"
        Me.ColumnCodigoPeca.Name = "ColumnCodigoPeca"
        Me.ColumnCodigoPeca.ReadOnly = True
        Me.ColumnCodigoPeca.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(64, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Cliente"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumeroNota
        '
        Me.LabelNumeroNota.BackColor = System.Drawing.SystemColors.Control
        Me.LabelNumeroNota.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNumeroNota.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroNota.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelNumeroNota.Location = New System.Drawing.Point(116, 86)
        Me.LabelNumeroNota.Name = "LabelNumeroNota"
        Me.LabelNumeroNota.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNumeroNota.Size = New System.Drawing.Size(179, 18)
        Me.LabelNumeroNota.TabIndex = 45
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.label3)
        Me.Frame2.Controls.Add(Me.LabelDataVenda)
        Me.Frame2.Controls.Add(Me.Label19)
        Me.Frame2.Controls.Add(Me.LabelHoraVenda)
        Me.Frame2.Controls.Add(Me.Label30)
        Me.Frame2.Controls.Add(Me.LabelNumeroNota)
        Me.Frame2.Controls.Add(Me.LabelCondicaoPagto)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(475, 50)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(306, 123)
        Me.Frame2.TabIndex = 61
        Me.Frame2.TabStop = False
        '
        'label3
        '
        Me.label3.BackColor = System.Drawing.SystemColors.Control
        Me.label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.label3.Location = New System.Drawing.Point(14, 21)
        Me.label3.Name = "label3"
        Me.label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label3.Size = New System.Drawing.Size(102, 16)
        Me.label3.TabIndex = 68
        Me.label3.Text = "Data venda:"
        '
        'LabelDataVenda
        '
        Me.LabelDataVenda.BackColor = System.Drawing.SystemColors.Control
        Me.LabelDataVenda.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDataVenda.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDataVenda.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelDataVenda.Location = New System.Drawing.Point(116, 21)
        Me.LabelDataVenda.Name = "LabelDataVenda"
        Me.LabelDataVenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDataVenda.Size = New System.Drawing.Size(179, 16)
        Me.LabelDataVenda.TabIndex = 67
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(14, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(102, 16)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "Hora venda:"
        '
        'LabelHoraVenda
        '
        Me.LabelHoraVenda.BackColor = System.Drawing.SystemColors.Control
        Me.LabelHoraVenda.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelHoraVenda.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHoraVenda.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelHoraVenda.Location = New System.Drawing.Point(116, 42)
        Me.LabelHoraVenda.Name = "LabelHoraVenda"
        Me.LabelHoraVenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelHoraVenda.Size = New System.Drawing.Size(179, 16)
        Me.LabelHoraVenda.TabIndex = 65
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(14, 86)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(102, 16)
        Me.Label30.TabIndex = 46
        Me.Label30.Text = "Número nota:"
        '
        'LabelCondicaoPagto
        '
        Me.LabelCondicaoPagto.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCondicaoPagto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCondicaoPagto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCondicaoPagto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelCondicaoPagto.Location = New System.Drawing.Point(116, 64)
        Me.LabelCondicaoPagto.Name = "LabelCondicaoPagto"
        Me.LabelCondicaoPagto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCondicaoPagto.Size = New System.Drawing.Size(179, 16)
        Me.LabelCondicaoPagto.TabIndex = 44
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(14, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(102, 16)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Condição pagto:"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TextObs)
        Me.Frame1.Controls.Add(Me.TextCodigoAutorizado)
        Me.Frame1.Controls.Add(Me.TextNomeAutorizado)
        Me.Frame1.Controls.Add(Me.TextCodigoVenda)
        Me.Frame1.Controls.Add(Me.TextNomeCliente)
        Me.Frame1.Controls.Add(Me.TextCodigoCliente)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(6, 50)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(465, 123)
        Me.Frame1.TabIndex = 59
        Me.Frame1.TabStop = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.Label14)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(-2, -3)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(799, 51)
        Me.Picture1.TabIndex = 60
        '
        'CmdConfirmar
        '
        Me.CmdConfirmar.BackColor = System.Drawing.SystemColors.Control
        Me.CmdConfirmar.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdConfirmar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdConfirmar.Location = New System.Drawing.Point(704, 457)
        Me.CmdConfirmar.Name = "CmdConfirmar"
        Me.CmdConfirmar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdConfirmar.Size = New System.Drawing.Size(77, 25)
        Me.CmdConfirmar.TabIndex = 56
        Me.CmdConfirmar.TabStop = False
        Me.CmdConfirmar.Text = "&Confirmar"
        Me.CmdConfirmar.UseVisualStyleBackColor = False
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(627, 457)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(77, 25)
        Me.CmdCancelar.TabIndex = 64
        Me.CmdCancelar.Text = "&Cancelar"
        Me.CmdCancelar.UseVisualStyleBackColor = False
        '
        'FrmCancelamentoCFeSAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 494)
        Me.Controls.Add(Me.CmdCancelar)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.CmdConfirmar)
        Me.Controls.Add(Me.Frame3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCancelamentoCFeSAT"
        Me.ShowInTaskbar = False
        Me.Text = "Cancelar CFe-SAT"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents TextValorFinal As System.Windows.Forms.TextBox
    Friend WithEvents CmdCancelar As System.Windows.Forms.Button
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents LabelHoraVenda As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LabelDataVenda As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents CmdConfirmar As System.Windows.Forms.Button
    Friend WithEvents LabelNumeroNota As System.Windows.Forms.Label
    Friend WithEvents LabelCondicaoPagto As System.Windows.Forms.Label
    Friend WithEvents LabelPecasAdicionadas As System.Windows.Forms.Label
    Friend WithEvents LabelCFe As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextTotal As System.Windows.Forms.TextBox
    Friend WithEvents TextCodigoCliente As System.Windows.Forms.TextBox
    Friend WithEvents TextNomeCliente As System.Windows.Forms.TextBox
    Friend WithEvents TextCodigoVenda As System.Windows.Forms.TextBox
    Friend WithEvents TextNomeAutorizado As System.Windows.Forms.TextBox
    Friend WithEvents TextCodigoAutorizado As System.Windows.Forms.TextBox
    Friend WithEvents TextObs As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCodigoPeca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCodigoItemVenda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFuncionario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPreco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnNome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
