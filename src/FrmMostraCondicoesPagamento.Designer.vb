<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMostraCondicoesPagamento
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCondicao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnParcelas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCorrecao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValorParcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.ColumnParcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAuxiliar1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAuxiliar2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAuxiliar3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.CmdSair = New System.Windows.Forms.Button()
        Me.Picture2.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.White
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture2.Controls.Add(Me.Label17)
        Me.Picture2.Location = New System.Drawing.Point(-3, -2)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(720, 45)
        Me.Picture2.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(9, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(330, 29)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Condições de pagamento"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 55)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(100, 19)
        Me.label1.TabIndex = 11
        Me.label1.Text = "Total da venda:"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Location = New System.Drawing.Point(110, 53)
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(123, 22)
        Me.Text1.TabIndex = 3
        Me.Text1.TabStop = False
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnCondicao, Me.ColumnParcelas, Me.ColumnCorrecao, Me.ColumnTotal, Me.ColumnValorParcela})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid1.GridColor = System.Drawing.Color.Silver
        Me.Grid1.Location = New System.Drawing.Point(8, 84)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.Height = 19
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(700, 230)
        Me.Grid1.StandardTab = True
        Me.Grid1.TabIndex = 0
        '
        'ColumnCodigo
        '
        Me.ColumnCodigo.HeaderText = "Código"
        Me.ColumnCodigo.Name = "ColumnCodigo"
        Me.ColumnCodigo.ReadOnly = True
        Me.ColumnCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCodigo.Width = 60
        '
        'ColumnCondicao
        '
        Me.ColumnCondicao.HeaderText = "Condição"
        Me.ColumnCondicao.Name = "ColumnCondicao"
        Me.ColumnCondicao.ReadOnly = True
        Me.ColumnCondicao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCondicao.Width = 245
        '
        'ColumnParcelas
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColumnParcelas.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColumnParcelas.HeaderText = "Parcelas"
        Me.ColumnParcelas.Name = "ColumnParcelas"
        Me.ColumnParcelas.ReadOnly = True
        Me.ColumnParcelas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnParcelas.Width = 70
        '
        'ColumnCorrecao
        '
        Me.ColumnCorrecao.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColumnCorrecao.HeaderText = "Correção"
        Me.ColumnCorrecao.Name = "ColumnCorrecao"
        Me.ColumnCorrecao.ReadOnly = True
        Me.ColumnCorrecao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCorrecao.Width = 80
        '
        'ColumnTotal
        '
        Me.ColumnTotal.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColumnTotal.HeaderText = "Total"
        Me.ColumnTotal.Name = "ColumnTotal"
        Me.ColumnTotal.ReadOnly = True
        Me.ColumnTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTotal.Width = 110
        '
        'ColumnValorParcela
        '
        Me.ColumnValorParcela.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColumnValorParcela.HeaderText = "Valor da parcela"
        Me.ColumnValorParcela.Name = "ColumnValorParcela"
        Me.ColumnValorParcela.ReadOnly = True
        Me.ColumnValorParcela.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnValorParcela.Width = 110
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.AllowUserToResizeRows = False
        Me.Grid2.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid2.ColumnHeadersHeight = 21
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnParcela, Me.ColumnVencimento, Me.ColumnValor, Me.ColumnAuxiliar1, Me.ColumnAuxiliar2, Me.ColumnAuxiliar3})
        Me.Grid2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid2.GridColor = System.Drawing.Color.Silver
        Me.Grid2.Location = New System.Drawing.Point(8, 322)
        Me.Grid2.MultiSelect = False
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.RowHeadersVisible = False
        Me.Grid2.RowTemplate.Height = 19
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(330, 140)
        Me.Grid2.StandardTab = True
        Me.Grid2.TabIndex = 1
        Me.Grid2.TabStop = False
        '
        'ColumnParcela
        '
        Me.ColumnParcela.HeaderText = "Parcela"
        Me.ColumnParcela.Name = "ColumnParcela"
        Me.ColumnParcela.ReadOnly = True
        Me.ColumnParcela.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnParcela.Width = 80
        '
        'ColumnVencimento
        '
        Me.ColumnVencimento.HeaderText = "Vencimento"
        Me.ColumnVencimento.Name = "ColumnVencimento"
        Me.ColumnVencimento.ReadOnly = True
        Me.ColumnVencimento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnVencimento.Width = 115
        '
        'ColumnValor
        '
        Me.ColumnValor.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColumnValor.HeaderText = "Valor"
        Me.ColumnValor.Name = "ColumnValor"
        Me.ColumnValor.ReadOnly = True
        Me.ColumnValor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnValor.Width = 110
        '
        'ColumnAuxiliar1
        '
        Me.ColumnAuxiliar1.HeaderText = ""
        Me.ColumnAuxiliar1.Name = "ColumnAuxiliar1"
        Me.ColumnAuxiliar1.Visible = False
        '
        'ColumnAuxiliar2
        '
        Me.ColumnAuxiliar2.HeaderText = ""
        Me.ColumnAuxiliar2.Name = "ColumnAuxiliar2"
        Me.ColumnAuxiliar2.Visible = False
        '
        'ColumnAuxiliar3
        '
        Me.ColumnAuxiliar3.HeaderText = ""
        Me.ColumnAuxiliar3.Name = "ColumnAuxiliar3"
        Me.ColumnAuxiliar3.Visible = False
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(8, 466)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.Size = New System.Drawing.Size(700, 8)
        Me.Frame2.TabIndex = 12
        Me.Frame2.TabStop = False
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(556, 482)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(73, 25)
        Me.CmdOk.TabIndex = 2
        Me.CmdOk.Text = "&Ok"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'CmdSair
        '
        Me.CmdSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSair.Location = New System.Drawing.Point(635, 482)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.Size = New System.Drawing.Size(73, 25)
        Me.CmdSair.TabIndex = 4
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = True
        '
        'FrmMostraCondicoesPagamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(716, 515)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Grid2)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.CmdSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMostraCondicoesPagamento"
        Me.ShowInTaskbar = False
        Me.Text = "Condições de pagamento"
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCondicao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnParcelas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCorrecao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValorParcela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid2 As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnParcela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAuxiliar1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAuxiliar2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAuxiliar3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents CmdSair As System.Windows.Forms.Button
End Class
