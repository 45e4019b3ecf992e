''' <summary>Shared steps of the tests that drive the main window's menus.</summary>
Module Telas

    ReadOnly Property principal As FrmPrincipal
        Get
            Return jalrovan.My.MyProject.Forms.FrmPrincipal
        End Get
    End Property

    ''' <summary>Clicks a menu or toolbar button of the main window and plays the roteiro until its code returns.</summary>
    Function clicar(ByVal menu As ToolStripItem, ByVal roteiro As Roteiro) As List(Of String)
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

    ''' <summary>A row with the next free code; returns the code.</summary>
    Function inserir(ByVal tabela As String, ByVal colunas As String, ByVal valores As String) As Integer
        Return CInt(BancoDeTeste.consultar("insert into " & tabela & " (ncodigo, " & colunas & ") select coalesce(max(ncodigo), 0) + 1, " & valores & " from " & tabela & " returning ncodigo"))
    End Function

    ''' <summary>Types into a field and presses Enter there, as a barcode reader does.</summary>
    Sub ler(ByVal janela As Form, ByVal campo As String, ByVal texto As String)
        Dim caixa = Roteiro.Controle(Of TextBox)(janela, campo)
        caixa.Text = texto
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(caixa, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>User 1, as the login leaves it, with the settings read again.</summary>
    Sub entrarComoAdministrador()
        ModuloValidacoes.user = New ModuloValidacoes.usuario With {.nCodigo = 1, .clogin = "admin", .cNome = "ADMINISTRADOR"}
        carregarParametrosUsuario()
    End Sub

End Module
