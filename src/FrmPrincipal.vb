' Declares part of the main form's class, holding its menu items and tooltip as WithEvents fields
' so methods can handle their events through Handles clauses; Option Strict Off permits implicit
' narrowing conversions and late binding in this file.
Option Strict Off
Option Explicit On
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, not only the
    ''' form itself.
    ''' </summary>
    Friend WithEvents menuRelAnaliseVendaCondicional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelProvas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAnaliseVendaMarca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents menuCondicionalFuncionario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRelVendasTotalizadasMes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuVerificarMensagemSefaz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clientesClassificados As System.Windows.Forms.ToolStripMenuItem

End Class
