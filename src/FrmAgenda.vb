Imports System.Data.Common
''' <summary>
''' Phone book: the list above filters by name or number as Localizar is typed; a contact clicked
''' in the list goes to the fields below to be changed, and Novo clears them for a new one.
''' </summary>
Public Class FrmAgenda

    ' Code of the contact in the fields; empty while a new one is being typed.
    Private codigo As String = ""


    ''' <summary>
    ''' Column indexes assume the grid's four columns are code, name, phone and notes, in the order
    ''' mostra_dados adds them.
    ''' </summary>
    Private Sub formata_Grid()
        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(0).Width = 60
        Grid1.Columns(1).Width = 200
        Grid1.Columns(2).Width = 120
        Grid1.Columns(3).Width = 150
        criarLinhasBranco(Grid1, 9)
    End Sub

    Private Sub mostra_dados()
        Dim conexao As DbConnection = Nothing
        Try
            ' The list is rebuilt from scratch on every call, which happens on each change to
            ' Text1.
            Grid1.Rows.Clear()
            conexao = getConexao()
            ' The same @p0 pattern is matched against both name and phone. ilike ignores case, so
            ' "ana" finds "Mariana" and "ANA". An empty filter gives "%%" and lists every contact.
            Dim reader As DbDataReader = criarComando(conexao, "select ncodigo, cnome, ctelefone, cobs from agenda where cnome ilike @p0 or ctelefone ilike @p0 order by cnome", _
                                                      "%" & Trim(Text1.Text) & "%").ExecuteReader()
            While reader.Read
                Grid1.Rows.Add(reader("ncodigo").ToString, reader("cnome").ToString, reader("ctelefone").ToString, reader("cobs").ToString)
            End While
            reader.Close()
            ' carregarContato and Command3_Click both ignore rows whose code cell is empty.
            criarLinhasBranco(Grid1, 9)
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub novo()
        codigo = ""
        Text2.Text = ""
        Text3.Text = ""
        Text4.Text = ""
        Me.ActiveControl = Text2
    End Sub

    Private Sub carregarContato()
        ' Clicks on a missing row or on a row with an empty code leave the fields and codigo
        ' unchanged.
        If Grid1.CurrentRow Is Nothing OrElse Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
        codigo = Grid1.CurrentRow.Cells(0).Value.ToString
        Text2.Text = Grid1.CurrentRow.Cells(1).Value.ToString
        Text3.Text = Grid1.CurrentRow.Cells(2).Value.ToString
        Text4.Text = Grid1.CurrentRow.Cells(3).Value.ToString
        Me.ActiveControl = Text2
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        novo()
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim conexao As DbConnection = Nothing
        Try
            If Not validacao(Me) Then Exit Sub
            ' Each word of the name is capitalised, so "maria da silva" is saved as "Maria Da
            ' Silva".
            Dim nome As String = StrConv(Trim(Text2.Text), vbProperCase)
            conexao = getConexao()
            ' An empty codigo inserts with a fresh code from nextId; otherwise the loaded contact
            ' is updated.
            If codigo = "" Then
                criarComando(conexao, "insert into agenda (ncodigo, cnome, ctelefone, cobs) values (@p0, @p1, @p2, @p3)", _
                             CInt(nextId("agenda")), nome, Trim(Text3.Text), Trim(Text4.Text)).ExecuteNonQuery()
            Else
                criarComando(conexao, "update agenda set cnome = @p1, ctelefone = @p2, cobs = @p3 where ncodigo = @p0", _
                             CInt(codigo), nome, Trim(Text3.Text), Trim(Text4.Text)).ExecuteNonQuery()
            End If
            ' novo resets codigo so the next Ok inserts again, and the list is reread with the
            ' current filter.
            novo()
            mostra_dados()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Dim conexao As DbConnection = Nothing
        Try
            ' Acts on the grid's current row, and asks for confirmation through exclui before any
            ' connection is opened.
            If Grid1.CurrentRow.Cells(0).Value.ToString = "" Then Exit Sub
            If Not exclui() Then Exit Sub
            conexao = getConexao()
            criarComando(conexao, "delete from agenda where ncodigo = @p0", CInt(Grid1.CurrentRow.Cells(0).Value)).ExecuteNonQuery()
            ' The fields are cleared because the contact they held may be gone.
            novo()
            mostra_dados()
        Catch ex As Exception
            mostrarErro(ex)
        Finally
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmAgenda_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmAgenda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        Limpa_Text(Me)
        formata_Grid()
        ' The list is filled first, then the fields are cleared, and focus is placed in the search
        ' box.
        mostra_dados()
        novo()
        Me.ActiveControl = Text1
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        mostra_dados()
    End Sub

    Private Sub Grid1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid1.CellClick
        carregarContato()
    End Sub

    Private Sub Grid1KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid1.KeyDown
        ' Enter takes the current contact to the fields instead of moving to the next row.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            carregarContato()
        End If
    End Sub

End Class
