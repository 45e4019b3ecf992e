Imports System
Imports System.Drawing.Printing
Imports Npgsql
Imports System.data.common
Public Class FrmAjusteEstoque
    ''' <summary>
    ''' This must be set before the form loads, because prepararTela branches on it.
    ''' </summary>
    Public inclusao As Boolean                      'variável para controlar a inclusão ou alteração
    ''' <summary>
    ''' This must be numeric, because mostra_dados converts it with CLng.
    ''' </summary>
    Public codigoAjuste As String              'variável para pegar o código do ajuste na alteração
    Private qtdeAtual As Double                     'variável para armazenar a quantidade atual da peça escolhida no ajuste
    Private qtdeCondicional As Double               'variável para armazenar a quantidade atual da peça escolhida no ajuste que está em consignação
    Private reader As DbDataReader                  'variável que ira servir como um cursor para pegar os resultados da consulta dos dados do ajuste de estoque
    Private readerMotivo As DbDataReader
    Private readerProduto As DbDataReader
    Private instrucaoSQL As String

    ' EVENTO PARA MOSTRAR OS DADOS DO AJUSTE DE ESTOQUE
    Private Sub mostra_dados()

        ' Resetting the reader means the Catch closes only a reader opened here.
        reader = Nothing

        Try

            'Consulta para selecionar os dados do ajuste de estoque

            instrucaoSQL = "select * from ajuste_estoque where ncodigo = " & CLng(codigoAjuste)

            reader = ModuloDataBase.selecionarSQL(instrucaoSQL)
            reader.Read()

            ' colocando dados nos componentes do form
            Text4.Text = reader.Item("nCodigo").ToString
            ' An empty stored reason leaves the blank entry selected.
            If Not reader.Item("cmotivo").ToString = "" Then
                Me.Combo2.Text = reader.Item("cmotivo").ToString
            End If
            Text5.Text = reader.Item("nqtde").ToString
            ' variavel global para receber o código da peça ajustada
            cRetorno = reader.Item("npeca").ToString
            Me.DTPicker1.Value = CType(reader.Item("ddata"), Date)
            ' ntipo is stored as the Combo1 index (0 = Saida, 1 = Entrada). Reordering the combo
            ' items would change the meaning of stored rows.
            Me.Combo1.SelectedIndex = reader.Item("ntipo")            'Tipo = Entrada ou Saida

            reader.Close()

            'muda o texto para carregar os dados na peça equivalente
            Text10.Text = cRetorno

        Catch ex As Exception
            mostrarErro(ex)

            ' fechando conexão
            If Not (reader Is Nothing) Then
                reader.Close()
            End If
        End Try

    End Sub

    ' FUNÇÃO PARA VERIFICAR SE A QUANTIDADE QUE PODERÁ SER AJUSTADA É SUFICENTE NO ESTOQUE EM CASO DE AJUSTE COM QUANTIDADE NEGATIVA
    Private Function verificaQtde() As Boolean

        Dim autorizado As Boolean = True

        ' The stock check runs only when the configuration does not allow negative stock (value
        ' 0).
        If config.npermitir_venda_negativa_item = 0 Then
            ' Index 0 of Combo1 is "Saida". Only outgoing adjustments are checked.
            If Me.Combo1.SelectedIndex = 0 Then
                ' Outgoing quantity is checked against stock minus the consigned quantity. With 10
                ' in stock and 3 in consignment, up to 7 may go out, and 8 is refused.
                If CType(Text5.Text, Double) > (qtdeAtual - qtdeCondicional) Then
                    MsgBox("A quantidade dessa peça no estoque não é suficiente!", MsgBoxStyle.Information, "Controle de lojas")
                    autorizado = False
                End If
            End If
        End If

        Return autorizado

    End Function


    ' EVENTO PARA CADASTRAR UM NOVO MOTIVO DE AJUSTE COM F11
    Private Sub Combo2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo2.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode
        ' 122 is F11.
        If KeyCode = 122 Then
            ' verificando se usuario possui permição
            Dim grupo As String = "Cadastros"
            Dim acao As String = "Cadastrar motivos de ajuste de estoque"

            If possuiPermissao(grupo, acao) = True Then
                FrmCadMotivoAjusteEstoque.binclusao = True
                FrmCadMotivoAjusteEstoque.ShowDialog()
                FrmCadMotivoAjusteEstoque.Dispose()
                ' The reasons are reloaded so a newly registered one appears. The reload resets
                ' the selection to blank.
                carregar_motivo()
            End If

        End If

    End Sub


    ' EVENTO PARA TRATAR OS BOTOES OK E CANCELAR == INCLUSAO OU ALTERAÇÂO
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        Try

            ' validando os campos obrigatórios
            If validacao(Me) = True Then

                ' Quantity must be positive. The direction comes from Combo1, never from the sign.
                If CType(Text5.Text, Double) > 0 Then

                    If inclusao = True Then

                        ' verificando se a qtde está sendo dectada a maior que a atual
                        If Not verificaQtde() = True Then
                            Exit Sub
                        End If

                        ' The values follow the table's column order: code, piece, date, reason,
                        ' type, quantity. The code is taken from nextId again here, not from
                        ' Text4.
                        instrucaoSQL = "insert into ajuste_estoque values (" & nextId("ajuste_estoque") & "," &
                            CLng(Me.Text10.Text) & ",'" & CvDataFB(DTPicker1.Value.ToString) & "','" &
                            Replace(Combo2.Text, "'", "''") & "'," & Combo1.SelectedIndex & "," &
                            CvMoedaFB(Text5.Text) & ");"

                    Else
                        ' verificando se usuario possui permição
                        Dim grupo As String = "Movimentação"
                        Dim acao As String = "Alterar ajuste de estoque"

                        ' The edit permission is checked at save time, not when the form opens.
                        If possuiPermissao(grupo, acao) = False Then
                            Exit Sub
                        End If

                        ' NA ALTERAÇÃO APENAS A DATA E O MOTIVO PODERÃO SER ALTERADAS A PEÇA E A QTDE NÃO

                        instrucaoSQL = "update ajuste_estoque set ddata = '" & CvDataFB(DTPicker1.Value.ToString) & "',cmotivo = '" & Replace(Combo2.Text, "'", "''") & "' where ncodigo = " & CLng(Text4.Text)

                    End If

                    executarSQL(instrucaoSQL)

                    If inclusao = True Then
                        ' After an insert the screen resets for the next adjustment. After an edit
                        ' the form closes.
                        prepararTela()
                    Else
                        Me.Close()
                    End If

                Else
                    MsgBox("Verifique a quantidade informada!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try

    End Sub
    ' EVENTO PARA CHAMAR A PESQUISA DE PRODUTOS PARA AS PEÇAS
    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        chamarBuscaProduto()
    End Sub
    Private Sub chamarBuscaProduto()
        FrmConsultaProduto.bChamadaDoCadastro = False
        FrmConsultaProduto.ShowDialog()
        FrmConsultaProduto.Dispose()

        If Not cRetorno = "cancelada" Then
            Me.Text10.Text = cRetorno
            SendKeys.Send("{tab}")
        End If
    End Sub
    ' EVENTO DO BOTAO SAIR
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    ' EVENTO PARA MOSTRAR OS DADOS DA PEÇA QUE É AJUSTADA
    Private Sub Text10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text10.TextChanged

        readerProduto = Nothing

        Try

            ' A non-numeric Text10 skips the lookup. The stock values of the previous piece stay
            ' in place.
            If (IsNumeric(Text10.Text) = True) Then

                'Consulta para selecionar os dados da peça para mostrar em tela

                instrucaoSQL = "select ncolecao,produto.cmodelo,peca.cidentificacao,peca.npreco_venda_vista,nqtde_atual,nconsignacao from produto,peca where " &
                    " produto.ncodigo = peca.nproduto and peca.ncodigo = " & CLng(Text10.Text)
                readerProduto = selecionarSQL(instrucaoSQL)

                ' When no piece matches, the fields and stock values keep their previous contents.
                If (readerProduto.Read()) Then

                    ' colocando modelo e identificação da peça
                    Text7.Text = readerProduto.Item("cmodelo").ToString()
                    Text13.Text = readerProduto.Item("cidentificacao").ToString()
                    qtdeAtual = CType(readerProduto.Item("nqtde_atual"), Double)
                    qtdeCondicional = CType(readerProduto.Item("nconsignacao"), Double)

                    ' caso seja uma inclusão a quantidade será fixa igual a 1 peça
                    If inclusao = True Then
                        ' On inclusion, every piece change resets the quantity to 1.
                        Text5.Text = 1
                    End If

                End If

                readerProduto.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)

            If Not (readerProduto Is Nothing) Then
                readerProduto.Close()
            End If
        End Try

    End Sub

    ' EVENTO PARA LOCALIZAR PEÇA PELO KEYDOWN
    Private Sub Text13_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text13.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode

        ' 123 is F12 (search), and 122 is F11 (register product).
        If KeyCode = 123 Then

            chamarBuscaProduto()

        ElseIf KeyCode = 122 Then
            ' verificando se usuario possui permição
            Dim grupo As String = "Cadastros"
            Dim acao As String = "Cadastrar produto"

            If possuiPermissao(grupo, acao) = True Then
                FrmCadastroDeProdutos.binclusao = True
                FrmCadastroDeProdutos.ShowDialog()
                FrmCadastroDeProdutos.Dispose()
            End If

        End If

    End Sub

    ' EVENTO PARA LOCALIZAR PEÇA COM ENTER NA IDENTIFICAÇÃO
    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then

            If Not Text13.Text = "" Then
                ' Marking Enter as handled stops it from reaching the box.
                eventArgs.Handled = True

                ' chamando janela de localizar a peça pela identificação

                cRetorno = localizarPecaGeral(Text13.Text)

                ' An empty result means not found and keeps the user in the field. "cancelada"
                ' does nothing.
                If Not cRetorno = "" And Not cRetorno = "cancelada" Then

                    ' setando o código para pegar os dados mais abaixo
                    Text10.Text = cRetorno

                    ' passando para o próximo elemento, o combo do motivo
                    Combo2.Focus()

                Else
                    ' rotina que caso o usuário digite um dado que não existe ou não está liberado, ela impede que o usuário saia do campo
                    If cRetorno = "" Then
                        msgReg(Text13)
                    End If
                End If
            End If
        ElseIf KeyAscii = 39 Then
            ' Character 39 is the apostrophe, and it is discarded in the identification field.
            eventArgs.Handled = True
        End If
    End Sub

    ' EVENTO QUANDO O FORM FOR CARREGADO
    Private Sub FrmAjusteEstoque_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        prepararTela()
    End Sub
    Private Sub prepararTela()
        CentralizaForm(Me)

        Limpa_Text(Me)
        carregar_motivo()

        If inclusao = True Then
            ' GERA UM CODIGO AUTOMATICO PARA O AJUTE DE ESTMOQUE
            Text4.Text = nextId("ajuste_estoque")
            DTPicker1.Value = Today

            'QTDe será o tipo Saida = 0
            Combo1.SelectedIndex = 0

        Else
            ' This runs after Limpa_Text and carregar_motivo so its values are not cleared and the
            ' reason list already exists.
            mostra_dados()

            'SE A INTENÇÂO FOR ALTERAR, NÂO PERMITE ALTERAR A PEÇA NEM A QTDE
            'APENAS A DATA E O MOTIVO
            Text13.Enabled = False
            Command10.Enabled = False
            Text5.Enabled = False
            Combo1.Enabled = False

        End If

        Me.ActiveControl = Me.Text13
        Text13.SelectAll()
    End Sub

    ' EVENTO PARA TRATAR CAMPO DE QUANTIDADE
    Private Sub Text5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text5.KeyPress
        tratarTextBox(Text5, 2, eventArgs)
    End Sub

    Private Sub Text5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.Leave
        ' valida qtde
        trata_saida_foco(Text5, 3)
    End Sub

    ' FUNÇÃO PARA CARREGAR OS DADOS DE MOTIVO DE AJUSTE NO COMBO
    Private Sub carregar_motivo()

        readerMotivo = Nothing

        Try
            instrucaoSQL = "select * from motivo_ajuste_estoque order by cnome"

            readerMotivo = selecionarSQL(instrucaoSQL)

            Me.Combo2.Items.Clear()
            ' The blank first entry lets SelectedIndex 0 mean no reason chosen.
            Combo2.Items.Add("")

            Do While readerMotivo.Read
                ' preenchendo combo de motivos
                Combo2.Items.Add(readerMotivo.Item("cnome").ToString())
            Loop

            readerMotivo.Close()

            ' colocando selecionado em branco para efetuar a busca
            Combo2.SelectedIndex = 0

        Catch ex As Exception
            mostrarErro(ex)
            If Not (readerMotivo Is Nothing) Then
                readerMotivo.Close()
            End If
        End Try

    End Sub

    ' restrição para testar teclas
    Private Sub FrmAjusteEstoqueKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(e)
    End Sub

    'SUB PARA AJUSTAR O KEYPREVIEW QUANDO ESTIVER VALIDANDO O CÓDIGO DE BARRAS

    Private Sub Text13Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text13.Enter
        ' Form-level key preview is off while in the identification field, so tratarTeclas does
        ' not see its keys.
        Me.KeyPreview = False
    End Sub

    Private Sub Text13Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text13.Leave
        ' Key preview is restored for the other fields.
        Me.KeyPreview = True
    End Sub
End Class
