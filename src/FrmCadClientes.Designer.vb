<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCadClientes
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents _SSTab1_TabPage0 As TabPage
    Friend WithEvents dataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Grid2 As DataGridView
    Friend WithEvents Image1 As PictureBox
    Friend WithEvents Label32 As Label
    Friend WithEvents ColumnCodigo As DataGridViewTextBoxColumn
    Friend WithEvents ColumnNome As DataGridViewTextBoxColumn
    Friend WithEvents _Toolbar1_Button3 As ToolStripButton
    Friend WithEvents _Toolbar1_Button2 As ToolStripButton
    Friend WithEvents _Toolbar1_Button1 As ToolStripButton
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Toolbar1 As ToolStrip
    Friend WithEvents Label35 As Label
    Friend WithEvents ColumnEndereco As DataGridViewTextBoxColumn
    Friend WithEvents Label36 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Combo2 As ComboBox
    Friend WithEvents Text19 As TextBox
    Friend WithEvents Text17 As TextBox
    Friend WithEvents Text39 As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Text10 As TextBox
    Friend WithEvents Text16 As TextBox
    Friend WithEvents Text25 As TextBox
    Friend WithEvents Text14 As TextBox
    Friend WithEvents Check1 As CheckBox
    Friend WithEvents Check2 As CheckBox
    Friend WithEvents Text13 As TextBox
    Friend WithEvents Text24 As TextBox
    Friend WithEvents Text23 As TextBox
    Friend WithEvents Text20 As TextBox
    Friend WithEvents Text12 As TextBox
    Friend WithEvents Text3 As TextBox
    Friend WithEvents Textcidade As TextBox
    Friend WithEvents Command1 As Button
    Friend WithEvents Text4 As TextBox
    Friend WithEvents Text5 As TextBox
    Friend WithEvents Text6 As TextBox
    Friend WithEvents Text7 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents _SSTab1_TabPage1 As TabPage
    Friend WithEvents Text27 As TextBox
    Friend WithEvents Command2 As Button
    Friend WithEvents Command3 As Button
    Friend WithEvents Text28 As TextBox
    Friend WithEvents Text30 As TextBox
    Friend WithEvents Text29 As TextBox
    Friend WithEvents TextBox2 As TextBox
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text39 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Text20 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Textcidade = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Text19 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Text30 = New System.Windows.Forms.TextBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Text15 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Text17 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Text18 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Text25 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Text27 = New System.Windows.Forms.TextBox()
        Me.Toolbar2 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar2_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar2_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar2_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Image5 = New System.Windows.Forms.PictureBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar1_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.ColumnCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnEndereco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Toolbar3 = New System.Windows.Forms.ToolStrip()
        Me._Toolbar3_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar3_Button2 = New System.Windows.Forms.ToolStripButton()
        Me._Toolbar3_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Grid3 = New System.Windows.Forms.DataGridView()
        Me.dataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnIdade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Text21 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Text22 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Text23 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Text24 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Text26 = New System.Windows.Forms.TextBox()
        Me.label38 = New System.Windows.Forms.Label()
        Me.Text28 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Text29 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.textBox1 = New System.Windows.Forms.TextBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.CmdSair = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.DialogoOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me._SSTab1_TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.Text = "Código"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.TabIndex = 101
        '
        'Text11
        '
        Me.Text11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text11.Location = New System.Drawing.Point(120, 15)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(90, 22)
        Me.Text11.Enabled = False
        Me.Text11.TabStop = False
        Me.Text11.TabIndex = 102
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(230, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 15)
        Me.Label2.Text = "Cadastro"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.TabIndex = 103
        '
        'Text39
        '
        Me.Text39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text39.Location = New System.Drawing.Point(315, 15)
        Me.Text39.Name = "Text39"
        Me.Text39.Size = New System.Drawing.Size(90, 22)
        Me.Text39.Enabled = False
        Me.Text39.TabStop = False
        Me.Text39.TabIndex = 104
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 15)
        Me.Label8.Text = "Nome"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.TabIndex = 105
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Location = New System.Drawing.Point(120, 41)
        Me.Text1.MaxLength = 60
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(440, 22)
        Me.Text1.Tag = "*"
        Me.Text1.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 15)
        Me.Label9.Text = "Razão social"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.TabIndex = 107
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.Location = New System.Drawing.Point(120, 67)
        Me.Text2.MaxLength = 60
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(440, 22)
        Me.Text2.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 15)
        Me.Label10.Text = "Pessoa"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.TabIndex = 109
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.Items.AddRange(New Object() {"Física", "Jurídica"})
        Me.Combo1.Location = New System.Drawing.Point(120, 93)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(120, 24)
        Me.Combo1.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 15)
        Me.Label11.Text = "CPF/CNPJ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.TabIndex = 111
        '
        'Text8
        '
        Me.Text8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text8.Location = New System.Drawing.Point(120, 119)
        Me.Text8.MaxLength = 18
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(160, 22)
        Me.Text8.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 15)
        Me.Label12.Text = "RG/IE"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.TabIndex = 113
        '
        'Text9
        '
        Me.Text9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text9.Location = New System.Drawing.Point(120, 145)
        Me.Text9.MaxLength = 20
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(160, 22)
        Me.Text9.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 174)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 15)
        Me.Label17.Text = "Nascimento"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.TabIndex = 115
        '
        'Text16
        '
        Me.Text16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text16.Location = New System.Drawing.Point(120, 171)
        Me.Text16.MaxLength = 10
        Me.Text16.Name = "Text16"
        Me.Text16.Size = New System.Drawing.Size(90, 22)
        Me.Text16.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 200)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 15)
        Me.Label18.Text = "Sexo"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.TabIndex = 117
        '
        'Combo2
        '
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo2.Items.AddRange(New Object() {"Feminino", "Masculino"})
        Me.Combo2.Location = New System.Drawing.Point(120, 197)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(120, 24)
        Me.Combo2.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 226)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 15)
        Me.Label19.Text = "Profissão"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.TabIndex = 119
        '
        'Text20
        '
        Me.Text20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text20.Location = New System.Drawing.Point(120, 223)
        Me.Text20.MaxLength = 40
        Me.Text20.Name = "Text20"
        Me.Text20.Size = New System.Drawing.Size(300, 22)
        Me.Text20.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 252)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 15)
        Me.Label20.Text = "Estado civil"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.TabIndex = 121
        '
        'Combo4
        '
        Me.Combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo4.Items.AddRange(New Object() {"Solteiro(a)", "Casado(a)", "Divorciado(a)", "Viúvo(a)", "Outro"})
        Me.Combo4.Location = New System.Drawing.Point(120, 249)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.Size = New System.Drawing.Size(160, 24)
        Me.Combo4.TabIndex = 8
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(284, 121)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(15, 18)
        Me.Label40.Text = "*"
        Me.Label40.TabIndex = 140
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 15)
        Me.Label3.Text = "Endereço"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.TabIndex = 124
        '
        'Text4
        '
        Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text4.Location = New System.Drawing.Point(120, 15)
        Me.Text4.MaxLength = 60
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(360, 22)
        Me.Text4.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(485, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 15)
        Me.Label4.Text = "Número"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.TabIndex = 126
        '
        'Text5
        '
        Me.Text5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text5.Location = New System.Drawing.Point(550, 15)
        Me.Text5.MaxLength = 10
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(80, 22)
        Me.Text5.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.Text = "Bairro"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.TabIndex = 128
        '
        'Text6
        '
        Me.Text6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text6.Location = New System.Drawing.Point(120, 41)
        Me.Text6.MaxLength = 40
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(250, 22)
        Me.Text6.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 15)
        Me.Label6.Text = "Cidade"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.TabIndex = 130
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.Location = New System.Drawing.Point(120, 67)
        Me.Text3.MaxLength = 9
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(60, 22)
        Me.Text3.Tag = "*"
        Me.Text3.TabIndex = 3
        '
        'Textcidade
        '
        Me.Textcidade.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Textcidade.Location = New System.Drawing.Point(183, 67)
        Me.Textcidade.Name = "Textcidade"
        Me.Textcidade.Size = New System.Drawing.Size(300, 22)
        Me.Textcidade.Enabled = False
        Me.Textcidade.TabStop = False
        Me.Textcidade.TabIndex = 132
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(486, 66)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(80, 25)
        Me.Command1.Text = "Procurar"
        Me.Command1.TabStop = False
        Me.Command1.TabIndex = 4
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 15)
        Me.Label7.Text = "CEP"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.TabIndex = 134
        '
        'Text7
        '
        Me.Text7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text7.Location = New System.Drawing.Point(120, 93)
        Me.Text7.MaxLength = 10
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(100, 22)
        Me.Text7.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 122)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 15)
        Me.Label13.Text = "Telefone"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.TabIndex = 136
        '
        'Text10
        '
        Me.Text10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text10.Location = New System.Drawing.Point(120, 119)
        Me.Text10.MaxLength = 20
        Me.Text10.Name = "Text10"
        Me.Text10.Size = New System.Drawing.Size(150, 22)
        Me.Text10.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 148)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 15)
        Me.Label14.Text = "Celular"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.TabIndex = 138
        '
        'Text12
        '
        Me.Text12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text12.Location = New System.Drawing.Point(120, 145)
        Me.Text12.MaxLength = 20
        Me.Text12.Name = "Text12"
        Me.Text12.Size = New System.Drawing.Size(150, 22)
        Me.Text12.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 174)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 15)
        Me.Label15.Text = "Fone trabalho"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.TabIndex = 140
        '
        'Text14
        '
        Me.Text14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text14.Location = New System.Drawing.Point(120, 171)
        Me.Text14.MaxLength = 20
        Me.Text14.Name = "Text14"
        Me.Text14.Size = New System.Drawing.Size(150, 22)
        Me.Text14.TabIndex = 8
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 200)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 15)
        Me.Label21.Text = "E-mail"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.TabIndex = 142
        '
        'Text13
        '
        Me.Text13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text13.Location = New System.Drawing.Point(120, 197)
        Me.Text13.MaxLength = 80
        Me.Text13.Name = "Text13"
        Me.Text13.Size = New System.Drawing.Size(360, 22)
        Me.Text13.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 15)
        Me.Label22.Text = "Limite de crédito"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.TabIndex = 144
        '
        'Text19
        '
        Me.Text19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text19.Location = New System.Drawing.Point(120, 15)
        Me.Text19.MaxLength = 15
        Me.Text19.Name = "Text19"
        Me.Text19.Size = New System.Drawing.Size(120, 22)
        Me.Text19.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 15)
        Me.Label23.Text = "Juros (%)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label23.TabIndex = 146
        '
        'Text30
        '
        Me.Text30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text30.Location = New System.Drawing.Point(120, 41)
        Me.Text30.MaxLength = 8
        Me.Text30.Name = "Text30"
        Me.Text30.Size = New System.Drawing.Size(80, 22)
        Me.Text30.TabIndex = 1
        '
        'Check1
        '
        Me.Check1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.Location = New System.Drawing.Point(120, 67)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(250, 20)
        Me.Check1.Text = "Cobrar juros"
        Me.Check1.TabIndex = 2
        '
        'Check2
        '
        Me.Check2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check2.Location = New System.Drawing.Point(120, 93)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(250, 20)
        Me.Check2.Text = "Sair no relatório de cobrança"
        Me.Check2.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 122)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 15)
        Me.Label24.Text = "Dia de vencimento"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.TabIndex = 150
        '
        'Text15
        '
        Me.Text15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text15.Location = New System.Drawing.Point(120, 119)
        Me.Text15.MaxLength = 2
        Me.Text15.Name = "Text15"
        Me.Text15.Size = New System.Drawing.Size(50, 22)
        Me.Text15.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 148)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 15)
        Me.Label25.Text = "Situação"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.TabIndex = 152
        '
        'Combo3
        '
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo3.Location = New System.Drawing.Point(120, 145)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(200, 24)
        Me.Combo3.TabIndex = 5
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 174)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 15)
        Me.Label26.Text = "Classificação"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.TabIndex = 154
        '
        'Text17
        '
        Me.Text17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text17.Location = New System.Drawing.Point(120, 171)
        Me.Text17.MaxLength = 30
        Me.Text17.Name = "Text17"
        Me.Text17.Size = New System.Drawing.Size(200, 22)
        Me.Text17.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 200)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 15)
        Me.Label27.Text = "Última compra"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.TabIndex = 156
        '
        'Text18
        '
        Me.Text18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text18.Location = New System.Drawing.Point(120, 197)
        Me.Text18.MaxLength = 10
        Me.Text18.Name = "Text18"
        Me.Text18.Size = New System.Drawing.Size(90, 22)
        Me.Text18.TabIndex = 7
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, 226)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 15)
        Me.Label28.Text = "Saldo credor"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.TabIndex = 158
        '
        'Text25
        '
        Me.Text25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text25.Location = New System.Drawing.Point(120, 223)
        Me.Text25.Name = "Text25"
        Me.Text25.Size = New System.Drawing.Size(120, 22)
        Me.Text25.TabStop = False
        Me.Text25.TabIndex = 159
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 15)
        Me.Label30.Text = "Observações"
        Me.Label30.TabIndex = 160
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(6, 35)
        Me.TextBox2.MaxLength = 255
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(360, 22)
        Me.TextBox2.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(380, 18)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 15)
        Me.Label29.Text = "Foto"
        Me.Label29.TabIndex = 162
        '
        'Image1
        '
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image1.Location = New System.Drawing.Point(380, 35)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(250, 220)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Image1.TabStop = False
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(380, 261)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(120, 25)
        Me.Command2.Text = "Procurar foto"
        Me.Command2.TabIndex = 1
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Location = New System.Drawing.Point(510, 261)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(120, 25)
        Me.Command3.Text = "Remover foto"
        Me.Command3.TabIndex = 2
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Text27
        '
        Me.Text27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text27.Location = New System.Drawing.Point(6, 261)
        Me.Text27.MaxLength = 255
        Me.Text27.Name = "Text27"
        Me.Text27.Size = New System.Drawing.Size(100, 22)
        Me.Text27.Visible = False
        Me.Text27.TabIndex = 3
        '
        'Toolbar2
        '
        Me.Toolbar2.Dock = System.Windows.Forms.DockStyle.None
        Me.Toolbar2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar2_Button1, Me._Toolbar2_Button2, Me._Toolbar2_Button3})
        Me.Toolbar2.Location = New System.Drawing.Point(6, 6)
        Me.Toolbar2.Name = "Toolbar2"
        Me.Toolbar2.TabIndex = 217
        '
        '_Toolbar2_Button1
        '
        Me._Toolbar2_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar2_Button1.Name = "_Toolbar2_Button1"
        Me._Toolbar2_Button1.Text = "Incluir"
        '
        '_Toolbar2_Button2
        '
        Me._Toolbar2_Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar2_Button2.Name = "_Toolbar2_Button2"
        Me._Toolbar2_Button2.Text = "Alterar"
        '
        '_Toolbar2_Button3
        '
        Me._Toolbar2_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar2_Button3.Name = "_Toolbar2_Button3"
        Me._Toolbar2_Button3.Text = "Excluir"
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.ReadOnly = True
        Me.dataGridViewTextBoxColumn1.Width = 70
        '
        'dataGridViewTextBoxColumn2
        '
        Me.dataGridViewTextBoxColumn2.HeaderText = "Nome"
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn2.ReadOnly = True
        Me.dataGridViewTextBoxColumn2.Width = 330
        '
        'dataGridViewTextBoxColumn3
        '
        Me.dataGridViewTextBoxColumn3.HeaderText = "Parentesco"
        Me.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3"
        Me.dataGridViewTextBoxColumn3.ReadOnly = True
        Me.dataGridViewTextBoxColumn3.Width = 200
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.AllowUserToResizeRows = False
        Me.Grid2.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn2, Me.dataGridViewTextBoxColumn3})
        Me.Grid2.Location = New System.Drawing.Point(6, 34)
        Me.Grid2.MultiSelect = False
        Me.Grid2.Name = "Grid2"
        Me.Grid2.ReadOnly = True
        Me.Grid2.RowHeadersVisible = False
        Me.Grid2.RowTemplate.Height = 19
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.Size = New System.Drawing.Size(624, 210)
        Me.Grid2.StandardTab = True
        Me.Grid2.TabIndex = 0
        '
        'Image5
        '
        Me.Image5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Image5.Location = New System.Drawing.Point(6, 252)
        Me.Image5.Name = "Image5"
        Me.Image5.Size = New System.Drawing.Size(20, 20)
        Me.Image5.TabStop = False
        '
        'Label37
        '
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(30, 255)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(200, 15)
        Me.Label37.Text = "Imprimir autorização"
        Me.Label37.TabIndex = 160
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(200, 15)
        Me.Label31.Text = "Referências"
        Me.Label31.TabIndex = 177
        '
        'Toolbar1
        '
        Me.Toolbar1.Dock = System.Windows.Forms.DockStyle.None
        Me.Toolbar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me._Toolbar1_Button2, Me._Toolbar1_Button3})
        Me.Toolbar1.Location = New System.Drawing.Point(6, 20)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.TabIndex = 228
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Text = "Incluir"
        '
        '_Toolbar1_Button2
        '
        Me._Toolbar1_Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar1_Button2.Name = "_Toolbar1_Button2"
        Me._Toolbar1_Button2.Text = "Alterar"
        '
        '_Toolbar1_Button3
        '
        Me._Toolbar1_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar1_Button3.Name = "_Toolbar1_Button3"
        Me._Toolbar1_Button3.Text = "Excluir"
        '
        'ColumnCodigo
        '
        Me.ColumnCodigo.HeaderText = "Código"
        Me.ColumnCodigo.Name = "ColumnCodigo"
        Me.ColumnCodigo.ReadOnly = True
        Me.ColumnCodigo.Width = 70
        '
        'ColumnNome
        '
        Me.ColumnNome.HeaderText = "Nome"
        Me.ColumnNome.Name = "ColumnNome"
        Me.ColumnNome.ReadOnly = True
        Me.ColumnNome.Width = 330
        '
        'ColumnEndereco
        '
        Me.ColumnEndereco.HeaderText = "Telefone"
        Me.ColumnEndereco.Name = "ColumnEndereco"
        Me.ColumnEndereco.ReadOnly = True
        Me.ColumnEndereco.Width = 200
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCodigo, Me.ColumnNome, Me.ColumnEndereco})
        Me.Grid1.Location = New System.Drawing.Point(6, 46)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.Height = 19
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(624, 100)
        Me.Grid1.StandardTab = True
        Me.Grid1.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 153)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(200, 15)
        Me.Label32.Text = "Crianças"
        Me.Label32.TabIndex = 186
        '
        'Toolbar3
        '
        Me.Toolbar3.Dock = System.Windows.Forms.DockStyle.None
        Me.Toolbar3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Toolbar3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar3_Button1, Me._Toolbar3_Button2, Me._Toolbar3_Button3})
        Me.Toolbar3.Location = New System.Drawing.Point(6, 168)
        Me.Toolbar3.Name = "Toolbar3"
        Me.Toolbar3.TabIndex = 237
        '
        '_Toolbar3_Button1
        '
        Me._Toolbar3_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar3_Button1.Name = "_Toolbar3_Button1"
        Me._Toolbar3_Button1.Text = "Incluir"
        '
        '_Toolbar3_Button2
        '
        Me._Toolbar3_Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar3_Button2.Name = "_Toolbar3_Button2"
        Me._Toolbar3_Button2.Text = "Alterar"
        '
        '_Toolbar3_Button3
        '
        Me._Toolbar3_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._Toolbar3_Button3.Name = "_Toolbar3_Button3"
        Me._Toolbar3_Button3.Text = "Excluir"
        '
        'dataGridViewTextBoxColumn4
        '
        Me.dataGridViewTextBoxColumn4.HeaderText = "Código"
        Me.dataGridViewTextBoxColumn4.Name = "dataGridViewTextBoxColumn4"
        Me.dataGridViewTextBoxColumn4.ReadOnly = True
        Me.dataGridViewTextBoxColumn4.Width = 70
        '
        'dataGridViewTextBoxColumn5
        '
        Me.dataGridViewTextBoxColumn5.HeaderText = "Nome"
        Me.dataGridViewTextBoxColumn5.Name = "dataGridViewTextBoxColumn5"
        Me.dataGridViewTextBoxColumn5.ReadOnly = True
        Me.dataGridViewTextBoxColumn5.Width = 330
        '
        'dataGridViewTextBoxColumn6
        '
        Me.dataGridViewTextBoxColumn6.HeaderText = "Nascimento"
        Me.dataGridViewTextBoxColumn6.Name = "dataGridViewTextBoxColumn6"
        Me.dataGridViewTextBoxColumn6.ReadOnly = True
        Me.dataGridViewTextBoxColumn6.Width = 110
        '
        'ColumnIdade
        '
        Me.ColumnIdade.HeaderText = "Idade"
        Me.ColumnIdade.Name = "ColumnIdade"
        Me.ColumnIdade.ReadOnly = True
        Me.ColumnIdade.Width = 90
        '
        'Grid3
        '
        Me.Grid3.AllowUserToAddRows = False
        Me.Grid3.AllowUserToDeleteRows = False
        Me.Grid3.AllowUserToResizeRows = False
        Me.Grid3.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Grid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn4, Me.dataGridViewTextBoxColumn5, Me.dataGridViewTextBoxColumn6, Me.ColumnIdade})
        Me.Grid3.Location = New System.Drawing.Point(6, 194)
        Me.Grid3.MultiSelect = False
        Me.Grid3.Name = "Grid3"
        Me.Grid3.ReadOnly = True
        Me.Grid3.RowHeadersVisible = False
        Me.Grid3.RowTemplate.Height = 19
        Me.Grid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid3.Size = New System.Drawing.Size(624, 90)
        Me.Grid3.StandardTab = True
        Me.Grid3.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 283)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(50, 15)
        Me.Label33.Text = "Label33"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label33.Visible = False
        Me.Label33.TabIndex = 196
        '
        'Text21
        '
        Me.Text21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text21.Location = New System.Drawing.Point(60, 280)
        Me.Text21.Name = "Text21"
        Me.Text21.Size = New System.Drawing.Size(50, 22)
        Me.Text21.Visible = False
        Me.Text21.TabIndex = 2
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 283)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(50, 15)
        Me.Label34.Text = "Label34"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label34.Visible = False
        Me.Label34.TabIndex = 198
        '
        'Text22
        '
        Me.Text22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text22.Location = New System.Drawing.Point(60, 280)
        Me.Text22.Name = "Text22"
        Me.Text22.Size = New System.Drawing.Size(50, 22)
        Me.Text22.Visible = False
        Me.Text22.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 283)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(50, 15)
        Me.Label35.Text = "Label35"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label35.Visible = False
        Me.Label35.TabIndex = 200
        '
        'Text23
        '
        Me.Text23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text23.Location = New System.Drawing.Point(60, 280)
        Me.Text23.Name = "Text23"
        Me.Text23.Size = New System.Drawing.Size(50, 22)
        Me.Text23.Visible = False
        Me.Text23.TabIndex = 4
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(6, 283)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(50, 15)
        Me.Label36.Text = "Label36"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label36.Visible = False
        Me.Label36.TabIndex = 202
        '
        'Text24
        '
        Me.Text24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text24.Location = New System.Drawing.Point(60, 280)
        Me.Text24.Name = "Text24"
        Me.Text24.Size = New System.Drawing.Size(50, 22)
        Me.Text24.Visible = False
        Me.Text24.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(6, 283)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(50, 15)
        Me.Label39.Text = "Label39"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label39.Visible = False
        Me.Label39.TabIndex = 204
        '
        'Text26
        '
        Me.Text26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text26.Location = New System.Drawing.Point(60, 280)
        Me.Text26.Name = "Text26"
        Me.Text26.Size = New System.Drawing.Size(50, 22)
        Me.Text26.Visible = False
        Me.Text26.TabIndex = 6
        '
        'label38
        '
        Me.label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label38.Location = New System.Drawing.Point(6, 283)
        Me.label38.Name = "label38"
        Me.label38.Size = New System.Drawing.Size(50, 15)
        Me.label38.Text = "label38"
        Me.label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.label38.Visible = False
        Me.label38.TabIndex = 206
        '
        'Text28
        '
        Me.Text28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text28.Location = New System.Drawing.Point(60, 280)
        Me.Text28.Name = "Text28"
        Me.Text28.Size = New System.Drawing.Size(50, 22)
        Me.Text28.Visible = False
        Me.Text28.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(6, 283)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(50, 15)
        Me.Label45.Text = "Label45"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label45.Visible = False
        Me.Label45.TabIndex = 208
        '
        'Text29
        '
        Me.Text29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text29.Location = New System.Drawing.Point(60, 280)
        Me.Text29.Name = "Text29"
        Me.Text29.Size = New System.Drawing.Size(50, 22)
        Me.Text29.Visible = False
        Me.Text29.TabIndex = 8
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(6, 283)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(50, 15)
        Me.Label46.Text = "Label46"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label46.Visible = False
        Me.Label46.TabIndex = 210
        '
        'textBox1
        '
        Me.textBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBox1.Location = New System.Drawing.Point(60, 280)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(50, 22)
        Me.textBox1.Visible = False
        Me.textBox1.TabIndex = 9
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Location = New System.Drawing.Point(-3, -2)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(680, 45)
        Me.Picture1.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(400, 29)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Cliente"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        Me.SSTab1.Location = New System.Drawing.Point(6, 50)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(660, 330)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text11)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text39)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label9)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me._SSTab1_TabPage0.Controls.Add(Me.Combo1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label11)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text8)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label12)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text9)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label17)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text16)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label18)
        Me._SSTab1_TabPage0.Controls.Add(Me.Combo2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label19)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text20)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label20)
        Me._SSTab1_TabPage0.Controls.Add(Me.Combo4)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label40)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 25)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(652, 301)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Dados pessoais"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.Label3)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text4)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label4)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text5)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text6)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text3)
        Me._SSTab1_TabPage1.Controls.Add(Me.Textcidade)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command1)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text7)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label13)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text10)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label14)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text12)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label15)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text14)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label21)
        Me._SSTab1_TabPage1.Controls.Add(Me.Text13)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 25)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(652, 301)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Endereço e contato"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.Label22)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text19)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label23)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text30)
        Me._SSTab1_TabPage2.Controls.Add(Me.Check1)
        Me._SSTab1_TabPage2.Controls.Add(Me.Check2)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label24)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text15)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label25)
        Me._SSTab1_TabPage2.Controls.Add(Me.Combo3)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label26)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text17)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label27)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text18)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label28)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text25)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label33)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text21)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label34)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text22)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label35)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text23)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label36)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text24)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label39)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text26)
        Me._SSTab1_TabPage2.Controls.Add(Me.label38)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text28)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label45)
        Me._SSTab1_TabPage2.Controls.Add(Me.Text29)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label46)
        Me._SSTab1_TabPage2.Controls.Add(Me.textBox1)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 25)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(652, 301)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Crédito"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.Label30)
        Me._SSTab1_TabPage3.Controls.Add(Me.TextBox2)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label29)
        Me._SSTab1_TabPage3.Controls.Add(Me.Image1)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command2)
        Me._SSTab1_TabPage3.Controls.Add(Me.Command3)
        Me._SSTab1_TabPage3.Controls.Add(Me.Text27)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 25)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(652, 301)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Observações e foto"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.Controls.Add(Me.Toolbar2)
        Me._SSTab1_TabPage4.Controls.Add(Me.Grid2)
        Me._SSTab1_TabPage4.Controls.Add(Me.Image5)
        Me._SSTab1_TabPage4.Controls.Add(Me.Label37)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 25)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(652, 301)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Autorizados"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage5
        '
        Me._SSTab1_TabPage5.Controls.Add(Me.Label31)
        Me._SSTab1_TabPage5.Controls.Add(Me.Toolbar1)
        Me._SSTab1_TabPage5.Controls.Add(Me.Grid1)
        Me._SSTab1_TabPage5.Controls.Add(Me.Label32)
        Me._SSTab1_TabPage5.Controls.Add(Me.Toolbar3)
        Me._SSTab1_TabPage5.Controls.Add(Me.Grid3)
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 25)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(652, 301)
        Me._SSTab1_TabPage5.TabIndex = 5
        Me._SSTab1_TabPage5.Text = "Referências e crianças"
        Me._SSTab1_TabPage5.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(6, 384)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(660, 8)
        Me.Frame2.TabIndex = 21
        Me.Frame2.TabStop = False
        '
        'CmdSair
        '
        Me.CmdSair.Location = New System.Drawing.Point(506, 398)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.Size = New System.Drawing.Size(79, 25)
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.TabIndex = 2
        Me.CmdSair.UseVisualStyleBackColor = True
        Me.CmdSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(587, 398)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(79, 25)
        Me.CmdOk.Text = "&Gravar"
        Me.CmdOk.TabIndex = 1
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'DialogoOpen
        '
        Me.DialogoOpen.Filter = "Fotos|*.BMP;*.JPG;*.JPEG"
        Me.DialogoOpen.Title = "Escolha a foto..."
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'FrmCadClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(674, 432)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.CmdSair)
        Me.Controls.Add(Me.CmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCadClientes"
        Me.ShowInTaskbar = False
        Me.Text = "Cadastro de clientes"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me._SSTab1_TabPage1.PerformLayout()
        Me._SSTab1_TabPage2.PerformLayout()
        Me._SSTab1_TabPage3.PerformLayout()
        Me._SSTab1_TabPage4.PerformLayout()
        Me._SSTab1_TabPage5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
