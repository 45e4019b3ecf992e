<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMostrarBaixa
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Text6 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Text7 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Text9 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Text10 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Text12 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Text11 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Text8 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Text13 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Text14 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Text15 = New System.Windows.Forms.TextBox
        Me.CmdSair = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.ReadOnly = True
        Me.Text1.TabStop = False
        Me.Text1.Location = New System.Drawing.Point(102, 12)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(130, 20)
        Me.Text1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Documento"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.ReadOnly = True
        Me.Text2.TabStop = False
        Me.Text2.Location = New System.Drawing.Point(102, 38)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(130, 20)
        Me.Text2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(250, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Parcela"
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.ReadOnly = True
        Me.Text3.TabStop = False
        Me.Text3.Location = New System.Drawing.Point(320, 38)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(100, 20)
        Me.Text3.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Vencimento"
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.ReadOnly = True
        Me.Text4.TabStop = False
        Me.Text4.Location = New System.Drawing.Point(102, 64)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(130, 20)
        Me.Text4.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(250, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Valor"
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.ReadOnly = True
        Me.Text5.TabStop = False
        Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text5.Location = New System.Drawing.Point(320, 64)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(100, 20)
        Me.Text5.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Data da baixa"
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.ReadOnly = True
        Me.Text6.TabStop = False
        Me.Text6.Location = New System.Drawing.Point(102, 90)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(130, 20)
        Me.Text6.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(250, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Tipo"
        '
        'Text7
        '
        Me.Text7.AcceptsReturn = True
        Me.Text7.ReadOnly = True
        Me.Text7.TabStop = False
        Me.Text7.Location = New System.Drawing.Point(320, 90)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(100, 20)
        Me.Text7.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Valor pago"
        '
        'Text9
        '
        Me.Text9.AcceptsReturn = True
        Me.Text9.ReadOnly = True
        Me.Text9.TabStop = False
        Me.Text9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text9.Location = New System.Drawing.Point(102, 116)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(130, 20)
        Me.Text9.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(250, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Desconto"
        '
        'Text10
        '
        Me.Text10.AcceptsReturn = True
        Me.Text10.ReadOnly = True
        Me.Text10.TabStop = False
        Me.Text10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text10.Location = New System.Drawing.Point(320, 116)
        Me.Text10.Name = "Text10"
        Me.Text10.Size = New System.Drawing.Size(100, 20)
        Me.Text10.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Docto"
        '
        'Text12
        '
        Me.Text12.AcceptsReturn = True
        Me.Text12.ReadOnly = True
        Me.Text12.TabStop = False
        Me.Text12.Location = New System.Drawing.Point(102, 142)
        Me.Text12.Name = "Text12"
        Me.Text12.Size = New System.Drawing.Size(130, 20)
        Me.Text12.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(250, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Acréscimo"
        '
        'Text11
        '
        Me.Text11.AcceptsReturn = True
        Me.Text11.ReadOnly = True
        Me.Text11.TabStop = False
        Me.Text11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text11.Location = New System.Drawing.Point(320, 142)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(100, 20)
        Me.Text11.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Forma de pagto"
        '
        'Text8
        '
        Me.Text8.AcceptsReturn = True
        Me.Text8.ReadOnly = True
        Me.Text8.TabStop = False
        Me.Text8.Location = New System.Drawing.Point(102, 168)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(318, 20)
        Me.Text8.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 197)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Conta"
        '
        'Text13
        '
        Me.Text13.AcceptsReturn = True
        Me.Text13.ReadOnly = True
        Me.Text13.TabStop = False
        Me.Text13.Location = New System.Drawing.Point(102, 194)
        Me.Text13.Name = "Text13"
        Me.Text13.Size = New System.Drawing.Size(318, 20)
        Me.Text13.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 223)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Funcionário"
        '
        'Text14
        '
        Me.Text14.AcceptsReturn = True
        Me.Text14.ReadOnly = True
        Me.Text14.TabStop = False
        Me.Text14.Location = New System.Drawing.Point(102, 220)
        Me.Text14.Name = "Text14"
        Me.Text14.Size = New System.Drawing.Size(318, 20)
        Me.Text14.TabIndex = 27
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 249)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Observação"
        '
        'Text15
        '
        Me.Text15.AcceptsReturn = True
        Me.Text15.ReadOnly = True
        Me.Text15.TabStop = False
        Me.Text15.Multiline = True
        Me.Text15.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text15.Location = New System.Drawing.Point(102, 246)
        Me.Text15.Name = "Text15"
        Me.Text15.Size = New System.Drawing.Size(318, 60)
        Me.Text15.TabIndex = 29
        '
        'CmdSair
        '
        Me.CmdSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSair.Location = New System.Drawing.Point(341, 318)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.Size = New System.Drawing.Size(79, 25)
        Me.CmdSair.TabIndex = 30
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = True
        '
        'FrmMostrarBaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(432, 354)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Text14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Text15)
        Me.Controls.Add(Me.CmdSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMostrarBaixa"
        Me.ShowInTaskbar = False
        Me.Text = "Baixa da conta a receber"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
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
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text9 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Text10 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Text12 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text11 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Text13 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Text14 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Text15 As System.Windows.Forms.TextBox
    Friend WithEvents CmdSair As System.Windows.Forms.Button
#End Region
End Class
