' Lists the status records (code and description) in a two-column grid and lets the user open one
' for editing or delete it. On load, the form is centred, the grid is formatted and the data is
' loaded. Editing by button or double-click opens FrmCadStatus for the selected code. Deleting
' runs several guard checks before the delete SQL. After either action, mostra_dados reloads the
' grid and restores the previous selection.
Imports System.Data.Common
Public Class FrmConsultaStatus

    ''' <summary>
    ''' The reader is a field so that the catch block in mostra_dados can still close it when
    ''' reading fails partway through.
    ''' </summary>
    Private reader As DbDataReader
    Private instrucaoSQL As String
   
    Private Sub formata_Grid()

        '------------------------------------------------------------
        'configura alinhamento de colunas
        '------------------------------------------------------------

        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        '-----------------------------------------------------------------
        'configura tamanho de colunas
        '-----------------------------------------------------------------

        Grid1.Columns(0).Width = 67
        Grid1.Columns(1).Width = 323

        '----------------------------------------------------------------------------
        'cria linhas vazias na grid
        '----------------------------------------------------------------------------

        criarLinhasBranco(Grid1, 11)

    End Sub

    Private Sub mostra_dados()

        ' Clearing the field first keeps the catch block from closing a reader left over from an
        ' earlier load.
        reader = Nothing

        Try

            ' The selected index is read before Rows.Clear so that selecionarLinhaGrid can put the
            ' selection back on the same position after reloading.
            Dim linha = Grid1.CurrentRow.Index
            Grid1.Rows.Clear()

            instrucaoSQL = "select * from status order by ncodigo"
            reader = selecionarSQL(instrucaoSQL)

            While reader.Read

                Dim s(2) As String

                s(0) = reader("ncodigo").ToString
                s(1) = reader("cdescricao").ToString

                Grid1.Rows.Add(s)

            End While

            reader.Close()

            criarLinhasBranco(Grid1, 11)
            selecionarLinhaGrid(Grid1, linha)

        Catch ex As Exception

            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()

        End Try

    End Sub

   
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        chamarAlteracao()
    End Sub

    Private Sub chamarAlteracao()

        ' A row whose code cell is empty is ignored, so no edit form opens for it.
        If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub

        With FrmCadStatus

            ' Passing binclusao as False together with the selected code makes the dialog an edit
            ' of an existing record; once it closes, the grid is reloaded to show the changes.
            .binclusao = False
            .codigo_status = Grid1.CurrentRow.Cells(0).Value.ToString
            .ShowDialog()
            .Dispose()

            mostra_dados()

        End With

    End Sub

    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click

        Try

            ' Each guard exits without deleting. The order is permission, blank code, exclui, and
            ' then the protection checks with "1" and "2".
            If Not possuiPermissao("Cadastros", "Excluir status") Then Exit Sub

            If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
            If Not exclui() Then Exit Sub
            If estaProtegido(Grid1.CurrentRow.Cells(0).Value.ToString, "1") Then Exit Sub
            If estaProtegido(Grid1.CurrentRow.Cells(0).Value.ToString, "2") Then Exit Sub

            ' CLng turns the cell text into a number before it is concatenated. Non-numeric text
            ' throws and is reported by mostrarErro, so the delete never runs.
            instrucaoSQL = "delete from status where ncodigo = " & CLng(Grid1.CurrentRow.Cells(0).Value.ToString).ToString
            executarSQL(instrucaoSQL)

            mostra_dados()

        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

	
	Private Sub FrmConsultaStatus_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		tratarTeclas(eventArgs)
	End Sub

    Private Sub FrmConsultaStatus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        formata_Grid()
        mostra_dados()
    End Sub


    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarAlteracao()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown

        ' Marking Enter as handled stops the grid from acting on that key.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If

    End Sub

End Class
