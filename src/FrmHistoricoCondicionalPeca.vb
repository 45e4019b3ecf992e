' Shows the consignment history of one piece: the customer, the date, the return status and the
' employee for each consignment. Pressing Enter in Text13 runs localizarPecaGeral, and a found
' code is put into Text10. Text10's TextChanged handler fills Text1 with the product description,
' and mostrarDados then fills Grid1 from the prova and item_da_prova tables. Both queries build
' their SQL in the shared instrucaoSQL field and read through DbDataReader fields, which the Catch
' blocks close on failure. prepararTela runs on Load and on F5; it resets the grid, clears the
' text boxes and puts focus back in Text13.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.Windows.Forms

Public Class FrmHistoricoCondicionalPeca

    ''' <summary>
    ''' Reader for the history query, kept as a field so the Catch in mostrarDados can still close
    ''' it after a failure.
    ''' </summary>
    Private reader As DbDataReader

    ''' <summary>
    ''' Reader for the product description query in Text10_TextChanged, closed the same way on
    ''' failure.
    ''' </summary>
    Private readerProduto As DbDataReader

    Private instrucaoSQL As String


    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Empties the grid, then sets the header alignment, cell alignment and width of the five
    ''' columns, 594 pixels in all.
    ''' </summary>
    Private Sub formatarGrid()

        'Limpa o grid antes
        Grid1.Rows.Clear()


        'Configura os titulos das colunas
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Configura as colunas
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Configura a largura das colunas
        Grid1.Columns(0).Width = 80
        Grid1.Columns(1).Width = 200
        Grid1.Columns(2).Width = 80
        Grid1.Columns(3).Width = 80
        Grid1.Columns(4).Width = 154


        'Adiciona linhas com item vazios
        criarLinhasBranco(Grid1, 14)
    End Sub

    Private Sub mostrarDados()

        '*********************************************************
        'Descrição: Mostra o resultado da consulta
        'Parâmetros: Nenhum
        'Retorno: Nenhum
        '*********************************************************

        reader = Nothing

        ' Text10 must hold a numeric piece code, because CLng throws on anything else; the Catch
        ' then reports the error through mostrarErro and the grid stays empty.
        Try

            'Limpa o grid antes
            Grid1.Rows.Clear()

            'Pesquisa os itens e preenche o grid
            instrucaoSQL = "select p.ncodigo," & _
                                  "c.cfantasia," & _
                                  "p.ddata," & _
                                  "ip.ndevolvido," & _
                                  "ddata_devolucao," & _
                                  "f.cnome " & _
                           "from cliente c," & _
                           "funcionario f," & _
                           "prova p," & _
                           "item_da_prova ip " & _
                           "where c.ncodigo = p.ncliente and " & _
                           "f.ncodigo = p.nfuncionario and " & _
                           "p.ncodigo = ip.nprova and " & _
                           "ip.npeca = " & CLng(Text10.Text) & " " & _
                           "order by p.ddata desc"

            ' The order by p.ddata desc puts the newest consignment of the piece first.
            reader = ModuloDataBase.selecionarSQL(instrucaoSQL)

            Do While reader.Read

                ' Only slots 0 to 4 are filled, one for each grid column.
                Dim sLinha(5) As String

                sLinha(0) = reader.Item("nCodigo").ToString
                sLinha(1) = reader.Item("cfantasia").ToString
                sLinha(2) = formatarData(reader.Item("ddata").ToString)

                ' ndevolvido chooses column 3: 0 gives "Aguardando", 1 gives the formatted return
                ' date and 2 gives "Vendido". Any other value leaves that cell empty.
                Select Case CInt(reader.Item("ndevolvido"))
                    Case 0
                        sLinha(3) = "Aguardando"
                    Case 1
                        sLinha(3) = formatarData(reader.Item("ddata_devolucao").ToString)
                    Case 2
                        sLinha(3) = "Vendido"
                End Select

                sLinha(4) = reader.Item("cnome").ToString

                Grid1.Rows.Add(sLinha)

            Loop

            ' The reader is closed before the blank padding rows are appended after the data rows.
            reader.Close()


            'Adiciona linhas com item vazios
            criarLinhasBranco(Grid1, 14)


        Catch ex As Exception

            mostrarErro(ex)

            If reader IsNot Nothing Then
                reader.Close()
            End If

        End Try

    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, _
                              ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmHistoricoCondicionalPeca_KeyDown(ByVal eventSender As System.Object, _
                                                    ByVal eventArgs As System.Windows.Forms.KeyEventArgs) _
                                                    Handles MyBase.KeyDown

        ' F5 resets the whole screen, exactly as loading the form does.
        If (
            eventArgs.KeyCode = System.Windows.Forms.Keys.F5 _
        ) Then
            Call prepararTela()
        End If

    End Sub

    Private Sub FrmHistoricoCondicionalPeca_Load(ByVal eventSender As System.Object, _
                                                 ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        prepararTela()
    End Sub

    Private Sub prepararTela()

        CentralizaForm(Me)

        'Prepara o grid
        formatarGrid()


        ' Clearing the text boxes also empties Text10, which fires Text10_TextChanged; the
        ' empty-text check there stops it from querying.
        Limpa_Text(Me)


        ' Focus returns to the search box so the next piece can be typed right away.
        Me.ActiveControl = Text13
    End Sub

    Private Sub Text10_TextChanged(ByVal eventSender As System.Object, _
                                   ByVal eventArgs As System.EventArgs) Handles Text10.TextChanged

        readerProduto = Nothing

        Try

            ' Skips the query when Text10 is empty, for example after Limpa_Text in prepararTela.
            If Text10.Text <> "" Then

                instrucaoSQL = "select npreco_venda_vista," & _
                                "nconsignacao," & _
                                "nqtde_atual," & _
                                "subgrupo.cdescricao, " & _
                                "marca.cnome, " & _
                                "produto.cmodelo," & _
                                "ccor " & _
                                "from subgrupo,marca,produto,peca " & _
                                "where nsubgrupo = subgrupo.ncodigo and nmarca = marca.ncodigo and nproduto = produto.ncodigo " & _
                                "and peca.ncodigo = " & CLng(Text10.Text)

                readerProduto = ModuloDataBase.selecionarSQL(instrucaoSQL)

                ' Only the first row is read. Text1 receives subgroup, brand, model and colour
                ' joined by " / ", such as "A / B / C / D".
                readerProduto.Read()

                Text1.Text = readerProduto.Item("cdescricao").ToString & " / " & readerProduto.Item("cnome").ToString & " / " & readerProduto.Item("cmodelo").ToString & " / " & readerProduto.Item("ccor").ToString

                readerProduto.Close()

            End If

        Catch ex As Exception

            mostrarErro(ex)

            If readerProduto IsNot Nothing Then
                readerProduto.Close()
            End If

        End Try

    End Sub

    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, _
                                ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) _
                                Handles Text13.KeyPress

        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        ' Enter is marked handled so the key goes no further, and a search runs only if Text13 has
        ' text.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            eventArgs.Handled = True
            If Text13.Text <> "" Then

                ' A code comes back on success. "cancelada" leaves the screen as it is, and ""
                ' shows msgReg for Text13.
                cRetorno = localizarPecaGeral(Text13.Text)

                If cRetorno <> "" And cRetorno <> "cancelada" Then
                    ' Assigning Text10 fires Text10_TextChanged first, so Text1 is filled before
                    ' mostrarDados reads Text10 for the history.
                    Text10.Text = cRetorno
                    mostrarDados()
                ElseIf cRetorno = "" Then
                    msgReg(Text13)
                End If

            End If

        ElseIf KeyAscii = 39 Then
            ' Key code 39, the apostrophe, is discarded so it never reaches the search box.
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Marking Enter handled keeps the grid on the current cell instead of moving down a row.
    ''' </summary>
    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
End Class
