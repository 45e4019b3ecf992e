<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBaixaContaReceberSimples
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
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
        Me.Picture2.Size = New System.Drawing.Size(470, 45)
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
        Me.Label17.Size = New System.Drawing.Size(330, 29)
        Me.Label17.Text = "Baixa de conta a receber"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 19)
        Me.Label1.Text = "Valor atual"
        '
        'Text5
        '
        Me.Text5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text5.Location = New System.Drawing.Point(8, 74)
        Me.Text5.Name = "Text5"
        Me.Text5.ReadOnly = True
        Me.Text5.Size = New System.Drawing.Size(140, 22)
        Me.Text5.TabIndex = 1
        Me.Text5.TabStop = False
        Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(158, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 19)
        Me.Label2.Text = "Juros"
        '
        'Text6
        '
        Me.Text6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text6.Location = New System.Drawing.Point(158, 74)
        Me.Text6.Name = "Text6"
        Me.Text6.ReadOnly = True
        Me.Text6.Size = New System.Drawing.Size(140, 22)
        Me.Text6.TabIndex = 2
        Me.Text6.TabStop = False
        Me.Text6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(308, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 19)
        Me.Label3.Text = "Total com juros"
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.Location = New System.Drawing.Point(308, 74)
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.Size = New System.Drawing.Size(140, 22)
        Me.Text3.TabIndex = 3
        Me.Text3.TabStop = False
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Option1)
        Me.Frame1.Controls.Add(Me.Option2)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Text1)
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
        Me.Frame1.Location = New System.Drawing.Point(8, 104)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(440, 190)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Recebimento"
        '
        'Option1
        '
        Me.Option1.Location = New System.Drawing.Point(10, 20)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(90, 20)
        Me.Option1.TabIndex = 5
        Me.Option1.Checked = True
        Me.Option1.Text = "Integral"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'Option2
        '
        Me.Option2.Location = New System.Drawing.Point(110, 20)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(90, 20)
        Me.Option2.TabIndex = 6
        Me.Option2.Text = "Parcial"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 19)
        Me.Label4.Text = "Valor da baixa"
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text1.Location = New System.Drawing.Point(10, 65)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(140, 22)
        Me.Text1.TabIndex = 7
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(270, 19)
        Me.Label5.Text = "Forma de pagamento"
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Combo1.Location = New System.Drawing.Point(160, 65)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(270, 24)
        Me.Combo1.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 19)
        Me.Label6.Text = "Banco"
        '
        'Combo2
        '
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Combo2.Location = New System.Drawing.Point(10, 113)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(200, 24)
        Me.Combo2.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(220, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(210, 19)
        Me.Label7.Text = "Conta"
        '
        'Combo3
        '
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Combo3.Location = New System.Drawing.Point(220, 113)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(210, 24)
        Me.Combo3.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 19)
        Me.Label8.Text = "Nº documento"
        '
        'Text4
        '
        Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text4.Location = New System.Drawing.Point(10, 161)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(200, 22)
        Me.Text4.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(220, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(210, 19)
        Me.Label9.Text = "Data prevista"
        '
        'DTPicker1
        '
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTPicker1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.DTPicker1.Location = New System.Drawing.Point(220, 161)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(130, 22)
        Me.DTPicker1.TabIndex = 12
        '
        'Image1
        '
        Me.Image1.Location = New System.Drawing.Point(8, 303)
        Me.Image1.Name = "Image1"
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.Size = New System.Drawing.Size(16, 16)
        Me.Image1.TabStop = False
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(28, 302)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(420, 19)
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(286, 328)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(78, 27)
        Me.CmdOk.TabIndex = 13
        Me.CmdOk.Text = "&Confirmar"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'CmdSair
        '
        Me.CmdSair.Location = New System.Drawing.Point(370, 328)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.Size = New System.Drawing.Size(78, 27)
        Me.CmdSair.TabIndex = 14
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = True
        '
        'FrmBaixaContaReceberSimples
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(456, 364)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text6)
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
        Me.Name = "FrmBaixaContaReceberSimples"
        Me.ShowInTaskbar = False
        Me.Text = "Baixa de conta a receber"
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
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
