''' <summary>Shared steps of the tests that drive the main window's menus.</summary>
Module Telas

    ReadOnly Property principal As FrmPrincipal
        Get
            Return jalrovan.My.MyProject.Forms.FrmPrincipal
        End Get
    End Property

    ''' <summary>Clicks a menu of the main window and plays the roteiro until the menu's code returns.</summary>
    Function clicar(ByVal menu As ToolStripMenuItem, ByVal roteiro As Roteiro) As List(Of String)
        Using roteiro
            menu.PerformClick()
        End Using
        Return roteiro.mensagens
    End Function

    ''' <summary>Types into the named controls: name, text, name, text...</summary>
    Sub digitar(ByVal janela As Form, ByVal ParamArray campos() As String)
        For i As Integer = 0 To campos.Length - 1 Step 2
            Roteiro.Controle(Of Control)(janela, campos(i)).Text = campos(i + 1)
        Next
    End Sub

    Sub apertar(ByVal janela As Form, ByVal botao As String)
        Roteiro.Controle(Of Button)(janela, botao).PerformClick()
    End Sub

    Function grade(ByVal janela As Form) As List(Of String)
        Return Roteiro.Controle(Of DataGridView)(janela, "Grid1").Rows.Cast(Of DataGridViewRow)().SelectMany(Function(l) l.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value))).ToList()
    End Function

    Function valor(ByVal sql As String) As String
        Return Convert.ToString(BancoDeTeste.consultar(sql))
    End Function

    Friend ReadOnly senhaManutencao As Action(Of Form) = Sub(j)
        digitar(j, "Text1", "manutencao")
        apertar(j, "CmdOk")
    End Sub

End Module
