' Loads the issuer's fields into the text boxes when the form opens and writes them all back with
' one parameterized update on OK. The city code sits in Text10 and its name in Text11. Both city
' lookups pass these two boxes to FrmCadCidades, which fills the name. The name is refreshed on
' load and whenever the code box loses focus. Load and save each open their own connection and
' close it in Finally, so no connection stays open between events.
Imports System.Data.Common
''' <summary>
''' The company's own data: row 1 of estabelecimento, which the slips, the reports, the SAT coupon
''' and the NF-e files read as the issuer. The schema seeds the row, so the form only updates it.
''' </summary>
Public Class FrmEstabelecimento


    ''' <summary>
    ''' Text11 is skipped because it holds the city name from localizarCidade, not a column.
    ''' ToString turns a null column into an empty box.
    ''' </summary>
    Private Sub mostra_dados(ByVal conexao As DbConnection)
        Dim reader As DbDataReader = criarComando(conexao, "select * from estabelecimento where ncodigo = 1").ExecuteReader()
        reader.Read()
        Text1.Text = reader("cfantasia").ToString
        Text2.Text = reader("crazaosocial").ToString
        Text3.Text = reader("ccnpj").ToString
        Text4.Text = reader("cie").ToString
        Text5.Text = reader("cim").ToString
        Text6.Text = reader("ccnae").ToString
        Text7.Text = reader("cendereco").ToString
        Text8.Text = reader("cnumero").ToString
        Text9.Text = reader("cbairro").ToString
        Text10.Text = reader("ncidade").ToString
        Text12.Text = reader("ccep").ToString
        Text13.Text = reader("cfone").ToString
        ' The reader is closed here, and the caller's Finally closes the connection afterwards.
        reader.Close()
    End Sub

    ''' <summary>
    ''' FrmCadCidades fills Text11 with the name that matches the code in Text10.
    ''' </summary>
    Private Sub localizarCidade()
        FrmCadCidades.localizarCidade(Text10, Text11)
    End Sub

    ''' <summary>
    ''' Used both by the search button and by F12 in the code box.
    ''' </summary>
    Private Sub chamarProcuraCidade()
        FrmCadCidades.chamarProcuraCidade(Text10, Text11)
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            ' When validation fails, no connection is opened, so conexao stays Nothing and Finally
            ' closes nothing.
            If Not validacao(Me) Then Exit Sub
            conexao = getConexao()
            ' CInt raises on an empty or non-numeric city code, and the Catch below reports it
            ' before anything is written.
            criarComando(conexao, "update estabelecimento set cfantasia = @p0, crazaosocial = @p1, ccnpj = @p2, cie = @p3, cim = @p4, ccnae = @p5," &
                         " cendereco = @p6, cnumero = @p7, cbairro = @p8, ncidade = @p9, ccep = @p10, cfone = @p11 where ncodigo = 1",
                         Trim(Text1.Text), Trim(Text2.Text), Trim(Text3.Text), Trim(Text4.Text), Trim(Text5.Text), Trim(Text6.Text),
                         Trim(Text7.Text), Trim(Text8.Text), Trim(Text9.Text), CInt(Text10.Text), Trim(Text12.Text), Trim(Text13.Text)).ExecuteNonQuery()
            ' The form closes only after the statement ran; on an error it stays open with the typed data.
            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' This runs after Me.Close as well, since Close does not leave the Try early.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        chamarProcuraCidade()
    End Sub

    Private Sub FrmEstabelecimento_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    ''' <summary>
    ''' The city lookup runs outside the Try, after the connection is closed. It runs even when
    ''' reading the row failed, using whatever code Text10 then holds.
    ''' </summary>
    Private Sub FrmEstabelecimento_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim conexao As DbConnection = Nothing
        Try
            CentralizaForm(Me)
            conexao = getConexao()
            mostra_dados(conexao)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
        localizarCidade()
        Me.ActiveControl = Text1
    End Sub

    ''' <summary>
    ''' An empty CNPJ is accepted and is not checked here.
    ''' </summary>
    Private Sub Text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        ' A wrong number is cleared before the message, so the field never keeps an invalid CNPJ.
        If Text3.Text <> "" AndAlso Not validarCNPJ(Text3.Text) Then
            Text3.Text = ""
            MsgBox("O número de cnpj informado está incorreto!", MsgBoxStyle.Information, "Controle de lojas")
        End If
    End Sub

    Private Sub Text10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text10.KeyDown
        If eventArgs.KeyCode = Keys.F12 Then chamarProcuraCidade()
    End Sub

    ''' <summary>
    ''' The shared key filter, called with argument 3, governs what can be typed into the city code.
    ''' </summary>
    Private Sub Text10_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text10.KeyPress
        tratarTextBox(Text10, 3, eventArgs)
    End Sub

    ''' <summary>
    ''' The handler never sets Cancel, so focus always leaves the box. Only the name is refreshed.
    ''' </summary>
    Private Sub Text10_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text10.Validating
        localizarCidade()
    End Sub

End Class
