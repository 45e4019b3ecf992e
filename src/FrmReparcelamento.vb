''' <summary>
''' Lists one customer's reparcelamento records in Grid1 and lets the user open the precedence
''' screen for a selected record or delete it. On load the form is centered, the columns are laid
''' out and mostra_dados fills the grid. Deletion first reverts or removes the conta_receber rows
''' linked to the record, then removes the reparcelamento row. It then reloads this grid and the
''' receivables list on FrmFichaDoCliente. The caller must set codigoCliente before the form loads,
''' because it is concatenated straight into the listing query.
''' </summary>
Public Class FrmReparcelamento

    Public codigoContaReceber As String
    ''' <summary>
    ''' Set by the caller before the form loads; mostra_dados inserts it unquoted into SQL, so it
    ''' must hold a numeric code.
    ''' </summary>
    Public codigoCliente As String

    ''' <summary>
    ''' Used only by mostra_dados; excluiReparcelamento uses its own local reader, so the two never
    ''' share an open reader.
    ''' </summary>
    Dim reader As Common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        chamarTelaPrecedencia()
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        ' Actions apply only to rows whose first cell holds a record code.
        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
            If ModuloValidacoes.exclui Then
                excluiReparcelamento()
                ' Both refreshes follow the delete, so neither this grid nor the customer form
                ' keeps showing removed receivables.
                mostra_dados()
                FrmFichaDoCliente.mostrarContasReceber()
            End If
        End If
    End Sub
    Private Sub FrmReparcelamento_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ModuloValidacoes.CentralizaForm(Me)
        formata_Grid1()
        mostra_dados()
        Me.ActiveControl = Grid1

    End Sub
    Private Sub formata_Grid1()

        Grid1.Columns.Item(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


        Grid1.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        Grid1.Columns.Item(0).Width = 66
        Grid1.Columns.Item(1).Width = 140
        Grid1.Columns.Item(2).Width = 114
        Grid1.Columns.Item(3).Width = 133
        Grid1.Columns.Item(4).Width = 79

        criarLinhasBranco(Grid1, 11)


    End Sub
    Private Sub chamarTelaPrecedencia()
        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then

            FrmPrecedenciaDaConta.codigoReparcelamento = Grid1.CurrentRow.Cells(0).Value.ToString
            ' ShowDialog blocks until the precedence form closes. Disposing the default instance
            ' afterwards means the next access creates a fresh form.
            FrmPrecedenciaDaConta.ShowDialog()
            FrmPrecedenciaDaConta.Dispose()

        End If


    End Sub
    Private Sub Grid1_DblClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarTelaPrecedencia()
    End Sub
    Private Sub excluiReparcelamento()
        Dim leitor As Common.DbDataReader = Nothing
        Try
            ' Finds every receivable linked to the selected reparcelamento through
            ' conta_reparcelamento.
            instrucaoSQL = "select ctipo,cr.ncodigo, cp.ncodigo as codigoReparcelamento from conta_receber cr,conta_reparcelamento cp where cp.nconta_receber = cr.ncodigo and cp.nreparcelamento = " & Grid1.CurrentRow.Cells(0).Value.ToString
            leitor = selecionarSQL(instrucaoSQL)

            While leitor.Read
                ' Receivables of type "E" are kept and only marked unpaid again (npago = 0); every
                ' other linked receivable is deleted.
                If leitor("ctipo").ToString = "E" Then
                    instrucaoSQL = "update conta_receber set npago = 0 where conta_receber.ncodigo = " & leitor("nCodigo").ToString
                Else
                    instrucaoSQL = "delete from conta_receber where ncodigo = " & leitor("nCodigo").ToString
                End If
                executarSQL(instrucaoSQL)
            End While

            ' The reader is closed before the parent row is deleted. An exception in the loop
            ' skips that delete, so the reparcelamento row survives a partial failure.
            leitor.Close()

            instrucaoSQL = "delete from reparcelamento where reparcelamento.ncodigo = " & Grid1.CurrentRow.Cells(0).Value.ToString
            executarSQL(instrucaoSQL)

        Catch ex As Exception
            mostrarErro(ex)
            If leitor IsNot Nothing Then
                leitor.Close()
            End If
        End Try

    End Sub
    Private Sub mostra_dados()

        reader = Nothing

        Try
            Grid1.Rows.Clear()
            ' Ordering by ddata lists the oldest records first.
            instrucaoSQL = "select * from reparcelamento where ncliente = " & codigoCliente & " order by ddata"
            reader = selecionarSQL(instrucaoSQL)

            While reader.Read
                ' This holds six slots for five columns; the last slot stays Nothing.
                Dim tuplas(5) As String


                tuplas(0) = reader.Item("ncodigo").ToString
                tuplas(1) = formatarData(reader("ddata").ToString)
                ' Formats with two decimals in the current culture's currency style.
                tuplas(2) = FormatCurrency(reader("nvalor"), 2)
                tuplas(3) = reader("cregime").ToString
                ' The stored rate is shown as-is with a percent sign, so 2.5 becomes "2.5%".
                tuplas(4) = reader("ntaxa").ToString & "%"


                Grid1.Rows.Add(tuplas)

            End While

            reader.Close()
            criarLinhasBranco(Grid1, 11)

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub
    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        ' Marking Enter as handled stops the grid from moving the selection to the next row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

End Class
