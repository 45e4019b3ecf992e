''' <summary>
''' Shows the sales that include a chosen part. The user types in Text13 and presses Enter,
''' localizarPecaGeral turns the text into a part code, and analisa_peca queries sales joined to
''' customers and sale items, filling Grid1 with the sale code, customer name, date and number.
''' Double-clicking a row opens FrmVendas for that sale's code.
''' </summary>
Public Class FrmLocalizarVendaPeca
    Dim reader As Common.DbDataReader
    Dim instrucaoSQL As String

    ''' <summary>
    ''' Column indexes 0 to 3 match the four values analisa_peca puts in each row: sale code,
    ''' customer name, date and number.
    ''' </summary>
    Private Sub formataGrid()


        Grid1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        Grid1.Columns(0).Width = 67
        Grid1.Columns(1).Width = 220
        Grid1.Columns(2).Width = 80
        Grid1.Columns(3).Width = 80

        criarLinhasBranco(Grid1, 10)


    End Sub

    Private Sub analisa_peca(ByRef codigoPeca As String)
        ' Reset so that the Catch block only closes a reader opened by this call.
        reader = Nothing
        Try


            Grid1.Rows.Clear()
            ' CLng makes the part code numeric before it is placed in the SQL, so "0042" becomes
            ' 42. Text that is not numeric throws, which is handled by the Catch block. Rows are
            ' ordered by sale date.
            instrucaoSQL = "select v.ncodigo,c.cfantasia,v.ddata,v.cnumero from cliente c,venda v,item_da_venda iv where c.ncodigo = v.ncliente and v.ncodigo =iv.nvenda and iv.npeca = " & CLng(codigoPeca) & " order by ddata"
            reader = selecionarSQL(instrucaoSQL)

            Do While reader.Read()
                ' Declares five slots, 0 to 4, but only slots 0 to 3 are filled.
                Dim linha(4) As String
                linha(0) = reader.Item("ncodigo").ToString
                linha(1) = reader.Item("cfantasia").ToString
                linha(2) = formatarData(reader.Item("ddata").ToString)
                linha(3) = reader.Item("cnumero").ToString
                Grid1.Rows.Add(linha)

            Loop
            reader.Close()

            criarLinhasBranco(Grid1, 10)

        Catch excessao As Exception
            mostrarErro(excessao)

            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()

    End Sub

    Private Sub FrmLocalizarVendaPeca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)

        Limpa_Text(Me)
        formataGrid()

        Me.ActiveControl = Text13

    End Sub
    Private Sub Grid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid1.DoubleClick
        chamarVenda()
    End Sub

    Private Sub Text13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text13.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            eventArgs.Handled = True
            If Text13.Text <> "" Then

                ' An empty result means no part was found, so the message is shown and the grid is
                ' reset. A result of "cancelada" leaves the grid as it was.
                cRetorno = localizarPecaGeral(Text13.Text)

                If (cRetorno <> "") And (cRetorno <> "cancelada") Then
                    analisa_peca(cRetorno)
                Else
                    If cRetorno = "" Then
                        msgReg(Text13)
                        Grid1.Rows.Clear()
                        criarLinhasBranco(Grid1, 10)
                    End If

                End If
            End If

        ElseIf KeyAscii = 39 Then


            ' Key code 39, the apostrophe, is swallowed and never reaches Text13.
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub chamarVenda()

        ' Rows whose sale code in column 0 is empty do not open anything.
        If Grid1.CurrentRow.Cells(0).Value.ToString <> "" Then
            ' The default FrmVendas instance is set before ShowDialog. Disposing it afterwards
            ' means the next access gets a new instance.
            FrmVendas.binclusao = False
            FrmVendas.ncodigo_da_venda = Grid1.CurrentRow.Cells(0).Value.ToString
            FrmVendas.ShowDialog()
            FrmVendas.Dispose()
        End If

    End Sub

End Class
