<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReferenciaCliente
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
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.CmdSair = New System.Windows.Forms.Button()
        Me.Picture2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.White
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture2.Controls.Add(Me.Label17)
        Me.Picture2.Location = New System.Drawing.Point(-3, -2)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(480, 45)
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
        Me.Label17.Text = "Referência de cliente"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 19)
        Me.Label1.Text = "Código"
        '
        'Text4
        '
        Me.Text4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text4.Location = New System.Drawing.Point(8, 74)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(70, 22)
        Me.Text4.TabIndex = 1
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(80, 73)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(28, 24)
        Me.Command1.TabIndex = 2
        Me.Command1.Text = "..."
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(116, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 19)
        Me.Label2.Text = "Nome"
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text1.Location = New System.Drawing.Point(116, 74)
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(342, 22)
        Me.Text1.TabIndex = 3
        Me.Text1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 19)
        Me.Label3.Text = "Cliente desde"
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text2.Location = New System.Drawing.Point(8, 123)
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.Size = New System.Drawing.Size(130, 22)
        Me.Text2.TabIndex = 4
        Me.Text2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(172, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 19)
        Me.Label4.Text = "Última compra"
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text3.Location = New System.Drawing.Point(172, 123)
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.Size = New System.Drawing.Size(130, 22)
        Me.Text3.TabIndex = 5
        Me.Text3.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(336, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 19)
        Me.Label5.Text = "Situação"
        '
        'Text5
        '
        Me.Text5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text5.Location = New System.Drawing.Point(336, 123)
        Me.Text5.Name = "Text5"
        Me.Text5.ReadOnly = True
        Me.Text5.Size = New System.Drawing.Size(122, 22)
        Me.Text5.TabIndex = 6
        Me.Text5.TabStop = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 19)
        Me.Label6.Text = "Limite de crédito"
        '
        'Text6
        '
        Me.Text6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text6.Location = New System.Drawing.Point(8, 171)
        Me.Text6.Name = "Text6"
        Me.Text6.ReadOnly = True
        Me.Text6.Size = New System.Drawing.Size(130, 22)
        Me.Text6.TabIndex = 7
        Me.Text6.TabStop = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(172, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 19)
        Me.Label7.Text = "Compras realizadas"
        '
        'Text7
        '
        Me.Text7.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text7.Location = New System.Drawing.Point(172, 171)
        Me.Text7.Name = "Text7"
        Me.Text7.ReadOnly = True
        Me.Text7.Size = New System.Drawing.Size(130, 22)
        Me.Text7.TabIndex = 8
        Me.Text7.TabStop = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(336, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 19)
        Me.Label8.Text = "Total comprado"
        '
        'Text8
        '
        Me.Text8.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text8.Location = New System.Drawing.Point(336, 171)
        Me.Text8.Name = "Text8"
        Me.Text8.ReadOnly = True
        Me.Text8.Size = New System.Drawing.Size(122, 22)
        Me.Text8.TabIndex = 9
        Me.Text8.TabStop = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 200)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 19)
        Me.Label9.Text = "Parcelas pagas"
        '
        'Text9
        '
        Me.Text9.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text9.Location = New System.Drawing.Point(8, 219)
        Me.Text9.Name = "Text9"
        Me.Text9.ReadOnly = True
        Me.Text9.Size = New System.Drawing.Size(130, 22)
        Me.Text9.TabIndex = 10
        Me.Text9.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(172, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 19)
        Me.Label10.Text = "Pagas com atraso"
        '
        'Text10
        '
        Me.Text10.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text10.Location = New System.Drawing.Point(172, 219)
        Me.Text10.Name = "Text10"
        Me.Text10.ReadOnly = True
        Me.Text10.Size = New System.Drawing.Size(130, 22)
        Me.Text10.TabIndex = 11
        Me.Text10.TabStop = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(336, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 19)
        Me.Label11.Text = "Maior atraso (dias)"
        '
        'Text11
        '
        Me.Text11.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text11.Location = New System.Drawing.Point(336, 219)
        Me.Text11.Name = "Text11"
        Me.Text11.ReadOnly = True
        Me.Text11.Size = New System.Drawing.Size(122, 22)
        Me.Text11.TabIndex = 12
        Me.Text11.TabStop = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 248)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 19)
        Me.Label12.Text = "Em aberto"
        '
        'Text12
        '
        Me.Text12.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text12.Location = New System.Drawing.Point(8, 267)
        Me.Text12.Name = "Text12"
        Me.Text12.ReadOnly = True
        Me.Text12.Size = New System.Drawing.Size(130, 22)
        Me.Text12.TabIndex = 13
        Me.Text12.TabStop = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(172, 248)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 19)
        Me.Label13.Text = "Vencido"
        '
        'Text13
        '
        Me.Text13.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text13.Location = New System.Drawing.Point(172, 267)
        Me.Text13.Name = "Text13"
        Me.Text13.ReadOnly = True
        Me.Text13.Size = New System.Drawing.Size(130, 22)
        Me.Text13.TabIndex = 14
        Me.Text13.TabStop = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(336, 248)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(122, 19)
        Me.Label14.Text = "Saldo credor"
        '
        'Text14
        '
        Me.Text14.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Text14.Location = New System.Drawing.Point(336, 267)
        Me.Text14.Name = "Text14"
        Me.Text14.ReadOnly = True
        Me.Text14.Size = New System.Drawing.Size(122, 22)
        Me.Text14.TabIndex = 15
        Me.Text14.TabStop = False
        '
        'CmdSair
        '
        Me.CmdSair.Location = New System.Drawing.Point(380, 300)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.Size = New System.Drawing.Size(78, 27)
        Me.CmdSair.TabIndex = 16
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = True
        '
        'FrmReferenciaCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(466, 336)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Text14)
        Me.Controls.Add(Me.CmdSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmReferenciaCliente"
        Me.ShowInTaskbar = False
        Me.Text = "Referência de cliente"
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Text7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text9 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Text10 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text11 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Text12 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Text13 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Text14 As System.Windows.Forms.TextBox
    Friend WithEvents CmdSair As System.Windows.Forms.Button
End Class
