' Dialog that adds or edits one row of the contato table for a client. The caller sets inclusao
' and the code fields before showing it. Load either clears the inputs or fills them from the
' stored row, and OK builds an insert or update from the date and description, runs it, and sets
' concluiuOperacao so the caller can tell a save from a cancel.
Imports Npgsql
Public Class FrmContatoCliente
    Public inclusao As Boolean
    Public concluiuOperacao As Boolean
    Public codigoDoCliente As String
    Public codigoDoContato As String
    Public codigoDoFuncionario As String
    Dim reader As System.Data.Common.DbDataReader
    Dim instrucaoSQL As String

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Try
            If validacao(Me) Then
                If inclusao Then
                    ' Values follow column order: new id, date, description, client code, employee
                    ' code. Codes are concatenated without quotes, and doubling single quotes
                    ' keeps the description inside its SQL literal.
                    instrucaoSQL = "insert into contato values (" & nextId("Contato") & _
                        ", '" & CvDataFB(DTPicker1.Value.ToString) & _
                        "', '" & Text4.Text.Replace("'", "''") & _
                        "', " & codigoDoCliente & _
                        ", " & codigoDoFuncionario & _
                        ")"
                Else
                    instrucaoSQL = "update contato set " & _
                        "ddata_contato = '" & CvDataFB(DTPicker1.Value.ToString) & _
                        "', cdescricao = '" & Text4.Text.Replace("'", "''") & _
                        "' where ncodigo = " & codigoDoContato
                End If
                executarSQL(instrucaoSQL)
                ' Set only after executarSQL returns without throwing, so leaving through Sair or
                ' an error keeps it False.
                concluiuOperacao = True
                Me.Close()
            End If
        Catch ex As Exception
            mostrarErro(ex)
        End Try
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmContatoCliente_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmContatoCliente_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        reader = Nothing
        Try
            CentralizaForm(Me)
            concluiuOperacao = False
            If inclusao Then
                Text4.Text = ""
                DTPicker1.Value = Today
            Else
                instrucaoSQL = "select * from contato where ncodigo = " & codigoDoContato
                reader = selecionarSQL(instrucaoSQL)
                reader.Read()
                Text4.Text = reader.Item("cdescricao").ToString()
                DTPicker1.Value = CDate(reader.Item("ddata_contato"))
                reader.Close()
            End If
            ' Focus goes to the description with its text selected, so typing replaces it.
            Me.ActiveControl = Text4
            Text4.SelectAll()
        Catch ex As Exception
            mostrarErro(ex)
            ' The reader is still Nothing when the failure happened before selecionarSQL returned.
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub
End Class
