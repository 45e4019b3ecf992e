<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAtualizarTabelaNCMIBPT
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer.
    'Pode ser modificado no Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAtualizarTabelaNCMIBPT))
        Me.CmdAtualizar = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.CmdSair = New System.Windows.Forms.Button()
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.groupBox = New System.Windows.Forms.GroupBox()
        Me.progressBar = New System.Windows.Forms.ProgressBar()
        Me.Frame1.SuspendLayout()
        Me.groupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdAtualizar
        '
        Me.CmdAtualizar.BackColor = System.Drawing.SystemColors.Control
        Me.CmdAtualizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdAtualizar.Location = New System.Drawing.Point(308, 121)
        Me.CmdAtualizar.Name = "CmdAtualizar"
        Me.CmdAtualizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdAtualizar.Size = New System.Drawing.Size(79, 25)
        Me.CmdAtualizar.TabIndex = 11
        Me.CmdAtualizar.Text = "&Atualizar"
        Me.CmdAtualizar.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Text2)
        Me.Frame1.Controls.Add(Me.Command1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(379, 48)
        Me.Frame1.TabIndex = 10
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Selecionar arquivo"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(7, 16)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(334, 22)
        Me.Text2.TabIndex = 1
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(347, 16)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(27, 24)
        Me.Command1.TabIndex = 2
        Me.Command1.Text = "..."
        Me.Command1.UseVisualStyleBackColor = False
        '
        'CmdSair
        '
        Me.CmdSair.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSair.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSair.Location = New System.Drawing.Point(228, 121)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdSair.Size = New System.Drawing.Size(79, 25)
        Me.CmdSair.TabIndex = 12
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = False
        '
        'groupBox
        '
        Me.groupBox.Controls.Add(Me.progressBar)
        Me.groupBox.Location = New System.Drawing.Point(8, 62)
        Me.groupBox.Name = "groupBox"
        Me.groupBox.Size = New System.Drawing.Size(379, 53)
        Me.groupBox.TabIndex = 13
        Me.groupBox.TabStop = False
        Me.groupBox.Text = "Processando arquivo"
        '
        'progressBar
        '
        Me.progressBar.Location = New System.Drawing.Point(7, 20)
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(362, 23)
        Me.progressBar.TabIndex = 0
        '
        'FrmAtualizarTabelaNCMIBPT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 153)
        Me.Controls.Add(Me.groupBox)
        Me.Controls.Add(Me.CmdAtualizar)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CmdSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAtualizarTabelaNCMIBPT"
        Me.ShowInTaskbar = False
        Me.Text = "Atualizar tabela NCM - IBPT"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.groupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents groupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CmdAtualizar As System.Windows.Forms.Button
    Friend WithEvents cdOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CmdSair As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
End Class
