' Shows the full movement history of one stock piece as plain text in Text1. Pressing Enter in
' Text13 passes the typed text to localizarPecaGeral. A result that is neither empty nor
' "cancelada" goes to consultarHistorico, which runs six queries in a fixed order: sales,
' purchases, conditionals, adjustments, sale returns and purchase returns. Each query appends a
' heading and one line per row. The form-level reader and instrucaoSQL are reused by every query,
' so each reader is closed before the next is opened, and an error stops the remaining sections
' while keeping the text built so far.
Option Strict Off
Option Explicit On
Imports System.Data.Common
Public Class FrmHistoricoPeca

    ''' <summary>
    ''' Shared by all six queries in consultarHistorico; the Catch block closes whichever reader is
    ''' current when an error happens.
    ''' </summary>
    Dim reader As DbDataReader
    Dim instrucaoSQL As String

    ' Purpose : rotina que preenche a caixa de texto com os históricos das vendas e compras
    ' Inputs  : codigoPeca
    ' Outputs : na caixa de texto
    '--------------------------------------------------------------------------------
    Private Sub consultarHistorico(ByRef codigoPeca As String)
        Dim statusDev As String
        ' Cleared first so the Catch block only closes a reader opened during this call.
        reader = Nothing
        Try
            Dim codigoNumerico As Long
            ' A code that does not parse as a Long raises here and goes to mostrarErro before
            ' Text1 is touched, so the previous history stays on screen; only codes that pass
            ' reach the concatenated SQL below.
            If Not Long.TryParse(codigoPeca, codigoNumerico) Then
                Throw New ArgumentException("Código de peça inválido.")
            End If
            'VENDAS REALIZADAS
            instrucaoSQL = "select c.cfantasia,iv.nqtde, v.ddata, iv.nbase_comissao " + _
                           "from cliente c, venda v, item_da_venda iv " + _
                           "where c.ncodigo = v.ncliente " + _
                           "and v.ncodigo = iv.nvenda " + _
                           "and iv.npeca = " + codigoPeca + _
                           " order by v.ddata"
            reader = selecionarSQL(instrucaoSQL)
            ' Assigning rather than appending wipes any earlier history; every later section
            ' appends to this text.
            Me.Text1.Text = "VENDAS"
            While reader.Read
                ' Total is nbase_comissao shown with two decimals in the current culture's
                ' currency format, not a quantity times price.
                Me.Text1.Text = Me.Text1.Text + vbCrLf + "Cliente: " + reader("cfantasia").ToString + " - Data: " + formatarData(reader("ddata").ToString) + " - Qtde: " + reader("nqtde").ToString + " - Total: " + FormatCurrency(reader("nbase_comissao"), 2)
            End While
            reader.Close()
            'COMPRAS REALIZADAS
            instrucaoSQL = "select f.cfantasia, ic.nqtde, c.ddata, ic.nunitario, c.cnumero, c.ncodigo " + _
                           "from fornecedor f, compra c, item_da_compra ic " + _
                           "where f.ncodigo = c.nfornecedor " + _
                           "and c.ncodigo = ic.ncompra " + _
                           "and ic.npeca = " + codigoPeca + _
                           " order by c.ddata"
            reader = selecionarSQL(instrucaoSQL)
            Me.Text1.Text = Me.Text1.Text + vbCrLf + vbCrLf + "COMPRAS"
            While reader.Read
                ' Purchase lines identify the purchase by its code and note number instead of
                ' showing a money total.
                Me.Text1.Text = Me.Text1.Text + vbCrLf + "Código: " + reader("ncodigo").ToString + " - Fornecedor: " + reader("cfantasia").ToString + " - Data: " + formatarData(reader("ddata").ToString) + " - Qtde: " + reader("nqtde").ToString + " - Nota: " + reader("cnumero").ToString
            End While
            reader.Close()
            'CONDICIONAIS REALIZADOS
            instrucaoSQL = "select c.cfantasia, ddata_devolucao, p.ddata, ndevolvido, ip.nqtde, ip.nunitario " + _
                           "from cliente c, prova p, item_da_prova ip " + _
                           "where c.ncodigo = p.ncliente " + _
                           "and p.ncodigo = ip.nprova " + _
                           "and ip.npeca = " + codigoPeca + _
                           " order by p.ddata"
            reader = selecionarSQL(instrucaoSQL)
            Me.Text1.Text = Me.Text1.Text + vbCrLf + vbCrLf + "CONDICIONAIS"
            While reader.Read
                ' An ndevolvido of 1 shows the return date and 2 shows Vendido; any other value,
                ' including a NULL whose ToString is empty, shows Aguardando.
                If reader("ndevolvido").ToString = "1" Then
                    statusDev = formatarData(reader("ddata_devolucao").ToString)
                ElseIf reader("ndevolvido").ToString = "2" Then
                    statusDev = "Vendido"
                Else
                    statusDev = "Aguardando"
                End If

                ' Total prints nunitario times nqtde. With nqtde 3 and nunitario 10 it shows 30,00.
                Me.Text1.Text = Me.Text1.Text + vbCrLf + "Cliente: " + reader("cfantasia").ToString + _
                                                         " - Data: " + formatarData(reader("ddata").ToString) + _
                                                         " - Qtde: " + reader("nqtde").ToString + _
                                                         " - Total: " + FormatCurrency(reader("nunitario") * reader("nqtde"), 2) + _
                                                         " - Devolução: " + statusDev
            End While
            reader.Close()
            'AJUSTES REALIZADOS
            instrucaoSQL = "select ae.cmotivo,ae.ntipo,ae.nqtde, ae.ddata " + _
                           "from ajuste_estoque ae, peca p " + _
                           "where ae.npeca = p.ncodigo " + _
                           "and p.ncodigo = " + codigoPeca
            reader = selecionarSQL(instrucaoSQL)
            Me.Text1.Text = Me.Text1.Text + vbCrLf + vbCrLf + "AJUSTES"
            While reader.Read
                ' Only an ntipo of 0 counts as Saida, and every other value, NULL included, shows
                ' as Entrada. This query has no order by, so rows come in whatever order the
                ' database returns.
                If reader("ntipo").ToString = "0" Then
                    statusDev = "Saida"
                Else
                    statusDev = "Entrada"
                End If
                Me.Text1.Text = Me.Text1.Text + vbCrLf + "Motivo: " + reader("cmotivo").ToString + _
                                                       " - Data: " + formatarData(reader("ddata").ToString) + _
                                                       " - Tipo: " + statusDev + _
                                                       " - Qtde: " + reader("nqtde").ToString
            End While
            reader.Close()

            ' Finds returns of this piece by walking from peca_devolucao_venda back to the
            ' original sale item, sale and client. The client printed is therefore the buyer of
            ' that sale, and Total is the returned ntotal.
            instrucaoSQL = "select (select cfantasia from cliente where cliente.ncodigo = dv.ncliente_credor) as credor, c.cfantasia,sg.cdescricao,m.cnome,p.cmodelo,pc.ncodigo as codigoPeca, pdv.ntotal, dv.ddata, pdv.nqtde " + _
                           "from cliente c,venda v,item_da_venda iv,devolucao_venda dv,peca_devolucao_venda pdv,peca pc,produto p,marca m,subgrupo sg " + _
                           "where c.ncodigo = v.ncliente " + _
                           "and v.ncodigo = iv.nvenda " + _
                           "and iv.ncodigo = pdv.nitem_da_venda " + _
                           "and pdv.ndevolucao_venda = dv.ncodigo " + _
                           "and iv.npeca = pc.ncodigo " + _
                           "and pc.nproduto = p.ncodigo " + _
                           "and p.nmarca = m.ncodigo " + _
                           "and p.nsubgrupo = sg.ncodigo " + _
                           "and pc.ncodigo = " + codigoPeca
            reader = selecionarSQL(instrucaoSQL)
            Me.Text1.Text = Me.Text1.Text + vbCrLf + vbCrLf + "DEVOLUÇÃO DE VENDA"
            While reader.Read
                Me.Text1.Text = Me.Text1.Text + vbCrLf + "Cliente: " + reader("cfantasia").ToString + _
                                                         " - Data: " + formatarData(reader("ddata").ToString) + _
                                                         " - Qtde: " + reader("nqtde").ToString + _
                                                         " - Total: " + FormatCurrency((reader("ntotal")), 2)
            End While
            reader.Close()
            ' devoluções de compra
            instrucaoSQL = "select f.cfantasia, dc.ddata, pdc.nqtde, pdc.ntotal " + _
                           "from fornecedor f, compra c, item_da_compra ic, peca_devolucao_compra pdc, devolucao_compra dc " + _
                           "where ic.npeca = " + codigoPeca + _
                           " and f.ncodigo = c.nfornecedor " + _
                           "and c.ncodigo = ic.ncompra " + _
                           "and ic.ncodigo = pdc.nitem_da_compra " + _
                           "and pdc.ndevolucao_compra = dc.ncodigo order by dc.ddata"
            reader = selecionarSQL(instrucaoSQL)
            Me.Text1.Text = Me.Text1.Text + vbCrLf + vbCrLf + "DEVOLUÇÃO DE COMPRA"
            While reader.Read
                Me.Text1.Text = Me.Text1.Text + vbCrLf + "Fornecedor: " + reader("cfantasia").ToString + _
                                                         " - Data: " + formatarData(reader("ddata").ToString) + _
                                                         " - Qtde: " + reader("nqtde").ToString + _
                                                         " - Total: " + FormatCurrency((reader("ntotal")), 2)
            End While
            reader.Close()
        Catch ex As Exception
            ' After the error is reported, the current reader is closed if one was opened;
            ' sections not yet reached are simply absent from Text1.
            mostrarErro(ex)
            If Not reader Is Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    ' Purpose : no click do botão command2 fecha o form
    ' Inputs  : eventSender, eventArgs
    ' Outputs : 
    '--------------------------------------------------------------------------------
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
    

    ' Purpose : rotina do form_load do formulário
    ' Inputs  : eventSender, eventArgs
    ' Outputs : 
    '--------------------------------------------------------------------------------
    Private Sub FrmHistoricoPeca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centers the form and clears its text boxes, so Text1 starts empty each time the form
        ' loads.
        CentralizaForm(Me)
        Limpa_Text(Me)  ' LIMPA OS TEXTBOX

    End Sub

    ' Purpose : verifica se foi digitado o código de barras da peça - então mostrar o histórico
    ' Inputs  : eventSender, eventArgs
    ' Outputs : 
    '--------------------------------------------------------------------------------
    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        ' Keys are checked by character code: 13 is Enter and 39 is the apostrophe.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case 13 'enter
                ' Marking Enter as handled keeps it from being processed as a typed key in the
                ' box.
                eventArgs.Handled = True
                If Me.Text13.Text <> "" Then
                    ' The code shows localizarPecaGeral returning an empty string, the word
                    ' cancelada, or a value that is then used as the piece code for the history.
                    cRetorno = localizarPecaGeral((Me.Text13.Text))

                    If cRetorno <> "" And cRetorno <> "cancelada" Then
                        consultarHistorico(cRetorno)
                    Else
                        If cRetorno = "" Then
                            ' When nothing is found, msgReg is called with the box and the old
                            ' history is cleared.
                            msgReg(Text13)
                            Me.Text1.Text = ""
                        Else
                            'não faz nada só sai caso cancelada
                        End If
                    End If
                Else
                    ' Pressing Enter on an empty box only clears the history, with no lookup.
                    Me.Text1.Text = ""
                    Exit Sub
                End If
            Case 39
                ' The apostrophe is marked handled, so it never reaches Text13.
                eventArgs.Handled = True
        End Select
    End Sub

End Class
