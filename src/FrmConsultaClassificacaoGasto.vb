' Lists expense classifications (code and name, read from the classificacao table) in a grid and
' lets the user edit or delete the selected entry. On load the form is centred, the grid columns
' are styled, and the grid is filled. After an edit dialog closes or a delete runs, mostra_dados
' reloads the grid so it shows current data. The reader and SQL-string fields are shared by the
' load and delete paths.
Option Strict Off
Option Explicit On
Imports System.Data.Common
Public Class FrmConsultaClassificacaoGasto
	Inherits System.Windows.Forms.Form
	
	Dim reader As DbDataReader
	Dim instrucaoSQL As String
	
	Public Sub New()
		InitializeComponent()
	End Sub
	
	Private Sub formata_Grid()

		'cabeçalhos centralizados
		Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

		'alinhamento + tamanho das células
		Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
		
		Grid1.Columns(0).Width = 67
		Grid1.Columns(1).Width = 315
		
	End Sub
	
	Private Sub mostra_dados()
		
		' Resetting the reader lets the Catch close it only when selecionarSQL actually returned
		' one.
		reader = Nothing
		
		Try
			
			Grid1.Rows.Clear()
			
			instrucaoSQL = "select * from classificacao order by ncodigo"
			
			reader = selecionarSQL(instrucaoSQL)
			
			While reader.Read()
				
				Dim linha(2) As String
				linha(0) = reader("ncodigo").ToString
				linha(1) = reader("cnome").ToString
				Grid1.Rows.Add(linha)
				
			End While

			reader.Close()

            ' After the rows ordered by code are added, criarLinhasBranco is called with the grid
            ' and 11.
            criarLinhasBranco(Grid1, 11)
			
		Catch ex As Exception
			
            mostrarErro(ex)
			' An exception in the middle of reading would otherwise leave the reader open.
			If Not reader Is Nothing Then reader.Close()
			
		End Try
		
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
	
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		chamarAlteracao()
	End Sub
	Private Sub chamarAlteracao()
		
		' If the selected row's code cell is empty, nothing happens.
		If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
		' The dialog's fields are set before ShowDialog, so it opens in edit mode for the chosen
		' code. It is disposed afterwards, then the grid is reloaded.
		FrmCadClassificacao.binclusao = False
        FrmCadClassificacao.codigo = Grid1.CurrentRow.Cells(0).Value.ToString
		FrmCadClassificacao.ShowDialog()
		FrmCadClassificacao.Dispose()
        mostra_dados()
		
	End Sub
	
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		
		Try

            ' The checks run in order: permission first, then a non-empty selection, then
            ' confirmation through exclui. Any failure stops before the delete.
            If possuiPermissao("Cadastros", "Excluir classificação") = False Then Exit Sub

            If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
            If Not exclui() Then Exit Sub

            ' CLng makes the cell numeric first, so a code of "12" gives "delete from
            ' classificacao where ncodigo =12". Non-numeric text throws and is reported below.
            instrucaoSQL = "delete from classificacao where ncodigo =" & CLng(Grid1.CurrentRow.Cells(0).Value.ToString).ToString
            executarSQL(instrucaoSQL)

            mostra_dados()

        Catch ex As Exception
            mostrarErro(ex)
        End Try

    End Sub
	
	Private Sub FrmConsultaClassificacaoGasto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		tratarTeclas(eventArgs)
	End Sub
	
	Private Sub FrmConsultaClassificacaoGasto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CentralizaForm(Me)
		formata_Grid()
		mostra_dados()
		Me.ActiveControl = Grid1
	End Sub

	Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
		chamarAlteracao()
	End Sub

	Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
		
		If e.KeyCode = Keys.Return Then
			' Marking Enter as handled stops the grid's own Enter-key behaviour.
			e.Handled = True
		End If
		
	End Sub
	
End Class
