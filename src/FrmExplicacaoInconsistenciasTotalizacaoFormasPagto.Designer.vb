<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExplicacaoInconsistenciasTotalizacaoFormasPagto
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
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.checkBox1 = New System.Windows.Forms.CheckBox()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Location = New System.Drawing.Point(8, 8)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(520, 300)
        Me.Text1.TabIndex = 2
        Me.Text1.TabStop = False
        Me.Text1.Text = "A seção ""Totalização das vendas por formas de pagamento"" não soma os recebimentos do período: " & _
    "ela reparte, entre os itens de cada venda, a situação das parcelas gravada no momento em que a venda foi fechada " & _
    "(parcelas pagas, com a sua forma de pagamento, e parcelas em aberto, como crediário). Cada item recebe a parte " & _
    "proporcional à sua base de comissão dentro do valor da venda." & vbCrLf & vbCrLf & _
    "Por isso o total dessa seção pode ser diferente do total de vendas do relatório quando:" & vbCrLf & _
    "- parte da venda foi paga com o crédito (saldo credor) do cliente, que não entra na base de comissão;" & vbCrLf & _
    "- as parcelas da venda foram excluídas, reparceladas ou alteradas depois do fechamento na ficha do cliente;" & vbCrLf & _
    "- houve devolução de peças depois do fechamento da venda;" & vbCrLf & _
    "- a venda tem valor zero ou foi fechada sem gerar parcelas;" & vbCrLf & _
    "- a venda foi fechada em uma versão do sistema que ainda não gravava a situação das parcelas;" & vbCrLf & _
    "- há diferenças de arredondamento de centavos na divisão proporcional entre os itens." & vbCrLf & vbCrLf & _
    "Os valores de cada venda e o total geral do relatório não são afetados por essas diferenças."
        '
        'checkBox1
        '
        Me.checkBox1.Location = New System.Drawing.Point(8, 314)
        Me.checkBox1.Name = "checkBox1"
        Me.checkBox1.Size = New System.Drawing.Size(430, 34)
        Me.checkBox1.TabIndex = 0
        Me.checkBox1.Text = "Considerar as possíveis inconsistências e incluir no relatório a totalização por formas de pagamento"
        Me.checkBox1.UseVisualStyleBackColor = True
        '
        'CmdOk
        '
        Me.CmdOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdOk.Location = New System.Drawing.Point(445, 318)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(83, 25)
        Me.CmdOk.TabIndex = 1
        Me.CmdOk.Text = "&Ok"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'FrmExplicacaoInconsistenciasTotalizacaoFormasPagto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdOk
        Me.ClientSize = New System.Drawing.Size(536, 354)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.checkBox1)
        Me.Controls.Add(Me.CmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExplicacaoInconsistenciasTotalizacaoFormasPagto"
        Me.ShowInTaskbar = False
        Me.Text = "Totalização por formas de pagamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents checkBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CmdOk As System.Windows.Forms.Button
#End Region
End Class
