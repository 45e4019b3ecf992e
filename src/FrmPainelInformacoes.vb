Imports System.Data.Common
''' <summary>
''' Reminder panel: what is due, one tab per kind. The conditions are the ones mostrarPainel counts
''' before opening it.
''' </summary>
Public Class FrmPainelInformacoes

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub FrmPainelInformacoes_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmPainelInformacoes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' Receivables and payables due up to today, post-dated cheques up to tomorrow.
        preencherGrid(Grid1, "select c.ncodigo, c.cfantasia, cr.dvencimento, cr.cnumero, cr.cparcela, cr.nvalor_atual from cliente c, venda v, conta_receber cr where c.ncodigo = v.ncliente and v.ncodigo = cr.nvenda and cr.dvencimento <= @p0 and cr.npago = 0 order by cr.dvencimento, c.cfantasia", Today)
        preencherGrid(Grid2, "select codigo_fornecedor, nome_fornecedor, vencimento, numero_docto, parcela, valor_parcela from view_contas_a_pagar where vencimento <= @p0 order by vencimento, nome_fornecedor", Today)
        preencherGrid(Grid3, "select nome_cliente, data_prevista, numero_cheque, banco, valor_cheque from view_cheque_pre_cliente where data_prevista <= @p0 and compensado = 0 order by data_prevista, nome_cliente", Today.AddDays(1))
    End Sub

    ''' <summary>
    ''' The grid's columns follow the select's columns in order; their cell styles format the dates
    ''' and values.
    ''' </summary>
    Private Sub preencherGrid(ByVal grid As DataGridView, ByVal sql As String, ByVal data As Date)

        Dim conexao As DbConnection = Nothing

        Try

            ' mostrarPainel shows this form without disposing it, so it can be shown again and Load
            ' runs again: the rows are rebuilt each time.
            grid.Rows.Clear()

            conexao = getConexao()

            Dim reader As DbDataReader = criarComando(conexao, sql, data).ExecuteReader()

            While reader.Read()
                Dim valores(reader.FieldCount - 1) As Object
                reader.GetValues(valores)
                grid.Rows.Add(valores)
            End While

            reader.Close()

        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try

    End Sub

End Class
