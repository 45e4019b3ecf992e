<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBaixaContaReceberGrupo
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
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnParcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValorAtual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnJuros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.CmdSair = New System.Windows.Forms.Button()
        Me.Picture2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.White
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture2.Controls.Add(Me.Label17)
        Me.Picture2.Location = New System.Drawing.Point(-3, -2)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(620, 45)
        Me.Picture2.TabIndex = 0
        Me.Picture2.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(9, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(400, 29)
        Me.Label17.Text = "Baixa de contas a receber em grupo"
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
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnVencimento, Me.ColumnNumero, Me.ColumnParcela, Me.ColumnValorAtual, Me.ColumnJuros, Me.ColumnTotal})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid1.GridColor = System.Drawing.Color.Silver
        Me.Grid1.Location = New System.Drawing.Point(8, 52)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.Height = 19
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(590, 160)
        Me.Grid1.StandardTab = True
        Me.Grid1.TabIndex = 1
        Me.Grid1.TabStop = False
        '
        'ColumnCodigo
        '
        Me.ColumnCodigo.HeaderText = "Código"
        Me.ColumnCodigo.Name = "ColumnCodigo"
        Me.ColumnCodigo.ReadOnly = True
        Me.ColumnCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCodigo.Visible = False
        Me.ColumnCodigo.Width = 50
        '
        'ColumnVencimento
        '
        Me.ColumnVencimento.HeaderText = "Vencimento"
        Me.ColumnVencimento.Name = "ColumnVencimento"
        Me.ColumnVencimento.ReadOnly = True
        Me.ColumnVencimento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnVencimento.Width = 90
        '
        'ColumnNumero
        '
        Me.ColumnNumero.HeaderText = "Nº documento"
        Me.ColumnNumero.Name = "ColumnNumero"
        Me.ColumnNumero.ReadOnly = True
        Me.ColumnNumero.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnNumero.Width = 110
        '
        'ColumnParcela
        '
        Me.ColumnParcela.HeaderText = "Parcela"
        Me.ColumnParcela.Name = "ColumnParcela"
        Me.ColumnParcela.ReadOnly = True
        Me.ColumnParcela.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnParcela.Width = 70
        '
        'ColumnValorAtual
        '
        Me.ColumnValorAtual.HeaderText = "Valor atual"
        Me.ColumnValorAtual.Name = "ColumnValorAtual"
        Me.ColumnValorAtual.ReadOnly = True
        Me.ColumnValorAtual.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnValorAtual.Width = 100
        '
        'ColumnJuros
        '
        Me.ColumnJuros.HeaderText = "Juros"
        Me.ColumnJuros.Name = "ColumnJuros"
        Me.ColumnJuros.ReadOnly = True
        Me.ColumnJuros.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnJuros.Width = 95
        '
        'ColumnTotal
        '
        Me.ColumnTotal.HeaderText = "Total com juros"
        Me.ColumnTotal.Name = "ColumnTotal"
        Me.ColumnTotal.ReadOnly = True
        Me.ColumnTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTotal.Width = 105
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 220)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 19)
        Me.Label1.Text = "Valor atual"
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text1.Location = New System.Drawing.Point(8, 239)
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(140, 22)
        Me.Text1.TabIndex = 2
        Me.Text1.TabStop = False
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(158, 220)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 19)
        Me.Label2.Text = "Juros"
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text2.Location = New System.Drawing.Point(158, 239)
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.Size = New System.Drawing.Size(140, 22)
        Me.Text2.TabIndex = 3
        Me.Text2.TabStop = False
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(308, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 19)
        Me.Label3.Text = "Total a receber"
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.Location = New System.Drawing.Point(308, 239)
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.Size = New System.Drawing.Size(140, 22)
        Me.Text3.TabIndex = 4
        Me.Text3.TabStop = False
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Combo1)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Combo2)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Combo3)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Text4)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.DTPicker1)
        Me.Frame1.Location = New System.Drawing.Point(8, 270)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(590, 118)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Recebimento"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 19)
        Me.Label5.Text = "Forma de pagamento"
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Combo1.Location = New System.Drawing.Point(10, 37)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(200, 24)
        Me.Combo1.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(220, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(170, 19)
        Me.Label6.Text = "Banco"
        '
        'Combo2
        '
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Combo2.Location = New System.Drawing.Point(220, 37)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(170, 24)
        Me.Combo2.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(400, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(180, 19)
        Me.Label7.Text = "Conta"
        '
        'Combo3
        '
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Combo3.Location = New System.Drawing.Point(400, 37)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(180, 24)
        Me.Combo3.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 19)
        Me.Label8.Text = "Nº documento"
        '
        'Text4
        '
        Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text4.Location = New System.Drawing.Point(10, 85)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(200, 22)
        Me.Text4.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(220, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 19)
        Me.Label9.Text = "Data prevista"
        '
        'DTPicker1
        '
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTPicker1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.DTPicker1.Location = New System.Drawing.Point(220, 85)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(130, 22)
        Me.DTPicker1.TabIndex = 10
        '
        'Image1
        '
        Me.Image1.Location = New System.Drawing.Point(8, 397)
        Me.Image1.Name = "Image1"
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.Size = New System.Drawing.Size(16, 16)
        Me.Image1.TabStop = False
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(28, 396)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(400, 19)
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(436, 420)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(78, 27)
        Me.CmdOk.TabIndex = 11
        Me.CmdOk.Text = "&Confirmar"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'CmdSair
        '
        Me.CmdSair.Location = New System.Drawing.Point(520, 420)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.Size = New System.Drawing.Size(78, 27)
        Me.CmdSair.TabIndex = 12
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = True
        '
        'FrmBaixaContaReceberGrupo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(606, 456)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.CmdSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBaixaContaReceberGrupo"
        Me.ShowInTaskbar = False
        Me.Text = "Baixa de contas a receber em grupo"
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnVencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnParcela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValorAtual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnJuros As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents CmdSair As System.Windows.Forms.Button
End Class
