Imports System.Data.Common
''' <summary>
''' Edits one row of subgrupo, which belongs to a group chosen in Combo1. Load fills the combo from
''' grupo before showing the row, and CmdOk_Click writes the description and the group code.
''' </summary>
Public Class FrmCadSubGrupo

    ''' <summary>
    ''' True inserts a new subgroup; False edits the subgroup whose code is in codigo. Both are set
    ''' before ShowDialog.
    ''' </summary>
    Public binclusao As Boolean
    Public codigo As String


    Private Sub mostra_dados()
        Dim conexao As DbConnection = getConexao()
        Try
            Dim reader As DbDataReader = criarComando(conexao, "select * from subgrupo where ncodigo = @p0", CInt(codigo)).ExecuteReader()
            If reader.Read() Then
                Text1.Text = reader("ncodigo").ToString
                Text2.Text = reader("cdescricao").ToString
                ' Selects the group by its code, which needs Combo1 already bound; Load binds it
                ' before calling this.
                Combo1.SelectedValue = reader("ngrupo")
            End If
            reader.Close()
        Finally
            conexao.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' -1 is the state Load leaves for a new subgroup, so the group must be picked before
            ' saving.
            If Combo1.SelectedIndex = -1 Then
                MsgBox("O grupo deve ser informado!", MsgBoxStyle.Information, "Controle de lojas")
                Combo1.Focus()
                Exit Sub
            End If
            If Not binclusao AndAlso Not possuiPermissao("Cadastros", "Alterar subgrupos") Then Exit Sub

            ' Descriptions are kept in proper case, like those of the groups.
            Dim nome As String = StrConv(Trim(Text2.Text), vbProperCase)
            ' SelectedValue holds the grupo.ncodigo of the chosen row, as set by ValueMember.
            Dim grupo As Integer = CInt(Combo1.SelectedValue)
            conexao = getConexao()
            If binclusao Then
                ' The new code comes from a fresh nextId call, not from Text1.
                criarComando(conexao, "insert into subgrupo (ncodigo, cdescricao, ngrupo) values (@p0, @p1, @p2)", CInt(nextId("subgrupo")), nome, grupo).ExecuteNonQuery()
            Else
                criarComando(conexao, "update subgrupo set cdescricao = @p1, ngrupo = @p2 where ncodigo = @p0", CInt(codigo), nome, grupo).ExecuteNonQuery()
            End If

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

    Private Sub FrmCadSubGrupo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmCadSubGrupo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        Dim reader As DbDataReader = Nothing
        Try
            ' The combo lists the groups by description and gives back the chosen group's code as
            ' SelectedValue. It starts with no group chosen.
            Dim grupos As New DataTable
            reader = selecionarSQL("select ncodigo, cdescricao from grupo order by cdescricao")
            grupos.Load(reader)
            ' The reader is closed once the DataTable holds its rows, before the combo is bound.
            reader.Close()
            Combo1.DisplayMember = "cdescricao"
            Combo1.ValueMember = "ncodigo"
            ' DisplayMember and ValueMember are set first so the binding uses them at once.
            Combo1.DataSource = grupos
            ' Binding a data source selects the first item, so the selection is cleared
            ' afterwards.
            Combo1.SelectedIndex = -1

            If binclusao Then
                Text1.Text = nextId("subgrupo")
            Else
                ' Runs after the combo is bound so that mostra_dados can select the stored group.
                mostra_dados()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            ' Closes the reader if the failure came while the groups were loading.
            If reader IsNot Nothing Then reader.Close()
        End Try
        Me.ActiveControl = Text2
    End Sub

End Class
