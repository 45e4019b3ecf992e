' Manages which processes each active employee may use: the grid lists the processes granted to
' the employee selected in List1, filtered by a module substring taken from Combo1. Load sets up
' the grid, fills the employee list and module combo, and selecting an employee or module reruns
' mostrarDados to rebuild the grid. Each edit action (add one, add all, copy, delete) writes to
' the permissao table through executarSQL and then calls mostrarDados to refresh. Employees are
' always identified by name through a subquery on funcionario.cnome. The FrmConsulta lookup
' returns its choice through nRetorno and cRetorno, which are read only after ShowDialog returns.
Imports System.Data.Common
Public Class FrmConfigurarPermissao
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each reader field belongs to one method, which sets it to Nothing first so the Catch block
    ''' only closes a reader that was actually opened.
    ''' </summary>
    Dim reader As DbDataReader
    Dim readerFuncionario As DbDataReader
    Dim readerModulo As DbDataReader
    Dim readerPermissao As DbDataReader
    ''' <summary>
    ''' Shared scratch buffer for the SQL text; every method overwrites it before use.
    ''' </summary>
    Dim instrucaoSQL As String

    ''' <summary>
    ''' Column 0 holds the process code, column 1 the module and column 2 the process name, matching
    ''' the arrays built in mostrarDados.
    ''' </summary>
    Private Sub formatarGrid()
        Grid1.Columns.Item(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns.Item(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(1).Width = 100
        Grid1.Columns(2).Width = 400
        criarLinhasBranco(Grid1, 21)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the current employee and module filter, keeping the cursor on the same
    ''' row index after the reload.
    ''' </summary>
    Private Sub mostrarDados()
        reader = Nothing
        Try
            ' Read before Rows.Clear, because clearing resets the current row.
            Dim index As Integer = Grid1.CurrentRow.Index
            Grid1.Rows.Clear()
            ' Quotes are doubled so names containing an apostrophe stay inside the literal; an
            ' empty Combo1 gives like '%%', which matches every module.
            instrucaoSQL = "select processo.ncodigo,processo.cnome, processo.cmodulo from processo,permissao where processo.ncodigo = permissao.nprocesso and permissao.nfuncionario = (select ncodigo from funcionario where cnome = '" & List1.Text.Replace("'", "''") & "') and cmodulo like '%" & Combo1.Text.Replace("'", "''") & "%' order by cmodulo,cnome"
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                ' Declares four slots, but only the first three are filled, one per grid column.
                Dim grd(3) As String
                grd(0) = reader("ncodigo").ToString
                grd(1) = reader("cmodulo").ToString
                grd(2) = reader("cnome").ToString
                Grid1.Rows.Add(grd)
            End While
            reader.Close()
            criarLinhasBranco(Grid1, 21)
            selecionarLinhaGrid(Grid1, index, 1)
        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only employees with nsituacao = 0 are listed, in alphabetical order.
    ''' </summary>
    Private Sub preencherLista()
        readerFuncionario = Nothing
        Try
            instrucaoSQL = "select * from funcionario where nsituacao = 0 order by cnome"
            readerFuncionario = selecionarSQL(instrucaoSQL)
            While readerFuncionario.Read
                List1.Items.Add(readerFuncionario("cnome").ToString)
            End While
            readerFuncionario.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If readerFuncionario IsNot Nothing Then
                readerFuncionario.Close()
            End If
        End Try
    End Sub

    Private Sub mostrarModulos()
        readerModulo = Nothing
        Try
            instrucaoSQL = "select distinct cmodulo from processo order by cmodulo"
            readerModulo = selecionarSQL(instrucaoSQL)
            ' The empty first entry lets the user clear the module filter.
            Combo1.Items.Add("")
            While readerModulo.Read
                Combo1.Items.Add(readerModulo("cmodulo").ToString)
            End While
            readerModulo.Close()
        Catch ex As Exception
            mostrarErro(ex)
            If readerModulo IsNot Nothing Then
                readerModulo.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Needs an employee selected; a nRetorno of 0 after the lookup means no process was chosen, so
    ''' nothing is inserted.
    ''' </summary>
    Private Sub incluirProcessoUsuario()
        Try
            If List1.Text <> "" Then
                FrmConsulta.cTipoConsulta = "Processos"
                FrmConsulta.ShowDialog()
                FrmConsulta.Dispose()
                If nRetorno <> 0 Then
                    ' Relies on permissao column order being (employee code, process code).
                    instrucaoSQL = "insert into permissao values ((select ncodigo from funcionario where cnome = '" & List1.Text.Replace("'", "''") & "')," & nRetorno & ");"
                    executarSQL(instrucaoSQL)
                    mostrarDados()
                End If
            Else
                MsgBox("Selecione o funcionário!", MsgBoxStyle.Information, "Controle de lojas")
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Padding rows have an empty code cell, so pressing Delete on one does nothing; the delete
    ''' runs only when exclui() returns True.
    ''' </summary>
    Private Sub excluirPermissao()
        Try
            If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
                If exclui() Then
                    ' The row is identified by employee and by the process code in column 0.
                    instrucaoSQL = "delete from permissao where nfuncionario = (select ncodigo from funcionario where cnome = '" & List1.Text.Replace("'", "''") & "') and nprocesso = " & Grid1.CurrentRow.Cells(0).Value.ToString
                    executarSQL(instrucaoSQL)
                    mostrarDados()
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the selected employee's permissions with those of the employee picked in
    ''' FrmConsulta; it does not merge the two sets.
    ''' </summary>
    Private Sub copiarPermissoes()
        readerPermissao = Nothing
        Try
            FrmConsulta.cTipoConsulta = "Funcionarios"
            FrmConsulta.ShowDialog()
            FrmConsulta.Dispose()
            If nRetorno <> 0 Then
                ' Blocks copying onto the same employee, since the delete below would remove the
                ' source rows before they could be read.
                If cRetorno <> List1.Text Then
                    ' Deleting first means the inserts below cannot create duplicates of
                    ' permissions that already existed.
                    instrucaoSQL = "delete from permissao where nfuncionario = (select ncodigo from funcionario where cnome = '" & List1.Text.Replace("'", "''") & "')"
                    executarSQL(instrucaoSQL)
                    instrucaoSQL = "select * from permissao where nfuncionario = " & nRetorno
                    readerPermissao = selecionarSQL(instrucaoSQL)
                    ' Each source row produces one insert, executed while this reader is still
                    ' open.
                    While readerPermissao.Read
                        instrucaoSQL = "insert into permissao values ((select ncodigo from funcionario where cnome = '" & List1.Text.Replace("'", "''") & "')," & readerPermissao("nprocesso").ToString & ");"
                        executarSQL(instrucaoSQL)
                    End While
                    readerPermissao.Close()
                    mostrarDados()
                Else
                    MsgBox("O funcionário não pode ser o mesmo!", MsgBoxStyle.Information, "Controle de lojas")
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If readerPermissao IsNot Nothing Then
                readerPermissao.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Grants every process to the selected employee after a Yes/No confirmation.
    ''' </summary>
    Private Sub incluirTodos()
        Try
            If List1.Text <> "" Then
                If MsgBox("Deseja relamente incluir permissões para todos os processos para o usuário " & List1.Text & "?", MsgBoxStyle.YesNo, "Controle de lojas") = MsgBoxResult.Yes Then
                    ' The delete comes before the insert-select so the employee ends with exactly
                    ' one row per processo row, for example 30 processes give 30 permissions
                    ' whatever existed before.
                    instrucaoSQL = "delete from permissao where nfuncionario = (select ncodigo from funcionario where cnome = '" & List1.Text.Replace("'", "''") & "')"
                    executarSQL(instrucaoSQL)
                    instrucaoSQL = "insert into permissao select (select ncodigo from funcionario where cnome = '" & List1.Text.Replace("'", "''") & "'),ncodigo from processo"
                    executarSQL(instrucaoSQL)
                    mostrarDados()
                End If
            Else
                MsgBox("Selecione o funcionário!", MsgBoxStyle.Information, "Controle de lojas")
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub
    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing the module filter reloads the grid for the same employee.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        mostrarDados()
    End Sub

    Private Sub FrmConfigurarPermissao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        ' The grid is formatted before any data rows are added.
        formatarGrid()
        preencherLista()
        ' Setting SelectedIndex below fires List1_SelectedIndexChanged, which loads the grid again
        ' for the first employee. With no active employees, no item is selected.
        mostrarDados()
        mostrarModulos()
        If List1.Items.Count > 0 Then List1.SelectedIndex = 0
        Me.ActiveControl = List1
    End Sub


    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        mostrarDados()
    End Sub


    Private Sub Button2Click(sender As Object, e As EventArgs) Handles button2.Click
        copiarPermissoes()
    End Sub

    Private Sub Command8Click(sender As Object, e As EventArgs) Handles Command8.Click
        incluirProcessoUsuario()

    End Sub

    Private Sub Button1Click(sender As Object, e As EventArgs) Handles button1.Click
        incluirTodos()
    End Sub

    Public Sub Button3Click(sender As Object, e As EventArgs) Handles button3.Click
        excluirPermissao()
    End Sub

    ''' <summary>
    ''' Enter is marked handled, so the grid does not move to the next row; Delete removes the
    ''' current permission after the same confirmation as button3.
    ''' </summary>
    Private Sub Grid1KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        ElseIf e.KeyCode = Keys.Delete Then
            excluirPermissao()
        End If
    End Sub
End Class
