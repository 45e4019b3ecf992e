Imports System.Data.Common
''' <summary>
''' Read-only view of one settlement of a receivable: the account receivable it settled, how it was
''' paid, and who recorded it.
''' </summary>
Public Class FrmMostrarBaixa

    ''' <summary>Code of the baixa_conta_receber row to show, set before ShowDialog.</summary>
    Public codigoDaBaixa As String

    ''' <summary>
    ''' The left joins keep the row when there is no payment method, bank account or employee; those
    ''' fields then stay blank. There is no Catch here, so a failed query or a non-numeric
    ''' codigoDaBaixa reaches the handler in Load.
    ''' </summary>
    Private Sub mostra_dados()
        ' The connection is opened outside the Try, so the Finally only runs once a connection
        ' exists.
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select b.ncodigo,cr.cnumero,cr.cparcela,cr.dvencimento,cr.nvalor,b.ddata_baixa,b.ctipo_baixa,f.cdescricao,b.nvalor_baixa,b.ndesconto,b.nacrescimo," & _
                "b.cnumero_docto,banco.cnome || ' - conta ' || cb.cnumero_conta as cconta,func.cnome as funcionario,b.cobs " & _
                "from baixa_conta_receber b join conta_receber cr on cr.ncodigo = b.nconta_receber left join forma_pagto f on f.ncodigo = b.nforma_pagto " & _
                "left join conta_bancaria cb on cb.ncodigo = b.nconta left join banco on banco.ncodigo = cb.nbanco left join funcionario func on func.ncodigo = b.nfuncionario_baixa " & _
                "where b.ncodigo = @p0", CInt(codigoDaBaixa)).ExecuteReader()
            ' When no row has that code, every field stays empty.
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cnumero").ToString
                Text3.Text = reader("cparcela").ToString
                Text4.Text = formatarData(reader("dvencimento").ToString)
                Text5.Text = FormatCurrency(reader("nvalor"))
                ' The settlement date is shown with its time, unlike the due date.
                Text6.Text = formatarData(reader("ddata_baixa").ToString, "dd/MM/yyyy HH:mm:ss")
                ' Any ctipo_baixa other than "P" is shown as "Integral", as in FrmMostraBaixaContaRecebida.
                Text7.Text = IIf(reader("ctipo_baixa").ToString = "P", "Parcial", "Integral").ToString
                Text8.Text = reader("cdescricao").ToString
                Text9.Text = FormatCurrency(reader("nvalor_baixa"))
                Text10.Text = FormatCurrency(reader("ndesconto"))
                Text11.Text = FormatCurrency(reader("nacrescimo"))
                Text12.Text = reader("cnumero_docto").ToString
                Text13.Text = reader("cconta").ToString
                Text14.Text = reader("funcionario").ToString
                Text15.Text = reader("cobs").ToString
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmMostrarBaixa_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmMostrarBaixa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Try
            mostra_dados()
        Catch ex As Exception
            mostrarErro(ex)
        End Try
        ' Every field is display only, so focus goes to Sair.
        Me.ActiveControl = CmdSair
    End Sub

End Class
