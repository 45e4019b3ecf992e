<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnaliseVendaVendedor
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
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker()
        Me.label1 = New System.Windows.Forms.Label()
        Me.DTPicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.CmdSair = New System.Windows.Forms.Button()
        Me.Picture2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.White
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture2.Controls.Add(Me.Label17)
        Me.Picture2.Location = New System.Drawing.Point(-3, -2)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(420, 45)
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
        Me.Label17.Size = New System.Drawing.Size(360, 29)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Análise de vendas por vendedor"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.DTPicker1)
        Me.Frame1.Controls.Add(Me.label1)
        Me.Frame1.Controls.Add(Me.DTPicker2)
        Me.Frame1.Location = New System.Drawing.Point(8, 50)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(400, 58)
        Me.Frame1.TabIndex = 0
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Período"
        '
        'DTPicker1
        '
        Me.DTPicker1.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker1.Location = New System.Drawing.Point(12, 22)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(116, 22)
        Me.DTPicker1.TabIndex = 0
        '
        'DTPicker2
        '
        Me.DTPicker2.CustomFormat = "dd/MM/yyyy"
        Me.DTPicker2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker2.Location = New System.Drawing.Point(160, 22)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(116, 22)
        Me.DTPicker2.TabIndex = 1
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(137, 26)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(20, 19)
        Me.label1.TabIndex = 3
        Me.label1.Text = "a"
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Text1)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me.Text3)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.Text4)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.Text5)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Text6)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Text7)
        Me.Frame3.Location = New System.Drawing.Point(8, 114)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(400, 140)
        Me.Frame3.TabIndex = 1
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Venda diária"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 19)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Péssimo até:"
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text1.Tag = "*"
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text1.MaxLength = 12
        Me.Text1.Location = New System.Drawing.Point(125, 22)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(100, 22)
        Me.Text1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 19)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Ruim de:"
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text3.Tag = "*"
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text3.MaxLength = 12
        Me.Text3.Location = New System.Drawing.Point(125, 50)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(100, 22)
        Me.Text3.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(233, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 19)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "a"
        '
        'Text4
        '
        Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text4.Tag = "*"
        Me.Text4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text4.MaxLength = 12
        Me.Text4.Location = New System.Drawing.Point(256, 50)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(100, 22)
        Me.Text4.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 19)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Bom de:"
        '
        'Text5
        '
        Me.Text5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text5.Tag = "*"
        Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text5.MaxLength = 12
        Me.Text5.Location = New System.Drawing.Point(125, 78)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(100, 22)
        Me.Text5.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(233, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 19)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "a"
        '
        'Text6
        '
        Me.Text6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text6.Tag = "*"
        Me.Text6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text6.MaxLength = 12
        Me.Text6.Location = New System.Drawing.Point(256, 78)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(100, 22)
        Me.Text6.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 19)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Ótimo acima de:"
        '
        'Text7
        '
        Me.Text7.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text7.Tag = "*"
        Me.Text7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text7.MaxLength = 12
        Me.Text7.Location = New System.Drawing.Point(125, 106)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(100, 22)
        Me.Text7.TabIndex = 5
        '
        'Check1
        '
        Me.Check1.Location = New System.Drawing.Point(12, 262)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(250, 22)
        Me.Check1.TabIndex = 2
        Me.Check1.Text = "Mostrar os valores vendidos"
        Me.Check1.UseVisualStyleBackColor = True
        '
        'progressBar1
        '
        Me.progressBar1.Location = New System.Drawing.Point(8, 290)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(400, 18)
        Me.progressBar1.TabIndex = 11
        Me.progressBar1.Step = 1
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(8, 314)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(400, 8)
        Me.Frame2.TabIndex = 12
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.TabStop = False
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(254, 330)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(73, 25)
        Me.CmdOk.TabIndex = 3
        Me.CmdOk.Text = "&Visualizar"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'CmdSair
        '
        Me.CmdSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSair.Location = New System.Drawing.Point(335, 330)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.Size = New System.Drawing.Size(73, 25)
        Me.CmdSair.TabIndex = 4
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = True
        '
        'FrmAnaliseVendaVendedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(416, 364)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.CmdSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAnaliseVendaVendedor"
        Me.ShowInTaskbar = False
        Me.Text = "Análise de vendas por vendedor"
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Text7 As System.Windows.Forms.TextBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents CmdSair As System.Windows.Forms.Button
End Class
