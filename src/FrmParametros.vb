''' <summary>
''' Shows the configuration parameters of one module in Grid1 and lets the user change them. The
''' module buttons and the Load handler call mostrarParametros, which reads the visible rows of the
''' config table and records the module in ultimoAssunto. Double-click or Enter runs
''' alterarParametro, which flips a Boolean value in place or opens FrmAlterarParametro for any
''' other type, then reloads the same module. Grid columns hold code, name, value and type, in that
''' order. Closing the form always calls carregarParametrosUsuario.
''' </summary>
Public Class FrmParametros

    ''' <summary>
    ''' Module last loaded, so alterarParametro can reload the same list after an edit.
    ''' </summary>
    Dim ultimoAssunto As String
    Dim instrucaoSQL As String
    Dim reader As Common.DbDataReader

    Public Sub New()
        MyBase.New()
        InitializeComponent() 'load the InitializeComponent
    End Sub
    Private Sub formatarGrid()
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(1).Width = 450
        Grid1.Columns(2).Width = 140
        Label1.Text = ""
        criarLinhasBranco(Grid1, 16)
    End Sub

    Public Sub mostrarParametros(ByRef param As String)
        ' Cleared first so the Catch closes only a reader opened by this call.
        reader = Nothing
        Try
            ' Captured before Rows.Clear so selecionarLinhaGrid can put the cursor back on the
            ' same row index after the reload, e.g. row 5 stays selected after toggling its value.
            Dim linha As Integer = Grid1.CurrentRow.Index
            Grid1.Rows.Clear()
            ultimoAssunto = param
            ' Doubling single quotes keeps the module name inside the SQL literal; only rows
            ' marked cexibir = 'S' are listed, in code order.
            instrucaoSQL = "select * from config where cmodulo = '" & param.Replace("'", "''") & "' and cexibir = 'S' order by ncodigo"
            reader = selecionarSQL(instrucaoSQL)
            While reader.Read
                Dim array(4) As String
                array(0) = reader.Item("ncodigo").ToString
                array(1) = reader.Item("cnome").ToString
                ' Parameter 64 shows its cvalor_adicional column in the value cell instead of
                ' cvalor.
                If CInt(reader.Item("ncodigo")) <> 64 Then
                    array(2) = reader.Item("cvalor").ToString
                Else
                    array(2) = reader.Item("cvalor_adicional").ToString
                End If
                ' The type in column 3 decides how alterarParametro edits the row.
                array(3) = reader.Item("ctipo").ToString
                Grid1.Rows.Add(array)
            End While
            reader.Close()
            ' The grid is padded with blank rows again after the real ones are added.
            criarLinhasBranco(Grid1, 16)
            selecionarLinhaGrid(Grid1, linha, 1)
        Catch ex As Exception
            mostrarErro(ex)
            ' Reader is still Nothing when selecionarSQL itself failed.
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        mostrarParametros("Preferencia")
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        mostrarParametros("Seguranca")
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        mostrarParametros("Financeiro")
    End Sub
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        mostrarParametros("Impressao")
    End Sub
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        mostrarParametros("Outros")
    End Sub
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        Me.Close()
    End Sub
    Private Sub FrmParametros_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' formatarGrid runs before the first load, so the grid is set up and padded before
        ' mostrarParametros reads its current row.
        CentralizaForm(Me)
        formatarGrid()
        mostrarParametros("Preferencia")
        mostrarDescricaoParametro()
        ActiveControl = Command1
    End Sub

    Private Sub alterarParametro()
        Try
            ' An empty code cell marks a padding row, which is not editable.
            If Not Grid1.CurrentRow.Cells.Item(0).Value.ToString = "" Then
                If Grid1.CurrentRow.Cells.Item(3).Value.ToString = "Boolean" Then
                    ' Only "Não" becomes "Sim"; any other text, including "Sim", becomes "Não".
                    ' CInt on the code keeps the UPDATE numeric.
                    If Grid1.CurrentRow.Cells.Item(2).Value.ToString = "Não" Then
                        instrucaoSQL = "update config set cvalor = 'Sim' where ncodigo = " & CInt(Grid1.CurrentRow.Cells.Item(0).Value)
                    Else
                        instrucaoSQL = "update config set cvalor = 'Não' where ncodigo = " & CInt(Grid1.CurrentRow.Cells.Item(0).Value)
                    End If
                    executarSQL(instrucaoSQL)
                    mostrarParametros(ultimoAssunto)
                Else
                    ' The code is handed to the dialog through its default instance before it is
                    ' shown modally; it is disposed afterwards and the list reloaded.
                    FrmAlterarParametro.codigoParametro = Grid1.CurrentRow.Cells.Item(0).Value.ToString
                    FrmAlterarParametro.ShowDialog()
                    FrmAlterarParametro.Dispose()
                    mostrarParametros(ultimoAssunto)
                End If
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub Grid1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.Click
        mostrarDescricaoParametro()
    End Sub
    Private Sub mostrarDescricaoParametro()
        ' Mono raises SelectionChanged while rows are added or cleared, when there is no current
        ' row yet or its cells still hold no value.
        If Grid1.CurrentRow IsNot Nothing Then Label1.Text = Convert.ToString(Grid1.CurrentRow.Cells.Item(1).Value)
    End Sub
    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        alterarParametro()
    End Sub
    Private Sub Grid1_RowColChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.SelectionChanged
        mostrarDescricaoParametro()
    End Sub
    Private Sub FrmParametrosFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether or not any parameter changed.
        carregarParametrosUsuario()
    End Sub
    Private Sub Grid1KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking Enter handled stops the grid moving to the next row before alterarParametro
            ' reads the current one.
            e.Handled = True
            alterarParametro()
        End If
    End Sub
    Private Sub ButtonnfeClick(sender As Object, e As EventArgs) Handles buttonnfe.Click
        ' The string must equal the cmodulo value stored in config, or the list comes back empty.
        mostrarParametros ("NF-e")
    End Sub
    Private Sub ButtonSatCFeClick(sender As Object, e As EventArgs) Handles buttonSatCFe.Click
        mostrarParametros ("CF-e-SAT")
    End Sub
End Class
