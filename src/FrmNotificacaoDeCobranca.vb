''' <summary>
''' Creates or edits a customer's collection notice and links it to receivable installments. When
''' binclusao is true, Load splits numero_parcelas into vetorParcelas, lists those installments in
''' Grid1 and shows the next id; saving then inserts the notice and one conta_notificada row per
''' installment. Otherwise Load reads the notice chosen by codigo_notificacao and codigo_cliente and
''' rebuilds vetorParcelas from its stored links, and saving only updates the notice row. The public
''' fields must be set before the form loads, since Load reads them. Link rows take their notice
''' code from Text1.
''' </summary>
Public Class FrmNotificacaoDeCobranca

    ''' <summary>
    ''' Chooses insert mode (True) or edit mode (False) in both Load and Command1_Click.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo_cliente As String
    Public codigo_notificacao As String
    ''' <summary>
    ''' Comma-separated conta_receber codes, used only in insert mode; empty entries are skipped
    ''' later.
    ''' </summary>
    Public numero_parcelas As String

    ''' <summary>
    ''' Shared by the grid display and link insertion; for example "12,15," splits to "12", "15" and
    ''' "", and every loop skips the blank entry.
    ''' </summary>
    Private vetorParcelas() As String

    ' Set by conta_notificada when a link insert fails.
    Private falhaParcelas As Boolean

    ''' <summary>
    ''' Separate from readerConta so each method's error handler closes only the reader it opened.
    ''' </summary>
    Private reader As System.Data.Common.DbDataReader
    Private readerConta As System.Data.Common.DbDataReader

    Private instrucaoSQL As String

    ''' <summary>
    ''' Saves the notice; each failure path leaves the form open.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        Try
            If validacao(Me) Then
                If binclusao Then
                    ' Insert stores the observation in proper case while the update keeps it as
                    ' typed; both double single quotes so the text stays inside its SQL literal.
                    Me.instrucaoSQL = "insert into notificacao_cobranca values(" & _
                        nextId("notificacao_cobranca") & "," & _
                        Me.codigo_cliente & ",'" & _
                        CvDataFB(Me.DTPicker1.Value.ToString) & "','" & _
                        Replace(StrConv(Me.Text3.Text, VbStrConv.ProperCase), "'", "''") & "'," & _
                        Me.Combo1.SelectedIndex & ")"
                    executarSQL(Me.instrucaoSQL)

                    Me.conta_notificada()
                    ' The notice row is already written at this point; the exit only keeps the
                    ' form open.
                    If Me.falhaParcelas Then
                        Exit Sub
                    End If
                Else
                    ' Only edits require this permission; inserts are not checked here.
                    If Not possuiPermissao("Ficha do cliente", "Alterar notificação de cobrança") Then
                        Exit Sub
                    End If

                    Me.instrucaoSQL = "update notificacao_cobranca" & _
                        " set ncliente = '" & Me.codigo_cliente & _
                        "',ddata_notificacao = '" & CvDataFB(Me.DTPicker1.Value.ToString) & _
                        "',cobs = '" & Replace(Me.Text3.Text, "'", "''") & _
                        "',nnotificado = " & Me.Combo1.SelectedIndex & _
                        " where ncodigo = " & Me.codigo_notificacao

                    executarSQL(Me.instrucaoSQL)
                End If

                ' Reached only when validation passes, no exception occurred and every link was
                ' inserted, so on failure the form stays open with its data.
                Me.Close()
            End If

        Catch e As System.Exception
            mostrarErro(e)
        End Try

    End Sub

    ''' <summary>
    ''' Closes without saving.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub


    Private Sub FrmNotificacaoDeCobranca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CentralizaForm(Me)

        ' Default notified state; mostra_dados overwrites it in edit mode.
        Me.Combo1.SelectedIndex = 1
        Me.DTPicker1.Value = Today()

        If Me.binclusao Then
            Me.vetorParcelas = Split(Me.numero_parcelas, ",")

            Me.mostrarParcelasSelecionadas()

            ' The code displayed here is the one conta_notificada later writes into each link row.
            Me.Text1.Text = nextId("notificacao_cobranca")
        Else
            Me.mostra_dados()
        End If

        Me.ActiveControl = Me.Text3
    End Sub

    ''' <summary>
    ''' Resets falhaParcelas, then inserts one link per non-blank installment code. The first
    ''' failing insert ends the loop and sets the flag, and links already inserted stay in place.
    ''' </summary>
    Public Sub conta_notificada()
        Me.falhaParcelas = False
        Try
            Try
                For ni = 0 To Me.vetorParcelas.Length - 1
                    If Me.vetorParcelas(ni).Trim <> "" Then
                        Me.instrucaoSQL = "insert into conta_notificada values(" & _
                            nextId("conta_notificada") & "," & _
                            Me.Text1.Text & "," & _
                            Me.vetorParcelas(ni) & ")"
                        executarSQL(Me.instrucaoSQL)
                    End If
                Next

            Catch ex1 As Exception
                Me.falhaParcelas = True
                mostrarErro(ex1)
            End Try
        Catch ex As Exception
            Me.falhaParcelas = True
            mostrarErro(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Clears any existing rows and centers and sizes the four columns, so the grid can be refilled
    ''' from scratch.
    ''' </summary>
    Private Sub formata_Grid()
        Me.Grid1.Rows.Clear()

        Me.Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.Grid1.Columns(0).Width = 110
        Me.Grid1.Columns(1).Width = 110
        Me.Grid1.Columns(2).Width = 100
        Me.Grid1.Columns(3).Width = 100
    End Sub

    ''' <summary>
    ''' Loads the notice into the controls, then gathers its linked installment codes into a
    ''' comma-joined string and reuses mostrarParcelasSelecionadas to display them.
    ''' </summary>
    Public Sub mostra_dados()
        Me.reader = Nothing

        Try
            Dim parcelas As String = ""

            Me.instrucaoSQL = _
                "select cliente.cfantasia, notificacao_cobranca.ncodigo, notificacao_cobranca.ddata_notificacao, notificacao_cobranca.nnotificado, notificacao_cobranca.cobs" & _
                " from notificacao_cobranca,cliente" & _
                " where cliente.ncodigo = notificacao_cobranca.ncliente" & _
                " and notificacao_cobranca.ncodigo = " & Me.codigo_notificacao

            Me.reader = selecionarSQL(Me.instrucaoSQL)

            Me.reader.Read()

            Me.Text1.Text = Me.reader.Item("nCodigo").ToString
            Me.Text2.Text = Me.reader.Item("cfantasia").ToString
            Me.DTPicker1.Value = CDate(Me.reader.Item("ddata_notificacao"))
            ' nnotificado holds the combo index saved by Command1_Click, so it maps straight back
            ' to Combo1.
            Me.Combo1.SelectedIndex = CInt(Me.reader.Item("nnotificado"))
            Me.Text3.Text = Me.reader.Item("cobs").ToString

            Me.reader.Close()

            ' Links are matched on both the customer and the notice code.
            Me.instrucaoSQL = _
                "select conta_notificada.nconta_receber" & _
                " from conta_notificada, notificacao_cobranca" & _
                " where conta_notificada.nnotificacao_cobranca = notificacao_cobranca.ncodigo" & _
                " and notificacao_cobranca.ncliente = " & Me.codigo_cliente & _
                " and notificacao_cobranca.ncodigo = " & Me.codigo_notificacao

            Me.reader = selecionarSQL(Me.instrucaoSQL)

            While Me.reader.Read()
                ' Every code gets a trailing comma, which leaves a blank final element after
                ' Split.
                parcelas &= Me.reader.Item("nconta_receber").ToString & ","
            End While

            Me.reader.Close()

            Me.vetorParcelas = Split(parcelas, ",")
            Me.mostrarParcelasSelecionadas()

        Catch e As System.Exception
            mostrarErro(e)
            If Not IsNothing(Me.reader) Then
                Me.reader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Looks up each non-blank code in conta_receber and adds a row with issue date, due date,
    ''' value and installment label; codes with no match add nothing.
    ''' </summary>
    Private Sub mostrarParcelasSelecionadas()
        Me.readerConta = Nothing

        Try
            Me.formata_Grid()

            Dim linha() As String

            For ni = 0 To Me.vetorParcelas.Length - 1
                If Me.vetorParcelas(ni).Trim <> "" Then
                    Me.instrucaoSQL = "select * from conta_receber where conta_receber.ncodigo =" & Me.vetorParcelas(ni)

                    Me.readerConta = selecionarSQL(Me.instrucaoSQL)

                    If Me.readerConta.Read() Then
                        ReDim linha(4)
                        linha(0) = formatarData(Me.readerConta.Item("demissao").ToString)
                        linha(1) = formatarData(Me.readerConta.Item("dvencimento").ToString)
                        linha(2) = FormatCurrency(Me.readerConta.Item("nvalor"), 2)
                        linha(3) = Me.readerConta.Item("cparcela").ToString
                        Me.Grid1.Rows.Add(linha)
                    End If

                    ' Each reader is closed before the next query reuses the field.
                    Me.readerConta.Close()
                End If
            Next


            ' Runs after all found installments have been added.
            criarLinhasBranco(Me.Grid1, 9)

        Catch e As System.Exception
            mostrarErro(e)
            ' Closes a reader left open when an error occurs partway through the loop.
            If Not IsNothing(Me.readerConta) Then
                Me.readerConta.Close()
            End If
        End Try
    End Sub

End Class
