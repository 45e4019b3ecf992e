Imports System.Data.Common
''' <summary>
''' Edits one row of funcionario: Load fills the controls from the row or with defaults, and
''' CmdOk_Click checks the input and writes it back with one parameterized command.
''' </summary>
Public Class FrmCadFuncionario

    ''' <summary>
    ''' True opens an empty form that inserts a new employee. False loads and updates the employee
    ''' whose code is in codigo. Both must be set before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    ''' <summary>
    ''' Kept as text and converted with CInt at each query, so a non-numeric value throws and
    ''' reaches mostrarErro. After an insert it holds the new employee's code.
    ''' </summary>
    Public codigo As String


    ''' <summary>
    ''' The result of Read is not tested here; when no row matches, reading a column throws and
    ''' mostrarErro reports it.
    ''' </summary>
    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            conexao = getConexao()
            Dim reader As DbDataReader = criarComando(conexao, "select ncodigo, cnome, clogin, ncomissao, nsituacao from funcionario where ncodigo = @p0", CInt(codigo)).ExecuteReader()
            reader.Read()
            Text1.Text = reader("ncodigo").ToString
            Text2.Text = reader("cnome").ToString
            Text3.Text = reader("clogin").ToString
            ' FormatNumber gives two decimals in the current culture, so a commission of 5 shows
            ' as 5.00 or 5,00.
            Text6.Text = FormatNumber(reader("ncomissao"), 2)
            ' The list follows nsituacao: 0 active, 1 inactive.
            Combo1.SelectedIndex = CInt(reader("nsituacao"))
            reader.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            ' conexao stays Nothing when getConexao fails, hence the check before closing.
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' A new employee needs a password; an edit may leave it blank to keep the stored one.
            If binclusao And Text4.Text = "" Then
                MsgBox("A senha deve ser informada!", MsgBoxStyle.Information, "Controle de lojas")
                Text4.Focus()
                Exit Sub
            End If
            ' This check runs on edits too, so a blank password with a typed confirmation fails
            ' here.
            If Text4.Text <> Text5.Text Then
                MsgBox("A confirmação não confere com a senha!", MsgBoxStyle.Information, "Controle de lojas")
                Text5.Focus()
                Exit Sub
            End If
            ' Only an edit asks for a permission; inserting does not.
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar funcionário") Then Exit Sub

            ' The password is stored as FrmLogin checks it, the MD5 of what was typed. On a change an
            ' empty password goes as null and keeps the one stored.
            Dim senha As Object = If(Text4.Text = "", DBNull.Value, CObj(getCodigoMD5(Text4.Text)))
            Dim sql As String
            If binclusao Then
                ' The new code is stored in codigo so that CInt(codigo) in the shared call below
                ' supplies @p5.
                codigo = nextId("funcionario")
                sql = "insert into funcionario (cnome, clogin, ncomissao, nsituacao, csenha, ncodigo) values (@p0, @p1, @p2, @p3, @p4, @p5)"
            Else
                ' Both statements take @p0 to @p5 in the same order, so one call serves either.
                ' For example, an edit with both password boxes empty sends null for @p4, and
                ' coalesce keeps csenha.
                sql = "update funcionario set cnome = @p0, clogin = @p1, ncomissao = @p2, nsituacao = @p3, csenha = coalesce(@p4, csenha) where ncodigo = @p5"
            End If

            ' Names are kept in proper case, the form in which FrmConsulta searches employees.
            conexao = getConexao()
            ' CShort(Combo1.SelectedIndex) stores 0 or 1 as nsituacao. CDbl throws on a
            ' non-numeric commission, and the form then stays open.
            criarComando(conexao, sql, StrConv(Trim(Text2.Text), vbProperCase), Trim(Text3.Text), CDbl(Text6.Text), CShort(Combo1.SelectedIndex), senha, CInt(codigo)).ExecuteNonQuery()

            Me.Close()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmCadFuncionario_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    ''' <summary>
    ''' The code is drawn only when saving, so Text1 stays empty for a new employee.
    ''' </summary>
    Private Sub FrmCadFuncionario_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        If binclusao Then
            Text6.Text = FormatNumber(0, 2)
            Combo1.SelectedIndex = 0
        Else
            mostra_dados()
        End If
        Me.ActiveControl = Text2
    End Sub

    Private Sub Text6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text6.KeyPress
        tratarTextBox(Text6, 2, eventArgs)
    End Sub

    Private Sub Text6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.Leave
        trata_saida_foco(Text6, 3)
    End Sub

End Class
