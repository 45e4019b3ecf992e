''' <summary>
''' Lets the user enter the opening cash balance for a chosen date and saves it to the saldo table.
''' Loading the form and changing the date both call verificaData, which shows the stored opening
''' balance for that date. The confirm button inserts a new row when that balance is zero, or
''' otherwise updates the existing row after a permission check. When
''' config.controlarCaixaPorUsuario is set, every statement is limited to the current user's rows
''' for the date.
''' </summary>
Public Class FrmSaldo
    Dim instrucaoSQL As String

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            If validacao(Me) Then
                Dim nInicial As Double
                Dim dData As String
                dData = formatarData(DTPicker1.Value.ToString())
                nInicial = selecionarSaldoInicial(dData)
                ' A zero balance counts as "no row yet", so a stored row holding zero also takes
                ' the insert path; the delete beforehand removes that row so the date does not end
                ' up with two.
                If nInicial = 0 Then
                    'inserir
                    If config.controlarCaixaPorUsuario Then
                        instrucaoSQL = "delete from saldo where ddata = '" & CvDataFB(DTPicker1.Value.ToString()) & "' and nfuncionario = " & user.nCodigo
                    Else
                        instrucaoSQL = "delete from saldo where ddata = '" & CvDataFB(DTPicker1.Value.ToString()) & "'"
                    End If
                    executarSQL(instrucaoSQL)
                    ' Values go in by position: next id, opening balance, a literal 0, the date,
                    ' then the user code.
                    instrucaoSQL = "Insert into saldo values(" & nextId("saldo") & "," & CvMoedaFB(Text2.Text) & ",0,'" & CvDataFB(DTPicker1.Value.ToString()) & "'," & user.nCodigo & ")"
                    executarSQL(instrucaoSQL)
                Else
                    'atualizar saldo inicial
                    If Not possuiPermissao("Financeiros", "Cadastrar saldo inicial") Then
                        Exit Sub
                    End If
                    If config.controlarCaixaPorUsuario Then
                        instrucaoSQL = "update saldo set ninicial = " & CvMoedaFB(Text2.Text) & " where ddata = '" & CvDataFB(DTPicker1.Value.ToString()) & "' and nfuncionario = " & user.nCodigo
                    Else
                        instrucaoSQL = "update saldo set ninicial = " & CvMoedaFB(Text2.Text) & " where ddata = '" & CvDataFB(DTPicker1.Value.ToString()) & "'"
                    End If
                    executarSQL(instrucaoSQL)
                End If
                ' The form closes only after the writes succeed; on an exception the error is
                ' shown and the form stays open.
                Me.Close()
            End If
        Catch erro As Exception
            mostrarErro(erro)
        End Try
    End Sub

    Private Sub FrmSaldo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        tratarTextBox(Text2, 2, eventArgs)
    End Sub

    Private Sub Text2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Leave
        trata_saida_foco(Text2, 2)
    End Sub

    Private Sub FrmSaldo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        CentralizaForm(Me)
        DTPicker1.Value = Today
        verificaData()
    End Sub

    Private Sub DTPicker1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.ValueChanged
        verificaData()
    End Sub

    Private Sub verificaData()
        Label2.Text = "Saldo inicial de " & formatarData(DTPicker1.Value.ToString(), "dddd")
        With Text2
            Dim dData As String
            dData = formatarData(DTPicker1.Value.ToString())
            ' Text2 is refilled on every date change, so a value typed before changing the date is
            ' replaced.
            .Text = FormatCurrency(selecionarSaldoInicial(dData), 2)
        End With
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
