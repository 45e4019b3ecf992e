Imports System.Data.Common
''' <summary>
''' Dialog for one fornecedor row. Load opens a single connection, fills the classification combo
''' from a DataTable, then either sets the city to 1 or reads the stored row, and afterwards
''' resolves the city name. CmdOk builds either an insert or an update that take the same 13
''' arguments in the same order.
''' </summary>
Public Class FrmCadFornecedores

    ''' <summary>
    ''' True opens an empty form that inserts a new supplier. False loads and updates the supplier
    ''' whose code is in codigo. Both must be set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' On insert, CmdOk overwrites it with the new code before the statement is built.
    ''' </summary>
    Public codigo As String


    ''' <summary>
    ''' Fills the expense classifications; the blank first item stores a supplier without one.
    ''' </summary>
    Private Sub preencherClassificacoes(ByVal conexao As DbConnection)
        Dim tabela As New DataTable
        tabela.Load(criarComando(conexao, "select ncodigo, cnome from classificacao union all select null, '' order by cnome").ExecuteReader())
        ' DisplayMember and ValueMember are set before DataSource, so the binding uses them at
        ' once; SelectedValue then gives ncodigo, or DBNull for the blank row.
        Combo1.DisplayMember = "cnome"
        Combo1.ValueMember = "ncodigo"
        Combo1.DataSource = tabela
    End Sub

    ''' <summary>
    ''' Uses the connection Load opened and does not close it; Load's Finally does. Text9 receives
    ''' only the city code, and Load fills the city name afterwards.
    ''' </summary>
    Private Sub mostra_dados(ByVal conexao As DbConnection)
        Dim reader As DbDataReader = criarComando(conexao, "select * from fornecedor where ncodigo = @p0", CInt(codigo)).ExecuteReader()
        reader.Read()
        Text1.Text = reader("ncodigo").ToString
        Text2.Text = reader("cfantasia").ToString
        Text3.Text = reader("crazao").ToString
        Text4.Text = reader("ccnpj").ToString
        Text5.Text = reader("cie").ToString
        Text6.Text = reader("cendereco").ToString
        Text7.Text = reader("cnumero").ToString
        Text8.Text = reader("cbairro").ToString
        Text9.Text = reader("ncidade").ToString
        Text11.Text = reader("ccep").ToString
        Text12.Text = reader("cfone").ToString
        Text13.Text = reader("cemail").ToString
        ' A NULL classification selects the blank row; otherwise SelectedValue picks the table row
        ' with that ncodigo.
        If IsDBNull(reader("nclassificacao")) Then
            Combo1.SelectedIndex = 0
        Else
            Combo1.SelectedValue = reader("nclassificacao")
        End If
        reader.Close()
    End Sub

    Private Sub localizarCidade()
        ' Text9 holds the city code and Text10 the name, and FrmCadCidades fills one from the
        ' other.
        FrmCadCidades.localizarCidade(Text9, Text10)
    End Sub

    Private Sub chamarProcuraCidade()
        FrmCadCidades.chamarProcuraCidade(Text9, Text10)
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar fornecedor") Then Exit Sub

            Dim sql As String
            If binclusao Then
                ' The new code is placed in codigo so the shared argument list below can pass it
                ' as @p12.
                codigo = nextId("fornecedor")
                ' ncodigo is last in both statements. In the insert it is @p12 among the values,
                ' and in the update it is the where key, so one criarComando call serves both.
                sql = "insert into fornecedor (cfantasia, crazao, ccnpj, cie, cendereco, cnumero, cbairro, ncidade, ccep, cfone, cemail, nclassificacao, ncodigo)" &
                      " values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)"
            Else
                sql = "update fornecedor set cfantasia = @p0, crazao = @p1, ccnpj = @p2, cie = @p3, cendereco = @p4, cnumero = @p5, cbairro = @p6," &
                      " ncidade = @p7, ccep = @p8, cfone = @p9, cemail = @p10, nclassificacao = @p11 where ncodigo = @p12"
            End If

            conexao = getConexao()
            ' CInt(Text9.Text) throws on an empty or non-numeric city, and the form stays open.
            ' The blank classification passes DBNull, which stores no classification.
            criarComando(conexao, sql, Trim(Text2.Text), Trim(Text3.Text), Trim(Text4.Text), Trim(Text5.Text), Trim(Text6.Text), Trim(Text7.Text),
                         Trim(Text8.Text), CInt(Text9.Text), Trim(Text11.Text), Trim(Text12.Text), Trim(Text13.Text), Combo1.SelectedValue, CInt(codigo)).ExecuteNonQuery()

            ' The form closes only after the statement ran; on an error it stays open with the typed data.
            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarProcuraCidade()
    End Sub

    Private Sub FrmCadFornecedores_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadFornecedores_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim conexao As DbConnection = Nothing
        Try
            CentralizaForm(Me)
            ' One connection serves both the combo fill and the row read, and it is closed in
            ' Finally even if one of them throws.
            conexao = getConexao()
            preencherClassificacoes(conexao)
            If binclusao Then
                ' A new supplier starts in city 1, as a new client does.
                Text9.Text = "1"
            Else
                mostra_dados(conexao)
            End If
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        ' Runs outside the Try, after the connection is closed, so the city name is refreshed from
        ' Text9 even when loading failed.
        localizarCidade()
        Me.ActiveControl = Text2
    End Sub

    Private Sub Text4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.Leave
        ' A wrong number is cleared before the message, so the field never keeps an invalid CNPJ.
        If Text4.Text <> "" AndAlso Not validarCNPJ(Text4.Text) Then
            Text4.Text = ""
            MsgBox("O número de cnpj informado está incorreto!", MsgBoxStyle.Information, "Controle de lojas")
        End If
    End Sub

    Private Sub Text9_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text9.KeyDown
        ' F12 in the city code opens the city search, the same as Command1.
        If eventArgs.KeyCode = Keys.F12 Then chamarProcuraCidade()
    End Sub

    Private Sub Text9_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text9.KeyPress
        ' Mode 3 filters the keys typed into the city code.
        tratarTextBox(Text9, 3, eventArgs)
    End Sub

    Private Sub Text9_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text9.Validating
        ' Leaving the city code looks the city up again, so the name next to it matches the code
        ' that CmdOk will save.
        localizarCidade()
    End Sub

End Class
