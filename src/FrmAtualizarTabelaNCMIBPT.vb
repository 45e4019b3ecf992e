' Replaces every row of tabelancmibpt with rows read from a semicolon-separated file the user
' picks. One button stores the chosen path in a form field. Another counts the file's lines to
' size the progress bar, checks the path, then deletes the table and inserts the rows in one
' transaction. Each data line whose second field is empty becomes a row with a sequential number,
' a code and three decimals parsed in invariant culture.
Imports System.IO
Imports System.Data.Common
Imports System.Globalization
Public Class FrmAtualizarTabelaNCMIBPT

    ''' <summary>
    ''' Path set by Command1Click and read by carregarArquivo. It stays Nothing until a file is
    ''' chosen.
    ''' </summary>
    Dim arquivo As String

    Private Sub FrmAtualizarTabelaNCMIBPT_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
    End Sub

    Private Sub Command1Click(sender As System.Object, e As System.EventArgs) Handles Command1.Click

        cdOpen.InitialDirectory = "c:\Controle\"
        cdOpen.Filter = "Arquivo csv|*.CSV"
        cdOpen.Title = "Escolha o arquivo..."
        cdOpen.ShowDialog()

        Dim nomeArq As String = cdOpen.FileName

        ' An empty name leaves any previously chosen path in place.
        If nomeArq = "" Then
        Else
            Text2.Text = nomeArq
            arquivo = nomeArq
        End If
    End Sub

    Private Sub CmdCarregarClick(sender As System.Object, e As System.EventArgs) Handles CmdAtualizar.Click
        carregarArquivo()
    End Sub

    Private Sub CmdSairClick(sender As System.Object, e As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub carregarArquivo()

        Dim con As DbConnection = Nothing

        Try

            ' The count includes the header line, but the loop advances once per data line. A
            ' 101-line file gives Maximum 101 and ends at Value 100.
            progressBar.Maximum = contarLinhas(arquivo)

            If Not validarArquivo() Then
                Exit Sub
            End If

            con = ModuloDataBase.getConexao()

            Dim arq As StreamReader
            arq = New StreamReader(arquivo)

            ' The table is emptied in the same transaction as the inserts, so an exception later
            ' closes the connection uncommitted and the old rows stay.
            Dim transacao As DbTransaction = con.BeginTransaction()
            criarComando(con, "delete from tabelancmibpt").ExecuteNonQuery()

            Dim linha As String
            Dim aux() As String
            Dim query As String
            Dim contadodor As Integer = 1

            ' Discards the header line.
            arq.ReadLine()
            linha = arq.ReadLine()

            ' In VB an empty string equals Nothing here, so a blank line stops reading just like
            ' end of file.
            Do While linha <> Nothing
                aux = linha.Split(";"c)
                ' Only lines whose second field is empty are inserted. Fields 0, 4, 6 and 7 supply
                ' the code and the three rates. The counter grows only on insert, so ids stay
                ' consecutive: insert, skip, insert gives ids 1 and 2.
                If aux(1) = "" Then
                    query = "insert into tabelancmibpt values (" & contadodor & ", @nacional, @codigo," _
                    & " @estadual, @municipal);"

                    Dim dbCommand As DbCommand = con.CreateCommand()
                    dbCommand.CommandText = query
                    adicionarParametro(dbCommand, "@nacional", DbType.Decimal, converterNumero(aux(4)))
                    adicionarParametro(dbCommand, "@codigo", DbType.String, aux(0))
                    adicionarParametro(dbCommand, "@estadual", DbType.Decimal, converterNumero(aux(6)))
                    adicionarParametro(dbCommand, "@municipal", DbType.Decimal, converterNumero(aux(7)))
                    dbCommand.ExecuteNonQuery()
                    contadodor += 1
                End If

                linha = arq.ReadLine()

                progressBar.Value += 1

                ' Lets the progress bar repaint while the loop runs on the UI thread.
                Application.DoEvents()

            Loop

            transacao.Commit()
            con.Close()
            arq.Close()

            MsgBox("Atualização realizada com sucesso!", MsgBoxStyle.Information, "Controle de lojas")

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Controle de lojas")
            ' Resetting the bar lets a retry start from zero.
            progressBar.Value = 0
            If con IsNot Nothing Then
                con.Close()
            End If
        End Try

    End Sub

    Private Sub adicionarParametro(ByVal comando As DbCommand, ByVal nome As String, ByVal tipo As DbType, ByVal valor As Object)
        Dim parametro As DbParameter = comando.CreateParameter()
        parametro.ParameterName = nome
        parametro.DbType = tipo
        parametro.Value = valor
        comando.Parameters.Add(parametro)
    End Sub

    Private Function converterNumero(ByVal valor As String) As Decimal
        ' Float without thousands allows a dot decimal and an exponent. "12.5" gives 12.5, while
        ' "1,5" throws FormatException, which the caller's Catch reports.
        Return Decimal.Parse(valor.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function

    Private Function contarLinhas(ByVal arquivo As String) As Integer
        Dim arq As StreamReader
        Dim contador As Integer
        arq = New StreamReader(arquivo)
        ' Counts lines up to the end of the file or up to the first blank line, whichever comes
        ' first.
        Do While arq.ReadLine() <> Nothing
            contador += 1
        Loop
        arq.Close()
        Return contador
    End Function

    Private Function validarArquivo() As Boolean
        ' In VB this comparison is also true when arquivo is Nothing.
        If arquivo = "" Then
            MsgBox("Informe um arquivo válido!", MsgBoxStyle.Information, "Controle de lojas")
            Return False
        ElseIf Not arquivo.EndsWith(".csv", StringComparison.OrdinalIgnoreCase) Then
            MsgBox("Selecione um arquivo com extensão .csv", MsgBoxStyle.Information, "Controle de lojas")
            Return False
        Else
            Return True
        End If
    End Function

End Class
