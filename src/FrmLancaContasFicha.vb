Imports System.Data.Common
''' <summary>
''' Form that edits one row of conta_receber: Load fills the fields either from that row or with a
''' fresh code, and CmdOk_Click writes them back with an insert or an update before closing.
''' </summary>
Public Class FrmLancaContasFicha

    ''' <summary>
    ''' True launches a new receivable by hand on the account of codigoCliente; False alters the
    ''' receivable codigoConta. Both are set before ShowDialog; the account screen refreshes its
    ''' list when the dialog closes.
    ''' </summary>
    Public inclusao As Boolean
    ''' <summary>
    ''' Converted with CInt in mostra_dados and in the update, so it must hold an integer whenever
    ''' inclusao is False.
    ''' </summary>
    Public codigoConta As String
    ''' <summary>
    ''' Stored as ncliente on insert through CInt, so it must be numeric whenever inclusao is True.
    ''' </summary>
    Public codigoCliente As String

    ''' <summary>
    ''' Runs after Load has put today in both pickers, so a null emission or due date leaves today
    ''' showing; an unknown code leaves every field as Load set it.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from conta_receber where ncodigo = @p0", CInt(codigoConta)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cnumero").ToString
                Text3.Text = reader("cparcela").ToString
                If Not IsDBNull(reader("demissao")) Then DTPicker1.Value = CDate(reader("demissao"))
                If Not IsDBNull(reader("dvencimento")) Then DTPicker2.Value = CDate(reader("dvencimento"))
                ' Values are shown with two decimals, the same text that CmdOk_Click parses back
                ' from Text4 and Text6.
                Text4.Text = FormatNumber(reader("nvalor"), 2)
                Text6.Text = FormatNumber(reader("nvalor_pago"), 2)
                Text5.Text = reader("cobs").ToString
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' A blank, non-numeric, zero or negative value stops the save here, before any
            ' connection is opened.
            If Not IsNumeric(Text4.Text) OrElse CDbl(Text4.Text) <= 0 Then
                MsgBox("Informe o valor da conta!", MsgBoxStyle.Information, "Controle de lojas")
                Text4.Focus()
                Exit Sub
            End If
            Dim valor As Decimal = CDec(Text4.Text)
            If inclusao Then
                ' The code written comes from a new nextId call, not from the Text1 value shown at
                ' Load.
                Dim novoCodigo As Integer = CInt(nextId("conta_receber"))
                conexao = getConexao()
                ' A new receivable starts unpaid: npago and nvalor_pago are 0, and @p2 fills both
                ' nvalor and nvalor_atual. Both dates are stored without their time of day.
                criarComando(conexao, "insert into conta_receber (ncodigo, cparcela, nvalor, npago, dvencimento, nvalor_pago, cobs, nvalor_atual, ncliente, cnumero, demissao) " & _
                             "values (@p0, @p1, @p2, 0, @p3, 0, @p4, @p2, @p5, @p6, @p7)", _
                             novoCodigo, Trim(Text3.Text), valor, DTPicker2.Value.Date, Trim(Text5.Text), CInt(codigoCliente), Trim(Text2.Text), DTPicker1.Value.Date).ExecuteNonQuery()
            Else
                ' Text6 holds nvalor_pago. With 40,00 already paid, a new value of 30,00 is
                ' refused here, while 50,00 leaves nvalor_atual at 10,00.
                If valor < CDec(Text6.Text) Then
                    MsgBox("O valor da conta não pode ser menor que o valor já pago!", MsgBoxStyle.Information, "Controle de lojas")
                    Text4.Focus()
                    Exit Sub
                End If
                ' What is still owed follows the new value: value minus what was already paid.
                conexao = getConexao()
                ' @p0 is the key but is passed first, so the argument list follows the parameter
                ' numbers rather than their order in the text. npago and nvalor_pago are not
                ' changed.
                criarComando(conexao, "update conta_receber set cparcela = @p1, nvalor = @p2, nvalor_atual = @p2 - nvalor_pago, dvencimento = @p3, cobs = @p4, cnumero = @p5, demissao = @p6 where ncodigo = @p0", _
                             CInt(codigoConta), Trim(Text3.Text), valor, DTPicker2.Value.Date, Trim(Text5.Text), Trim(Text2.Text), DTPicker1.Value.Date).ExecuteNonQuery()
            End If
            ' The form closes only after a successful write; on an error it stays open with the
            ' entered data.
            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' conexao is opened only after validation, so the early Exit Sub paths leave it
            ' Nothing.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmLancaContasFicha_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmLancaContasFicha_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Try
            DTPicker1.Value = Today
            DTPicker2.Value = Today
            Text6.Text = FormatNumber(0, 2)
            If inclusao Then
                ' Text1 only shows the code here; the insert does not read it.
                Text1.Text = nextId("conta_receber")
            Else
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        Me.ActiveControl = Text2
    End Sub

    Private Sub Text4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text4.KeyPress
        tratarTextBox(Text4, 2, eventArgs)
    End Sub

End Class
