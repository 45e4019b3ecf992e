' On load the form centers itself, sets up a four-column grid and fills it from one query. Each
' row is one finalized prova that still has at least one item_da_prova row with ndevolvido = 0,
' with the newest ddata first. The shared reader field is reset before the query, so the error
' path closes only a reader opened by the current load.
Imports System
Imports System.Windows.Forms
Imports Npgsql


Public Class FrmCondicionaisInconsistentes

    Dim reader As System.Data.Common.DbDataReader
    Dim instrucaoSQL As String

    ''' <summary>
    ''' Column indexes 0 to 3 match the order of the array built in mostrarDados, so the grid must
    ''' already have at least four columns.
    ''' </summary>
    Private Sub formatarGrid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid1.Columns(0).Width = 67
        Grid1.Columns(1).Width = 220
        Grid1.Columns(2).Width = 80
        Grid1.Columns(3).Width = 204

        criarLinhasBranco(Grid1, 15)
    End Sub
    Private Sub mostrarDados()
        reader = Nothing
        Try
            ' Clearing first removes the blank rows added in formatarGrid and keeps a repeat call
            ' from duplicating rows.
            Grid1.Rows.Clear()

            ' The group by collapses several unreturned items of one prova into a single row.
            instrucaoSQL = "select p.ncodigo,c.cfantasia,p.ddata,f.cnome from cliente c,funcionario f,prova p,item_da_prova i where c.ncodigo = p.ncliente and f.ncodigo = p.nfuncionario and p.ncodigo = i.nprova and p.nfinalizada = 1 and i.ndevolvido = 0 group by p.ncodigo,c.cfantasia,p.ddata,f.cnome order by p.ddata desc"

            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                ' Dim array(4) gives five slots (0 to 4), but only 0 to 3 are filled.
                Dim array(4) As String
                array(0) = reader("nCodigo").ToString
                array(1) = reader("cfantasia").ToString
                array(2) = formatarData(reader("ddata").ToString)
                array(3) = reader("cNome").ToString

                Grid1.Rows.Add(array)
            End While

            reader.Close()
            ' Blank rows are appended after the data rows.
            criarLinhasBranco(Grid1, 15)
        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    Private Sub FrmCondicionaisInconsistentesLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CentralizaForm(Me)

        formatarGrid()
        ' formatarGrid runs first so the column layout is in place before rows are added.
        mostrarDados()

    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
