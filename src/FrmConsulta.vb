' A lookup dialog that lists code and name pairs from whichever table cTipoConsulta names, and
' hands the chosen pair back through nRetorno and cRetorno. On load it sets the caption and runs a
' first search. Each search goes through realizarConsulta, which writes instrucaoSQL, and then
' dados_da_grid, which runs that SQL through ModuloDataBase.selecionarSQL and fills Grid1. Callers
' must set cTipoConsulta, and codigoCliente for "Autorizados", before the form loads. Choosing a
' row with the OK button or a double-click stores its two cells and closes the form.
Imports Npgsql
Public Class FrmConsulta
    ''' <summary>
    ''' Picks both the caption in Load and the query in realizarConsulta. "TipoDocumentos",
    ''' "Condições contas a pagar" and "Formas de pagamento" have a query but no caption case, so
    ''' those keep the designer's caption.
    ''' </summary>
    Public cTipoConsulta As String
    ''' <summary>
    ''' Read only by the "Autorizados" query, which limits the rows to this client.
    ''' </summary>
    Public codigoCliente As String
    ''' <summary>
    ''' Written by realizarConsulta and read by dados_da_grid, so the query must be set before the
    ''' grid is filled.
    ''' </summary>
    Dim instrucaoSQL As String
    Dim reader As Common.DbDataReader

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Clears all rows before setting the layout, so each new search replaces the old results
    ''' instead of adding to them.
    ''' </summary>
    Private Sub formata_Grid()
        ' formatar o grid

        Me.Grid1.Rows.Clear()
        'cabeçalhos
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'linhas
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(0).Width = 125
        Grid1.Columns(1).Width = 460
    End Sub

    ''' <summary>
    ''' Every query must return columns named ncodigo and cnome, because rows are read by those
    ''' names. Queries over other fields alias them, as the cfop case does.
    ''' </summary>
    Private Sub dados_da_grid()

        ' Reset first so the Catch can tell whether selecionarSQL returned a reader that still
        ' needs closing.
        reader = Nothing
        Try
            formata_Grid() 'CHAMA O PROCEDIMENTO PARA FORMATAR O GRID
            reader = ModuloDataBase.selecionarSQL(instrucaoSQL)
            Do While reader.Read
                Dim dataN As String() = New String(2) {}
                dataN(0) = reader("ncodigo")
                dataN(1) = reader("cnome")

                Grid1.Rows.Add(dataN)

            Loop
            reader.Close()
            ' Called only after a successful read, with 18 as its count.
            ModuloValidacoes.criarLinhasBranco(Grid1, 18)
        Catch erro As Exception
            ' On any failure the error is shown and the grid keeps whatever rows were added before
            ' the failure.
            ModuloValidacoes.mostrarErro(erro)
            If Not (reader Is Nothing) Then
                reader.Close()

            End If
        End Try

    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        selecionarGrid()
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Public Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        realizarConsulta()

    End Sub

    ''' <summary>
    ''' Every key typed on the form is passed to the shared key handler.
    ''' </summary>
    Private Sub FrmConsulta_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ModuloValidacoes.tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmConsulta_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ModuloValidacoes.CentralizaForm(Me) 'centraliza na tela
        formata_Grid()
        ' Resets the shared return code, so closing without choosing a row leaves 0 for the
        ' caller.
        nRetorno = 0
        Select Case Me.cTipoConsulta

            Case "Cidades"
                Me.Text = "Consulta de cidades"

            Case "Grupos"
                Me.Text = "Consulta de grupos"

            Case "Marcas"
                Me.Text = "Consulta de Marcas"

            Case "Unidades"
                Me.Text = "Consulta de unidades"

            Case "Clientes"
                Me.Text = "Consulta de clientes"

            Case "Autorizados"
                Me.Text = "Consulta de autorizados"

            ' "Condições" and "Condições sem juros" use the same caption and differ only in their
            ' query.
            Case "Condições"
                Me.Text = "Consulta de condições de pagto"

            Case "Condições sem juros"
                Me.Text = "Consulta de condições de pagto"

            Case "Vendedores"
                Me.Text = "Consulta de vendedores"

            Case "Lançamentos_movimento_conta"
                Me.Text = "Consulta de lançamentos"

            Case "Contas"
                Me.Text = "Consulta de contas bancárias"

            Case "Funcionarios"
                Me.Text = "Consulta de Funcionários"

            Case "Usuarios"
                Me.Text = "Consulta de usuários"

            Case "Bancos"
                Me.Text = "Consulta de bancos"

            Case "Colecoes"
                Me.Text = "Consulta de coleções"

            Case "cfop"
                Me.Text = "Consulta de CFOPs"

            Case "Status"
                Me.Text = "Consulta de status de cliente"

            Case "Processos"
                Me.Text = "Consulta de processos"
        End Select
        Label17.Text = Me.Text
        ' With an empty search box the pattern is E'%%', which matches every non-null value, so
        ' the grid opens with the full list.
        realizarConsulta()
        Me.ActiveControl = Text1

    End Sub

    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        selecionarGrid()
    End Sub


    ''' <summary>
    ''' Doubles backslashes and single quotes so the text stays inside PostgreSQL E'...' literals,
    ''' where backslash is an escape character. For example, O'Brien\x becomes O''Brien\\x, and
    ''' Nothing becomes "". The LIKE wildcards % and _ are not escaped, so typing them still acts as
    ''' a wildcard.
    ''' </summary>
    Private Shared Function escaparTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    Public Sub realizarConsulta()
        Dim textoPesquisa As String = escaparTexto(Me.Text1.Text)
        ' Disabled for the length of the search. dados_da_grid catches its own errors, so the
        ' re-enable below is always reached.
        Me.Command1.Enabled = False


        Select Case Me.cTipoConsulta


            Case "Cidades"

                ' vbProperCase turns "sao paulo" into "Sao Paulo". LIKE is case-sensitive in
                ' PostgreSQL, so a match depends on stored names being in the same case. Applying
                ' the conversion twice gives the same result as once.
                instrucaoSQL = "select ncodigo,cnome from cidade where cnome like " + "E'%" + StrConv(StrConv(textoPesquisa, vbProperCase), vbProperCase) + "%' " + " order by ncodigo"

            Case "Grupos"
                instrucaoSQL = "select ncodigo,cdescricao as cnome from grupo where cdescricao like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%' " + " order by ncodigo"

            Case "Marcas"
                instrucaoSQL = "select ncodigo,cnome from marca where cnome like " + "E'%" + StrConv(StrConv(textoPesquisa, vbProperCase), vbProperCase) + "%' " + " order by cnome"

            Case "Unidades"
                instrucaoSQL = "select ncodigo,cdescricao as cnome from unidade where cdescricao like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%' " + " order by ncodigo"

            Case "Clientes"
                ' Only clients whose csituacao_registro is 'D' are listed.
                instrucaoSQL = "select ncodigo,cfantasia as cnome from cliente where cfantasia like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%'" + " and csituacao_registro = 'D' order by ncodigo"

            Case "Condições"
                ' The shown name carries the correction rate, e.g. "30 Dias correção: 2%".
                ' Situations 0 and 2 appear here, while "Condições contas a pagar" uses 1 and 2,
                ' so 2 shows in both lists.
                instrucaoSQL = "select ncodigo,cdescricao||' correção: '||ncorrecao||'%' as cnome from condicao_pagto where cdescricao like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%'" + " and (nsituacao =0 or nsituacao=2)   order by ncodigo"

            Case "Condições sem juros"
                instrucaoSQL = "select ncodigo,cdescricao as cnome from condicao_pagto where cdescricao like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%'" + " and (nsituacao =0 or nsituacao=2) order by ncodigo"

            Case "Vendedores"
                instrucaoSQL = "select ncodigo,cnome from vendedor where cnome like " + "E'%" + StrConv(StrConv(textoPesquisa, vbProperCase), vbProperCase) + "%' " + " order by ncodigo"

            Case "Lançamentos_movimento_conta"
                instrucaoSQL = "select ncodigo,cdescricao||' - '|| case ctipo when 'C' then 'Crédito' else 'Débito' end as  cnome from tipo_lancamento where cdescricao " + " like " + "E'%" + StrConv(StrConv(textoPesquisa, vbProperCase), vbProperCase) + "%' " + "  order by ncodigo"

            Case "Contas"
                ' This pattern has no leading %, so it matches bank names that start with the
                ' text. Only active accounts are listed, and account code 1 is excluded.
                instrucaoSQL = "select conta_bancaria.ncodigo,banco.cnome||' - '||conta_bancaria.cnumero_conta as cnome from banco,conta_bancaria where conta_bancaria.nativo = 1 and nbanco = banco.ncodigo and banco.cnome like E'" & StrConv(textoPesquisa, vbProperCase) & "%' and conta_bancaria.ncodigo <> 1 order by conta_bancaria.ncodigo "

            ' Both kinds read the funcionario table and list only rows with nsituacao 0.
            Case "Funcionarios", "Usuarios"
                instrucaoSQL = "select ncodigo,cnome from funcionario where cnome" + " like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%' " + "and nsituacao=0  order by ncodigo"

            Case "TipoDocumentos"
                instrucaoSQL = "select ncodigo,cdescricao as cnome from tipo_documento where cdescricao" + " like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%' " + " order by ncodigo"

            Case "Bancos"
                ' Bank codes 1 and lower are left out.
                instrucaoSQL = "select ncodigo,cnome from banco where cnome like " + "E'%" + StrConv(StrConv(textoPesquisa, vbProperCase), vbProperCase) + "%' " + " and ncodigo > 1 order by ncodigo"

            Case "Colecoes"
                instrucaoSQL = "select ncodigo,cnome from colecao where cnome" + " like " + "E'%" + StrConv(StrConv(textoPesquisa, vbProperCase), vbProperCase) + "%' " + " order by ncodigo"

            Case "cfop"
                instrucaoSQL = "select cfcod as ncodigo,cfnome as cnome from cfop where cfnome like " + "E'%" + (StrConv(textoPesquisa, vbProperCase)) + "%'" + " order by cfnome "

            Case "Status"
                instrucaoSQL = "select ncodigo,cdescricao as cnome from status where cdescricao like " + "E'%" + (StrConv(textoPesquisa, vbProperCase)) + "%'" + " order by cdescricao "

            Case "Condições contas a pagar"
                instrucaoSQL = "select ncodigo,cdescricao as cnome from condicao_pagto where cdescricao like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%'" + " and (nsituacao =1 or nsituacao=2) order by ncodigo"

            Case "Formas de pagamento"
                instrucaoSQL = "select ncodigo,cdescricao as cnome from forma_pagto where cdescricao like " + "E'%" + StrConv(textoPesquisa, vbProperCase) + "%' " + " order by ncodigo"

            Case "Processos"
                ' Case is ignored here by applying upper to both sides instead of StrConv, and a
                ' match on either the module or the name is enough.
                instrucaoSQL = "select ncodigo,cmodulo||' - '|| cnome as cnome from processo where upper(cnome) like upper(E'%" & textoPesquisa & "%') or upper(cmodulo) like upper(E'%" & textoPesquisa & "%')  order by cmodulo,cnome"

            Case "Autorizados"
                ' The client code is escaped as well, because it is embedded in the SQL as a
                ' string literal.
                instrucaoSQL = "select ncodigo,cnome from autorizado where ncliente = E'" & escaparTexto(Me.codigoCliente) & "' and upper(cnome) like upper(E'%" & textoPesquisa & "%') order by cnome"


        End Select

        dados_da_grid()
        Me.Command1.Enabled = True

    End Sub

    Private Sub selecionarGrid()

        ' A first cell that is empty or Nothing compares equal to "", so a blank row does not
        ' close the form.
        If Me.Grid1.CurrentRow.Cells(0).Value <> "" Then
            ' The cell's text is converted implicitly into the shared numeric return value.
            nRetorno = Me.Grid1.CurrentRow.Cells(0).Value
            cRetorno = Me.Grid1.CurrentRow.Cells(1).Value
            Me.Close()
        End If

    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown

        ' Enter is marked as handled and nothing else is done with it, so Enter does not choose a
        ' row in this dialog.
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
        End If

    End Sub


End Class
