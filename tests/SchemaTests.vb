''' <summary>
''' The schema script (src/banco/schema.sql) against the program's SQL: it runs again over a database
''' holding data, the first commit's statements find every table, column, view, function and sequence
''' they name, and its keys give the program's "registro já existe" / "registro em uso" messages.
''' </summary>
<Collection("banco")>
Public Class SchemaTests

    ''' <summary>
    ''' Taking the BancoDeTeste fixture makes xUnit create the collection's shared object before any
    ''' test here runs. No other setup is needed, as each test inserts and removes its own rows.
    ''' </summary>
    Public Sub New(ByVal banco As BancoDeTeste)
    End Sub

    ''' <summary>
    ''' The statements the jobs rest on, one per kind of use, copied from the first commit with their
    ''' concatenated values filled in; the comment names the file each comes from.
    ''' </summary>
    Private Shared ReadOnly comandos As String() = {
        "/* FrmAberturaVenda */ insert into venda values(1,1,1,0,'2024-03-15','10:20:30',0,'Entregar sexta','V','000123',0,'5102',0,0,0, 1,'12345678909', NULL, NULL);",
        "/* FrmVendas */ select ctamanho,peca.cidentificacao,peca.npreco_venda_vista as valorOriginal,funcionario.cnome as funcionario,peca.ncodigo as codpeca,peca.ccor,item_da_venda.ncodigo,subgrupo.cdescricao as descsub, unidade.cabreviacao,produto.cmodelo,marca.cnome,cmodelo,item_da_venda.nqtde,item_da_venda.nunitario,item_da_venda.ntotal from  venda,item_da_venda,peca,produto,marca,unidade,subgrupo,funcionario where venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca =peca.ncodigo and item_da_venda.nfuncionario = funcionario.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nunidade = unidade.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and venda.ncodigo = 7",
        "/* FrmVendas */ insert into item_da_venda values(12,7,30,2,59.9,119.8,0,(select ncodigo from funcionario where cnome = 'ADMINISTRADOR'),null,'N',0,0,0)",
        "/* FrmFechamentoVendaPrazo */ update venda set ctipo = 'V',cnumero = '000123',ncondicao = 2 where ncodigo = 7",
        "/* FrmFechamentoVendaPrazo */ update funcionario set dultima_venda = '2024-03-15' where ncodigo in (select distinct nfuncionario from item_da_venda where nvenda = 7 )",
        "/* FrmFechamentoVendaPrazo */ insert into conta_receber values(20,7,'1/3',39.93,0,'2024-04-15',0,'',39.93,5,'7',0,'2024-03-15',null)",
        "/* ModuloFinanceiro */ insert into situacao_conta_fechamento_venda values (3,7,20,39.93,null)",
        "/* ModuloFinanceiro */ update venda set nvalor = 119.8,nvalor_corrigido = 125.79,ncredito_cliente = 0,nfaturamento = 125.79, ncorrecao = 5 where ncodigo = 7",
        "/* FrmAberturaDeCondicional */ insert into prova values(4,5,0,'2024-03-15','10:20:30',0,'Levou para provar','','2024-03-18',1,1,'Maria',0,0)",
        "/* FrmDevolucaoConsignacao */ update item_da_prova set ddata_devolucao = '2024-03-15',ndevolvido = 1,nfuncionario = 1 where ncodigo = 9",
        "/* FrmDevolucaoConsignacao */ insert into venda select 8, prova.ncliente, prova.ncondicao_pagto, prova.nautorizado, '2024-03-15', '10:20:30', 0, '', 'V', '', 119.8, 5102, 0, 0, 0, 1,cliente.ccnpj, null, null from prova, cliente where prova.ncodigo = 4 and prova.ncliente = cliente.ncodigo",
        "/* FrmDevolucaoConsignacao */ insert into item_da_venda select 13,8,npeca,nqtde,nunitario,ntotal,0,1 ,item_da_prova.ncodigo,'N',0,0,0 from item_da_prova where ncodigo = 9",
        "/* ModuloLocalizarPecas */ select pc.nconsignacao, ip.ncodigo,m.cnome,pc.ddata_ultima_compra,sb.cdescricao,cmodelo,ctamanho,ccor,nqtde_atual,cidentificacao,npreco_venda_vista from  subgrupo sb,marca m,produto p,peca pc,item_da_prova ip where ip.nprova = 4 and sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto and pc.ncodigo = ip.npeca and upper(cidentificacao) = upper ('BL-042') and ndevolvido = 0 order by cmodelo,ctamanho",
        "/* FrmDevolucaoVenda */ select cmotivo,ccor,pdv.ncodigo,s.cdescricao as descsub,p.cmodelo,m.cnome,cmodelo,ctamanho,pdv.nqtde,pdv.nunitario,pdv.ntotal from subgrupo s,produto p,marca m,peca pc,item_da_venda iv,peca_devolucao_venda pdv where s.ncodigo = p.nsubgrupo and m.ncodigo = p.nmarca and p.ncodigo = pc.nproduto and pc.ncodigo = iv.npeca and iv.ncodigo = pdv.nitem_da_venda and pdv.ndevolucao_venda = 2",
        "/* FrmDevolucaoVenda */ insert into peca_devolucao_venda values (3,2,1,'Defeito',59.9,12,59.9);",
        "/* FrmAberturaDevolucaoCompra */ insert into devolucao_compra values(2,6,'2024-03-15','4521','Peças com defeito','5202',0);",
        "/* FrmDevolucaoCompra */ insert into peca_devolucao_compra values (3,2,1,'Defeito',30,15,30);",
        "/* ModuloDevolucaoCompraNFe */ select peca_devolucao_compra.nqtde, peca_devolucao_compra.nunitario, peca_devolucao_compra.ntotal, peca.cidentificacao, peca.ncodigo, peca.ccor, peca.ctamanho, produto.norigem_mercadoria, produto.ncsosn, produto.cncm, produto.cusar_ean_peca, produto.cmodelo, subgrupo.cdescricao as descsub, marca.cnome as nomemarca from peca_devolucao_compra, item_da_compra, peca, produto, marca, subgrupo, grupo where peca_devolucao_compra.ncodigo = 3 and peca_devolucao_compra.nitem_da_compra = item_da_compra.ncodigo and item_da_compra.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and subgrupo.ngrupo = grupo.ncodigo",
        "/* FrmAberturaDevolucaoCompra */ select compra.cobs,compra.nvalor,compra.cnumero,condicao_pagto.cdescricao,fornecedor.ncodigo as codfor,fornecedor.cfantasia as fornecedor,vendedor.cnome as vendedor,compra.ddata from fornecedor,vendedor,condicao_pagto,compra where condicao_pagto.ncodigo = compra.ncondicao and fornecedor.ncodigo =compra.nfornecedor and vendedor.ncodigo = compra.nvendedor and compra.ncodigo = 6",
        "/* FrmCompra */ insert into item_da_compra values(15,6,30,10,30,300)",
        "/* FrmProdutosDaCompra */ ALTER TABLE item_da_compra DISABLE TRIGGER item_compra_estoque_insert",
        "/* FrmFechamentoCompraPrazo */ insert into conta_pagar_compra values(5,6,'1/2','150',0,'2024-04-15',0,'','4521',(select ncodigo from tipo_documento where cdescricao = 'Não informado'))",
        "/* FrmLancamentoContasPagar */ insert into entradacp values (3,2, '2024-03-15','Conta de luz',1,180.5,0,'88812');",
        "/* FrmLancamentoContasPagar */ insert into conta_pagar_diverso values(4,3,'1/1',180.5,0,'2024-03-25',0,'88812',(select ncodigo from tipo_documento where cdescricao = 'Não informado'))",
        "/* FrmMostraBaixaContaPaga */ select cnumero_docto,baixa_conta_pagar_diverso.ncodigo,ddata_baixa,ndesconto,nacrescimo,nvalor_baixa,ctipo_baixa,nforma_pagto,cobs,cdescricao,banco.cnome ||' - conta '|| cnumero_conta as cconta from baixa_conta_pagar_diverso,forma_pagto,conta_bancaria,banco where banco.ncodigo = conta_bancaria.nbanco and nconta = conta_bancaria.ncodigo and nforma_pagto = forma_pagto.ncodigo and nconta_pagar = 4",
        "/* FrmContasPagar */ select * from view_contas_a_pagar where vencimento between '2024-03-01' and '2024-03-31' and codigo_fornecedor = 2 and upper(cnumero_lancamento) like upper('%888%') order by vencimento",
        "/* ModuloRelatoriosFinanceiros */ select * from function_contas_pagas('2024-03-01 00:00:00','2024-03-31 23:59:59') where ncheque = 1 and compensado = 0",
        "/* ModuloFinanceiro */ insert into baixa_conta_receber values (6,20,39.93,(select ncodigo from forma_pagto where cdescricao = 'DINHEIRO'),0,0,'T','','2024-03-15','2024-03-15 10:00:00',(select ncodigo from conta_bancaria where cnumero_conta = 'Caixa'),1,'',(select ncodigo from banco where cnome = 'Caixa'),'2024-03-15',50,1);",
        "/* ModuloFinanceiro */ update conta_receber set npago = 0, nvalor_atual = 39.93,nvalor_pago = 0,ddata_ultimo_pagamento = (select max(ddata_baixa) from baixa_conta_receber where nconta_receber = conta_receber.ncodigo) where ncodigo = 20",
        "/* FrmReparcelamentoContas */ insert into reparcelamento(ncodigo,ddata,nvalor,cobs,cusuario,ntaxa,cregime,ncliente) values (2,'2024-03-15 10:20:30',240,'Atrasadas de fevereiro','ADMINISTRADOR',2,'S',5); ",
        "/* FrmReparcelamentoContas */ insert into conta_receber (ncodigo,nvenda,cparcela,nvalor,npago,dvencimento,nvalor_pago,cobs,nvalor_atual,ncliente,cnumero,nautorizado,demissao,ddata_ultimo_pagamento) values (21,null,' 1/2',122.4,0,'2024-04-15',0,'',122.4,5,'R2',null,'2024-03-15',null)",
        "/* FrmNotificacaoDeCobranca */ insert into notificacao_cobranca values(2,5,'2024-03-15','Carta enviada',1)",
        "/* FrmLancamentoCredito */ insert into movimento_credito values (4,5,25,'Troca de peça','2024-03-15 10:20:30','C')  ",
        "/* FrmFichaDoCliente.3 */ select sum(valor) from view_movimento_credito_cliente where cliente = 5 and tipo = 'C'",
        "/* ModuloRelatoriosFinanceiros */ select * from view_cheque_pre_cliente where cast(data_compensacao as date) between '2024-03-01' and '2024-03-31' and (compensado = 1 or compensado = 2) order by data_compensacao, numero_cheque",
        "/* ModuloRelatoriosFinanceiros */ select cr.ddata_ultimo_pagamento,c.npercentual_juros,c.ncobrar_juros,c.nsair_relatorio,c.ncodigo,c.cfantasia,c.cendereco,cd.cnome,c.cfone,c.ccelular,c.cfone_trabalho,c.cnumero as numerocliente, cr.dvencimento,cr.nvalor,cr.nvalor_pago,cr.nvalor_atual,cparcela,cr.cnumero from cidade cd,cliente c,conta_receber cr where cd.ncodigo = c.ncidade and c.ncodigo = cr.ncliente and cr.npago = 0 and cr.dvencimento between '2024-03-01' and '2024-03-31' and c.nsair_relatorio = 1 order by c.cfantasia, cr.dvencimento, cr.cparcela",
        "/* ModuloValidacoes */ select (select count(*) from cliente c,venda v,conta_receber cr where c.ncodigo = v.ncliente and v.ncodigo = cr.nvenda and  cr.dvencimento <= '2024-03-15' and npago = 0 ) as cr, (select count(*) from view_contas_a_pagar where vencimento <= '2024-03-15') as cp, (select count(*) from view_cheque_pre_cliente where data_prevista <= '2024-03-15' and compensado=0) as cheque",
        "/* FrmSaldo */ Insert into saldo values(3,150,0,'2024-03-15',1)",
        "/* FrmFechamentoCaixa */ insert into temp (ncodigo,tcampo6,ccampo2,ccampo3,ncampo4,ccampo5,ccampo7,ncampo9) values (1,'00:00:00','Saldo inicial','',150,'C','DINHEIRO',150)",
        "/* FrmFechamentoCaixa */ select nvalor,cdescricao,ddata from movimento_conta,tipo_lancamento where ntipo_lancamento = tipo_lancamento.ncodigo and ddata_compensacao between '2024-03-15 00:00:00' and '2024-03-15 23:59:59' and ncompensado = 1 and nconta = 1 and ctipo = 'D' and nfuncionario = 1",
        "/* FrmFechamentoCaixa */ select forma_pagto.ncodigo,cdescricao,nvalor_recebido as recebido, sum(nvalor_baixa) as valorBaixa,nfuncionario_baixa from conta_receber,baixa_conta_receber,forma_pagto where conta_receber.ncodigo = baixa_conta_receber.nconta_receber and nforma_pagto = forma_pagto.ncodigo and ncheque <> 1 and cast(ddata_baixa as date) = '2024-03-15' and nconta=1 and nfuncionario_baixa = 1 group by forma_pagto.ncodigo, forma_pagto.cdescricao,ddata_baixa,nvalor_recebido,nfuncionario_baixa",
        "/* ModuloRelatoriosFinanceiros */ select tipo_lancamento.cdescricao, movimento_conta.cobs, movimento_conta.ddata, movimento_conta.nvalor, tipo_lancamento.ctipo from tipo_lancamento, movimento_conta where cast(movimento_conta.ddata as date) between '2024-03-01' and '2024-03-31' and movimento_conta.nconta = 1 and movimento_conta.ntipo_lancamento = tipo_lancamento.ncodigo order by movimento_conta.ddata, movimento_conta.ncodigo",
        "/* ModuloRelatoriosMovimentacao.11 */ select * from movimento_de_conta where conta_do_lancamento = 1 and situacao_lancamento = 1 and cast(data_de_compensacao as date) between '2024-03-01' and '2024-03-31' order by data_de_compensacao",
        "/* FrmAjusteEstoque */ insert into ajuste_estoque values (5,30,'2024-03-15','Avaria',1,2)",
        "/* FrmCadPeca */ insert into peca values(30,11,'Azul','M',10,10,0,'BL-042',30,59.9,'2024-03-15', '');",
        "/* ModuloLocalizarPecas */ select pc.nconsignacao, pc.ncodigo,pc.ddata_ultima_compra,m.cnome,sb.cdescricao,cmodelo,ctamanho,ccor,nqtde_atual,cidentificacao,npreco_venda_vista from  subgrupo sb,marca m,produto p,peca pc where sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto and upper(cidentificacao) = upper ('BL-042') order by cmodelo,ctamanho",
        "/* ModuloRelatoriosEstoque */ select tamanho, sum(qtde) from view_estoque_subgrupo_marca where qtde > 0 and codigo_subgrupo = 3 and codigo_marca = 2 group by tamanho",
        "/* ModuloRelatoriosEstoque */ select * from resumo_estoque_marca order by colecao, grupo",
        "/* ModuloRelatoriosEstoque */ select * from view_conferencia_estoque where codigo_conferencia = 1 order by subgrupo, marca, codigo_peca_conferencia",
        "/* ModuloRelatoriosMovimentacao.18 */ select * from view_compras where data_compra between '2024-03-01' and '2024-03-31' order by codigo_compra, cidentificacao",
        "/* ModuloRelatoriosMovimentacao.10 */ select nome_cliente, fone_cliente, cidade_cliente, nome_subgrupo, modelo_peca, tamanho, cor, data_venda from view_cliente_marca where data_venda between '2024-03-01' and '2024-03-31' and codigo_marca = 2 and cdevolucao = 'N' order by nome_cliente, data_venda",
        "/* ModuloRelatoriosMovimentacao.10 */ select * from view_analise_venda_por_compra where codigo_compra = 6",
        "/* ModuloRelatoriosMovimentacao.2 */ select sum(item_da_venda.ntotal) from venda,item_da_venda,peca where venda.cretorno_venda_sat is not null and venda.cretorno_cancelamento_sat is null and venda.ncodigo = item_da_venda.nvenda and item_da_venda.npeca = peca.ncodigo and venda.ddata between '2024-03-01' and '2024-03-31' and venda.ctipo = 'V' and item_da_venda.nunitario <= peca.npreco_custo and item_da_venda.cdevolucao = 'N'  and venda.ncondicao = 1",
        "/* ModuloUteisSAT */ select nextval('numero_sessao_sat')",
        "/* ModuloGeradorXmlSAT */ select item_da_venda.npeca, item_da_venda.nqtde, item_da_venda.nunitario, item_da_venda.ntotal, item_da_venda.nbase_comissao, peca.npreco_venda_vista, peca.cidentificacao, peca.ncodigo, peca.ccor, peca.ctamanho, produto.norigem_mercadoria, produto.ncsosn, produto.cncm, produto.cusar_ean_peca, produto.cmodelo, subgrupo.cdescricao as descsub, marca.cnome as nomemarca from item_da_venda, peca, produto, marca, subgrupo, grupo where item_da_venda.ncodigo = 12 and item_da_venda.npeca = peca.ncodigo and peca.nproduto = produto.ncodigo and produto.nmarca = marca.ncodigo and produto.nsubgrupo = subgrupo.ncodigo and subgrupo.ngrupo = grupo.ncodigo",
        "/* ModuloGeradorXmlSAT */ select naliqnac, naliqest, naliqmun from tabelancmibpt where cncm like '61091000'",
        "/* FrmPrincipal.6 */ insert into mensagem_sefaz values(2, 'Rejeição 539: duplicidade de NF-e', 'F', '2024-03-15', 0)",
        "/* FrmConfigurarPermissao */ insert into permissao select (select ncodigo from funcionario where cnome = 'ADMINISTRADOR'),ncodigo from processo",
        "/* FrmCadClientes.2 */ insert into cliente (ncodigo,ncidade,ddata_cadastro,csituacao_registro,nsaldo_credor) values ((select max(ncodigo) + 1  from cliente),1,'2024-03-15','T',0)"
    }

    <Fact>
    Public Sub SchemaRodaDeNovoSobreUmBancoComDadosSemPerdelos()
        ' Config row 2's current value is read first, so the Finally block can put it back
        ' whatever happens.
        Dim prazo = CStr(BancoDeTeste.consultar("select cvalor from config where ncodigo = 2"))
        ' Counting processo before the rerun shows whether the script inserts those rows a second
        ' time: with N rows before, any count but N after fails.
        Dim processos = CLng(BancoDeTeste.consultar("select count(*) from processo"))
        ' A marca row the script does not know, code 9101, and a changed config value, 9 in row 2,
        ' let the test see whether a rerun drops tables, clears data or overwrites config rows.
        executarSQL("insert into marca values (9101, 'MARCA DO TESTE DO SCHEMA')")
        executarSQL("update config set cvalor = '9' where ncodigo = 2")
        Try
            ' The rerun must finish without raising. An exception here fails the test and still
            ' runs the Finally block.
            BancoDeTeste.aplicarSchema()
            Assert.Equal("MARCA DO TESTE DO SCHEMA", BancoDeTeste.consultar("select cnome from marca where ncodigo = 9101"))
            Assert.Equal("9", BancoDeTeste.consultar("select cvalor from config where ncodigo = 2"))
            ' Equal counts mean the rerun neither added nor removed processo rows.
            Assert.Equal(processos, CLng(BancoDeTeste.consultar("select count(*) from processo")))
        Finally
            ' Cleanup sits in Finally, so the marker row and the original config value are
            ' restored even when an assertion fails. This leaves the shared database as the other
            ' tests in the collection expect it.
            executarSQL("delete from marca where ncodigo = 9101")
            executarSQL("update config set cvalor = '" & prazo & "' where ncodigo = 2")
        End Try
    End Sub

    <Fact>
    Public Sub ComandosDoProgramaEncontramOQueUsamNoSchema()
        ' Failures are gathered, so one run lists every statement that no longer matches the
        ' schema, each with the database's error.
        Dim falhas As New List(Of String)
        ' One connection serves all statements; each statement gets its own transaction below.
        Using conexao = ModuloDataBase.getConexao()
            For Each comandoSQL In comandos
                ' Each runs in a transaction rolled back; EXPLAIN checks a statement without running it.
                Using transacao = conexao.BeginTransaction()
                    Dim comando = conexao.CreateCommand()
                    comando.Transaction = transacao
                    ' PostgreSQL's EXPLAIN accepts SELECT, INSERT, UPDATE, DELETE and a few other
                    ' statements, but not ALTER TABLE, so that statement runs for real. PostgreSQL
                    ' DDL is transactional, so the rollback undoes the disabled trigger. Plain
                    ' EXPLAIN still resolves every table, column, view, function and sequence a
                    ' statement names. Rules that only act when rows are written, such as keys and
                    ' checks, are not exercised here.
                    comando.CommandText = If(comandoSQL.Contains("ALTER TABLE"), "", "explain ") & comandoSQL
                    Try
                        ' ExecuteNonQuery is enough, since only whether the statement plans
                        ' matters, not any rows it would give.
                        comando.ExecuteNonQuery()
                    Catch ex As Exception
                        ' The database's message comes first, then the statement, whose leading
                        ' comment names its source file.
                        falhas.Add(ex.Message & " <- " & comandoSQL)
                    End Try
                    ' Rolling back each time matters on failure too: in PostgreSQL an error aborts
                    ' the transaction, and a fresh transaction per statement keeps one failing
                    ' statement from failing every later one.
                    transacao.Rollback()
                End Using
            Next
        End Using
        Assert.True(falhas.Count = 0, String.Join(vbLf, falhas))
    End Sub

    <Fact>
    Public Sub ChavesDoBancoDaoAsMensagensDeRegistroRepetidoEEmUso()
        ' A group and a subgroup pointing to it set up both cases: the name for a repeated record
        ' and the reference for a refused delete.
        executarSQL("insert into grupo values (9201, 'GRUPO DO TESTE DO SCHEMA')")
        executarSQL("insert into subgrupo values (9201, 9201, 'SUBGRUPO DO TESTE DO SCHEMA')")
        Try
            ' The second group differs only in code, 9202 against 9201, so the error comes from a
            ' key on the name. ThrowsAny accepts the exception whatever its exact type and returns
            ' it for mostrarErro.
            Dim repetido = Assert.ThrowsAny(Of Exception)(Sub() executarSQL("insert into grupo values (9202, 'GRUPO DO TESTE DO SCHEMA')"))
            ' Subgroup 9201 still references the group, so the foreign key refuses the delete.
            Dim emUso = Assert.ThrowsAny(Of Exception)(Sub() executarSQL("delete from grupo where ncodigo = 9201"))
            ' Roteiro records every message box the two calls show, in order, and answers each
            ' question with its default No. No steps are registered, so Dispose at End Using only
            ' stops the timer.
            Using roteiro As New Roteiro()
                mostrarErro(repetido)
                mostrarErro(emUso)
                ' Order matters: the repeated-record message for the first error, then the in-use
                ' message for the second, each ending in the question about the database's
                ' original message.
                Assert.Equal({"Este registro já existe. Por favor verifique! Deseja visualizar a mensagem original do banco de dados?",
                              "Este registro já está sendo usado por outros registros e portanto não pode ser excluído! Deseja visualizar a mensagem original do banco de dados?"},
                             roteiro.mensagens)
            End Using
        Finally
            ' The subgroup is deleted before the groups because it references one of them. 9202 is
            ' included in case the repeated insert went through.
            executarSQL("delete from subgrupo where ncodigo = 9201")
            executarSQL("delete from grupo where ncodigo in (9201, 9202)")
        End Try
    End Sub

End Class
