' Computes and prints the cash closing for the day picked in DTPicker1. calcula_saldo empties the
' temp table and refills it with one row per movement of that day: the opening balance, payable
' settlements, account entries and receipts, each marked 'C' or 'D'. It then sums the two sides
' into Text2, stores the result as the day's final balance in saldo, and may seed the next day's
' opening balance. Both printing paths reuse the temp table: imprimirExtrato recalculates before
' reporting, while imprimirResumoEntradas refills temp with receipts grouped by payment form. When
' config.controlarCaixaPorUsuario is set, saldo lookups, updates and deletes and every movement
' query are also filtered by user.nCodigo.
Imports System.Data.Common

Public Class FrmFechamentoCaixa
    ''' <summary>
    ''' Shared by all methods so each Catch block can close whichever reader was left open; every
    ''' query step closes it before the next selecionarSQL call reuses the field.
    ''' </summary>
    Dim reader As DbDataReader
    ''' <summary>
    ''' Scratch buffer for the SQL being built. analisarSaldoInicialDiaSeguinte overwrites it too,
    ''' which is harmless because calcula_saldo has already executed its last statement by then.
    ''' </summary>
    Dim instrucaoSQL As String
    ''' <summary>
    ''' Set True only when calcula_saldo reaches its final step without an exception;
    ''' imprimirExtrato checks it so that a failed calculation never prints.
    ''' </summary>
    Dim saldoCalculado As Boolean
    ''' <summary>
    ''' Rebuilds the day's movements in temp and derives the closing balance from them. The temp
    ''' columns are used as follows: tcampo6 is the time of day, ccampo2 the group label, ccampo3
    ''' the counterpart name, ncampo4 the amount that enters the totals, ccampo5 'C' or 'D', ccampo7
    ''' the payment description and ncampo9 a second amount kept for the report. The steps run in a
    ''' fixed order because the sums at the end read every row inserted before them.
    ''' </summary>
    Private Sub calcula_saldo()
        reader = Nothing
        ' Cleared before anything else so that an exception anywhere below leaves it False.
        saldoCalculado = False
        Try

            ' Temp is emptied first; otherwise rows left by a previous calculation or by the
            ' summary report would be added into the totals.
            LimparTabelaTemp()
            Dim descricao As String = ""
            Dim debitos As Double
            Dim creditos As Double


            ProgressBar1.Value = 16
            If config.controlarCaixaPorUsuario Then
                instrucaoSQL = "select * from saldo where ddata = '" & CvDataFB(DTPicker1.Value.ToString) & "' and nfuncionario = " & user.nCodigo
            Else
                instrucaoSQL = "select * from saldo where ddata = '" & CvDataFB(DTPicker1.Value.ToString) & "'"
            End If

            reader = selecionarSQL(instrucaoSQL)
            ProgressBar1.Value = 32
            ' The opening balance always gets a row, inserted as a credit. It takes ninicial from
            ' the saldo row when one exists for the date and 0 otherwise, so the credit side
            ' starts from it. Only the first matching row is read.
            If reader.Read Then
                instrucaoSQL = "insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values (" & nextId("temp") & _
                ",'00:00:00','Saldo inicial',''," & CvMoedaFB(reader.Item("ninicial").ToString) & ",'C','" & descricao & "'," & _
                CvMoedaFB(reader.Item("ninicial").ToString) & ");"
                executarSQL(instrucaoSQL)
            Else
                instrucaoSQL = "insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values (" & nextId("temp") & _
                ",'00:00:00','Saldo inicial','',0,'C','" & descricao & "',0); "
                executarSQL(instrucaoSQL)
            End If
            reader.Close()

            ProgressBar1.Value = 48
            If config.controlarCaixaPorUsuario Then
                ' Settlements of purchase payables for the picked day, restricted to ncompensado =
                ' 1 and nconta = 1, each become a debit. The day window runs from the date at
                ' 00:00:00 to 23:59:59.
                instrucaoSQL = "select nvalor_baixa,cfantasia,ddata_baixa,cdescricao from forma_pagto,baixa_conta_pagar_compra,conta_pagar_compra,compra,fornecedor where " & _
                            "fornecedor.ncodigo = compra.nfornecedor and compra.ncodigo = conta_pagar_compra.ncompra and conta_pagar_compra.ncodigo = baixa_conta_pagar_compra.nconta_pagar_compra and nforma_pagto = forma_pagto.ncodigo and ddata_baixa between '" & _
                            CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and ncompensado =1 and nconta=1 and nfuncionario_baixa = " & user.nCodigo
            Else
                instrucaoSQL = "select nvalor_baixa,cfantasia,ddata_baixa,cdescricao from forma_pagto,baixa_conta_pagar_compra,conta_pagar_compra,compra,fornecedor where " & _
                            "fornecedor.ncodigo = compra.nfornecedor and compra.ncodigo = conta_pagar_compra.ncompra and conta_pagar_compra.ncodigo = baixa_conta_pagar_compra.nconta_pagar_compra and nforma_pagto = forma_pagto.ncodigo and ddata_baixa between '" & _
                            CvDataFB(DTPicker1.Value.ToString) & " 00:00.00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and ncompensado =1 and nconta=1"
            End If
            reader = selecionarSQL(instrucaoSQL)
            ' Quotes in supplier names and descriptions are doubled so they don't end the SQL
            ' string literal. The time part of ddata_baixa becomes the row's time.
            While reader.Read
                instrucaoSQL = "insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values (" & nextId("temp") & ",'" & _
                FormatDateTime(CDate(reader.Item("ddata_baixa")), DateFormat.LongTime) & "','Contas a pagar','" & Replace(reader.Item("cfantasia").ToString, "'", "''") & "'," & _
                CvMoedaFB(reader.Item("nvalor_baixa").ToString) & ",'D','" & Replace(reader.Item("cdescricao").ToString, "'", "''") & "'," & CvMoedaFB(reader.Item("nvalor_baixa").ToString) & ");"
                executarSQL(instrucaoSQL)
            End While
            reader.Close()

            ProgressBar1.Value = 48
            If config.controlarCaixaPorUsuario Then
                ' Same as the previous step, but for settlements of miscellaneous payables linked
                ' through entradacp; these are also inserted as debits under the same label.
                instrucaoSQL = "select nvalor_baixa,cfantasia,ddata_baixa,cdescricao from baixa_conta_pagar_diverso,conta_pagar_diverso,entradacp,fornecedor,forma_pagto where " & _
                            "fornecedor.ncodigo = entradacp.nfornecedor and entradacp.ncodigo = conta_pagar_diverso.nentradacp and conta_pagar_diverso.ncodigo = baixa_conta_pagar_diverso.nconta_pagar and nforma_pagto = forma_pagto.ncodigo and " & _
                            "ddata_baixa between '" & CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and ncompensado =1 and nconta=1 and nfuncionario_baixa = " & user.nCodigo
            Else
                instrucaoSQL = "select nvalor_baixa,cfantasia,ddata_baixa,cdescricao from baixa_conta_pagar_diverso,conta_pagar_diverso,entradacp,fornecedor,forma_pagto where " & _
                            "fornecedor.ncodigo = entradacp.nfornecedor and entradacp.ncodigo = conta_pagar_diverso.nentradacp and conta_pagar_diverso.ncodigo = baixa_conta_pagar_diverso.nconta_pagar and nforma_pagto = forma_pagto.ncodigo and " & _
                            "ddata_baixa between '" & CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and ncompensado =1 and nconta=1"
            End If
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                instrucaoSQL = "insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values (" & nextId("temp") & ",'" & _
                FormatDateTime(CDate(reader.Item("ddata_baixa")), DateFormat.LongTime) & "','Contas a pagar','" & Replace(reader.Item("cfantasia").ToString, "'", "''") & "'," & _
                CvMoedaFB(reader.Item("nvalor_baixa").ToString) & ",'D','" & Replace(reader.Item("cdescricao").ToString, "'", "''") & "'," & _
                CvMoedaFB(reader.Item("nvalor_baixa").ToString) & ");"
                executarSQL(instrucaoSQL)
            End While
            reader.Close()
            ProgressBar1.Value = 80
            If config.controlarCaixaPorUsuario Then
                ' Cash and account entries of type 'D' compensated on the day become debits. They
                ' are matched by ddata_compensacao, while the row's time comes from ddata.
                instrucaoSQL = "select nvalor,cdescricao,ddata from movimento_conta,tipo_lancamento where ntipo_lancamento = tipo_lancamento.ncodigo and ddata_compensacao between '" & _
                CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and ncompensado = 1 and nconta = 1 and ctipo = 'D' and nfuncionario = " & user.nCodigo
            Else
                instrucaoSQL = "select nvalor,cdescricao,ddata from movimento_conta,tipo_lancamento where ntipo_lancamento = tipo_lancamento.ncodigo and ddata_compensacao between '" & _
               CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and ncompensado = 1 and nconta = 1 and ctipo = 'D'"
            End If
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                instrucaoSQL = "insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values(" & nextId("temp") & _
                ",'" & FormatDateTime(CDate(reader.Item("ddata")), DateFormat.LongTime) & "','Lançamentos de conta e caixa','" & Replace(reader.Item("cdescricao").ToString, "'", "''") & "'," & _
                CvMoedaFB(reader.Item("nvalor").ToString) & ",'D','" & descricao & "'," & CvMoedaFB(reader.Item("nvalor").ToString) & ");"
                executarSQL(instrucaoSQL)
            End While
            reader.Close()
            ProgressBar1.Value = 96
            If config.controlarCaixaPorUsuario Then
                ' The same kind of entries with ctipo = 'C' are inserted as credits.
                instrucaoSQL = "select nvalor,cdescricao,ddata from movimento_conta,tipo_lancamento where ntipo_lancamento = tipo_lancamento.ncodigo and ddata_compensacao between '" & _
                CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and ncompensado = 1 and nconta = 1 and ctipo = 'C' and nfuncionario = " & user.nCodigo
            Else
                instrucaoSQL = "select nvalor,cdescricao,ddata from movimento_conta,tipo_lancamento where ntipo_lancamento = tipo_lancamento.ncodigo and ddata_compensacao between '" & _
              CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and ncompensado = 1 and nconta = 1 and ctipo = 'C'"
            End If

            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                instrucaoSQL = "insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values (" & nextId("temp") & ",'" & _
                FormatDateTime(CDate(reader.Item("ddata")), DateFormat.LongTime) & "','Lançamentos de conta e caixa','" & Replace(reader.Item("cdescricao").ToString, "'", "''") & "'," & _
                CvMoedaFB(reader.Item("nvalor").ToString) & ",'C','" & descricao & "'," & CvMoedaFB(reader.Item("nvalor").ToString) & ");"
                executarSQL(instrucaoSQL)
            End While
            reader.Close()
            ProgressBar1.Value = 98
            ' When nconsiderar_predatado_caixa is 0, receipts paid by forms flagged ncheque = 1
            ' are left out here and are counted instead on the day they clear, in the cheque step
            ' further down. Otherwise they count on the day they were received.
            If config.nconsiderar_predatado_caixa = 0 Then
                If config.controlarCaixaPorUsuario Then
                    instrucaoSQL = "select nvalor_recebido,cdescricao,nvalor_baixa,cfantasia,ddata_baixa from baixa_conta_receber,conta_receber,cliente,forma_pagto where cliente.ncodigo = conta_receber.ncliente and conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and ncheque <> 1 " & _
                    "and ddata_baixa between '" & CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and nconta=1 and nfuncionario_baixa = " & user.nCodigo
                Else
                    instrucaoSQL = "select nvalor_recebido,cdescricao,nvalor_baixa,cfantasia,ddata_baixa from baixa_conta_receber,conta_receber,cliente,forma_pagto where cliente.ncodigo = conta_receber.ncliente and conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and ncheque <> 1 " & _
                    "and ddata_baixa between '" & CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and nconta=1"
                End If
            Else
                If config.controlarCaixaPorUsuario Then
                    instrucaoSQL = "select nvalor_recebido,cdescricao,nvalor_baixa,cfantasia,ddata_baixa from baixa_conta_receber,conta_receber,cliente,forma_pagto where cliente.ncodigo = conta_receber.ncliente and conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and ddata_baixa between '" & _
                                CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and nconta=1 and nfuncionario_baixa = " & user.nCodigo

                Else
                    instrucaoSQL = "select nvalor_recebido,cdescricao,nvalor_baixa,cfantasia,ddata_baixa from baixa_conta_receber,conta_receber,cliente,forma_pagto where cliente.ncodigo = conta_receber.ncliente and conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and ddata_baixa between '" & _
                               CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and nconta=1"
                End If

            End If
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                ' Receipts go in as credits. When the payment form's description equals
                ' config.formaDePagamentoCredito, ncampo4 gets 0, so the receipt adds nothing to
                ' the total, while ncampo9 still keeps nvalor_recebido. Example: a settlement of
                ' 100 in that form adds 0 to creditos; in any other form it adds 100.
                instrucaoSQL = "insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values (" & nextId("temp") & ",'" & _
                FormatDateTime(CDate(reader.Item("ddata_baixa")), DateFormat.LongTime) & "','Recebimentos','" & Replace(reader.Item("cfantasia").ToString, "'", "''") & _
                "'," & CvMoedaFB(IIf(reader.Item("cdescricao").ToString = config.formaDePagamentoCredito, 0, reader.Item("nvalor_baixa").ToString).ToString) & _
                ",'C','" & Replace(reader.Item("cdescricao").ToString, "'", "''") & "'," & CvMoedaFB(reader.Item("nvalor_Recebido").ToString) & " );"
                executarSQL(instrucaoSQL)
            End While
            reader.Close()
            ProgressBar1.Value = 98
            ' This query selects by ddata_compensacao and ncompensado = 2, and it runs only when
            ' nconsiderar_predatado_caixa is 0.
            If config.nconsiderar_predatado_caixa = 0 Then
                instrucaoSQL = "select nvalor_recebido,cdescricao,nvalor_baixa,cfantasia,ddata_baixa from cliente,conta_receber,baixa_conta_receber,forma_pagto where cliente.ncodigo = conta_receber.ncliente and conta_receber.ncodigo = baixa_conta_receber.nconta_receber and baixa_conta_receber.nforma_pagto = forma_pagto.ncodigo and " & _
                                "ddata_compensacao between '" & CvDataFB(DTPicker1.Value.ToString) & " 00:00:00' and '" & CvDataFB(DTPicker1.Value.ToString) & " 23:59:59' and baixa_conta_receber.nconta=1 and forma_pagto.ncheque =1 and baixa_conta_receber.ncompensado=2"
                If config.controlarCaixaPorUsuario Then
                    instrucaoSQL = instrucaoSQL & " and nfuncionario_baixa = " & user.nCodigo
                End If
                reader = selecionarSQL(instrucaoSQL)
                While reader.Read
                    instrucaoSQL = "insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values (" & nextId("temp") & ",'" & _
                    FormatDateTime(CDate(reader.Item("ddata_baixa")), DateFormat.LongTime) & "','Cheque compensado','" & Replace(reader.Item("cfantasia").ToString, "'", "''") & "'," & CvMoedaFB(reader.Item("nvalor_baixa").ToString) & _
                    ",'C','" & Replace(reader.Item("cdescricao").ToString, "'", "''") & "'," & CvMoedaFB(reader.Item("nvalor_Recebido").ToString) & ");"
                    executarSQL(instrucaoSQL)
                End While
                reader.Close()
            End If
            ' The aggregate is read by the column name Sum, which relies on the database naming an
            ' unaliased sum that way. With no matching rows the sum is NULL and that side counts
            ' as 0.
            instrucaoSQL = "select sum(ncampo4) from temp where ccampo5 = 'C'"
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()
            If Not IsDBNull(reader.Item("Sum")) Then
                creditos = reader.Item("Sum")
            Else
                creditos = 0
            End If
            reader.Close()
            instrucaoSQL = "select sum(ncampo4) from temp where ccampo5 = 'D'"
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()
            If Not IsDBNull(reader.Item("Sum")) Then
                debitos = reader.Item("Sum")
            Else
                debitos = 0
            End If
            reader.Close()
            ' The closing balance is credits minus debits. Example: an opening of 100, receipts of
            ' 50 and payables of 30 give 120, shown with two decimals.
            Text2.Text = FormatCurrency(creditos - debitos, 2)

            ' The stored nfinal is converted back from the formatted text in Text2, so it carries
            ' the same two-decimal rounding as the display. Only an existing saldo row is updated;
            ' when the date has none, nothing is stored.
            If config.controlarCaixaPorUsuario Then
                instrucaoSQL = "update saldo set nfinal = " & CvMoedaFB(Text2.Text) & " where ddata = '" & CvDataFB(DTPicker1.Value.ToString) & "' and nfuncionario = " & user.nCodigo
            Else
                instrucaoSQL = "update saldo set nfinal = " & CvMoedaFB(Text2.Text) & " where ddata = '" & CvDataFB(DTPicker1.Value.ToString) & "'"
            End If
            executarSQL(instrucaoSQL)
            ' This call must run after Text2 is set, because it copies that text into the next
            ' day's opening balance. It catches its own errors, so a failure there still lets
            ' saldoCalculado become True.
            analisarSaldoInicialDiaSeguinte()
            ProgressBar1.Value = 0
            saldoCalculado = True
        Catch ex As Exception
            mostrarErro(ex)
            ' Closes the reader of whichever step failed; temp keeps the rows inserted up to that
            ' point.
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub


    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Option1 selects the detailed statement; otherwise the summary of receipts by payment
        ' form is printed.
        If Option1.Checked Then
            imprimirExtrato()
        Else
            imprimirResumoEntradas()
        End If
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        ' The calculation runs only with this permission. The progress bar is reset again here in
        ' case calcula_saldo stopped midway on an error.
        If possuiPermissao("Financeiros", "Calcular fechamento do caixa") Then
            calcula_saldo()
            ProgressBar1.Value = 0
        End If

    End Sub

    Private Sub FrmFechamentoCaixa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        reader = Nothing
        Try
            CentralizaForm(Me)
            DTPicker1.Value = Today()
            ' The form opens by showing the stored nfinal for dataAtual() without recalculating,
            ' and shows 0 when that day has no saldo row.
            If config.controlarCaixaPorUsuario Then
                instrucaoSQL = "select nfinal from saldo where ddata = '" & CvDataFB(dataAtual()) & "' and nfuncionario = " & user.nCodigo
            Else
                instrucaoSQL = "select nfinal from saldo where ddata = '" & CvDataFB(dataAtual()) & "'"
            End If

            reader = selecionarSQL(instrucaoSQL)
            If reader.Read Then
                Text2.Text = FormatCurrency(reader.Item("nfinal").ToString, 2)
            Else
                Text2.Text = FormatCurrency(0, 2)
            End If
            reader.Close()

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub
    Private Sub imprimirExtrato()
        ' Always recalculates before printing so the report reads a fresh temp table and Text2;
        ' relatorioCaixa receives the date and the formatted balance.
        If possuiPermissao("Financeiros", "Imprimir fechamento do caixa") Then
            calcula_saldo()
            If saldoCalculado Then Call relatorioCaixa(DTPicker1.Value.ToString, Text2.Text)
        End If

    End Sub


    Private Sub analisarSaldoInicialDiaSeguinte()
        Try
            ' When enabled, writes the closing balance as the opening balance of the next day,
            ' skipping Sunday. Example: a closing on Saturday gives an offset of 2 and the row
            ' goes to Monday; any other day gives an offset of 1.
            If config.sugerirLancamentoDeSaldoInicial Then
                Dim somaSaldoAoDia As Integer
                If DateAdd(DateInterval.Day, 1, DTPicker1.Value).DayOfWeek = DayOfWeek.Sunday Then
                    somaSaldoAoDia = 2
                Else
                    somaSaldoAoDia = 1
                End If
                ' Any existing row for the target date is deleted first so that repeated closings
                ' leave a single row. Without per-user control this removes the rows of all users
                ' for that date.
                If config.controlarCaixaPorUsuario Then
                    instrucaoSQL = "delete from saldo where ddata = '" & CvDataFB(DateAdd("d", somaSaldoAoDia, DTPicker1.Value).ToString) & "' and nfuncionario = " & user.nCodigo
                Else
                    instrucaoSQL = "delete from saldo where ddata = '" & CvDataFB(DateAdd("d", somaSaldoAoDia, DTPicker1.Value).ToString) & "'"
                End If

                executarSQL(instrucaoSQL)
                ' A positional insert that depends on the column order of saldo. It writes a new
                ' id, the value from Text2, 0, the date and the current user code; the user code
                ' is written even when the cash isn't controlled per user.
                instrucaoSQL = "insert into saldo values (" & nextId("saldo") & "," & CvMoedaFB(Text2.Text) & ",0,'" & CvDataFB(DateAdd("d", somaSaldoAoDia, DTPicker1.Value).ToString) & "'," & user.nCodigo & ")"
                executarSQL(instrucaoSQL)
            End If

        Catch ex As Exception
            mostrarErro(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the summary of receipts by payment form in temp and prints it. Only ncodigo, ccampo2
    ''' (the label) and ncampo4 (the amount) are filled.
    ''' </summary>
    Private Sub imprimirResumoEntradas()
        reader = Nothing
        Try
            ' Exit Sub inside the Try leaves before temp is touched, so a refused permission
            ' changes nothing.
            If Not possuiPermissao("Financeiros", "Imprimir extrato resumido do caixa") Then Exit Sub
            LimparTabelaTemp()

            ' The description of payment form 1 labels the opening-balance row, so the balance
            ' appears under that form in the summary.
            instrucaoSQL = "select cdescricao from forma_pagto where ncodigo = 1"
            reader = selecionarSQL(instrucaoSQL)
            reader.Read()
            Dim dinheiro As String = reader.Item("cdescricao").ToString
            reader.Close()

            If config.controlarCaixaPorUsuario Then
                instrucaoSQL = "select ninicial from saldo where ddata = '" & CvDataFB(DTPicker1.Value.ToString) & "' and nfuncionario = " & user.nCodigo
            Else
                instrucaoSQL = "select ninicial from saldo where ddata = '" & CvDataFB(DTPicker1.Value.ToString) & "'"
            End If
            reader = selecionarSQL(instrucaoSQL)
            ' No row is added when the date has no saldo row or its ninicial is NULL.
            If reader.Read Then
                If Not IsDBNull(reader.Item("ninicial")) Then
                    instrucaoSQL = "insert into temp (ncodigo,ccampo2,ncampo4) values (" & nextId("temp") & ",'" & Replace(dinheiro, "'", "''") & "'," & CvMoedaFB(reader.Item("ninicial").ToString) & ")"
                    executarSQL(instrucaoSQL)
                End If
            End If
            reader.Close()


            ' Applies the same cheque rule as calcula_saldo: with nconsiderar_predatado_caixa = 0,
            ' receipts by cheque forms are excluded. Here the day is matched by casting
            ' ddata_baixa to a date instead of using a time window. Rows are grouped by form,
            ' settlement time and nvalor_recebido, so one form can yield several rows.
            If config.nconsiderar_predatado_caixa = 0 Then
                If config.controlarCaixaPorUsuario Then
                    instrucaoSQL = "select forma_pagto.ncodigo,cdescricao,nvalor_recebido as recebido, sum(nvalor_baixa) as valorBaixa,nfuncionario_baixa from conta_receber,baixa_conta_receber,forma_pagto where conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and ncheque <> 1 and cast(ddata_baixa as date) = '" & _
                    CvDataFB(DTPicker1.Value.ToString) & "' and nconta=1 and nfuncionario_baixa = " & user.nCodigo & " group by forma_pagto.ncodigo, forma_pagto.cdescricao,ddata_baixa,nvalor_recebido,nfuncionario_baixa"
                Else
                    instrucaoSQL = "select forma_pagto.ncodigo,cdescricao,nvalor_recebido as recebido, sum(nvalor_baixa) as valorBaixa from conta_receber,baixa_conta_receber,forma_pagto where conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and ncheque <> 1 and cast(ddata_baixa as date) = '" & _
                    CvDataFB(DTPicker1.Value.ToString) & "' and nconta = 1 group by forma_pagto.ncodigo, forma_pagto.cdescricao,ddata_baixa,nvalor_recebido"
                End If


            Else
                If config.controlarCaixaPorUsuario Then
                    instrucaoSQL = "select forma_pagto.ncodigo,cdescricao,nvalor_recebido as recebido, sum(nvalor_baixa) as valorBaixa, nfuncionario_baixa from conta_receber,baixa_conta_receber,forma_pagto where conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and cast(ddata_baixa as date) = '" & _
                    CvDataFB(DTPicker1.Value.ToString) & "' and nconta=1 and nfuncionario_baixa = " & user.nCodigo & " group by forma_pagto.ncodigo, forma_pagto.cdescricao,ddata_baixa,nvalor_recebido,nfuncionario_baixa"
                Else
                    instrucaoSQL = "select forma_pagto.ncodigo,cdescricao,nvalor_recebido as recebido, sum(nvalor_baixa) as valorBaixa from conta_receber,baixa_conta_receber,forma_pagto where conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and cast(ddata_baixa as date) = '" & _
                    CvDataFB(DTPicker1.Value.ToString) & "' and nconta=1 group by forma_pagto.ncodigo, forma_pagto.cdescricao,ddata_baixa,nvalor_recebido"
                End If
            End If
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                ' Payment form 1 uses the summed settlement amounts; every other form uses the
                ' group's received value, nvalor_recebido.
                If CInt(reader.Item("nCodigo")) = 1 Then
                    instrucaoSQL = "insert into temp (ncodigo,ccampo2,ncampo4) values (" & nextId("temp") & ",'" & Replace(reader.Item("cdescricao").ToString, "'", "''") & "'," & _
                    CvMoedaFB(reader.Item("valorBaixa").ToString) & ")"
                Else
                    instrucaoSQL = "insert into temp (ncodigo,ccampo2,ncampo4) values (" & nextId("temp") & ",'" & Replace(reader.Item("cdescricao").ToString, "'", "''") & "'," & _
                    CvMoedaFB(reader.Item("recebido").ToString) & ")"
                End If


                executarSQL(instrucaoSQL)
            End While
            reader.Close()
            relatorioResumoCaixaFormaPagto(DTPicker1.Value.ToString)

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub
End Class
