<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPainelInformacoes
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim CellStyleCabecalho As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CellStyleGrid As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CellStyleCentro As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CellStyleData As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CellStyleValor As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ColumnCodigo1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCliente1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVencimento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDocumento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnParcela1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.ColumnCodigo2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFornecedor2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVencimento2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDocumento2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnParcela2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValor2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Grid3 = New System.Windows.Forms.DataGridView()
        Me.ColumnCliente3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPrevisao3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNumero3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBanco3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValor3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Picture2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CellStyleCabecalho
        '
        CellStyleCabecalho.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyleCabecalho.BackColor = System.Drawing.SystemColors.Control
        CellStyleCabecalho.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellStyleCabecalho.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyleCabecalho.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyleCabecalho.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyleCabecalho.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CellStyleGrid
        '
        CellStyleGrid.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyleGrid.BackColor = System.Drawing.SystemColors.Window
        CellStyleGrid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellStyleGrid.ForeColor = System.Drawing.SystemColors.ControlText
        CellStyleGrid.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellStyleGrid.SelectionForeColor = System.Drawing.Color.Black
        CellStyleGrid.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'CellStyleCentro
        '
        CellStyleCentro.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        '
        'CellStyleData
        '
        CellStyleData.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        CellStyleData.Format = "dd/MM/yyyy"
        '
        'CellStyleValor
        '
        CellStyleValor.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        CellStyleValor.Format = "C2"
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.White
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture2.Controls.Add(Me.Label17)
        Me.Picture2.Location = New System.Drawing.Point(-2, -2)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(799, 47)
        Me.Picture2.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(2, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(258, 29)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Painel de lembretes"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(11, 55)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(630, 300)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Grid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(622, 272)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Contas a receber"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid1.ColumnHeadersDefaultCellStyle = CellStyleCabecalho
        Me.Grid1.ColumnHeadersHeight = 21
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo1, Me.ColumnCliente1, Me.ColumnVencimento1, Me.ColumnDocumento1, Me.ColumnParcela1, Me.ColumnValor1})
        Me.Grid1.DefaultCellStyle = CellStyleGrid
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.GridColor = System.Drawing.Color.Silver
        Me.Grid1.Location = New System.Drawing.Point(0, 0)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.Height = 19
        Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(622, 272)
        Me.Grid1.StandardTab = True
        Me.Grid1.TabIndex = 0
        '
        'ColumnCodigo1
        '
        Me.ColumnCodigo1.HeaderText = "Código"
        Me.ColumnCodigo1.DefaultCellStyle = CellStyleCentro
        Me.ColumnCodigo1.Name = "ColumnCodigo1"
        Me.ColumnCodigo1.ReadOnly = True
        Me.ColumnCodigo1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCodigo1.Width = 55
        '
        'ColumnCliente1
        '
        Me.ColumnCliente1.HeaderText = "Cliente"
        Me.ColumnCliente1.Name = "ColumnCliente1"
        Me.ColumnCliente1.ReadOnly = True
        Me.ColumnCliente1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCliente1.Width = 215
        '
        'ColumnVencimento1
        '
        Me.ColumnVencimento1.HeaderText = "Vencimento"
        Me.ColumnVencimento1.DefaultCellStyle = CellStyleData
        Me.ColumnVencimento1.Name = "ColumnVencimento1"
        Me.ColumnVencimento1.ReadOnly = True
        Me.ColumnVencimento1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnVencimento1.Width = 85
        '
        'ColumnDocumento1
        '
        Me.ColumnDocumento1.HeaderText = "Documento"
        Me.ColumnDocumento1.DefaultCellStyle = CellStyleCentro
        Me.ColumnDocumento1.Name = "ColumnDocumento1"
        Me.ColumnDocumento1.ReadOnly = True
        Me.ColumnDocumento1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnDocumento1.Width = 85
        '
        'ColumnParcela1
        '
        Me.ColumnParcela1.HeaderText = "Parcela"
        Me.ColumnParcela1.DefaultCellStyle = CellStyleCentro
        Me.ColumnParcela1.Name = "ColumnParcela1"
        Me.ColumnParcela1.ReadOnly = True
        Me.ColumnParcela1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnParcela1.Width = 60
        '
        'ColumnValor1
        '
        Me.ColumnValor1.HeaderText = "Valor"
        Me.ColumnValor1.DefaultCellStyle = CellStyleValor
        Me.ColumnValor1.Name = "ColumnValor1"
        Me.ColumnValor1.ReadOnly = True
        Me.ColumnValor1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnValor1.Width = 95
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Grid2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(622, 272)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contas a pagar"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.AllowUserToResizeRows = False
        Me.Grid2.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid2.ColumnHeadersDefaultCellStyle = CellStyleCabecalho
        Me.Grid2.ColumnHeadersHeight = 21
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo2, Me.ColumnFornecedor2, Me.ColumnVencimento2, Me.ColumnDocumento2, Me.ColumnParcela2, Me.ColumnValor2})
        Me.Grid2.DefaultCellStyle = CellStyleGrid
        Me.Grid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid2.GridColor = System.Drawing.Color.Silver
        Me.Grid2.Location = New System.Drawing.Point(0, 0)
        Me.Grid2.MultiSelect = False
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.RowHeadersVisible = False
        Me.Grid2.RowTemplate.Height = 19
        Me.Grid2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(622, 272)
        Me.Grid2.StandardTab = True
        Me.Grid2.TabIndex = 0
        '
        'ColumnCodigo2
        '
        Me.ColumnCodigo2.HeaderText = "Código"
        Me.ColumnCodigo2.DefaultCellStyle = CellStyleCentro
        Me.ColumnCodigo2.Name = "ColumnCodigo2"
        Me.ColumnCodigo2.ReadOnly = True
        Me.ColumnCodigo2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCodigo2.Width = 55
        '
        'ColumnFornecedor2
        '
        Me.ColumnFornecedor2.HeaderText = "Fornecedor"
        Me.ColumnFornecedor2.Name = "ColumnFornecedor2"
        Me.ColumnFornecedor2.ReadOnly = True
        Me.ColumnFornecedor2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnFornecedor2.Width = 215
        '
        'ColumnVencimento2
        '
        Me.ColumnVencimento2.HeaderText = "Vencimento"
        Me.ColumnVencimento2.DefaultCellStyle = CellStyleData
        Me.ColumnVencimento2.Name = "ColumnVencimento2"
        Me.ColumnVencimento2.ReadOnly = True
        Me.ColumnVencimento2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnVencimento2.Width = 85
        '
        'ColumnDocumento2
        '
        Me.ColumnDocumento2.HeaderText = "Documento"
        Me.ColumnDocumento2.DefaultCellStyle = CellStyleCentro
        Me.ColumnDocumento2.Name = "ColumnDocumento2"
        Me.ColumnDocumento2.ReadOnly = True
        Me.ColumnDocumento2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnDocumento2.Width = 85
        '
        'ColumnParcela2
        '
        Me.ColumnParcela2.HeaderText = "Parcela"
        Me.ColumnParcela2.DefaultCellStyle = CellStyleCentro
        Me.ColumnParcela2.Name = "ColumnParcela2"
        Me.ColumnParcela2.ReadOnly = True
        Me.ColumnParcela2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnParcela2.Width = 60
        '
        'ColumnValor2
        '
        Me.ColumnValor2.HeaderText = "Valor"
        Me.ColumnValor2.DefaultCellStyle = CellStyleValor
        Me.ColumnValor2.Name = "ColumnValor2"
        Me.ColumnValor2.ReadOnly = True
        Me.ColumnValor2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnValor2.Width = 95
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Grid3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(622, 272)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Cheques pré-datados"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Grid3
        '
        Me.Grid3.AllowUserToAddRows = False
        Me.Grid3.AllowUserToDeleteRows = False
        Me.Grid3.AllowUserToResizeRows = False
        Me.Grid3.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid3.ColumnHeadersDefaultCellStyle = CellStyleCabecalho
        Me.Grid3.ColumnHeadersHeight = 21
        Me.Grid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCliente3, Me.ColumnPrevisao3, Me.ColumnNumero3, Me.ColumnBanco3, Me.ColumnValor3})
        Me.Grid3.DefaultCellStyle = CellStyleGrid
        Me.Grid3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid3.GridColor = System.Drawing.Color.Silver
        Me.Grid3.Location = New System.Drawing.Point(0, 0)
        Me.Grid3.MultiSelect = False
        Me.Grid3.Name = "Grid3"
        Me.Grid3.ReadOnly = True
        Me.Grid3.RowHeadersVisible = False
        Me.Grid3.RowTemplate.Height = 19
        Me.Grid3.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid3.Size = New System.Drawing.Size(622, 272)
        Me.Grid3.StandardTab = True
        Me.Grid3.TabIndex = 0
        '
        'ColumnCliente3
        '
        Me.ColumnCliente3.HeaderText = "Cliente"
        Me.ColumnCliente3.Name = "ColumnCliente3"
        Me.ColumnCliente3.ReadOnly = True
        Me.ColumnCliente3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCliente3.Width = 255
        '
        'ColumnPrevisao3
        '
        Me.ColumnPrevisao3.HeaderText = "Data prevista"
        Me.ColumnPrevisao3.DefaultCellStyle = CellStyleData
        Me.ColumnPrevisao3.Name = "ColumnPrevisao3"
        Me.ColumnPrevisao3.ReadOnly = True
        Me.ColumnPrevisao3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnPrevisao3.Width = 90
        '
        'ColumnNumero3
        '
        Me.ColumnNumero3.HeaderText = "Número"
        Me.ColumnNumero3.DefaultCellStyle = CellStyleCentro
        Me.ColumnNumero3.Name = "ColumnNumero3"
        Me.ColumnNumero3.ReadOnly = True
        Me.ColumnNumero3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnNumero3.Width = 85
        '
        'ColumnBanco3
        '
        Me.ColumnBanco3.HeaderText = "Banco"
        Me.ColumnBanco3.Name = "ColumnBanco3"
        Me.ColumnBanco3.ReadOnly = True
        Me.ColumnBanco3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnBanco3.Width = 70
        '
        'ColumnValor3
        '
        Me.ColumnValor3.HeaderText = "Valor"
        Me.ColumnValor3.DefaultCellStyle = CellStyleValor
        Me.ColumnValor3.Name = "ColumnValor3"
        Me.ColumnValor3.ReadOnly = True
        Me.ColumnValor3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnValor3.Width = 95
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(11, 361)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.Size = New System.Drawing.Size(630, 8)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        '
        'Command1
        '
        Me.Command1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command1.Location = New System.Drawing.Point(568, 375)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(73, 25)
        Me.Command1.TabIndex = 1
        Me.Command1.Text = "&Sair"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'FrmPainelInformacoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command1
        Me.ClientSize = New System.Drawing.Size(652, 411)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Command1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPainelInformacoes"
        Me.ShowInTaskbar = False
        Me.Text = "Painel de informações"
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCodigo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCliente1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVencimento1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDocumento1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnParcela1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Grid2 As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCodigo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFornecedor2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVencimento2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDocumento2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnParcela2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValor2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Grid3 As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCliente3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPrevisao3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnNumero3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBanco3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValor3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
#End Region
End Class
