<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLocalizaChequePreCliente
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
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.DTPicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.Grid1 = New System.Windows.Forms.DataGridView
        Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCheque = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnBanco = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnRecebimento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnPrevisao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCompensacao = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnObs = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTPicker3 = New System.Windows.Forms.DateTimePicker
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Picture1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Location = New System.Drawing.Point(-3, -2)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(764, 45)
        Me.Picture1.TabIndex = 50
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(734, 29)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Cheques pré-datados de clientes"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 15)
        Me.Label1.Text = "Previsão"
        Me.Label1.TabIndex = 31
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPicker1
        '
        Me.DTPicker1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker1.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker1.Location = New System.Drawing.Point(79, 55)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(107, 22)
        Me.DTPicker1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(188, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 15)
        Me.Label2.Text = "a"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.TabIndex = 33
        '
        'DTPicker2
        '
        Me.DTPicker2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker2.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker2.Location = New System.Drawing.Point(210, 55)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(107, 22)
        Me.DTPicker2.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(320, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.Text = "Situação"
        Me.Label3.TabIndex = 35
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Combo1
        '
        Me.Combo1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Location = New System.Drawing.Point(383, 55)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(150, 24)
        Me.Combo1.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.Text = "Cliente"
        Me.Label4.TabIndex = 37
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Location = New System.Drawing.Point(79, 84)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(454, 22)
        Me.Text1.MaxLength = 60
        Me.Text1.TabIndex = 8
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(669, 83)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(79, 25)
        Me.Command1.Text = "&Localizar"
        Me.Command1.TabIndex = 9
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
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnCliente, Me.ColumnCheque, Me.ColumnBanco, Me.ColumnValor, Me.ColumnRecebimento, Me.ColumnPrevisao, Me.ColumnCompensacao, Me.ColumnObs})
        CellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyle2.BackColor = System.Drawing.SystemColors.Window
        CellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        CellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.DefaultCellStyle = CellStyle2
        Me.Grid1.GridColor = System.Drawing.Color.Silver
        Me.Grid1.Location = New System.Drawing.Point(6, 114)
        Me.Grid1.MultiSelect = True
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid1.RowTemplate.Height = 19
        Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(742, 270)
        Me.Grid1.StandardTab = True
        Me.Grid1.TabIndex = 10
        '
        'ColumnCodigo
        '
        Me.ColumnCodigo.HeaderText = "Código"
        Me.ColumnCodigo.Name = "ColumnCodigo"
        Me.ColumnCodigo.ReadOnly = True
        Me.ColumnCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnCliente
        '
        Me.ColumnCliente.HeaderText = "Cliente"
        Me.ColumnCliente.Name = "ColumnCliente"
        Me.ColumnCliente.ReadOnly = True
        Me.ColumnCliente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnCheque
        '
        Me.ColumnCheque.HeaderText = "Cheque"
        Me.ColumnCheque.Name = "ColumnCheque"
        Me.ColumnCheque.ReadOnly = True
        Me.ColumnCheque.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnBanco
        '
        Me.ColumnBanco.HeaderText = "Banco"
        Me.ColumnBanco.Name = "ColumnBanco"
        Me.ColumnBanco.ReadOnly = True
        Me.ColumnBanco.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnValor
        '
        Me.ColumnValor.HeaderText = "Valor"
        Me.ColumnValor.Name = "ColumnValor"
        Me.ColumnValor.ReadOnly = True
        Me.ColumnValor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnRecebimento
        '
        Me.ColumnRecebimento.HeaderText = "Recebido em"
        Me.ColumnRecebimento.Name = "ColumnRecebimento"
        Me.ColumnRecebimento.ReadOnly = True
        Me.ColumnRecebimento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnPrevisao
        '
        Me.ColumnPrevisao.HeaderText = "Previsão"
        Me.ColumnPrevisao.Name = "ColumnPrevisao"
        Me.ColumnPrevisao.ReadOnly = True
        Me.ColumnPrevisao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnCompensacao
        '
        Me.ColumnCompensacao.HeaderText = "Compensado em"
        Me.ColumnCompensacao.Name = "ColumnCompensacao"
        Me.ColumnCompensacao.ReadOnly = True
        Me.ColumnCompensacao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnObs
        '
        Me.ColumnObs.HeaderText = "Observação"
        Me.ColumnObs.Name = "ColumnObs"
        Me.ColumnObs.ReadOnly = True
        Me.ColumnObs.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Frame1
        '
        Me.Frame1.Location = New System.Drawing.Point(6, 389)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(742, 8)
        Me.Frame1.TabIndex = 41
        Me.Frame1.TabStop = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 406)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.Text = "Compensar em"
        Me.Label5.TabIndex = 42
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPicker3
        '
        Me.DTPicker3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker3.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker3.Location = New System.Drawing.Point(119, 403)
        Me.DTPicker3.Name = "DTPicker3"
        Me.DTPicker3.Size = New System.Drawing.Size(107, 22)
        Me.DTPicker3.TabIndex = 13
        '
        'Command3
        '
        Me.Command3.Location = New System.Drawing.Point(232, 402)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(120, 25)
        Me.Command3.Text = "&Compensar"
        Me.Command3.TabIndex = 14
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.Location = New System.Drawing.Point(669, 402)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(79, 25)
        Me.Command2.Text = "&Sair"
        Me.Command2.TabIndex = 15
        Me.Command2.UseVisualStyleBackColor = True
        '
        'FrmLocalizaChequePreCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(754, 437)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTPicker1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DTPicker2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DTPicker3)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLocalizaChequePreCliente"
        Me.ShowInTaskbar = False
        Me.Text = "Cheques pré-datados de clientes"
        Me.Picture1.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCheque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBanco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRecebimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPrevisao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCompensacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnObs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTPicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
#End Region
End Class
