Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents menuCadastarConta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuBancos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separador22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuCadastrarTipoLancamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuTipoLancamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAlterarTipoLancamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuFormasDePagamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAlterarFormaPagto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCadastarFormasPagto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuConsultaProdutoPorCodigo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuImpresso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAgenda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuUtilitarios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAnotacoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCartaCobrança As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCarta3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCartaCobranca2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuConfiguracao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuConfiguracaoLocal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s0003 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents menuiCadPermissões As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLogin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLogOn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAcesso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAlterarSenha As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Friend WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _Toolbar1_Button20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _Toolbar1_Button3 As System.Windows.Forms.ToolStripButton

End Class
