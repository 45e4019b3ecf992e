<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImpressosVenda
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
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
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents radioButton4 As System.Windows.Forms.RadioButton
	Friend WithEvents folderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents radioButton8 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton1 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton3 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton5 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton6 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton7 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton9 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton10 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton2 As System.Windows.Forms.RadioButton
	Friend WithEvents CmdSair As System.Windows.Forms.Button
	Friend WithEvents CmdOk As System.Windows.Forms.Button
	Friend WithEvents Picture1 As System.Windows.Forms.Panel
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
	Friend WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImpressosVenda))
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.radioButton11 = New System.Windows.Forms.RadioButton
        Me.radioButton4 = New System.Windows.Forms.RadioButton
        Me.radioButton8 = New System.Windows.Forms.RadioButton
        Me.radioButton1 = New System.Windows.Forms.RadioButton
        Me.radioButton10 = New System.Windows.Forms.RadioButton
        Me.radioButton9 = New System.Windows.Forms.RadioButton
        Me.radioButton7 = New System.Windows.Forms.RadioButton
        Me.radioButton6 = New System.Windows.Forms.RadioButton
        Me.radioButton5 = New System.Windows.Forms.RadioButton
        Me.radioButton3 = New System.Windows.Forms.RadioButton
        Me.radioButton2 = New System.Windows.Forms.RadioButton
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me.Label6 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.CmdOk = New System.Windows.Forms.Button
        Me.CmdSair = New System.Windows.Forms.Button
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton11)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton4)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton8)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton1)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton10)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton9)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton7)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton6)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton5)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton3)
        Me._SSTab1_TabPage0.Controls.Add(Me.radioButton2)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(308, 249)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Opções"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'radioButton11
        '
        Me.radioButton11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton11.Location = New System.Drawing.Point(7, 136)
        Me.radioButton11.Name = "radioButton11"
        Me.radioButton11.Size = New System.Drawing.Size(282, 18)
        Me.radioButton11.TabIndex = 17
        Me.radioButton11.Text = "Carnê para impressora térmica"
        Me.radioButton11.UseVisualStyleBackColor = True
        '
        'radioButton4
        '
        Me.radioButton4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton4.Location = New System.Drawing.Point(7, 216)
        Me.radioButton4.Name = "radioButton4"
        Me.radioButton4.Size = New System.Drawing.Size(282, 18)
        Me.radioButton4.TabIndex = 21
        Me.radioButton4.Text = "Gerar CF-e (SAT)"
        Me.radioButton4.UseVisualStyleBackColor = True
        '
        'radioButton8
        '
        Me.radioButton8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton8.Location = New System.Drawing.Point(7, 196)
        Me.radioButton8.Name = "radioButton8"
        Me.radioButton8.Size = New System.Drawing.Size(282, 18)
        Me.radioButton8.TabIndex = 20
        Me.radioButton8.Text = "Gerar arquivo da NF-e (Simples Nacional)"
        Me.radioButton8.UseVisualStyleBackColor = True
        '
        'radioButton1
        '
        Me.radioButton1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton1.Location = New System.Drawing.Point(7, 176)
        Me.radioButton1.Name = "radioButton1"
        Me.radioButton1.Size = New System.Drawing.Size(282, 18)
        Me.radioButton1.TabIndex = 19
        Me.radioButton1.Text = "Contrato de venda"
        Me.radioButton1.UseVisualStyleBackColor = True
        '
        'radioButton10
        '
        Me.radioButton10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton10.Location = New System.Drawing.Point(7, 156)
        Me.radioButton10.Name = "radioButton10"
        Me.radioButton10.Size = New System.Drawing.Size(282, 18)
        Me.radioButton10.TabIndex = 18
        Me.radioButton10.Text = "Nota promissoria no valor total da venda"
        Me.radioButton10.UseVisualStyleBackColor = True
        '
        'radioButton9
        '
        Me.radioButton9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton9.Location = New System.Drawing.Point(7, 115)
        Me.radioButton9.Name = "radioButton9"
        Me.radioButton9.Size = New System.Drawing.Size(282, 18)
        Me.radioButton9.TabIndex = 16
        Me.radioButton9.Text = "Carnê para impressora zebra"
        Me.radioButton9.UseVisualStyleBackColor = True
        '
        'radioButton7
        '
        Me.radioButton7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton7.Location = New System.Drawing.Point(7, 95)
        Me.radioButton7.Name = "radioButton7"
        Me.radioButton7.Size = New System.Drawing.Size(298, 18)
        Me.radioButton7.TabIndex = 15
        Me.radioButton7.Text = "Carnê para impressora jato de tinta (modelo 2)"
        Me.radioButton7.UseVisualStyleBackColor = True
        '
        'radioButton6
        '
        Me.radioButton6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton6.Location = New System.Drawing.Point(7, 75)
        Me.radioButton6.Name = "radioButton6"
        Me.radioButton6.Size = New System.Drawing.Size(298, 18)
        Me.radioButton6.TabIndex = 14
        Me.radioButton6.Text = "Carnê para impressora jato de tinta (modelo 1)"
        Me.radioButton6.UseVisualStyleBackColor = True
        '
        'radioButton5
        '
        Me.radioButton5.Checked = True
        Me.radioButton5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton5.Location = New System.Drawing.Point(7, 55)
        Me.radioButton5.Name = "radioButton5"
        Me.radioButton5.Size = New System.Drawing.Size(282, 18)
        Me.radioButton5.TabIndex = 13
        Me.radioButton5.TabStop = True
        Me.radioButton5.Text = "Notas promissórias"
        Me.radioButton5.UseVisualStyleBackColor = True
        '
        'radioButton3
        '
        Me.radioButton3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton3.Location = New System.Drawing.Point(7, 35)
        Me.radioButton3.Name = "radioButton3"
        Me.radioButton3.Size = New System.Drawing.Size(282, 18)
        Me.radioButton3.TabIndex = 12
        Me.radioButton3.Text = "Carnê para impressora matricial"
        Me.radioButton3.UseVisualStyleBackColor = True
        '
        'radioButton2
        '
        Me.radioButton2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButton2.Location = New System.Drawing.Point(7, 15)
        Me.radioButton2.Name = "radioButton2"
        Me.radioButton2.Size = New System.Drawing.Size(282, 18)
        Me.radioButton2.TabIndex = 11
        Me.radioButton2.Text = "Relação das peças da venda"
        Me.radioButton2.UseVisualStyleBackColor = True
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(9, 58)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(316, 275)
        Me.SSTab1.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(13, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(132, 29)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Impressos"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(-11, -7)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(592, 55)
        Me.Picture1.TabIndex = 22
        Me.Picture1.TabStop = True
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOk.Location = New System.Drawing.Point(254, 353)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdOk.Size = New System.Drawing.Size(71, 25)
        Me.CmdOk.TabIndex = 22
        Me.CmdOk.Text = "&Imprimir"
        Me.CmdOk.UseVisualStyleBackColor = False
        '
        'CmdSair
        '
        Me.CmdSair.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSair.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSair.Location = New System.Drawing.Point(182, 353)
        Me.CmdSair.Name = "CmdSair"
        Me.CmdSair.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdSair.Size = New System.Drawing.Size(71, 25)
        Me.CmdSair.TabIndex = 23
        Me.CmdSair.Text = "&Sair"
        Me.CmdSair.UseVisualStyleBackColor = False
        '
        'FrmImpressosVenda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdSair
        Me.ClientSize = New System.Drawing.Size(336, 390)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.CmdSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImpressosVenda"
        Me.ShowInTaskbar = False
        Me.Text = "Assistente de impressão"
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
    Friend WithEvents radioButton11 As System.Windows.Forms.RadioButton
End Class
