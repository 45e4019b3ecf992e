<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConciliacaoBancaria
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
        Dim CellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim CellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Picture2 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Command5 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.DTPicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Combo2 = New System.Windows.Forms.ComboBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.Grid1 = New System.Windows.Forms.DataGridView
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTPicker3 = New System.Windows.Forms.DateTimePicker
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Command4 = New System.Windows.Forms.Button
        Me.CmdSair = New System.Windows.Forms.Button
        Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCompensado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnDescricao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnData = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCompensacao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnTipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnDocto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnObs = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnPrevisao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Picture2.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.White
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture2.Controls.Add(Me.Label17)
        Me.Picture2.Location = New System.Drawing.Point(-2, -2)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(799, 47)
        Me.Picture2.TabIndex = 40
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(2, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(204, 29)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Conciliação bancária"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.Text = "Conta"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Text4
        '
        Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text4.Location = New System.Drawing.Point(70, 55)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(330, 22)
        Me.Text4.TabIndex = 20
        Me.Text4.ReadOnly = True
        Me.Text4.TabStop = False
        '
        'Command5
        '
        Me.Command5.Location = New System.Drawing.Point(402, 54)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(30, 25)
        Me.Command5.TabIndex = 0
        Me.Command5.Text = "..."
        Me.Command5.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(440, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.Text = "Período"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPicker1
        '
        Me.DTPicker1.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker1.Location = New System.Drawing.Point(504, 55)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(107, 22)
        Me.DTPicker1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(613, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 15)
        Me.Label3.Text = "a"
        '
        'DTPicker2
        '
        Me.DTPicker2.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker2.Location = New System.Drawing.Point(636, 55)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(107, 22)
        Me.DTPicker2.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 15)
        Me.Label4.Text = "Situação"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Combo2
        '
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo2.Location = New System.Drawing.Point(70, 83)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(160, 24)
        Me.Combo2.TabIndex = 3
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(236, 82)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(79, 25)
        Me.Command1.TabIndex = 4
        Me.Command1.Text = "&Localizar"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        CellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyle1.BackColor = System.Drawing.SystemColors.Control
        CellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid1.ColumnHeadersDefaultCellStyle = CellStyle1
        Me.Grid1.ColumnHeadersHeight = 21
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnCompensado, Me.ColumnDescricao, Me.ColumnData, Me.ColumnCompensacao, Me.ColumnValor, Me.ColumnTipo, Me.ColumnDocto, Me.ColumnObs, Me.ColumnPrevisao})
        CellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyle2.BackColor = System.Drawing.SystemColors.Window
        CellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        CellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.DefaultCellStyle = CellStyle2
        Me.Grid1.GridColor = System.Drawing.Color.Silver
        Me.Grid1.Location = New System.Drawing.Point(11, 115)
        Me.Grid1.MultiSelect = True
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid1.RowTemplate.Height = 19
        Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(850, 273)
        Me.Grid1.StandardTab = True
        Me.Grid1.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 399)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 15)
        Me.Label5.Text = "Data da compensação"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPicker3
        '
        Me.DTPicker3.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker3.Location = New System.Drawing.Point(150, 396)
        Me.DTPicker3.Name = "DTPicker3"
        Me.DTPicker3.Size = New System.Drawing.Size(107, 22)
        Me.DTPicker3.TabIndex = 6
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(263, 395)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(79, 25)
        Me.Command2.TabIndex = 7
        Me.Command2.Text = "&Compensar"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Location = New System.Drawing.Point(343, 395)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(79, 25)
        Me.Command3.TabIndex = 8
        Me.Command3.Text = "&Estornar"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(11, 424)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(850, 8)
        Me.Frame2.TabIndex = 21
        Me.Frame2.TabStop = False
        '
        'Command4
        '
        Me.Command4.Location = New System.Drawing.Point(11, 438)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(79, 25)
        Me.Command4.TabIndex = 9
        Me.Command4.Text = "&Imprimir"
        Me.Command4.UseVisualStyleBackColor = True
        '
        'CmdSair
        '
        Me.CmdSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSair.Location = New System.Drawing.Point(782, 438)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.Size = New System.Drawing.Size(79, 25)
        Me.CmdSair.TabIndex = 10
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = True
        '
        'ColumnCodigo
        '
        Me.ColumnCodigo.HeaderText = "Código"
        Me.ColumnCodigo.Name = "ColumnCodigo"
        Me.ColumnCodigo.ReadOnly = True
        Me.ColumnCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnCompensado
        '
        Me.ColumnCompensado.HeaderText = "Comp."
        Me.ColumnCompensado.Name = "ColumnCompensado"
        Me.ColumnCompensado.ReadOnly = True
        Me.ColumnCompensado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnDescricao
        '
        Me.ColumnDescricao.HeaderText = "Descrição"
        Me.ColumnDescricao.Name = "ColumnDescricao"
        Me.ColumnDescricao.ReadOnly = True
        Me.ColumnDescricao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnData
        '
        Me.ColumnData.HeaderText = "Lançamento"
        Me.ColumnData.Name = "ColumnData"
        Me.ColumnData.ReadOnly = True
        Me.ColumnData.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnCompensacao
        '
        Me.ColumnCompensacao.HeaderText = "Compensação"
        Me.ColumnCompensacao.Name = "ColumnCompensacao"
        Me.ColumnCompensacao.ReadOnly = True
        Me.ColumnCompensacao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnValor
        '
        Me.ColumnValor.HeaderText = "Valor"
        Me.ColumnValor.Name = "ColumnValor"
        Me.ColumnValor.ReadOnly = True
        Me.ColumnValor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnTipo
        '
        Me.ColumnTipo.HeaderText = "Tipo"
        Me.ColumnTipo.Name = "ColumnTipo"
        Me.ColumnTipo.ReadOnly = True
        Me.ColumnTipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnDocto
        '
        Me.ColumnDocto.HeaderText = "Docto"
        Me.ColumnDocto.Name = "ColumnDocto"
        Me.ColumnDocto.ReadOnly = True
        Me.ColumnDocto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnObs
        '
        Me.ColumnObs.HeaderText = "Observação"
        Me.ColumnObs.Name = "ColumnObs"
        Me.ColumnObs.ReadOnly = True
        Me.ColumnObs.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnPrevisao
        '
        Me.ColumnPrevisao.HeaderText = "Previsão"
        Me.ColumnPrevisao.Name = "ColumnPrevisao"
        Me.ColumnPrevisao.ReadOnly = True
        Me.ColumnPrevisao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FrmConciliacaoBancaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(872, 476)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DTPicker1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DTPicker2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Combo2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DTPicker3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.CmdSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConciliacaoBancaria"
        Me.ShowInTaskbar = False
        Me.Text = "Conciliação bancária"
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Command5 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTPicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Command4 As System.Windows.Forms.Button
    Friend WithEvents CmdSair As System.Windows.Forms.Button
    Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCompensado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDescricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCompensacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDocto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnObs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPrevisao As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class
