<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDevolucaoConsignacao
    Inherits System.Windows.Forms.Form

	'Descartar substituições de formulários para limpar a lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose ( ByVal Disposing As Boolean )
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As ComponentModel.IContainer
	'OBSERVAÇÃO: o procedimento a seguir é exigido por Windows Form Designer
	'Pode ser modificado usando Windows Form Designer.
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent ( )
		Me.components = New System.ComponentModel.Container
		Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FrmDevolucaoConsignacao))
		Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.Label17 = New System.Windows.Forms.Label
		Me.CmdOk = New System.Windows.Forms.Button
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Text5 = New System.Windows.Forms.TextBox
		Me.Text4 = New System.Windows.Forms.TextBox
		Me.Text12 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Text3 = New System.Windows.Forms.TextBox
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.Picture1 = New System.Windows.Forms.Panel
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Grid1 = New System.Windows.Forms.DataGridView
		Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnNome = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnData = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnPeca = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnHaver = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnFaturamento = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnFuncionario = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnTotalGeral = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnCodigoPeca = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ColumnFunc = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.button3 = New System.Windows.Forms.Button
		Me.button2 = New System.Windows.Forms.Button
		Me.button1 = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.Command1 = New System.Windows.Forms.Button
		Me.Frame3 = New System.Windows.Forms.Panel
		Me.Check1 = New System.Windows.Forms.CheckBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Text14 = New System.Windows.Forms.TextBox
		Me.Text8 = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Frame4.SuspendLayout
		Me.Picture1.SuspendLayout
		Me.Frame2.SuspendLayout
		CType(Me.Grid1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.Frame3.SuspendLayout
		Me.Frame1.SuspendLayout
		Me.SuspendLayout
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.ImageList1.Images.SetKeyName(0, "")
		Me.ImageList1.Images.SetKeyName(1, "")
		Me.ImageList1.Images.SetKeyName(2, "")
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(12, 100)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(331, 16)
		Me.Label17.TabIndex = 34
		Me.Label17.Text = "Sem movimento de venda"
		'
		'CmdOk
		'
		Me.CmdOk.BackColor = System.Drawing.SystemColors.Control
		Me.CmdOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdOk.Location = New System.Drawing.Point(744, 493)
		Me.CmdOk.Name = "CmdOk"
		Me.CmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdOk.Size = New System.Drawing.Size(79, 25)
		Me.CmdOk.TabIndex = 32
		Me.CmdOk.Text = "&Sair"
		Me.CmdOk.UseVisualStyleBackColor = false
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.Label17)
		Me.Frame4.Controls.Add(Me.Label22)
		Me.Frame4.Controls.Add(Me.Label21)
		Me.Frame4.Controls.Add(Me.Label20)
		Me.Frame4.Controls.Add(Me.Label19)
		Me.Frame4.Controls.Add(Me.Label18)
		Me.Frame4.Controls.Add(Me.Label15)
		Me.Frame4.Controls.Add(Me.Label7)
		Me.Frame4.Controls.Add(Me.Label8)
		Me.Frame4.Controls.Add(Me.Label9)
		Me.Frame4.Controls.Add(Me.Label14)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(453, 50)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(370, 127)
		Me.Frame4.TabIndex = 33
		Me.Frame4.TabStop = false
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
		Me.Label22.Location = New System.Drawing.Point(136, 84)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(207, 16)
		Me.Label22.TabIndex = 33
		Me.Label22.Text = "Peças selecionadas:"
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(12, 84)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(121, 16)
		Me.Label21.TabIndex = 32
		Me.Label21.Text = "Peças selecionadas:"
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
		Me.Label20.Location = New System.Drawing.Point(136, 20)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(199, 16)
		Me.Label20.TabIndex = 31
		Me.Label20.Text = "Total de peças:"
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
		Me.Label19.Location = New System.Drawing.Point(136, 36)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(207, 16)
		Me.Label19.TabIndex = 30
		Me.Label19.Text = "Peças devolvidas:"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
		Me.Label18.Location = New System.Drawing.Point(136, 52)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(207, 16)
		Me.Label18.TabIndex = 29
		Me.Label18.Text = "Peças vendidas:"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
		Me.Label15.Location = New System.Drawing.Point(136, 68)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(207, 16)
		Me.Label15.TabIndex = 28
		Me.Label15.Text = "Peças selecionadas:"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(12, 20)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(121, 16)
		Me.Label7.TabIndex = 27
		Me.Label7.Text = "Total de peças:"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(12, 36)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(121, 16)
		Me.Label8.TabIndex = 26
		Me.Label8.Text = "Peças devolvidas:"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(12, 52)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(121, 16)
		Me.Label9.TabIndex = 25
		Me.Label9.Text = "Peças vendidas:"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(12, 68)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(121, 16)
		Me.Label14.TabIndex = 24
		Me.Label14.Text = "Peças aguardando:"
		'
		'Text5
		'
		Me.Text5.AcceptsReturn = true
		Me.Text5.BackColor = System.Drawing.SystemColors.Window
		Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text5.Enabled = false
		Me.Text5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text5.Location = New System.Drawing.Point(84, 42)
		Me.Text5.MaxLength = 0
		Me.Text5.Name = "Text5"
		Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text5.Size = New System.Drawing.Size(55, 22)
		Me.Text5.TabIndex = 37
		Me.Text5.TabStop = false
		Me.Text5.Tag = "*"
		Me.Text5.Text = "Text5"
		'
		'Text4
		'
		Me.Text4.AcceptsReturn = true
		Me.Text4.BackColor = System.Drawing.Color.White
		Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text4.Location = New System.Drawing.Point(495, 280)
		Me.Text4.MaxLength = 50
		Me.Text4.Name = "Text4"
		Me.Text4.ReadOnly = true
		Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text4.Size = New System.Drawing.Size(118, 22)
		Me.Text4.TabIndex = 35
		Me.Text4.TabStop = false
		Me.Text4.Text = "Text4"
		'
		'Text12
		'
		Me.Text12.AcceptsReturn = true
		Me.Text12.BackColor = System.Drawing.Color.Yellow
		Me.Text12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text12.Location = New System.Drawing.Point(691, 280)
		Me.Text12.MaxLength = 50
		Me.Text12.Name = "Text12"
		Me.Text12.ReadOnly = true
		Me.Text12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text12.Size = New System.Drawing.Size(118, 22)
		Me.Text12.TabIndex = 16
		Me.Text12.TabStop = false
		Me.Text12.Text = "Text12"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(437, 284)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(57, 15)
		Me.Label2.TabIndex = 36
		Me.Label2.Text = "Total sel."
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Text3
		'
		Me.Text3.AcceptsReturn = true
		Me.Text3.BackColor = System.Drawing.SystemColors.Window
		Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text3.Enabled = false
		Me.Text3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.Location = New System.Drawing.Point(84, 94)
		Me.Text3.MaxLength = 0
		Me.Text3.Name = "Text3"
		Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text3.Size = New System.Drawing.Size(343, 22)
		Me.Text3.TabIndex = 14
		Me.Text3.TabStop = false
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
		Me.Text1.Location = New System.Drawing.Point(84, 12)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(363, 22)
		Me.Text1.TabIndex = 1
		Me.Text1.Text = "Text1"
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.White
		Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture1.Controls.Add(Me.Label16)
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(-4, -3)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(881, 51)
		Me.Picture1.TabIndex = 29
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(10, 9)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(327, 29)
		Me.Label16.TabIndex = 4
		Me.Label16.Text = "Devolução de condicional"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(620, 284)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(68, 15)
		Me.Label10.TabIndex = 17
		Me.Label10.Text = "Valor total:"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.Grid1)
		Me.Frame2.Controls.Add(Me.button3)
		Me.Frame2.Controls.Add(Me.button2)
		Me.Frame2.Controls.Add(Me.button1)
		Me.Frame2.Controls.Add(Me.Text4)
		Me.Frame2.Controls.Add(Me.Text12)
		Me.Frame2.Controls.Add(Me.Text1)
		Me.Frame2.Controls.Add(Me.Label2)
		Me.Frame2.Controls.Add(Me.Label10)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(6, 177)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(817, 310)
		Me.Frame2.TabIndex = 31
		Me.Frame2.TabStop = false
		'
		'Grid1
		'
		Me.Grid1.AllowUserToAddRows = false
		Me.Grid1.AllowUserToDeleteRows = false
		Me.Grid1.AllowUserToResizeRows = false
		Me.Grid1.BackgroundColor = System.Drawing.SystemColors.Control
		Me.Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
		Me.Grid1.ColumnHeadersHeight = 21
		Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnNome, Me.ColumnData, Me.ColumnPeca, Me.ColumnTotal, Me.ColumnHaver, Me.ColumnFaturamento, Me.ColumnFuncionario, Me.ColumnTotalGeral, Me.ColumnCodigoPeca, Me.ColumnFunc})
		DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid1.DefaultCellStyle = DataGridViewCellStyle6
		Me.Grid1.GridColor = System.Drawing.Color.Silver
		Me.Grid1.Location = New System.Drawing.Point(7, 39)
		Me.Grid1.MultiSelect = false
		Me.Grid1.Name = "Grid1"
		Me.Grid1.ReadOnly = true
		Me.Grid1.RowHeadersVisible = false
		Me.Grid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
		Me.Grid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
		Me.Grid1.RowTemplate.Height = 19
		Me.Grid1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.Grid1.Size = New System.Drawing.Size(802, 234)
		Me.Grid1.StandardTab = true
		Me.Grid1.TabIndex = 68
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
		Me.ColumnNome.HeaderText = "Sel."
		Me.ColumnNome.Name = "ColumnNome"
		Me.ColumnNome.ReadOnly = true
		Me.ColumnNome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnData
		'
		Me.ColumnData.HeaderText = "Ref."
		Me.ColumnData.Name = "ColumnData"
		Me.ColumnData.ReadOnly = true
		Me.ColumnData.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnPeca
		'
		Me.ColumnPeca.HeaderText = "Cód. de barras"
		Me.ColumnPeca.Name = "ColumnPeca"
		Me.ColumnPeca.ReadOnly = true
		Me.ColumnPeca.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnTotal
		'
		Me.ColumnTotal.HeaderText = "Peça"
		Me.ColumnTotal.Name = "ColumnTotal"
		Me.ColumnTotal.ReadOnly = true
		Me.ColumnTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnHaver
		'
		Me.ColumnHaver.HeaderText = "Devolução"
		Me.ColumnHaver.Name = "ColumnHaver"
		Me.ColumnHaver.ReadOnly = true
		Me.ColumnHaver.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnFaturamento
		'
		Me.ColumnFaturamento.HeaderText = "Qtde."
		Me.ColumnFaturamento.Name = "ColumnFaturamento"
		Me.ColumnFaturamento.ReadOnly = true
		Me.ColumnFaturamento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.ColumnFaturamento.Visible = false
		'
		'ColumnFuncionario
		'
		Me.ColumnFuncionario.HeaderText = "Unitário"
		Me.ColumnFuncionario.Name = "ColumnFuncionario"
		Me.ColumnFuncionario.ReadOnly = true
		Me.ColumnFuncionario.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.ColumnFuncionario.Visible = false
		'
		'ColumnTotalGeral
		'
		Me.ColumnTotalGeral.HeaderText = "Total"
		Me.ColumnTotalGeral.Name = "ColumnTotalGeral"
		Me.ColumnTotalGeral.ReadOnly = true
		Me.ColumnTotalGeral.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'ColumnCodigoPeca
		'
		Me.ColumnCodigoPeca.HeaderText = "Codigo da peca"
		Me.ColumnCodigoPeca.Name = "ColumnCodigoPeca"
		Me.ColumnCodigoPeca.ReadOnly = true
		Me.ColumnCodigoPeca.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.ColumnCodigoPeca.Visible = false
		'
		'ColumnFunc
		'
		Me.ColumnFunc.HeaderText = "Funcionário"
		Me.ColumnFunc.Name = "ColumnFunc"
		Me.ColumnFunc.ReadOnly = true
		Me.ColumnFunc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'button3
		'
		Me.button3.FlatAppearance.BorderSize = 0
		Me.button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.button3.Image = CType(resources.GetObject("button3.Image"),System.Drawing.Image)
		Me.button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.button3.Location = New System.Drawing.Point(153, 280)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(74, 22)
		Me.button3.TabIndex = 67
		Me.button3.TabStop = false
		Me.button3.Text = "&Vender"
		Me.button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.button3.UseVisualStyleBackColor = true
		'
		'button2
		'
		Me.button2.FlatAppearance.BorderSize = 0
		Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.button2.Image = CType(resources.GetObject("button2.Image"),System.Drawing.Image)
		Me.button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.button2.Location = New System.Drawing.Point(80, 280)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(74, 22)
		Me.button2.TabIndex = 66
		Me.button2.TabStop = false
		Me.button2.Text = "&Estornar"
		Me.button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.button2.UseVisualStyleBackColor = true
		'
		'button1
		'
		Me.button1.FlatAppearance.BorderSize = 0
		Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.button1.Image = CType(resources.GetObject("button1.Image"),System.Drawing.Image)
		Me.button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.button1.Location = New System.Drawing.Point(7, 280)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(74, 22)
		Me.button1.TabIndex = 65
		Me.button1.TabStop = false
		Me.button1.Text = "&Devolver"
		Me.button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.button1.UseVisualStyleBackColor = true
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(7, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(76, 15)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = "Identificação"
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(196, 16)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(26, 22)
		Me.Command1.TabIndex = 21
		Me.Command1.TabStop = false
		Me.Command1.Text = "..."
		Me.Command1.UseVisualStyleBackColor = false
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Check1)
		Me.Frame3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(228, 13)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(123, 27)
		Me.Frame3.TabIndex = 19
		'
		'Check1
		'
		Me.Check1.BackColor = System.Drawing.SystemColors.Control
		Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check1.Location = New System.Drawing.Point(6, 7)
		Me.Check1.Name = "Check1"
		Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check1.Size = New System.Drawing.Size(97, 16)
		Me.Check1.TabIndex = 20
		Me.Check1.TabStop = false
		Me.Check1.Text = "Concluída"
		Me.Check1.UseVisualStyleBackColor = false
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = true
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Enabled = false
		Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(84, 68)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(343, 22)
		Me.Text2.TabIndex = 12
		Me.Text2.TabStop = false
		Me.Text2.Tag = "*"
		Me.Text2.Text = "Text2"
		'
		'Text14
		'
		Me.Text14.AcceptsReturn = true
		Me.Text14.BackColor = System.Drawing.SystemColors.Window
		Me.Text14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text14.Location = New System.Drawing.Point(84, 16)
		Me.Text14.MaxLength = 0
		Me.Text14.Name = "Text14"
		Me.Text14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text14.Size = New System.Drawing.Size(107, 22)
		Me.Text14.TabIndex = 0
		Me.Text14.Tag = "*"
		Me.Text14.Text = "Text14"
		'
		'Text8
		'
		Me.Text8.AcceptsReturn = true
		Me.Text8.BackColor = System.Drawing.SystemColors.Window
		Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text8.Enabled = false
		Me.Text8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Text8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text8.Location = New System.Drawing.Point(140, 42)
		Me.Text8.MaxLength = 0
		Me.Text8.Name = "Text8"
		Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text8.Size = New System.Drawing.Size(287, 22)
		Me.Text8.TabIndex = 6
		Me.Text8.TabStop = false
		Me.Text8.Tag = "*"
		Me.Text8.Text = "Text8"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(10, 98)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(72, 15)
		Me.Label5.TabIndex = 15
		Me.Label5.Text = "Devolução"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(10, 72)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(72, 15)
		Me.Label3.TabIndex = 13
		Me.Label3.Text = "Funcionário"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Text5)
		Me.Frame1.Controls.Add(Me.Command1)
		Me.Frame1.Controls.Add(Me.Frame3)
		Me.Frame1.Controls.Add(Me.Text3)
		Me.Frame1.Controls.Add(Me.Text2)
		Me.Frame1.Controls.Add(Me.Text14)
		Me.Frame1.Controls.Add(Me.Text8)
		Me.Frame1.Controls.Add(Me.Label5)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label12)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(6, 50)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(441, 127)
		Me.Frame1.TabIndex = 30
		Me.Frame1.TabStop = false
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(10, 20)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(72, 15)
		Me.Label12.TabIndex = 8
		Me.Label12.Text = "Código"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(10, 46)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(72, 15)
		Me.Label4.TabIndex = 7
		Me.Label4.Text = "Cliente"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'FrmDevolucaoConsignacao
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.CmdOk
		Me.ClientSize = New System.Drawing.Size(839, 536)
		Me.Controls.Add(Me.CmdOk)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = true
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "FrmDevolucaoConsignacao"
		Me.ShowInTaskbar = false
		Me.Text = "Devolução"
		Me.Frame4.ResumeLayout(false)
		Me.Picture1.ResumeLayout(false)
		Me.Frame2.ResumeLayout(false)
		Me.Frame2.PerformLayout
		CType(Me.Grid1,System.ComponentModel.ISupportInitialize).EndInit
		Me.Frame3.ResumeLayout(false)
		Me.Frame1.ResumeLayout(false)
		Me.Frame1.PerformLayout
		Me.ResumeLayout(false)

End Sub
	Friend WithEvents ColumnFunc As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnCodigoPeca As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnTotalGeral As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnFuncionario As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnFaturamento As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnHaver As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnTotal As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnPeca As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnData As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnNome As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ColumnCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
	Friend WithEvents button1 As System.Windows.Forms.Button
	Friend WithEvents button2 As System.Windows.Forms.Button
	Friend WithEvents button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Text14 As System.Windows.Forms.TextBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Frame3 As System.Windows.Forms.Panel
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text12 As System.Windows.Forms.TextBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
