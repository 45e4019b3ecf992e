-- Controle de lojas: PostgreSQL 15 schema.
-- Runs on an empty database and again on an existing one without losing data: tables, sequences
-- and seeds are created only when missing; views, functions and triggers are replaced.
-- Codes (ncodigo) come from the program's nextId (max(ncodigo) + 1). Where the program inserts
-- "values (...)" without a column list, the column order below is the order it writes.
-- Conventions: n = number or code, c = text, d = date or timestamp, t = time; flags are smallint.

set client_min_messages = warning;

---------------------------------------------------------------------------------------------------
-- System
---------------------------------------------------------------------------------------------------

-- Settings read by ModuloInicial.carregarParametrosUsuario and edited in FrmParametros.
-- ctipo "Boolean" rows hold 'Sim'/'Não'; cmodulo is the FrmParametros tab.
create table if not exists config (
    ncodigo integer primary key,
    cnome text,
    cmodulo text,
    ctipo text,
    cvalor text,
    cvalor_adicional text,
    cexibir text not null default 'S'
);

create table if not exists processo (
    ncodigo integer primary key,
    cnome text not null unique,          -- possuiPermissao looks a resource up by name
    cmodulo text
);

create table if not exists status (
    ncodigo integer primary key,
    cdescricao text not null unique,
    cvenda text not null default 'S'     -- 'S' lets a client with this status buy
);

create table if not exists cidade (
    ncodigo integer primary key,
    cnome text not null,
    cuf text,
    cuf_ibge text,
    cmunicipio_ibge text,
    unique (cnome, cuf)
);

create table if not exists estabelecimento (
    ncodigo integer primary key,
    cfantasia text,
    crazaosocial text,
    ccnpj text,
    cie text,
    cim text,
    ccnae text,
    cendereco text,
    cnumero text,
    cbairro text,
    ncidade integer references cidade,
    ccep text,
    cfone text
);

create table if not exists funcionario (
    ncodigo integer primary key,
    cnome text not null unique,          -- sales and permissions find the employee by name
    clogin text unique,
    csenha text,                         -- lowercase hex MD5 of the UTF-8 password
    nsituacao smallint not null default 0,   -- 0 active
    ncomissao numeric(15,2) not null default 0,
    dultima_venda date
);

create table if not exists permissao (
    nfuncionario integer not null references funcionario on delete cascade,
    nprocesso integer not null references processo,
    primary key (nfuncionario, nprocesso)
);

-- Work table of the cash and expense reports (ccampo = text, ncampo = number, tcampo = time).
create table if not exists temp (
    ncodigo integer primary key,
    ccampo2 text,
    ccampo3 text,
    ncampo4 numeric(15,2),
    ccampo5 text,
    tcampo6 time,
    ccampo7 text,
    ncampo9 numeric(15,2)
);

create table if not exists tabelancmibpt (
    ncodigo integer primary key,
    naliqnac numeric(7,2),
    cncm text,
    naliqest numeric(7,2),
    naliqmun numeric(7,2)
);

create table if not exists cfop (
    cfcod text primary key,
    cfnome text
);

-- SAT session numbers have six digits.
create sequence if not exists numero_sessao_sat minvalue 1 maxvalue 999999 cycle;

---------------------------------------------------------------------------------------------------
-- Registers
---------------------------------------------------------------------------------------------------

create table if not exists banco (
    ncodigo integer primary key,
    cnome text not null unique
);

create table if not exists conta_bancaria (
    ncodigo integer primary key,
    nbanco integer not null references banco,
    cagencia text,
    cnumero_conta text not null unique,
    nativo smallint not null default 1
);

create table if not exists forma_pagto (
    ncodigo integer primary key,
    cdescricao text not null unique,
    ncheque smallint not null default 0,     -- 1 for cheques
    cmeio_pagto_sat text
);

-- cdescricao is also the instalment plan: 'A VISTA', or day offsets split by '\' ('Entrada\30\60').
create table if not exists condicao_pagto (
    ncodigo integer primary key,
    cdescricao text not null unique,
    ncorrecao numeric(15,2) not null default 0,
    nsituacao smallint not null default 0    -- 0 sales, 1 purchases, 2 both
);

create table if not exists tipo_documento (
    ncodigo integer primary key,
    cdescricao text not null unique
);

create table if not exists classificacao (
    ncodigo integer primary key,
    cnome text not null unique
);

create table if not exists tipo_lancamento (
    ncodigo integer primary key,
    cdescricao text not null,
    ctipo text not null default 'D',         -- 'C' credit, 'D' debit
    nclassificacao integer references classificacao,
    unique (cdescricao, ctipo)
);

create table if not exists unidade (
    ncodigo integer primary key,
    cdescricao text not null unique,
    cabreviacao text
);

create table if not exists grupo (
    ncodigo integer primary key,
    cdescricao text not null unique
);

create table if not exists subgrupo (
    ncodigo integer primary key,
    ngrupo integer not null references grupo,
    cdescricao text not null,
    unique (ngrupo, cdescricao)
);

create table if not exists marca (
    ncodigo integer primary key,
    cnome text not null unique
);

create table if not exists colecao (
    ncodigo integer primary key,
    cnome text not null unique
);

create table if not exists motivo_ajuste_estoque (
    ncodigo integer primary key,
    cnome text not null unique
);

create table if not exists vendedor (
    ncodigo integer primary key,
    cnome text not null unique
);

-- Phone book of Utilitários > Agenda de telefones (FrmAgenda).
create table if not exists agenda (
    ncodigo integer primary key,
    cnome text not null,
    ctelefone text,
    cobs text
);

create table if not exists fornecedor (
    ncodigo integer primary key,
    cfantasia text,
    crazao text,
    ccnpj text,
    cie text,
    cendereco text,
    cnumero text,
    cbairro text,
    ncidade integer references cidade,
    ccep text,
    cfone text,
    cemail text,
    nclassificacao integer references classificacao
);

-- A new client is first written with only code, city, date, 'T' and credit (FrmCadClientes), so
-- the rest is nullable or defaulted. csituacao_registro: 'T' while being registered, 'D' done.
create table if not exists cliente (
    ncodigo integer primary key,
    cfantasia text,
    crazao text,
    nfisica_juridica smallint not null default 0,
    ccnpj text,
    cie text,
    cendereco text,
    cnumero text,
    cbairro text,
    ncidade integer references cidade,
    ccep text,
    cfone text,
    ccelular text,
    cfone_trabalho text,
    cemail text,
    dnascimento date,
    nsexo smallint,                          -- 0 female, 1 male
    cestado_civil text,
    cprofissao text,
    cclassificacao text,
    cobs text,
    cfoto text,
    ddata_cadastro date,
    ddata_ultima_compra date,
    nlimite numeric(15,2) not null default 0,
    npercentual_juros numeric(15,2) not null default 0,
    ncobrar_juros smallint not null default 1,
    nsair_relatorio smallint not null default 1,
    nsaldo_credor numeric(15,2) not null default 0,
    ndia_vencimento smallint,
    nsituacao integer not null default 1 references status,
    csituacao_registro text not null default 'D'
);

create table if not exists autorizado (
    ncodigo integer primary key,
    ncliente integer references cliente on delete cascade,
    cnome text,
    ccpf text,
    cparentesco text,
    nsituacao smallint not null default 0    -- 1 inactive, 2 blocked
);

create table if not exists dependente (
    ncodigo integer primary key,
    ncliente integer references cliente on delete cascade,
    cnome text,
    dnascimento date
);

create table if not exists referencia_cliente (
    ncodigo integer primary key,
    ncliente integer references cliente on delete cascade,
    cnome text,
    cfone text
);

create table if not exists contato (
    ncodigo integer primary key,
    ddata_contato date,
    cdescricao text,
    ncliente integer references cliente on delete cascade,
    nfuncionario integer references funcionario
);

create table if not exists produto (
    ncodigo integer primary key,
    creferencia text,
    cmodelo text,
    nsubgrupo integer references subgrupo,
    nmarca integer references marca,
    ncolecao integer references colecao,
    nunidade integer references unidade,
    cncm text,
    ncsosn integer,
    norigem_mercadoria integer,
    cusar_ean_peca text not null default 'N'
);

-- FrmCadPeca writes the quantity into the two quantity columns.
create table if not exists peca (
    ncodigo integer primary key,
    nproduto integer not null references produto,
    ccor text,
    ctamanho text,
    nqtde_inicial numeric(15,2) not null default 0,
    nqtde_atual numeric(15,2) not null default 0,
    npreco_venda_vista numeric(15,2) not null default 0,
    cidentificacao text,                     -- barcode; duplicated pieces may share it
    npreco_custo numeric(15,2) not null default 0,
    nconsignacao numeric(15,2) not null default 0,
    ddata_ultima_compra date,
    cfoto text
);

---------------------------------------------------------------------------------------------------
-- Sales, conditional sales (prova) and receivables
---------------------------------------------------------------------------------------------------

-- nvenda 0 means no sale was made from it.
create table if not exists prova (
    ncodigo integer primary key,
    ncliente integer not null references cliente,
    nautorizado integer references autorizado,
    ddata date,
    thora time,
    nvalor numeric(15,2) not null default 0,
    cobs text,
    cobs_devolucao text,
    dvencimento date,
    nfuncionario integer references funcionario,
    ncondicao_pagto integer references condicao_pagto,
    cconferente text,
    nfinalizada smallint not null default 0,
    nvenda integer not null default 0
);

create table if not exists item_da_prova (
    ncodigo integer primary key,
    nprova integer not null references prova on delete cascade,
    npeca integer not null references peca,
    nqtde numeric(15,2) not null default 0,
    nunitario numeric(15,2) not null default 0,
    ntotal numeric(15,2) not null default 0,
    ndevolvido smallint not null default 0,  -- 1 returned, 2 sold
    ddata_devolucao date,
    nfuncionario integer references funcionario
);

-- ctipo: 'V' sale, 'P' pending. Items go with the sale; receivables are removed by the program first.
create table if not exists venda (
    ncodigo integer primary key,
    ncliente integer not null references cliente,
    ncondicao integer references condicao_pagto,
    nautorizado integer references autorizado,
    ddata date,
    thora time,
    ncorrecao numeric(15,2) not null default 0,
    cobs text,
    ctipo text not null default 'V',
    cnumero text,
    nvalor numeric(15,2) not null default 0,
    ccfop text,
    nvalor_corrigido numeric(15,2) not null default 0,
    ncredito_cliente numeric(15,2) not null default 0,
    nfaturamento numeric(15,2) not null default 0,
    nfuncionario integer references funcionario,
    ccnpj_cliente text,
    cretorno_venda_sat text,
    cretorno_cancelamento_sat text,
    cforma_pagto text
);

create table if not exists item_da_venda (
    ncodigo integer primary key,
    nvenda integer not null references venda on delete cascade,
    npeca integer not null references peca,
    nqtde numeric(15,2) not null default 0,
    nunitario numeric(15,2) not null default 0,
    ntotal numeric(15,2) not null default 0,
    nsituacao smallint not null default 0,
    nfuncionario integer references funcionario,
    nitem_da_prova integer references item_da_prova,
    cdevolucao text not null default 'N',
    nbase_comissao numeric(15,2) not null default 0,
    nvalor_comissao numeric(15,2) not null default 0,
    ncomissao numeric(15,2) not null default 0
);

create table if not exists devolucao_venda (
    ncodigo integer primary key,
    nvenda integer not null references venda,
    ddata date,
    cnumero text,
    nvalor numeric(15,2) not null default 0,
    ncliente_credor integer references cliente
);

create table if not exists peca_devolucao_venda (
    ncodigo integer primary key,
    ndevolucao_venda integer not null references devolucao_venda on delete cascade,
    nqtde numeric(15,2) not null default 0,
    cmotivo text,
    nunitario numeric(15,2) not null default 0,
    nitem_da_venda integer not null references item_da_venda,
    ntotal numeric(15,2) not null default 0
);

-- npago: 0 open, 1 paid, 2 renegotiated. Deleting a receivable deletes its payments
-- (FrmFichaDoCliente warns so), notices and renegotiation links.
create table if not exists conta_receber (
    ncodigo integer primary key,
    nvenda integer references venda,
    cparcela text,
    nvalor numeric(15,2) not null default 0,
    npago smallint not null default 0,
    dvencimento date,
    nvalor_pago numeric(15,2) not null default 0,
    cobs text,
    nvalor_atual numeric(15,2) not null default 0,
    ncliente integer not null references cliente,
    cnumero text,
    nautorizado integer references autorizado,
    demissao date,
    ddata_ultimo_pagamento timestamp
);

-- ctipo_baixa: 'I' full, 'P' partial. ncompensado: 0 no, 1 yes, 2 cheque cleared.
create table if not exists baixa_conta_receber (
    ncodigo integer primary key,
    nconta_receber integer not null references conta_receber on delete cascade,
    nvalor_baixa numeric(15,2) not null default 0,
    nforma_pagto integer references forma_pagto,
    nacrescimo numeric(15,2) not null default 0,
    ndesconto numeric(15,2) not null default 0,
    ctipo_baixa text,
    cobs text,
    ddata_baixa timestamp,
    ddata_compensacao timestamp,
    nconta integer references conta_bancaria,
    ncompensado smallint not null default 0,
    cnumero_docto text,
    nbanco integer references banco,
    ddata_prevista date,
    nvalor_recebido numeric(15,2),
    nfuncionario_baixa integer references funcionario
);

create table if not exists situacao_conta_fechamento_venda (
    ncodigo integer primary key,
    nvenda integer not null references venda,
    nconta_receber integer references conta_receber,
    nvalor numeric(15,2) not null default 0,
    nforma_pagto integer references forma_pagto
);

create table if not exists notificacao_cobranca (
    ncodigo integer primary key,
    ncliente integer not null references cliente,
    ddata_notificacao date,
    cobs text,
    nnotificado smallint not null default 0
);

create table if not exists conta_notificada (
    ncodigo integer primary key,
    nnotificacao_cobranca integer not null references notificacao_cobranca on delete cascade,
    nconta_receber integer not null references conta_receber on delete cascade
);

create table if not exists reparcelamento (
    ncodigo integer primary key,
    ddata timestamp,
    nvalor numeric(15,2) not null default 0,
    cobs text,
    cusuario text,
    ntaxa numeric(15,2) not null default 0,
    cregime text,
    ncliente integer references cliente
);

-- ctipo: 'E' receivable that went into the renegotiation, 'S' receivable it created.
create table if not exists conta_reparcelamento (
    ncodigo integer primary key,
    nconta_receber integer not null references conta_receber on delete cascade,
    nreparcelamento integer not null references reparcelamento on delete cascade,
    ctipo text
);

-- Manual movements of a client's credit balance (ctipo 'C' or 'D').
create table if not exists movimento_credito (
    ncodigo integer primary key,
    ncliente integer not null references cliente,
    nvalor numeric(15,2) not null default 0,
    chistorico text,
    ddata timestamp,
    ctipo text
);

---------------------------------------------------------------------------------------------------
-- Purchases and payables
---------------------------------------------------------------------------------------------------

-- Items and instalments go with a cancelled purchase; paid instalments and returns block it.
create table if not exists compra (
    ncodigo integer primary key,
    nfornecedor integer references fornecedor,
    nvendedor integer references vendedor,
    ncondicao integer references condicao_pagto,
    ddata date,
    thora time,
    cnumero text,
    nvalor numeric(15,2) not null default 0,
    nacrescimo numeric(15,2) not null default 0,
    ndesconto numeric(15,2) not null default 0,
    cobs text
);

create table if not exists item_da_compra (
    ncodigo integer primary key,
    ncompra integer not null references compra on delete cascade,
    npeca integer not null references peca,
    nqtde numeric(15,2) not null default 0,
    nunitario numeric(15,2) not null default 0,
    ntotal numeric(15,2) not null default 0
);

create table if not exists devolucao_compra (
    ncodigo integer primary key,
    ncompra integer not null references compra,
    ddata date,
    cnumero text,
    cobs text,
    ccfop text,
    nvalor numeric(15,2) not null default 0
);

create table if not exists peca_devolucao_compra (
    ncodigo integer primary key,
    ndevolucao_compra integer not null references devolucao_compra on delete cascade,
    nqtde numeric(15,2) not null default 0,
    cmotivo text,
    nunitario numeric(15,2) not null default 0,
    nitem_da_compra integer not null references item_da_compra,
    ntotal numeric(15,2) not null default 0
);

-- An instalment counts as paid once it has a baixa with ctipo_baixa 'I' (view_contas_a_pagar);
-- npago and nvalor_pago are kept for the positional inserts.
create table if not exists conta_pagar_compra (
    ncodigo integer primary key,
    ncompra integer not null references compra on delete cascade,
    cparcela text,
    nvalor_parcela numeric(15,2) not null default 0,
    npago smallint not null default 0,
    dvencimento date,
    nvalor_pago numeric(15,2) not null default 0,
    cobs text,
    cdocto text,
    ntipo_documento integer references tipo_documento
);

create table if not exists baixa_conta_pagar_compra (
    ncodigo integer primary key,
    nconta_pagar_compra integer not null references conta_pagar_compra,
    nvalor_baixa numeric(15,2) not null default 0,
    nforma_pagto integer references forma_pagto,
    nacrescimo numeric(15,2) not null default 0,
    ndesconto numeric(15,2) not null default 0,
    ctipo_baixa text,
    cobs text,
    ddata_baixa timestamp,
    ddata_compensacao timestamp,
    nconta integer references conta_bancaria,
    ncompensado smallint not null default 0,
    cnumero_docto text,
    nbanco integer references banco,
    ddata_prevista date,
    nfuncionario_baixa integer references funcionario
);

-- Payables not tied to a purchase ("entrada de contas a pagar").
create table if not exists entradacp (
    ncodigo integer primary key,
    nfornecedor integer references fornecedor,
    ddata_entrada date,
    chistorico text,
    ncondicao_pagto integer references condicao_pagto,
    nvalor numeric(15,2) not null default 0,
    nsituacao smallint not null default 0,
    cnumero_documento text
);

create table if not exists conta_pagar_diverso (
    ncodigo integer primary key,
    nentradacp integer not null references entradacp on delete cascade,
    cparcela text,
    nvalor_parcela numeric(15,2) not null default 0,
    npago smallint not null default 0,
    dvencimento date,
    nvalor_pago numeric(15,2) not null default 0,
    cdocto text,
    ntipo_documento integer references tipo_documento
);

create table if not exists baixa_conta_pagar_diverso (
    ncodigo integer primary key,
    nconta_pagar integer not null references conta_pagar_diverso,
    nvalor_baixa numeric(15,2) not null default 0,
    nforma_pagto integer references forma_pagto,
    nacrescimo numeric(15,2) not null default 0,
    ndesconto numeric(15,2) not null default 0,
    ctipo_baixa text,
    cobs text,
    ddata_baixa timestamp,
    ddata_compensacao timestamp,
    nconta integer references conta_bancaria,
    ncompensado smallint not null default 0,
    cnumero_docto text,
    nbanco integer references banco,
    ddata_prevista date,
    nfuncionario_baixa integer references funcionario
);

---------------------------------------------------------------------------------------------------
-- Cash, stock and SAT
---------------------------------------------------------------------------------------------------

-- Cash and bank entries (account 1 is the cash box).
create table if not exists movimento_conta (
    ncodigo integer primary key,
    nconta integer not null references conta_bancaria,
    ntipo_lancamento integer not null references tipo_lancamento,
    ddata timestamp,
    ddata_compensacao timestamp,
    nvalor numeric(15,2) not null default 0,
    ncompensado smallint not null default 0,
    ddata_prevista date,
    cnumero_docto text,
    cobs text,
    nfuncionario integer references funcionario
);

create table if not exists saldo (
    ncodigo integer primary key,
    ninicial numeric(15,2) not null default 0,
    nfinal numeric(15,2) not null default 0,
    ddata date not null,
    nfuncionario integer references funcionario
);

-- ntipo: the index picked in FrmAjusteEstoque (0 Saida = exit, 1 Entrada = entry).
create table if not exists ajuste_estoque (
    ncodigo integer primary key,
    npeca integer not null references peca,
    ddata date,
    cmotivo text,
    ntipo smallint not null default 0,
    nqtde numeric(15,2) not null default 0
);

create table if not exists conferencia_estoque (
    ncodigo integer primary key,
    ddata date,
    nfuncionario integer references funcionario
);

-- One counted piece of a stock count: what was counted and what the stock said at the time.
create table if not exists peca_conferencia_estoque (
    ncodigo integer primary key,
    nconferencia_estoque integer not null references conferencia_estoque on delete cascade,
    npeca integer not null references peca,
    nqtde_registrada numeric(15,2) not null default 0,
    nqtde_esperada numeric(15,2) not null default 0
);

-- clido: 'F' unread, 'T' read.
create table if not exists mensagem_sefaz (
    ncodigo integer primary key,
    cmensagem text,
    clido text not null default 'F',
    ddata date,
    nvenda integer
);

---------------------------------------------------------------------------------------------------
-- Stock on purchases
---------------------------------------------------------------------------------------------------

-- Purchase items move the piece's stock. FrmProdutosDaCompra disables the insert trigger by name
-- while it records pieces whose quantity FrmCadPeca already put in stock.
create or replace function item_compra_estoque() returns trigger language plpgsql as $$
begin
    if tg_op in ('UPDATE', 'DELETE') then
        update peca set nqtde_atual = nqtde_atual - old.nqtde where ncodigo = old.npeca;
    end if;
    if tg_op in ('INSERT', 'UPDATE') then
        update peca
           set nqtde_atual = nqtde_atual + new.nqtde,
               ddata_ultima_compra = (select ddata from compra where ncodigo = new.ncompra)
         where ncodigo = new.npeca;
    end if;
    return null;
end;
$$;

create or replace trigger item_compra_estoque_insert after insert on item_da_compra
    for each row execute function item_compra_estoque();

create or replace trigger item_compra_estoque_alteracao after update or delete on item_da_compra
    for each row execute function item_compra_estoque();

---------------------------------------------------------------------------------------------------
-- Stock on sales, returns, adjustments and conditional sales
---------------------------------------------------------------------------------------------------

-- The program never writes peca.nqtde_atual / nconsignacao itself (FrmVendas, FrmProva and
-- FrmAjusteEstoque check stock as nqtde_atual - nconsignacao), so the rows below move it.

-- Sale items take the piece out of stock; cancelling a sale deletes its items and puts it back.
create or replace function item_venda_estoque() returns trigger language plpgsql as $$
begin
    if tg_op in ('UPDATE', 'DELETE') then
        update peca set nqtde_atual = nqtde_atual + old.nqtde where ncodigo = old.npeca;
    end if;
    if tg_op in ('INSERT', 'UPDATE') then
        update peca set nqtde_atual = nqtde_atual - new.nqtde where ncodigo = new.npeca;
    end if;
    return null;
end;
$$;

create or replace trigger item_venda_estoque after insert or update of npeca, nqtde or delete on item_da_venda
    for each row execute function item_venda_estoque();

-- Returned sale items go back into stock (FrmDevolucaoVenda).
create or replace function peca_devolucao_venda_estoque() returns trigger language plpgsql as $$
begin
    if tg_op in ('UPDATE', 'DELETE') then
        update peca set nqtde_atual = nqtde_atual - old.nqtde
         where ncodigo = (select npeca from item_da_venda where ncodigo = old.nitem_da_venda);
    end if;
    if tg_op in ('INSERT', 'UPDATE') then
        update peca set nqtde_atual = nqtde_atual + new.nqtde
         where ncodigo = (select npeca from item_da_venda where ncodigo = new.nitem_da_venda);
    end if;
    return null;
end;
$$;

create or replace trigger peca_devolucao_venda_estoque after insert or update or delete on peca_devolucao_venda
    for each row execute function peca_devolucao_venda_estoque();

-- Pieces returned to the supplier leave stock (FrmDevolucaoCompra).
create or replace function peca_devolucao_compra_estoque() returns trigger language plpgsql as $$
begin
    if tg_op in ('UPDATE', 'DELETE') then
        update peca set nqtde_atual = nqtde_atual + old.nqtde
         where ncodigo = (select npeca from item_da_compra where ncodigo = old.nitem_da_compra);
    end if;
    if tg_op in ('INSERT', 'UPDATE') then
        update peca set nqtde_atual = nqtde_atual - new.nqtde
         where ncodigo = (select npeca from item_da_compra where ncodigo = new.nitem_da_compra);
    end if;
    return null;
end;
$$;

create or replace trigger peca_devolucao_compra_estoque after insert or update or delete on peca_devolucao_compra
    for each row execute function peca_devolucao_compra_estoque();

-- Adjustments: ntipo 0 (Saida) takes nqtde off, 1 (Entrada) adds it (FrmAjusteEstoque).
create or replace function ajuste_estoque_estoque() returns trigger language plpgsql as $$
begin
    if tg_op in ('UPDATE', 'DELETE') then
        update peca set nqtde_atual = nqtde_atual + case when old.ntipo = 0 then old.nqtde else -old.nqtde end
         where ncodigo = old.npeca;
    end if;
    if tg_op in ('INSERT', 'UPDATE') then
        update peca set nqtde_atual = nqtde_atual + case when new.ntipo = 0 then -new.nqtde else new.nqtde end
         where ncodigo = new.npeca;
    end if;
    return null;
end;
$$;

create or replace trigger ajuste_estoque_estoque after insert or update or delete on ajuste_estoque
    for each row execute function ajuste_estoque_estoque();

-- A piece is out on approval (nconsignacao) while its conditional item is pending (ndevolvido 0);
-- returning it (1) or selling it (2, the sale item then takes it out of stock) frees it.
create or replace function item_prova_consignacao() returns trigger language plpgsql as $$
begin
    if tg_op in ('UPDATE', 'DELETE') and old.ndevolvido = 0 then
        update peca set nconsignacao = nconsignacao - old.nqtde where ncodigo = old.npeca;
    end if;
    if tg_op in ('INSERT', 'UPDATE') and new.ndevolvido = 0 then
        update peca set nconsignacao = nconsignacao + new.nqtde where ncodigo = new.npeca;
    end if;
    return null;
end;
$$;

create or replace trigger item_prova_consignacao after insert or update or delete on item_da_prova
    for each row execute function item_prova_consignacao();

---------------------------------------------------------------------------------------------------
-- Views and functions read by forms and reports
---------------------------------------------------------------------------------------------------

-- Every piece with its stock, prices and classification (colecao is the collection's code).
create or replace view view_estoque_subgrupo_marca as
select pc.ncodigo as codigo_peca,
       pc.cidentificacao as identificacao,
       p.creferencia as referencia,
       p.cmodelo as modelo,
       pc.ctamanho as tamanho,
       pc.ccor as cor,
       pc.nqtde_atual as qtde,
       pc.nconsignacao as qtde_consignada,
       pc.npreco_custo as custo,
       pc.npreco_venda_vista as venda,
       m.ncodigo as codigo_marca,
       m.cnome as marca,
       s.ncodigo as codigo_subgrupo,
       s.cdescricao as subgrupo,
       g.cdescricao as grupo,
       p.ncolecao as colecao
  from peca pc
  join produto p on p.ncodigo = pc.nproduto
  join marca m on m.ncodigo = p.nmarca
  join subgrupo s on s.ncodigo = p.nsubgrupo
  join grupo g on g.ncodigo = s.ngrupo;

-- Stock in hand summed by brand, collection, group and subgroup; custo and venda are totals.
-- Ordered by brand and group because the brand report reads it without an order by.
create or replace view resumo_estoque_marca as
select m.cnome as marca,
       c.cnome as colecao,
       g.cdescricao as grupo,
       s.cdescricao as subgrupo,
       sum(pc.nqtde_atual) as qtde,
       sum(pc.nqtde_atual * pc.npreco_custo) as custo,
       sum(pc.nqtde_atual * pc.npreco_venda_vista) as venda
  from peca pc
  join produto p on p.ncodigo = pc.nproduto
  join marca m on m.ncodigo = p.nmarca
  join subgrupo s on s.ncodigo = p.nsubgrupo
  join grupo g on g.ncodigo = s.ngrupo
  left join colecao c on c.ncodigo = p.ncolecao
 where pc.nqtde_atual > 0
 group by m.cnome, c.cnome, g.cdescricao, s.cdescricao
 order by m.cnome, g.cdescricao, s.cdescricao;

-- Purchase items; custo is the unit cost paid, venda the piece's unit sale price.
create or replace view view_compras as
select c.ncodigo as codigo_compra,
       c.ddata as data_compra,
       c.cnumero as numero_compra,
       c.nvalor as valor_compra,
       f.ncodigo as codigo_fornecedor,
       f.cfantasia as nome_fornecedor,
       ic.ncodigo as codigo_item,
       pc.ncodigo as codigo_peca,
       pc.cidentificacao,
       p.creferencia as referencia,
       m.ncodigo as codigo_marca,
       m.cnome as marca,
       s.cdescricao as subgrupo,
       p.ncolecao as codigo_colecao,
       p.cmodelo as modelo,
       pc.ctamanho as tamanho,
       pc.ccor as cor,
       ic.nqtde as qtde,
       ic.nunitario as custo,
       pc.npreco_venda_vista as venda
  from compra c
  join fornecedor f on f.ncodigo = c.nfornecedor
  join item_da_compra ic on ic.ncompra = c.ncodigo
  join peca pc on pc.ncodigo = ic.npeca
  join produto p on p.ncodigo = pc.nproduto
  join marca m on m.ncodigo = p.nmarca
  join subgrupo s on s.ncodigo = p.nsubgrupo;

-- Each purchase item with its total cost and how much of that piece has been sold.
create or replace view view_analise_venda_por_compra as
select ic.ncompra as codigo_compra,
       ic.ncodigo as codigo_item,
       pc.ncodigo as codigo_peca,
       s.cdescricao as subgrupo,
       p.cmodelo as modelo,
       pc.ctamanho as tamanho,
       pc.ccor as cor,
       ic.nqtde as qtde,
       ic.ntotal as custo,
       coalesce(v.qtde_vendida, 0) as qtde_vendida,
       coalesce(v.total_venda, 0) as total_venda
  from item_da_compra ic
  join peca pc on pc.ncodigo = ic.npeca
  join produto p on p.ncodigo = pc.nproduto
  join subgrupo s on s.ncodigo = p.nsubgrupo
  left join (select iv.npeca,
                    sum(iv.nqtde) as qtde_vendida,
                    sum(iv.nbase_comissao) as total_venda
               from item_da_venda iv
               join venda vd on vd.ncodigo = iv.nvenda
              where vd.ctipo = 'V' and iv.cdevolucao = 'N'
              group by iv.npeca) v on v.npeca = ic.npeca;

-- Pieces sold, with the buyer.
create or replace view view_cliente_marca as
select cl.ncodigo as codigo_cliente,
       cl.cfantasia as nome_cliente,
       cl.cfone as fone_cliente,
       cd.cnome as cidade_cliente,
       v.ncodigo as codigo_venda,
       v.ddata as data_venda,
       m.ncodigo as codigo_marca,
       m.cnome as nome_marca,
       s.cdescricao as nome_subgrupo,
       p.cmodelo as modelo_peca,
       pc.ctamanho as tamanho,
       pc.ccor as cor,
       iv.nqtde as qtde,
       iv.cdevolucao
  from venda v
  join cliente cl on cl.ncodigo = v.ncliente
  left join cidade cd on cd.ncodigo = cl.ncidade
  join item_da_venda iv on iv.nvenda = v.ncodigo
  join peca pc on pc.ncodigo = iv.npeca
  join produto p on p.ncodigo = pc.nproduto
  join marca m on m.ncodigo = p.nmarca
  join subgrupo s on s.ncodigo = p.nsubgrupo
 where v.ctipo = 'V';

-- A client's credit movements: origem 'M' manual (movimento_credito, codigo is its code),
-- 'B' payment made with the credit payment method of config row 28 (codigo is the baixa),
-- 'D' sale return credited to the client (codigo is the return).
create or replace view view_movimento_credito_cliente as
select mc.ncliente as cliente, mc.ncodigo as codigo, 'M'::text as origem, mc.ddata as data,
       mc.chistorico as historico, mc.nvalor as valor, mc.ctipo as tipo
  from movimento_credito mc
union all
select cr.ncliente, b.ncodigo, 'B', b.ddata_baixa,
       'Pagamento da parcela ' || coalesce(cr.cparcela, '') || ' do documento ' || coalesce(cr.cnumero, ''),
       b.nvalor_baixa, 'D'
  from baixa_conta_receber b
  join conta_receber cr on cr.ncodigo = b.nconta_receber
  join forma_pagto f on f.ncodigo = b.nforma_pagto
 where f.cdescricao = (select cvalor from config where ncodigo = 28)
union all
select dv.ncliente_credor, dv.ncodigo, 'D', dv.ddata::timestamp,
       'Devolução da venda ' || dv.nvenda, dv.nvalor, 'C'
  from devolucao_venda dv
 where dv.ncliente_credor is not null;

-- Client cheques (payments whose method has ncheque = 1).
create or replace view view_cheque_pre_cliente as
select b.ncodigo as codigo,
       cl.ncodigo as codigo_cliente,
       cl.cfantasia as nome_cliente,
       b.cnumero_docto as numero_cheque,
       bc.cnome as banco,
       b.nvalor_baixa as valor_cheque,
       b.ddata_baixa as data_baixa,
       b.ddata_prevista as data_prevista,
       b.ddata_compensacao as data_compensacao,
       b.ncompensado as compensado,
       b.cobs as observacao
  from baixa_conta_receber b
  join conta_receber cr on cr.ncodigo = b.nconta_receber
  join cliente cl on cl.ncodigo = cr.ncliente
  join forma_pagto f on f.ncodigo = b.nforma_pagto
  left join banco bc on bc.ncodigo = b.nbanco
 where f.ncheque = 1;

-- Pieces of a stock count whose counted quantity differs from the expected one.
create or replace view view_conferencia_estoque as
select pce.nconferencia_estoque as codigo_conferencia,
       pce.ncodigo as codigo_peca_conferencia,
       pc.ncodigo as codigo_peca,
       pc.cidentificacao as codigo_barra,
       m.cnome as marca,
       s.cdescricao as subgrupo,
       p.cmodelo as modelo,
       pc.ctamanho as tamanho,
       pc.ccor as cor,
       pce.nqtde_registrada as registrada,
       pce.nqtde_esperada as esperada,
       case when pce.nqtde_registrada > pce.nqtde_esperada then 'Sobra' else 'Falta' end as ocorrencia,
       abs(pce.nqtde_registrada - pce.nqtde_esperada) as qtde
  from peca_conferencia_estoque pce
  join peca pc on pc.ncodigo = pce.npeca
  join produto p on p.ncodigo = pc.nproduto
  join marca m on m.ncodigo = p.nmarca
  join subgrupo s on s.ncodigo = p.nsubgrupo
 where pce.nqtde_registrada <> pce.nqtde_esperada;

-- Open payables of both kinds (tipo 'COMPRAS' or 'DIVERSO', which FrmContasPagar reads to pick
-- the table). An instalment stays open until it has a full ('I') baixa; valor_pago sums its baixas.
create or replace view view_contas_a_pagar as
select cp.ncodigo as codigo_conta,
       'COMPRAS'::text as tipo,
       c.ncodigo as codigo_lancamento,
       coalesce(c.cnumero, '') as cnumero_lancamento,
       f.ncodigo as codigo_fornecedor,
       f.cfantasia as nome_fornecedor,
       cp.dvencimento as vencimento,
       td.cdescricao as tipo_documento,
       cp.cdocto as numero_docto,
       cp.cparcela as parcela,
       cp.nvalor_parcela as valor_parcela,
       (select coalesce(sum(b.nvalor_baixa), 0) from baixa_conta_pagar_compra b
         where b.nconta_pagar_compra = cp.ncodigo) as valor_pago
  from conta_pagar_compra cp
  join compra c on c.ncodigo = cp.ncompra
  join fornecedor f on f.ncodigo = c.nfornecedor
  left join tipo_documento td on td.ncodigo = cp.ntipo_documento
 where not exists (select 1 from baixa_conta_pagar_compra b
                    where b.nconta_pagar_compra = cp.ncodigo and b.ctipo_baixa = 'I')
union all
select cp.ncodigo,
       'DIVERSO',
       e.ncodigo,
       coalesce(e.cnumero_documento, ''),
       f.ncodigo,
       f.cfantasia,
       cp.dvencimento,
       td.cdescricao,
       cp.cdocto,
       cp.cparcela,
       cp.nvalor_parcela,
       (select coalesce(sum(b.nvalor_baixa), 0) from baixa_conta_pagar_diverso b
         where b.nconta_pagar = cp.ncodigo)
  from conta_pagar_diverso cp
  join entradacp e on e.ncodigo = cp.nentradacp
  join fornecedor f on f.ncodigo = e.nfornecedor
  left join tipo_documento td on td.ncodigo = cp.ntipo_documento
 where not exists (select 1 from baixa_conta_pagar_diverso b
                    where b.nconta_pagar = cp.ncodigo and b.ctipo_baixa = 'I');

-- Payments of payables made between two moments; total is the amount paid, cnumero the
-- document (cheque) number of the payment, cconta its account.
create or replace function function_contas_pagas(p_inicio timestamp, p_fim timestamp)
returns table (codigo_baixa integer, codigo_conta integer, tipo text, codigo_fornecedor integer,
               nome_fornecedor text, vencimento date, data_baixa timestamp, docto text,
               parcela text, total numeric, ncheque smallint, compensado smallint,
               ddata_prevista date, cnumero text, cconta text)
language sql stable as $$
select b.ncodigo, cp.ncodigo, 'COMPRAS'::text, f.ncodigo, f.cfantasia, cp.dvencimento,
       b.ddata_baixa, cp.cdocto, cp.cparcela, b.nvalor_baixa, fp.ncheque, b.ncompensado,
       b.ddata_prevista, b.cnumero_docto, bc.cnome || ' - conta ' || cb.cnumero_conta
  from baixa_conta_pagar_compra b
  join conta_pagar_compra cp on cp.ncodigo = b.nconta_pagar_compra
  join compra c on c.ncodigo = cp.ncompra
  join fornecedor f on f.ncodigo = c.nfornecedor
  join forma_pagto fp on fp.ncodigo = b.nforma_pagto
  left join conta_bancaria cb on cb.ncodigo = b.nconta
  left join banco bc on bc.ncodigo = cb.nbanco
 where b.ddata_baixa between p_inicio and p_fim
union all
select b.ncodigo, cp.ncodigo, 'DIVERSO'::text, f.ncodigo, f.cfantasia, cp.dvencimento,
       b.ddata_baixa, cp.cdocto, cp.cparcela, b.nvalor_baixa, fp.ncheque, b.ncompensado,
       b.ddata_prevista, b.cnumero_docto, bc.cnome || ' - conta ' || cb.cnumero_conta
  from baixa_conta_pagar_diverso b
  join conta_pagar_diverso cp on cp.ncodigo = b.nconta_pagar
  join entradacp e on e.ncodigo = cp.nentradacp
  join fornecedor f on f.ncodigo = e.nfornecedor
  join forma_pagto fp on fp.ncodigo = b.nforma_pagto
  left join conta_bancaria cb on cb.ncodigo = b.nconta
  left join banco bc on bc.ncodigo = cb.nbanco
 where b.ddata_baixa between p_inicio and p_fim
$$;

-- Everything that moves money in an account: cash/bank entries, receipts (except those paid with
-- the client's credit, config row 28) and payments. situacao_lancamento 1 = cleared;
-- natureza_lancamento 'C' in, 'D' out.
create or replace view movimento_de_conta as
select 'L'::text as origem,
       mc.ncodigo as codigo,
       mc.nconta as conta_do_lancamento,
       mc.ncompensado as situacao_lancamento,
       mc.ddata as data_do_lancamento,
       mc.ddata_compensacao as data_de_compensacao,
       tl.cdescricao || coalesce(' - ' || nullif(mc.cobs, ''), '') as descricao_lancamento,
       mc.nvalor as valor_lancamento,
       tl.ctipo as natureza_lancamento,
       mc.cnumero_docto as numero_documento,
       mc.ddata_prevista as data_prevista,
       mc.cobs as observacao
  from movimento_conta mc
  join tipo_lancamento tl on tl.ncodigo = mc.ntipo_lancamento
union all
select 'R', b.ncodigo, b.nconta, case when b.ncompensado = 0 then 0 else 1 end,
       b.ddata_baixa, b.ddata_compensacao,
       'Recebimento de ' || cl.cfantasia || ' - ' || f.cdescricao,
       b.nvalor_baixa, 'C', b.cnumero_docto, b.ddata_prevista, b.cobs
  from baixa_conta_receber b
  join conta_receber cr on cr.ncodigo = b.nconta_receber
  join cliente cl on cl.ncodigo = cr.ncliente
  join forma_pagto f on f.ncodigo = b.nforma_pagto
 where f.cdescricao is distinct from (select cvalor from config where ncodigo = 28)
union all
select 'C', b.ncodigo, b.nconta, case when b.ncompensado = 0 then 0 else 1 end,
       b.ddata_baixa, b.ddata_compensacao,
       'Pagamento a ' || f.cfantasia || ' - parcela ' || coalesce(cp.cparcela, ''),
       b.nvalor_baixa, 'D', b.cnumero_docto, b.ddata_prevista, b.cobs
  from baixa_conta_pagar_compra b
  join conta_pagar_compra cp on cp.ncodigo = b.nconta_pagar_compra
  join compra c on c.ncodigo = cp.ncompra
  join fornecedor f on f.ncodigo = c.nfornecedor
union all
select 'P', b.ncodigo, b.nconta, case when b.ncompensado = 0 then 0 else 1 end,
       b.ddata_baixa, b.ddata_compensacao,
       'Pagamento a ' || f.cfantasia || ' - parcela ' || coalesce(cp.cparcela, ''),
       b.nvalor_baixa, 'D', b.cnumero_docto, b.ddata_prevista, b.cobs
  from baixa_conta_pagar_diverso b
  join conta_pagar_diverso cp on cp.ncodigo = b.nconta_pagar
  join entradacp e on e.ncodigo = cp.nentradacp
  join fornecedor f on f.ncodigo = e.nfornecedor;

---------------------------------------------------------------------------------------------------
-- Seeds for a fresh install (existing rows are left as they are)
---------------------------------------------------------------------------------------------------

-- Status 1 and 2 are protected (FrmConsultaStatus); blocking moves clients from 1 to 2.
insert into status (ncodigo, cdescricao, cvenda) values
    (1, 'Normal', 'S'),
    (2, 'Bloqueado', 'N')
on conflict do nothing;

-- City 1 is given to every client being registered (FrmCadClientes) and to the company.
insert into cidade (ncodigo, cnome, cuf) values (1, 'Não informada', '')
on conflict do nothing;

-- The main window reads the company (row 1) at start; NF-e and SAT read row 1.
insert into estabelecimento (ncodigo, cfantasia, crazaosocial, ncidade) values (1, 'MINHA LOJA', 'MINHA LOJA', 1)
on conflict do nothing;

-- A purchase without a salesman points at salesman 1 (FrmCompra shows none for it).
insert into vendedor (ncodigo, cnome) values (1, 'Não informado')
on conflict do nothing;

-- Account 1 is the cash box (nconta = 1 in the cash closing); bank 1 is its bank. Both are left
-- out of the bank and account searches, which list codes above 1.
insert into banco (ncodigo, cnome) values (1, 'Caixa')
on conflict do nothing;
insert into conta_bancaria (ncodigo, nbanco, cnumero_conta, nativo) values (1, 1, 'Caixa', 1)
on conflict do nothing;

-- Form 1 is cash (read by code in the cash closing); form 2 is the client's credit named in
-- config row 28.
insert into forma_pagto (ncodigo, cdescricao, ncheque, cmeio_pagto_sat) values
    (1, 'Dinheiro', 0, '01'),
    (2, 'Crédito do cliente', 0, '05')
on conflict do nothing;

-- Condition 1 is config row 3, the full-price condition a new sale or conditional sale starts with.
insert into condicao_pagto (ncodigo, cdescricao, ncorrecao, nsituacao) values (1, 'A VISTA', 0, 2)
on conflict do nothing;

-- The document type lists show codes above 1 only, so code 1 is taken by a placeholder.
insert into tipo_documento (ncodigo, cdescricao) values (1, 'Não informado')
on conflict do nothing;

-- The entry types of a transfer between accounts (FrmTransferenciaContas), debit and credit.
insert into tipo_lancamento (ncodigo, cdescricao, ctipo)
select (select coalesce(max(ncodigo), 0) from tipo_lancamento) + n, 'Transferência entre contas', t
  from (values (1, 'D'), (2, 'C')) as v (n, t)
 where not exists (select 1 from tipo_lancamento where cdescricao = 'Transferência entre contas' and ctipo = v.t);

-- Client 1 is the walk-in consumer: the sale takes its CPF at the counter (FrmAberturaVenda).
insert into cliente (ncodigo, cfantasia, ncidade, csituacao_registro) values (1, 'CONSUMIDOR', 1, 'D')
on conflict do nothing;

-- Authorised person 0 stands for "none": sales and conditional sales store 0 and the
-- conditional return joins it.
insert into autorizado (ncodigo, ncliente, cnome, nsituacao) values (0, null, '', 0)
on conflict do nothing;

-- The CFOPs of config rows 25 and 29 and of purchase returns.
insert into cfop (cfcod, cfnome) values
    ('5102', 'Venda de mercadoria adquirida ou recebida de terceiros'),
    ('1202', 'Devolução de venda de mercadoria adquirida ou recebida de terceiros'),
    ('5202', 'Devolução de compra para comercialização')
on conflict do nothing;

-- First user: login admin, password admin (MD5 of 'admin').
insert into funcionario (ncodigo, cnome, clogin, csenha, nsituacao) values
    (1, 'ADMINISTRADOR', 'admin', '21232f297a57a5a743894a0e4a801fc3', 0)
on conflict do nothing;

-- Every config row carregarParametrosUsuario reads, with a value its conversion accepts.
insert into config (ncodigo, cnome, cmodulo, ctipo, cvalor, cvalor_adicional, cexibir) values
    (1,  'Percentual de juros padrão ao mês', 'Financeiro', 'Real', '0', '', 'S'),
    (2,  'Prazo de devolução da condicional (dias)', 'Preferencia', 'Inteiro', '3', '', 'S'),
    (3,  'Código da condição de pagamento de preço cheio (sem juros)', 'Financeiro', 'Inteiro', '1', '', 'S'),
    (4,  'Coluna de impressão do cliente no envelope', 'Impressao', 'Inteiro', '0', '', 'S'),
    (5,  'Linha de impressão do cliente no envelope', 'Impressao', 'Inteiro', '0', '', 'S'),
    (6,  'Coluna da autenticação de pagamento no carnê', 'Impressao', 'Inteiro', '0', '', 'S'),
    (7,  'Imprimir a autenticação do pagamento na hora', 'Impressao', 'Boolean', 'Não', '', 'S'),
    (8,  'Limite de crédito padrão para novos clientes (0 sem limite)', 'Financeiro', 'Real', '0', '', 'S'),
    (9,  'Coluna de impressão do carnê (impressora matricial)', 'Impressao', 'Inteiro', '0', '', 'S'),
    (10, 'Quantidade de linhas do carnê', 'Impressao', 'Inteiro', '0', '', 'S'),
    (11, 'Permitir desconto na venda', 'Seguranca', 'Boolean', 'Sim', '', 'S'),
    (12, 'Permitir alterar a quantidade na venda', 'Seguranca', 'Boolean', 'Sim', '', 'S'),
    (13, 'Permitir alterar a data da baixa na ficha do cliente', 'Seguranca', 'Boolean', 'Não', '', 'S'),
    (14, 'Exibir margem de lucro e custo no cadastro de peça', 'Preferencia', 'Boolean', 'Sim', '', 'S'),
    (15, 'Permitir alterar o valor unitário da peça na venda', 'Seguranca', 'Boolean', 'Não', '', 'S'),
    (16, 'Exibir o painel de lembretes ao abrir o sistema', 'Preferencia', 'Boolean', 'Não', '', 'S'),
    (17, 'Dias de carência para a cobrança de juros', 'Financeiro', 'Inteiro', '0', '', 'S'),
    (18, 'Considerar no caixa o recebimento pré-datado antes da compensação', 'Financeiro', 'Boolean', 'Não', '', 'S'),
    (20, 'Caminho das fotos', 'Outros', 'Texto', '', '', 'S'),
    (21, 'Permitir vender peça com estoque negativo', 'Seguranca', 'Boolean', 'Não', '', 'S'),
    (22, 'Quantidade de últimos itens na ficha do cliente', 'Preferencia', 'Inteiro', '10', '', 'S'),
    (24, 'Senha de manutenção', 'Seguranca', 'Texto', 'manutencao', '', 'N'),
    (25, 'CFOP da venda de produto', 'Outros', 'Texto', '5102', '', 'S'),
    (26, 'Permitir alterar o número do documento fiscal na venda', 'Seguranca', 'Boolean', 'Sim', '', 'S'),
    (27, 'Permitir alterar o CFOP na venda', 'Seguranca', 'Boolean', 'Sim', '', 'S'),
    (28, 'Forma de pagamento do crédito do cliente', 'Financeiro', 'Texto', 'Crédito do cliente', '', 'S'),
    (29, 'CFOP padrão da devolução de venda', 'Outros', 'Texto', '1202', '', 'S'),
    (30, 'Margem de lucro padrão (%)', 'Financeiro', 'Inteiro', '100', '', 'S'),
    (31, 'Arredondamento no fechamento da venda a prazo (0 ou 1)', 'Financeiro', 'Inteiro', '0', '', 'S'),
    (38, 'Permitir alterar o total da baixa na ficha do cliente', 'Seguranca', 'Boolean', 'Não', '', 'S'),
    (39, 'Sugerir saldo inicial para peças com estoque negativo', 'Preferencia', 'Boolean', 'Não', '', 'S'),
    (40, 'Permitir parcelar valor inferior ao das entregas futuras na ficha do cliente', 'Financeiro', 'Boolean', 'Não', '', 'S'),
    (41, 'Retirar o cliente da situação bloqueado ao quitar as contas vencidas', 'Financeiro', 'Boolean', 'Sim', '', 'S'),
    (42, 'Utilizar juros compostos', 'Financeiro', 'Boolean', 'Não', '', 'S'),
    (43, 'Identificar o funcionário na devolução da condicional', 'Seguranca', 'Boolean', 'Não', '', 'S'),
    (44, 'Mostrar a data da última compra da peça na venda', 'Preferencia', 'Boolean', 'Não', '', 'S'),
    (45, 'Modelo do carnê matricial (Toka ou Jeans)', 'Impressao', 'Texto', 'Toka', '', 'S'),
    (46, 'Permitir informar a data da venda', 'Seguranca', 'Boolean', 'Não', '', 'S'),
    (47, 'Permitir acréscimos e descontos na baixa da ficha do cliente', 'Financeiro', 'Boolean', 'Não', '', 'S'),
    (48, 'Validar o limite de crédito na condicional', 'Financeiro', 'Boolean', 'Não', '', 'S'),
    (49, 'Controlar o caixa por usuário', 'Financeiro', 'Boolean', 'Não', '', 'S'),
    (50, 'Exibir o campo quantidade no cadastro de peças', 'Preferencia', 'Boolean', 'Sim', '', 'S'),
    (51, 'Mensagem da ficha do cliente', 'Impressao', 'Texto', '', '', 'S'),
    (52, 'Caminho do programa de cópia de segurança', 'Outros', 'Texto', '', '', 'S'),
    (53, 'Série da NF-e', 'NF-e', 'Inteiro', '001', '', 'S'),
    (54, 'Ambiente da NF-e (1 produção, 2 homologação)', 'NF-e', 'Inteiro', '2', '', 'S'),
    (55, 'Informações adicionais da NF-e', 'NF-e', 'Texto', '', '', 'S'),
    (56, 'Versão do banco de dados', 'Outros', 'Texto', '6.0.810', '', 'N'),
    (57, 'Validar telefone, endereço, CPF e nascimento do cliente na abertura da venda', 'Seguranca', 'Boolean', 'Não', '', 'S'),
    (58, 'Incrementar o código de barras ao duplicar uma peça', 'Preferencia', 'Boolean', 'Sim', '', 'S'),
    (59, 'Caminho das fotos dos produtos', 'Outros', 'Texto', '', '', 'S'),
    (60, 'Fuso horário (GMT)', 'Outros', 'Texto', '-03:00', '', 'S'),
    (61, 'Número de dias do relatório de fechamento', 'Financeiro', 'Inteiro', '30', '', 'S'),
    (62, 'Caminho das fotos dos vendedores', 'Outros', 'Texto', '', '', 'S'),
    (63, 'Código de ativação do SAT', 'CF-e-SAT', 'Texto', '', '', 'S'),
    (64, 'Assinatura de vinculação do SAT', 'CF-e-SAT', 'Texto', '', '', 'S'),
    (65, 'Caminho da DLL principal do SAT', 'CF-e-SAT', 'Texto', 'sat.dll', '', 'S'),
    (66, 'Caminho da DLL auxiliar do SAT', 'CF-e-SAT', 'Texto', '', '', 'S'),
    (67, 'CNPJ da software house', 'CF-e-SAT', 'Texto', '', '', 'S'),
    (68, 'Exibir mensagem de prazo da condicional vencido', 'Preferencia', 'Boolean', 'Sim', '', 'S'),
    (69, 'Última venda verificada nas mensagens da Sefaz', 'Outros', 'Inteiro', '0', '', 'N'),
    (70, 'Gerar código de barras EAN-13', 'Preferencia', 'Boolean', 'Não', '', 'S'),
    (71, 'Imprimir recibo de baixa', 'Impressao', 'Boolean', 'Não', '', 'S'),
    (72, 'Exigir CPF no cadastro de cliente', 'Seguranca', 'Boolean', 'Não', '', 'S')
on conflict do nothing;

-- Row 56 must equal the program's version (FrmPrincipal.versao) or the login is refused, so this
-- script, which brings the database to that version, always writes it.
update config set cvalor = '6.0.810' where ncodigo = 56;

-- One process per possuiPermissao(módulo, recurso) call of the program. Processes not there yet
-- are added, and the first user gets permission on each one added.
with novos as (
    insert into processo (ncodigo, cnome, cmodulo)
    select (select coalesce(max(ncodigo), 0) from processo) + row_number() over (order by v.ordem),
           v.cnome, v.cmodulo
      from (values
           (1, 'Cadastros', 'Alterar bancos'),
           (2, 'Cadastros', 'Alterar cidade'),
           (3, 'Cadastros', 'Alterar classificação'),
           (4, 'Cadastros', 'Alterar condições de pagamento'),
           (5, 'Cadastros', 'Alterar conta bancária'),
           (6, 'Cadastros', 'Alterar formas de pagamento'),
           (7, 'Cadastros', 'Alterar fornecedor'),
           (8, 'Cadastros', 'Alterar funcionário'),
           (9, 'Cadastros', 'Alterar grupos'),
           (10, 'Cadastros', 'Alterar limite de crédito'),
           (11, 'Cadastros', 'Alterar marcas'),
           (12, 'Cadastros', 'Alterar peça'),
           (13, 'Cadastros', 'Alterar produto'),
           (14, 'Cadastros', 'Alterar subgrupos'),
           (15, 'Cadastros', 'Cadastrar bancos'),
           (16, 'Cadastros', 'Cadastrar cidade'),
           (17, 'Cadastros', 'Cadastrar classificação'),
           (18, 'Cadastros', 'Cadastrar cliente'),
           (19, 'Cadastros', 'Cadastrar coleções'),
           (20, 'Cadastros', 'Cadastrar condições de pagamento'),
           (21, 'Cadastros', 'Cadastrar conta bancária'),
           (22, 'Cadastros', 'Cadastrar empresa'),
           (23, 'Cadastros', 'Cadastrar formas de pagamento'),
           (24, 'Cadastros', 'Cadastrar fornecedor'),
           (25, 'Cadastros', 'Cadastrar funcionários'),
           (26, 'Cadastros', 'Cadastrar grupos'),
           (27, 'Cadastros', 'Cadastrar marcas'),
           (28, 'Cadastros', 'Cadastrar motivos de ajuste de estoque'),
           (29, 'Cadastros', 'Cadastrar produto'),
           (30, 'Cadastros', 'Cadastrar status'),
           (31, 'Cadastros', 'Cadastrar subgrupos'),
           (32, 'Cadastros', 'Cadastrar tipo de lançamento'),
           (33, 'Cadastros', 'Cadastrar tipos de documento'),
           (34, 'Cadastros', 'Cadastrar vendedores'),
           (35, 'Cadastros', 'Consultar bancos'),
           (36, 'Cadastros', 'Consultar classificação'),
           (37, 'Cadastros', 'Consultar cliente'),
           (38, 'Cadastros', 'Consultar coleções'),
           (39, 'Cadastros', 'Consultar condições de pagamento'),
           (40, 'Cadastros', 'Consultar conta bancária'),
           (41, 'Cadastros', 'Consultar formas de pagamento'),
           (42, 'Cadastros', 'Consultar fornecedor'),
           (43, 'Cadastros', 'Consultar grupos'),
           (44, 'Cadastros', 'Consultar marcas'),
           (45, 'Cadastros', 'Consultar motivos ajuste de estoque'),
           (46, 'Cadastros', 'Consultar produto'),
           (47, 'Cadastros', 'Consultar status'),
           (48, 'Cadastros', 'Consultar subgrupos'),
           (49, 'Cadastros', 'Consultar tipo de lançamento'),
           (50, 'Cadastros', 'Consultar tipos de documento'),
           (51, 'Cadastros', 'Consultar vendedores'),
           (52, 'Cadastros', 'Excluir cidade'),
           (53, 'Cadastros', 'Excluir classificação'),
           (54, 'Cadastros', 'Excluir cliente'),
           (55, 'Cadastros', 'Excluir condições de pagamento'),
           (56, 'Cadastros', 'Excluir conta bancária'),
           (57, 'Cadastros', 'Excluir formas de pagamento'),
           (58, 'Cadastros', 'Excluir fornecedor'),
           (59, 'Cadastros', 'Excluir grupos'),
           (60, 'Cadastros', 'Excluir marcas'),
           (61, 'Cadastros', 'Excluir produto'),
           (62, 'Cadastros', 'Excluir status'),
           (63, 'Cadastros', 'Excluir subgrupos'),
           (64, 'Cadastros', 'Excluir tipo de lançamento'),
           (65, 'Cadastros', 'Pesquisar cidade'),
           (66, 'Consultas', 'Consultar cadastro da peça'),
           (67, 'Consultas', 'Consultar condicional por peça'),
           (68, 'Consultas', 'Consultar dados da peça'),
           (69, 'Consultas', 'Consultar histórico da peça'),
           (70, 'Consultas', 'Consultar levantamento de custo de mercadoria'),
           (71, 'Consultas', 'Consultar número de autenticação'),
           (72, 'Consultas', 'Consultar vendas por peça'),
           (73, 'Consultas', 'Histórico de condicional da peça'),
           (74, 'Consultas', 'Referencia do cliente'),
           (75, 'Ficha do cliente', 'Alterar conta'),
           (76, 'Ficha do cliente', 'Alterar notificação de cobrança'),
           (77, 'Ficha do cliente', 'Alterar saldo credor'),
           (78, 'Ficha do cliente', 'Editar contato cliente'),
           (79, 'Ficha do cliente', 'Estornar pagamentos'),
           (80, 'Ficha do cliente', 'Excluir conta'),
           (81, 'Ficha do cliente', 'Excluir contato cliente'),
           (82, 'Ficha do cliente', 'Excluir juros'),
           (83, 'Ficha do cliente', 'Excluir saldo credor'),
           (84, 'Ficha do cliente', 'Incluir conta a receber'),
           (85, 'Ficha do cliente', 'Incluir contato cliente'),
           (86, 'Ficha do cliente', 'Incluir recebimento'),
           (87, 'Ficha do cliente', 'Incluir reparcelamento'),
           (88, 'Ficha do cliente', 'Incluir saldo credor'),
           (89, 'Ficha do cliente', 'Recalcular saldo'),
           (90, 'Ficha do cliente', 'Relatório da ficha do cliente'),
           (91, 'Financeiros', 'Alterar conciliação'),
           (92, 'Financeiros', 'Alterar contas a pagar'),
           (93, 'Financeiros', 'Cadastrar saldo inicial'),
           (94, 'Financeiros', 'Calcular fechamento do caixa'),
           (95, 'Financeiros', 'Consultar cheque pré-datado do cliente'),
           (96, 'Financeiros', 'Consultar conciliação'),
           (97, 'Financeiros', 'Consultar contas a pagar'),
           (98, 'Financeiros', 'Consultar contas pagas'),
           (99, 'Financeiros', 'Consultar fechamento do caixa'),
           (100, 'Financeiros', 'Consultar ficha do cliente'),
           (101, 'Financeiros', 'Consultar lançamento do caixa'),
           (102, 'Financeiros', 'Consultar movimento de conta'),
           (103, 'Financeiros', 'Consultar resumo de saldo'),
           (104, 'Financeiros', 'Excluir conta paga'),
           (105, 'Financeiros', 'Excluir contas a pagar'),
           (106, 'Financeiros', 'Imprimir extrato resumido do caixa'),
           (107, 'Financeiros', 'Imprimir fechamento do caixa'),
           (108, 'Financeiros', 'Incluir baixa no contas a pagar'),
           (109, 'Financeiros', 'Incluir lançamento de caixa e conta'),
           (110, 'Financeiros', 'Incluir saldo inicial'),
           (111, 'Financeiros', 'Incluir tranferência'),
           (112, 'Impressos', 'Cartas de cobrança modelo 1'),
           (113, 'Impressos', 'Cartas de cobrança modelo 2'),
           (114, 'Impressos', 'Cartas de cobrança modelo 3'),
           (115, 'Movimentação', 'Alterar ajuste de estoque'),
           (116, 'Movimentação', 'Alterar devolução de venda'),
           (117, 'Movimentação', 'Alterar venda'),
           (118, 'Movimentação', 'Cadastrar compra'),
           (119, 'Movimentação', 'Consultar ajuste de estoque'),
           (120, 'Movimentação', 'Consultar compra'),
           (121, 'Movimentação', 'Consultar condicional'),
           (122, 'Movimentação', 'Consultar conferência de estoque'),
           (123, 'Movimentação', 'Consultar devolução de compra'),
           (124, 'Movimentação', 'Consultar devolução de venda'),
           (125, 'Movimentação', 'Consultar lançamento de contas a pagar'),
           (126, 'Movimentação', 'Consultar mercadoria com defeito'),
           (127, 'Movimentação', 'Consultar venda'),
           (128, 'Movimentação', 'Devolver condicional'),
           (129, 'Movimentação', 'Excluir item da venda'),
           (130, 'Movimentação', 'Incluir ajuste de estoque'),
           (131, 'Movimentação', 'Incluir bloqueio de cliente'),
           (132, 'Movimentação', 'Incluir condicional'),
           (133, 'Movimentação', 'Incluir conferência de estoque'),
           (134, 'Movimentação', 'Incluir contas a pagar'),
           (135, 'Movimentação', 'Incluir devolução de compra'),
           (136, 'Movimentação', 'Incluir devolução de venda'),
           (137, 'Movimentação', 'Incluir venda'),
           (138, 'Movimentações', 'Alterar compra'),
           (139, 'Movimentações', 'Alterar devolução de compras'),
           (140, 'Movimentações', 'Consultar vendas'),
           (141, 'Movimentações', 'Excluir compra'),
           (142, 'Relatórios', 'Análise de compras e vendas por coleção e período'),
           (143, 'Relatórios', 'Análise de compras e vendas por marca'),
           (144, 'Relatórios', 'Análise de vendas por condicionais'),
           (145, 'Relatórios', 'Análise de vendas por marca'),
           (146, 'Relatórios', 'Análise de vendas por vendedor'),
           (147, 'Relatórios', 'Cheques pré datados - compensados'),
           (148, 'Relatórios', 'Cheques pré datados - não compensados'),
           (149, 'Relatórios', 'Clientes aniversariantes'),
           (150, 'Relatórios', 'Clientes bloqueados'),
           (151, 'Relatórios', 'Clientes por ano de nascimento'),
           (152, 'Relatórios', 'Clientes por cidade'),
           (153, 'Relatórios', 'Clientes por classificação'),
           (154, 'Relatórios', 'Clientes por sexo'),
           (155, 'Relatórios', 'Clientes que mais compram (por período)'),
           (156, 'Relatórios', 'Clientes que não compram a n dias e que não possuem débitos'),
           (157, 'Relatórios', 'Comparativo gráfico de vendas por período'),
           (158, 'Relatórios', 'Compras por fornecedor'),
           (159, 'Relatórios', 'Compras por marcas, período e grupo'),
           (160, 'Relatórios', 'Compras por periodo detalhado'),
           (161, 'Relatórios', 'Compras por periodo detalhado sem preço de custo'),
           (162, 'Relatórios', 'Compras por período resumido'),
           (163, 'Relatórios', 'Compras por período, marca e grupo resumido por subgrupo'),
           (164, 'Relatórios', 'Condicionais'),
           (165, 'Relatórios', 'Condicional por funcionário'),
           (166, 'Relatórios', 'Contas a pagar (por período)'),
           (167, 'Relatórios', 'Contas a pagar por fornecedor'),
           (168, 'Relatórios', 'Contas a receber'),
           (169, 'Relatórios', 'Contas a receber por seleção de clientes'),
           (170, 'Relatórios', 'Contas a receber por status de cliente'),
           (171, 'Relatórios', 'Contas pagas (por período)'),
           (172, 'Relatórios', 'Contas pagas com pré datados (não compensados)'),
           (173, 'Relatórios', 'Contas pagas por fornecedor'),
           (174, 'Relatórios', 'Contas recebidas por período'),
           (175, 'Relatórios', 'Contas recebidas por período e forma de pagamento'),
           (176, 'Relatórios', 'Contas recebidas por vencimento'),
           (177, 'Relatórios', 'Contato com clientes por período'),
           (178, 'Relatórios', 'Demonstrativo diário do fechamento de caixa'),
           (179, 'Relatórios', 'Demonstrativo gráfico de vendas por grupo'),
           (180, 'Relatórios', 'Devolução de compras'),
           (181, 'Relatórios', 'Exportar SATs cancelados em XML'),
           (182, 'Relatórios', 'Exportar SATs em XML'),
           (183, 'Relatórios', 'Extrato de estoque por coleção'),
           (184, 'Relatórios', 'Extrato de estoque por marcas'),
           (185, 'Relatórios', 'Extrato de estoque por subgrupo'),
           (186, 'Relatórios', 'Extrato de estoque por subgrupo e marca'),
           (187, 'Relatórios', 'Fornecedores cadastrados'),
           (188, 'Relatórios', 'Grupos cadastrados'),
           (189, 'Relatórios', 'Lançamentos em contas bancárias'),
           (190, 'Relatórios', 'Marcas cadastradas'),
           (191, 'Relatórios', 'Média de venda por cada funcionário ativo'),
           (192, 'Relatórios', 'Produtos comprados por marca e coleção'),
           (193, 'Relatórios', 'Produtos vendidos por coleção'),
           (194, 'Relatórios', 'Produtos vendidos por subgrupo'),
           (195, 'Relatórios', 'Relatório de Vendas - Cancelamento de SAT'),
           (196, 'Relatórios', 'Relatório de comissão por recebimento'),
           (197, 'Relatórios', 'Relatório de compra do cliente'),
           (198, 'Relatórios', 'Relatório de estoque por marca em modelos'),
           (199, 'Relatórios', 'Relatório de itens negativados na condicional'),
           (200, 'Relatórios', 'Relatório de peças com preço de custo zerado'),
           (201, 'Relatórios', 'Relatório do estoque por coleção'),
           (202, 'Relatórios', 'Relatório do estoque por marcas'),
           (203, 'Relatórios', 'Relatório do estoque por período'),
           (204, 'Relatórios', 'Relatório geral do estoque'),
           (205, 'Relatórios', 'Relatório geral do estoque (por grupo)'),
           (206, 'Relatórios', 'Relatório geral do estoque com preço de custo e venda'),
           (207, 'Relatórios', 'Relatório geral do estoque com valores por coleção e marca'),
           (208, 'Relatórios', 'Relação de clientes credores'),
           (209, 'Relatórios', 'Relação de gastos por classificação e fornecedor'),
           (210, 'Relatórios', 'Resumo de gastos por classificação'),
           (211, 'Relatórios', 'Resumo de vendas por funcionário'),
           (212, 'Relatórios', 'Resumo de vendas por funcionário e coleção'),
           (213, 'Relatórios', 'Resumo de vendas por funcionário e marca (por marca)'),
           (214, 'Relatórios', 'Resumo de vendas por funcionário e marcas (todas as marcas)'),
           (215, 'Relatórios', 'Resumo de vendas por marca'),
           (216, 'Relatórios', 'Resumo do movimento'),
           (217, 'Relatórios', 'Subgrupos cadastrados'),
           (218, 'Relatórios', 'Vendas abaixo do preço (promoções)'),
           (219, 'Relatórios', 'Vendas detalhado'),
           (220, 'Relatórios', 'Vendas por funcionário'),
           (221, 'Relatórios', 'Vendas por marca e cliente'),
           (222, 'Relatórios', 'Vendas por marca resumido por subgrupo'),
           (223, 'Relatórios', 'Vendas por marcas'),
           (224, 'Relatórios', 'Vendas por sexo e marca (por período)'),
           (225, 'Relatórios', 'Vendas resumido'),
           (226, 'Relatórios', 'Vendas totalizadas por mês'),
           (227, 'Relatórios', 'Índice de clientes'),
           (228, 'Utilitários', 'Agenda de telefones'),
           (229, 'Utilitários', 'Anotação'),
           (230, 'Cadastros', 'Alterar vendedores'),
           (231, 'Cadastros', 'Excluir bancos'),
           (232, 'Cadastros', 'Excluir coleções'),
           (233, 'Cadastros', 'Excluir motivos de ajuste de estoque'),
           (234, 'Cadastros', 'Excluir tipos de documento'),
           (235, 'Cadastros', 'Excluir vendedores')
           ) as v (ordem, cmodulo, cnome)
     where not exists (select 1 from processo p where p.cnome = v.cnome)
    returning ncodigo
)
insert into permissao (nfuncionario, nprocesso)
select 1, ncodigo from novos where exists (select 1 from funcionario where ncodigo = 1);
