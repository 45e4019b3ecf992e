''' <summary>
''' Manages a sale's receivables: it records and reverses payments (baixas) on conta_receber rows,
''' adjusts a customer's credit balance when the payment method is the configured credit method, and
''' copies each installment's state into situacao_conta_fechamento_venda. It also recalculates a
''' sale's totals and the commission for each item, computes interest on late installments and reads
''' the day's opening balance. All data access goes through selecionarSQL and executarSQL with SQL
''' text built from the arguments. Readers are opened, read and closed one after another, and every
''' routine that catches errors shows them through mostrarErro, closes any reader still open and
''' returns a neutral value. Deleting a sale goes through removerVenda, removerContasReceberDaVenda,
''' estornarBaixa and then analisaBaixa, while a new payment goes through realizarBaixa, its three
''' validators and analisarSituacaoCliente.
''' </summary>
Module ModuloFinanceiro

    Public Const msgCreditoClienteInsuficiente As String = "O saldo credor do cliente não é suficiente para essa operação!"

#Region "Fechamento de Venda"
    ''' <summary>
    ''' Writes one or more rows per installment of the sale, each holding id, sale, installment,
    ''' amount and payment method. Installments are read in ncodigo order, so the rows for each
    ''' installment are inserted in installment order.
    ''' </summary>
    Public Sub alimentarTabelaSituacaoConta(ByRef codigoVenda As String)
        Dim drContasReceber As Data.Common.DbDataReader
        Dim drBaixa As Data.Common.DbDataReader
        Dim sql As String

        drContasReceber = Nothing
        drBaixa = Nothing
        Try
            drContasReceber = selecionarSQL("select * from conta_receber where nvenda = " & codigoVenda & " order by ncodigo")
            While drContasReceber.Read()
                ' An open installment gets a row with its remaining nvalor_atual and a null
                ' payment method, followed by one row for each partial payment already made on it.
                ' An npago value other than 0 or 1 adds no rows.
                If CInt(drContasReceber("npago")) = 0 Then
                    'conta em aberto
                    sql = "insert into situacao_conta_fechamento_venda values (" & _
                            nextId("situacao_conta_fechamento_venda") & "," & _
                            codigoVenda & "," & _
                            drContasReceber("ncodigo").ToString() & "," & _
                            CvMoedaFB(drContasReceber("nvalor_atual").ToString()) & ",null)"
                    executarSQL(sql)

                    ' The partial payments are ordered by ncodigo, so their rows come out in the
                    ' order they were entered, each carrying its own nvalor_baixa and
                    ' nforma_pagto.
                    drBaixa = selecionarSQL("select * from baixa_conta_receber where nconta_receber =" + drContasReceber("ncodigo").ToString() + " order by ncodigo")
                    While drBaixa.Read()
                        'aqui somente aconteceu baixa parcial porque terminaram todas as parcelas na tabela de recebimentos por isso nao tem campo npago no select
                        sql = "insert into situacao_conta_fechamento_venda values (" & _
                            nextId("situacao_conta_fechamento_venda") & "," & _
                            codigoVenda & "," & _
                            drContasReceber("ncodigo").ToString() & "," & _
                            CvMoedaFB(drBaixa("nvalor_baixa").ToString()) & "," & _
                            drBaixa("nforma_pagto").ToString() & ")"
                        executarSQL(sql)
                    End While
                    ' The inner reader is closed before the outer loop moves on. drBaixa is
                    ' reassigned for each installment, so the catch block can only close the last
                    ' reader opened.
                    drBaixa.Close()
                ElseIf CInt(drContasReceber("npago")) = 1 Then
                    'conta paga
                    drBaixa = selecionarSQL("select * from baixa_conta_receber where nconta_receber = " + drContasReceber("ncodigo").ToString())
                    ' A paid installment gets a single row for the whole nvalor_pago, tagged with
                    ' the payment method of the first baixa the reader returns. If the installment
                    ' has no baixa row, nothing is inserted for it.
                    If drBaixa.Read() Then
                        sql = "insert into situacao_conta_fechamento_venda values (" & _
                            nextId("situacao_conta_fechamento_venda") & "," & _
                            codigoVenda & "," & _
                            drContasReceber("ncodigo").ToString() & "," & _
                            CvMoedaFB(drContasReceber("nvalor_pago").ToString()) & "," & _
                            drBaixa("nforma_pagto").ToString() & ")"
                        executarSQL(sql)
                    End If
                    drBaixa.Close()
                End If

            End While
            drContasReceber.Close()
        Catch ex As Exception
            ' The error is shown and not rethrown, so any rows inserted before the failure remain
            ' in the table.
            mostrarErro(ex)
            If (Not drContasReceber Is Nothing) Then
                drContasReceber.Close()
            End If
            If (Not drBaixa Is Nothing) Then
                drBaixa.Close()
            End If
        End Try
    End Sub
#End Region

#Region "Contas a receber"

    ''' <summary>
    ''' Clears the sale's snapshot rows, then for each installment reverses its payments and deletes
    ''' the installment itself. Returns True when no exception occurs, and False after showing the
    ''' error otherwise.
    ''' </summary>
    Public Function removerContasReceberDaVenda(ByRef codigoVenda As String) As Boolean
        Dim drContasReceber As Data.Common.DbDataReader
        Dim drBaixas As Data.Common.DbDataReader

        drContasReceber = Nothing
        drBaixas = Nothing
        Try
            ' The snapshot rows are deleted first, so none are left pointing to installments that
            ' are about to be removed.
            executarSQL("delete from situacao_conta_fechamento_venda where nvenda = " & codigoVenda)

            drContasReceber = selecionarSQL("select ncodigo from conta_receber where nvenda = " & codigoVenda)
            While drContasReceber.Read
                ' DoEvents keeps the form responsive while the loops run, since a sale can have
                ' many installments and payments.
                Application.DoEvents()
                ' Payments are reversed highest ncodigo first. When payments were entered in date
                ' order, each one then has no later payment left at the moment analisaBaixa checks
                ' it, so the check does not reject it.
                drBaixas = selecionarSQL("select ncodigo from baixa_conta_receber where nconta_receber = " & drContasReceber("nCodigo").ToString & " order by ncodigo desc")
                While drBaixas.Read
                    Application.DoEvents()
                    estornarBaixa(drBaixas("nCodigo").ToString)
                End While
                drBaixas.Close()
                ' The installment is deleted after all of its payments have been processed,
                ' whatever estornarBaixa returned for each one.
                executarSQL("delete from conta_receber where ncodigo = " & drContasReceber("nCodigo").ToString)
            End While
            drContasReceber.Close()
            Return True
        Catch ex As Exception
            mostrarErro(ex)
            If (Not drContasReceber Is Nothing) Then
                drContasReceber.Close()
            End If
            If (Not drBaixas Is Nothing) Then
                drBaixas.Close()
            End If
            Return False
        End Try
    End Function

#End Region

#Region "Baixa a receber"

    ''' <summary>
    ''' Decides whether a payment may be reversed. A missing id gives False with a message. A full
    ''' payment ("I") is always allowed. A partial payment is allowed only when no other payment on
    ''' the same installment has a later ddata_baixa.
    ''' </summary>
    Private Function analisaBaixa(ByRef codigoBaixa As String) As Boolean
        Dim sql As String
        Dim drBaixa As Data.Common.DbDataReader
        Dim tipoBaixa As String
        Dim dataBaixa As String
        Dim idConta As String
        'verificar se existe baixa
        drBaixa = Nothing

        Try
            ' The count(*) result is read through the column name "Count", both here and in the
            ' other count queries in this module.
            drBaixa = selecionarSQL("select count(*) from baixa_conta_receber where ncodigo = " & codigoBaixa)
            drBaixa.Read()
            ni = drBaixa("Count").ToString
            drBaixa.Close()
            If ni > 0 Then
                drBaixa = selecionarSQL("select ctipo_baixa,ddata_baixa,nconta_receber from baixa_conta_receber where ncodigo = " & codigoBaixa)
                drBaixa.Read()
                tipoBaixa = drBaixa("ctipo_baixa").ToString()
                ' The date is reformatted to yyyy-MM-dd HH:mm:ss so it can be placed in the SQL
                ' literal and compared with other baixa dates.
                dataBaixa = formatarData(drBaixa("ddata_baixa").ToString, "yyyy-MM-dd HH:mm:ss")
                idConta = drBaixa("nconta_receber").ToString()
                drBaixa.Close()
                If tipoBaixa = "I" Then
                    Return True
                Else
                    ' The comparison is strictly greater than, so another payment with exactly the
                    ' same timestamp does not block the reversal.
                    drBaixa = selecionarSQL("select count(*) from baixa_conta_receber where ddata_baixa > '" & dataBaixa & "' and nconta_receber = " & idConta)
                    drBaixa.Read()
                    ni = drBaixa("Count")
                    drBaixa.Close()
                    If ni > 0 Then
                        MsgBox("Essa baixa não pode ser excluída porque existem outras baixas que foram feitas depois dessa. Para remover essa baixa você tem que remover todas as outras baixas que foram realizadas depois dessa!", MsgBoxStyle.Information, "Controle de lojas")
                        Return False
                    Else
                        Return True
                    End If
                End If
            Else
                MsgBox("Não existe nenhuma baixa com essa identificação!", MsgBoxStyle.Information, "Controle de lojas")
                Return False
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If (Not drBaixa Is Nothing) Then
                drBaixa.Close()
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reverses one payment: the baixa row is deleted and the installment is returned to open, with
    ''' its balance and amount paid restored. If the payment used the configured credit method, the
    ''' amount is returned to the customer's credit balance. Returns False when analisaBaixa refuses
    ''' or when an error occurs.
    ''' </summary>
    Public Function estornarBaixa(ByRef codigoBaixa As String) As Boolean
        Dim sql As String
        Dim valorAtual As String
        Dim valorPago As String
        Dim idConta As String
        Dim idCliente As String
        Dim cdescricao As String
        Dim nValorBaixa As String
        Dim drBaixa As Data.Common.DbDataReader

        drBaixa = Nothing
        Try
            If analisaBaixa(codigoBaixa) Then
                ' The restored balance is nvalor_baixa - nacrescimo + ndesconto, which undoes what
                ' analisarAcrescimoDesconto stored. For example, a balance of 100 settled with 80
                ' stored a discount of 20, so the reversal gives 80 - 0 + 20 = 100. The amount
                ' paid is reduced by the payment: 80 paid minus 80 gives 0.
                drBaixa = selecionarSQL("select ncliente,cdescricao,nconta_receber,nvalor_baixa - nacrescimo + ndesconto as valor_atual,nvalor_pago - nvalor_baixa as valor_pago,nvalor_baixa from conta_receber,baixa_conta_receber,forma_pagto where nconta_receber = conta_receber.ncodigo and baixa_conta_receber.nforma_pagto = forma_pagto.ncodigo and baixa_conta_receber.ncodigo = " & codigoBaixa)
                drBaixa.Read()
                valorAtual = drBaixa("valor_atual").ToString
                valorPago = drBaixa("valor_pago").ToString
                idConta = drBaixa("nconta_receber").ToString
                idCliente = drBaixa("ncliente").ToString
                cdescricao = drBaixa("cdescricao").ToString
                nValorBaixa = drBaixa("nvalor_baixa").ToString
                drBaixa.Close()
                ' remove a baixa
                sql = "delete from baixa_conta_receber where ncodigo = " & codigoBaixa
                ' The delete runs before the update so that the max(ddata_baixa) subquery no
                ' longer sees this payment. If no payment remains, ddata_ultimo_pagamento becomes
                ' null.
                executarSQL(sql)
                'atualizar contas a receber
                sql = "update conta_receber set npago = 0, nvalor_atual = " & CvMoedaFB(valorAtual) & ",nvalor_pago = " & CvMoedaFB(valorPago) & ",ddata_ultimo_pagamento = (select max(ddata_baixa) from baixa_conta_receber where nconta_receber = conta_receber.ncodigo) where ncodigo = " & idConta
                ' npago is set to 0 whether the payment was full or partial, since after a
                ' reversal the installment is no longer fully paid.
                executarSQL(sql)
                ' This is the counterpart of the "D" movement in realizarBaixa: "C" adds the
                ' reversed amount back to nsaldo_credor.
                If cdescricao = config.formaDePagamentoCredito Then
                    movimentarSaldoCredorCliente(idCliente, nValorBaixa, "C")
                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If (Not drBaixa Is Nothing) Then
                drBaixa.Close()
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Type "C" adds the value to the customer's nsaldo_credor, and any other type subtracts it.
    ''' For example, a balance of 50 with "D" 30 becomes 20. No lower limit is enforced here.
    ''' </summary>
    Public Sub movimentarSaldoCredorCliente(ByRef codigoCliente As String, ByRef valor As String, ByRef tipo As String)
        If tipo = "C" Then
            executarSQL("update cliente set nsaldo_credor = nsaldo_credor + " + CvMoedaFB(valor) + " where ncodigo = " + codigoCliente)
        Else
            executarSQL("update cliente set nsaldo_credor = nsaldo_credor - " + CvMoedaFB(valor) + " where ncodigo = " + codigoCliente)
        End If

    End Sub

    ''' <summary>
    ''' Returns how much of the requested amount the customer's credit can cover, which is the
    ''' smaller of the balance and the request. A balance of 50 and a request of 80 give 50, a
    ''' balance of 100 and a request of 80 give 80, and a zero balance gives 0.
    ''' </summary>
    Public Function analisarValorBaixa(ByRef codigoCliente As String, ByRef valorBaixa As Double) As Double
        Dim valorCreditoCliente As Double
        valorCreditoCliente = getSaldoCredorCliente(codigoCliente)
        If valorCreditoCliente = 0 Then
            Return 0.0
        Else
            If valorCreditoCliente < valorBaixa Then
                Return valorCreditoCliente
            ElseIf valorCreditoCliente >= valorBaixa Then
                Return valorBaixa
            Else
                Return 0.0
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the customer's nsaldo_credor. If no row is found, the read of the field raises an
    ''' exception, as does a null balance when converted to Double. Either case ends in the catch,
    ''' which shows the error and returns 0.
    ''' </summary>
    Public Function getSaldoCredorCliente(ByRef codigoCliente As String) As Double
        Dim dr As Data.Common.DbDataReader
        dr = Nothing
        Try
            dr = selecionarSQL("select nsaldo_credor from cliente where ncodigo = " + codigoCliente)
            dr.Read()
            Dim valorCreditoCliente As Double
            valorCreditoCliente = dr("nsaldo_credor")
            dr.Close()
            Return valorCreditoCliente
        Catch ex As Exception
            mostrarErro(ex)
            If (Not dr Is Nothing) Then
                dr.Close()
            End If
            Return 0.0
        End Try

    End Function

    ''' <summary>
    ''' Records one payment on an installment. It normalizes the payment type, runs the value, date
    ''' and surcharge/discount checks, inserts the baixa and updates the installment. It then debits
    ''' the customer's credit when the credit method was used and re-evaluates the customer's
    ''' blocked status. Returns False on the first failed check or on any error.
    ''' </summary>
    Public Function realizarBaixa(ByVal codigoCliente As String, ByVal codigoContasReceber As String, ByVal valorDaBaixa As String, ByVal valorTotalComJuros As String, ByVal dataDaBaixa As String, ByVal tipoDaBaixa As String, _
                                  ByVal nomeDaFormaDePagamento As String, ByVal numeroDaConta As String, ByVal nomeBanco As String, ByVal numeroDoDocumento As String, ByVal dataPrevistaParaCompensacao As String, _
                                  ByVal dataCompensacao As String, ByVal valorRecebido As String, ByVal compensado As String) As Boolean
        Dim sql As String
        Dim drVenda As Data.Common.DbDataReader
        Dim valorAtual As String
        Dim valorPago As String
        Dim acrescimosDaBaixa As String
        Dim descontosDaBaixa As String

        drVenda = Nothing
        Try
            ' "0" means a full payment ("I") and any other value means a partial payment ("P").
            ' The letter is what gets stored and what analisaBaixa later tests.
            If tipoDaBaixa = "0" Then
                tipoDaBaixa = "I"
            Else
                tipoDaBaixa = "P"
            End If

            ' These are filled through ByRef by analisarAcrescimoDesconto before they are used in
            ' the insert.
            descontosDaBaixa = ""
            acrescimosDaBaixa = ""
            'validacoes
            If validarValorBaixa(tipoDaBaixa, valorDaBaixa, valorTotalComJuros) Then
                ' analisarDatas also rewrites dataCompensacao through ByRef, to either the word
                ' null or a quoted date. That is why it is concatenated into the insert without
                ' quotes of its own.
                If analisarDatas(compensado, dataDaBaixa, dataPrevistaParaCompensacao, dataCompensacao) Then
                    drVenda = selecionarSQL("select * from conta_receber where ncodigo = " & CLng(codigoContasReceber).ToString)
                    drVenda.Read()
                    valorAtual = drVenda("nvalor_atual").ToString()
                    valorPago = drVenda("nvalor_pago").ToString()
                    drVenda.Close()
                    If analisarAcrescimoDesconto(valorDaBaixa, valorAtual, acrescimosDaBaixa, descontosDaBaixa) Then
                        ' The string variables rely on late-bound numeric conversion. For example,
                        ' with a total including interest of 120, a payment of 50 and 30 already
                        ' paid, the amount paid becomes 80 and the balance becomes 120 - 50 = 70.
                        valorPago = CDbl(valorPago) + CDbl(valorDaBaixa)
                        valorAtual = valorTotalComJuros - valorDaBaixa
                        'baixa da parcela
                        sql = "insert into baixa_conta_receber values (" & _
                              nextId("baixa_conta_receber") & "," & _
                              CLng(codigoContasReceber).ToString & "," & CvMoedaFB(valorDaBaixa) & ",(select ncodigo from forma_pagto where cdescricao = '" & Replace(nomeDaFormaDePagamento, "'", "''") & "')," & CvMoedaFB(acrescimosDaBaixa) & "," & _
                              CvMoedaFB(descontosDaBaixa) & ",'" & tipoDaBaixa & "','','" & Replace(dataDaBaixa, "'", "''") & "'," & dataCompensacao & ",(select ncodigo from conta_bancaria where cnumero_conta = '" & _
                              Replace(numeroDaConta, "'", "''") & "')," & CLng(compensado).ToString & ",'" & Replace(numeroDoDocumento, "'", "''") & "',(select ncodigo from banco where cnome = '" & Replace(nomeBanco, "'", "''") & "'),'" & Replace(dataPrevistaParaCompensacao, "'", "''") & "'," & CvMoedaFB(valorRecebido) & "," & user.nCodigo & ");"

                        ' The values follow the table's column order. The payment method, bank
                        ' account and bank are looked up by name through subselects, and single
                        ' quotes in text values are doubled. user.nCodigo is stored as the last
                        ' column.
                        executarSQL(sql)
                        'atualizar conta_receber
                        executarSQL("update conta_receber set nvalor_pago = " + CvMoedaFB(valorPago) + ",nvalor_atual = " + CvMoedaFB(valorAtual) + ",npago = " + IIf(tipoDaBaixa = "I", 1, 0).ToString + ", ddata_ultimo_pagamento = '" + Replace(dataDaBaixa, "'", "''") + "' where ncodigo = " & CLng(codigoContasReceber).ToString)
                        'Verificar se a forma de pagamento é crédito do cliente, caso ela seja, movimentar o status del credito do cliente
                        If nomeDaFormaDePagamento = config.formaDePagamentoCredito Then
                            ' "D" lowers the customer's credit balance by the amount paid with
                            ' credit.
                            movimentarSaldoCredorCliente(codigoCliente, valorDaBaixa, "D")
                        End If
                        ' Paying may clear the customer's last overdue installment, so the blocked
                        ' status is checked again here.
                        analisarSituacaoCliente(codigoCliente)
                        Return True
                    Else 'Analisar juros e desconto
                        Return False
                    End If
                Else 'Analisar datas
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            mostrarErro(ex)
            If (Not drVenda Is Nothing) Then
                drVenda.Close()
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The amount must be positive. A partial payment must also be strictly below the installment
    ''' total including interest, so a partial payment of 100 on a total of 100 is rejected. A full
    ''' payment accepts any positive amount.
    ''' </summary>
    Private Function validarValorBaixa(ByRef tipoDaBaixa As String, ByRef valorDaBaixa As String, ByRef valorTotalParcelaComJuros As String) As Boolean

        If valorDaBaixa > 0 Then
            If tipoDaBaixa = "P" Then
                If CDbl(valorDaBaixa) >= CDbl(valorTotalParcelaComJuros) Then
                    MsgBox("O valor da baixa parcial não pode ser maior do que valor atual da parcela!", MsgBoxStyle.Information, "Controle de lojas")
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Else
            MsgBox("O valor da baixa deve ser maior que zero!", MsgBoxStyle.Information, "Controle de lojas")
            Return False
        End If

    End Function

    ''' <summary>
    ''' Both the payment date and the expected clearing date must parse as dates. When compensado is
    ''' "0" the clearing date is stored as null; otherwise it must be a valid date and is turned
    ''' into a quoted SQL literal.
    ''' </summary>
    Private Function analisarDatas(ByRef compensado As String, ByRef dataDaBaixa As String, ByRef dataPrevista As String, ByRef dataDeCompensacao As String) As Boolean
        If IsDate(dataDaBaixa) And IsDate(dataPrevista) Then
            If compensado = "0" Then
                dataDeCompensacao = "null"
                Return True
            Else
                If IsDate(dataDeCompensacao) Then
                    dataDeCompensacao = "'" & Replace(dataDeCompensacao, "'", "''") & "'"
                    Return True
                Else
                    MsgBox("A data de compensação não é uma data válida!", MsgBoxStyle.Information, "Controle de lojas")
                    Return False
                End If
            End If
        Else
            MsgBox("Verifique se a data da baixa e a data prevista foram informadas corretamente!", MsgBoxStyle.Information, "Controle de lojas")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Splits the difference between the payment and the current balance into a surcharge or a
    ''' discount, and always returns True. For example, a balance of 100 and a payment of 120 give a
    ''' surcharge of 20 and a discount of 0. A payment of 80 gives a discount of 20, and equal
    ''' values give 0 for both.
    ''' </summary>
    Private Function analisarAcrescimoDesconto(ByRef valorDaBaixa As String, ByRef valorAtual As String, ByRef acrescimosDaBaixa As String, ByRef descontosDaBaixa As String) As Boolean
        If CDbl(valorDaBaixa) > CDbl(valorAtual) Then
            acrescimosDaBaixa = valorDaBaixa - valorAtual
            descontosDaBaixa = 0
        ElseIf CDbl(valorDaBaixa) < CDbl(valorAtual) Then
            descontosDaBaixa = valorAtual - valorDaBaixa
            acrescimosDaBaixa = 0
        Else
            descontosDaBaixa = 0
            acrescimosDaBaixa = 0
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs only when config.retirarClienteSituacaoBloqueado is set. If the customer has no unpaid
    ''' installment due today or earlier, a status of 2 is changed to 1. Any other status is left
    ''' unchanged.
    ''' </summary>
    Public Sub analisarSituacaoCliente(ByRef codigoCliente As String)
        Dim dr As Data.Common.DbDataReader
        dr = Nothing

        Try

            If config.retirarClienteSituacaoBloqueado Then
                'Confere se existe alguma parcela vencida, caso não haja commando atualiza, senão, não executa nada
                dr = selecionarSQL("select count(*) from conta_receber where npago=0 and ncliente = " & codigoCliente & " and dvencimento <= '" & CvDataFB(Today) & "'")
                dr.Read()
                If CInt(dr("Count")) = 0 Then
                    executarSQL("update cliente set nsituacao = 1 where ncodigo = " & codigoCliente & " and nsituacao = 2")
                End If
                dr.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If (Not dr Is Nothing) Then
                dr.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the sale's totals from its items, installments and credit-paid payments, then
    ''' spreads the net revenue over the items to set each item's commission. Returns False after
    ''' showing the error if any step fails.
    ''' </summary>
    Public Function calcularTotalVenda(ByRef idVenda As String) As Boolean

        Dim valorTotalVenda As String
        Dim valorTotalVendaCorrigido As String
        Dim valorTotalCreditoCliente As String
        Dim valorFaturamento As String
        Dim percentualCorrecao As String
        Dim comissao As String
        Dim percentualComissao As String
        Dim baseComissao As String
        Dim drRegistros As Data.Common.DbDataReader

        Dim qtdeItens As Integer
        Dim valorTotalItensVenda As String
        Dim acumuladorValorPecas As String

        Dim contador As Integer

        'Pegar o valor total a vista da venda 
        drRegistros = Nothing
        Try

            ' The cash total uses each part's current npreco_venda_vista times the quantity, not
            ' the item's stored ntotal.
            drRegistros = selecionarSQL("select sum(iv.nqtde * pc.npreco_venda_vista) from peca pc,item_da_venda iv where iv.nvenda = " & idVenda & " and pc.ncodigo = iv.npeca ")
            drRegistros.Read()
            If Not IsDBNull(drRegistros("Sum")) Then
                valorTotalVenda = drRegistros("Sum").ToString
            Else
                ' A null SUM, which happens when there are no matching rows, is treated as zero.
                ' The same rule applies to the other sums below.
                valorTotalVenda = 0
            End If
            drRegistros.Close()

            'Pegar o valor total corrigido de todas as parcelas da venda
            drRegistros = selecionarSQL("select sum(nvalor) from conta_receber where nvenda = " & idVenda)
            drRegistros.Read()
            If Not IsDBNull(drRegistros("Sum")) Then
                valorTotalVendaCorrigido = drRegistros("Sum").ToString
            Else
                valorTotalVendaCorrigido = 0
            End If
            drRegistros.Close()

            'pegar valor total de credito do cliente
            drRegistros = selecionarSQL("select sum(nvalor_baixa) from venda v,conta_receber cr,baixa_conta_receber bcr,forma_pagto f where v.ncodigo = " & idVenda & " and v.ncodigo = cr.nvenda and cr.ncodigo = bcr.nconta_receber and bcr.nforma_pagto = f.ncodigo and f.cdescricao = '" & config.formaDePagamentoCredito & "'")
            drRegistros.Read()
            If Not IsDBNull(drRegistros("Sum")) Then
                valorTotalCreditoCliente = drRegistros("Sum").ToString
            Else
                valorTotalCreditoCliente = 0
            End If
            drRegistros.Close()

            'pegar o valor total dos itens da venda (sem juros e nem descontos de parcela)
            drRegistros = selecionarSQL("select sum(iv.ntotal), count(*) from item_da_venda iv where nvenda = " & idVenda)
            drRegistros.Read()

            If Not IsDBNull(drRegistros("Sum")) Then
                valorTotalItensVenda = drRegistros("Sum").ToString
                ' The item count is read only when the sum is not null, so a sale with no items
                ' leaves qtdeItens at 0.
                qtdeItens = drRegistros("count")
            Else
                valorTotalItensVenda = 0
                qtdeItens = 0
            End If

            drRegistros.Close()

            'Calcular o valor do faturamento
            If valorTotalVenda = 0 Then
                percentualCorrecao = 0
            Else
                ' This is the percentage by which the installments differ from the cash price. For
                ' example, cash 200 and installments 220 give -(100 - 110) = 10, and installments
                ' of 180 give -10.
                percentualCorrecao = (100 - ((valorTotalVendaCorrigido * 100) / valorTotalVenda)) * -1
            End If

            ' Net revenue excludes the part of the sale paid with customer credit. For example,
            ' installments of 220 with 20 paid by credit give 200.
            valorFaturamento = valorTotalVendaCorrigido - valorTotalCreditoCliente

            'Calcular comissão dos funcionários na venda
            ' 1 - Pegar os itens da venda (contas receber) de um determinado cupom
            ' 2 - Para cada item, calcular a base de comissao, acumulando o valor para uma variável acumuladoraValorPecas
            drRegistros = selecionarSQL("select iv.ncodigo,f.ncomissao,iv.ntotal from item_da_venda iv,funcionario f where iv.nvenda = " & idVenda & " and iv.nfuncionario = f.ncodigo")
            acumuladorValorPecas = "0"
            ' Every item except the last gets a base equal to its share of the item total times
            ' the net revenue, rounded to 2 places. For example, with revenue 100 and three equal
            ' items, the first two get 33.33 each.
            For contador = 1 To qtdeItens - 1
                drRegistros.Read()
                percentualComissao = FormatNumber((CDbl(drRegistros("ntotal")) * 100) / valorTotalItensVenda, 2).ToString
                baseComissao = FormatNumber((valorFaturamento * percentualComissao) / 100, 2).ToString
                comissao = FormatNumber((CDbl(drRegistros("ncomissao")) * baseComissao) / 100, 2).ToString

                executarSQL("update item_da_venda set nbase_comissao = " & CvMoedaFB(baseComissao) & ",nvalor_comissao = " & CvMoedaFB(comissao) & ", ncomissao = " & CvMoedaFB(drRegistros("ncomissao").ToString) & " where ncodigo = " & drRegistros("nCodigo").ToString)
                acumuladorValorPecas = FormatNumber((CDbl(acumuladorValorPecas) + CDbl(baseComissao)), 2)
            Next

            'Ajuste de comissao do ultimo produto da venda
            drRegistros.Read()
            baseComissao = FormatNumber((valorFaturamento - acumuladorValorPecas), 2)
            ' The commission is the employee's ncomissao percentage of the base. For example, 5%
            ' of 33.34 is 1.67.
            comissao = FormatNumber((CDbl(drRegistros("ncomissao")) * baseComissao) / 100, 2).ToString

            executarSQL("update item_da_venda set nbase_comissao = " & CvMoedaFB(baseComissao) & ",nvalor_comissao = " & CvMoedaFB(comissao) & ", ncomissao = " & CvMoedaFB(drRegistros("ncomissao").ToString) & " where ncodigo = " & drRegistros("nCodigo").ToString)

            ' After the reader is closed, the venda row receives the cash total, corrected total,
            ' credit total, revenue and correction percentage.
            drRegistros.Close()

            'Atualizar o cadastro da venda
            executarSQL("update venda set nvalor = " & CvMoedaFB(valorTotalVenda) & ",nvalor_corrigido = " & CvMoedaFB(valorTotalVendaCorrigido) & ",ncredito_cliente = " & CvMoedaFB(valorTotalCreditoCliente) & ",nfaturamento = " & CvMoedaFB(valorFaturamento) & ", ncorrecao = " & CvMoedaFB(percentualCorrecao) & " where ncodigo = " & idVenda)

            Return True

        Catch ex As Exception
            mostrarErro(ex)
            If (Not drRegistros Is Nothing) Then
                drRegistros.Close()
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Shows the customer's credit balance in the given label and makes the picture visible when
    ''' the balance is positive. Otherwise it clears both. Returns whether a balance exists.
    ''' </summary>
    Public Function avisoDeSaldoCredorDeCliente(ByRef codigoCliente As String, ByRef label As Label, ByRef imagem As PictureBox) As Boolean
        Dim valor As Double
        valor = getSaldoCredorCliente(codigoCliente)
        If valor > 0 Then
            label.Text = "Esse cliente possui saldo credor de " & FormatCurrency(valor, 2)
            imagem.Visible = True
            Return True
        Else
            label.Text = ""
            imagem.Visible = False
            Return False
        End If
    End Function

    ''' <summary>
    ''' A sale that has any return (devolucao_venda) is refused. Otherwise its installments are
    ''' removed first, which reverses their payments, and the sale row is deleted only if that
    ''' removal succeeded.
    ''' </summary>
    Public Function removerVenda(ByRef codigoVenda As String) As Boolean
        Dim drRegistros As Data.Common.DbDataReader
        Dim qtde As Integer

        drRegistros = Nothing
        Try
            drRegistros = selecionarSQL("select count(*) from devolucao_venda where nvenda = " + codigoVenda)
            drRegistros.Read()
            qtde = drRegistros("Count")
            drRegistros.Close()
            If qtde > 0 Then
                MsgBox("Essa venda não pode ser excluida porque existem devoluções feitas para ela!", MsgBoxStyle.Information, "Controle de lojas")
                Return False
            Else
                If Not removerContasReceberDaVenda(codigoVenda) Then Return False 'Remover todas as parcelas da venda
                executarSQL("delete from venda where ncodigo = " + codigoVenda)
                Return True
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If (Not drRegistros Is Nothing) Then
                drRegistros.Close()
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Meses holds a count of days, since DateDiff uses DateInterval.Day, and the rate is applied
    ''' once per day. When the last payment date equals the due date, interest applies only after
    ''' more than config.nqtde_dias_carencia days. Otherwise every day since the last payment
    ''' counts. Invalid due or last-payment dates give 0.
    ''' </summary>
    Public Function calcularJurosCliente(ByRef valorAtual As String, ByRef dataVencimento As String, ByRef dataUltimoPagamento As String, ByRef juros As Double, ByRef dataDePagamento As String) As Double

        Dim VuValor As Double
        Dim Meses As Long
        ' Analisar as datas
        If IsDate(dataVencimento) And (IsDate(dataUltimoPagamento)) Then
            'Se o pagadamento for pelo menos no dia seguinte pode calcular juros
            If CDate(dataUltimoPagamento) = CDate(dataVencimento) Then
                Meses = DateDiff(DateInterval.Day, CDate(dataUltimoPagamento), CDate(dataDePagamento))
                If Meses > config.nqtde_dias_carencia Then
                    If config.utilizarJurosCompostos Then
                        Return calcularJurosComposto(valorAtual, juros, Meses)
                    Else
                        Return calcularJurosSimples(valorAtual, juros, Meses)
                    End If
                Else
                    Return 0
                End If
            Else
                Meses = DateDiff(DateInterval.Day, CDate(dataUltimoPagamento), CDate(dataDePagamento))
                If config.utilizarJurosCompostos Then
                    Return calcularJurosComposto(valorAtual, juros, Meses)
                Else
                    Return calcularJurosSimples(valorAtual, juros, Meses)
                End If
            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' For example, a principal of 100 at 1% over 2 periods gives 100 * 1.0201 - 100 = 2.01.
    ''' </summary>
    Public Function calcularJurosComposto(ByVal principal As Double, ByVal taxaJuros As Double, ByVal numeroPeriodo As Long) As Double
        Return principal * ((1.0 + taxaJuros / 100) ^ numeroPeriodo) - principal
    End Function

    ''' <summary>
    ''' For example, a principal of 100 at 1% over 2 periods gives 2.
    ''' </summary>
    Public Function calcularJurosSimples(ByVal principal As Double, ByVal taxaJuros As Double, ByVal numeroPeriodo As Long) As Double
        Return principal * (taxaJuros / 100) * numeroPeriodo
    End Function

#End Region

#Region "Saldo Diário"

    ''' <summary>
    ''' Returns ninicial from the saldo row for the given date, filtered to the current user when
    ''' config.controlarCaixaPorUsuario is set. Returns 0 when no row is found or when an error
    ''' occurs. If several rows match, only the first one read is used.
    ''' </summary>
    Public Function selecionarSaldoInicial(ByRef data As String) As Double
        Dim drSaldoInicial As Data.Common.DbDataReader
        drSaldoInicial = Nothing
        Try
            Dim sql As String
            If config.controlarCaixaPorUsuario Then
                sql = "select * from saldo where ddata ='" & CvDataFB(data) & "' and nfuncionario = " & user.nCodigo
            Else
                sql = "select * from saldo where ddata ='" & CvDataFB(data) & "'"
            End If
            drSaldoInicial = selecionarSQL(sql)
            If drSaldoInicial.Read Then
                selecionarSaldoInicial = drSaldoInicial("ninicial")
            Else
                selecionarSaldoInicial = 0.0
            End If
            drSaldoInicial.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If (Not drSaldoInicial Is Nothing) Then
                drSaldoInicial.Close()
            End If
            selecionarSaldoInicial = 0.0
        End Try
    End Function

#End Region

End Module
