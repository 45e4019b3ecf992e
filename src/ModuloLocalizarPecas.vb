''' <summary>
''' Finds a piece code by barcode, by product, or among the items of a conditional, a sale or a
''' purchase. Each public function builds a SELECT into the shared instrucaoSQL and hands it to
''' analisarPecas, which counts the rows. No rows gives an empty string, one row gives that row's
''' ncodigo, and several rows open FrmLocalizaPeca with the same query so the user picks one.
''' Because instrucaoSQL and reader are module-level state, calls must not overlap.
''' </summary>
Module ModuloLocalizarPecas
    Public Const operacaoCancelada As String = "cancelada"
    Dim instrucaoSQL As String
    Dim reader As Common.DbDataReader
    Public Function localizarPecaGeral(ByRef CodigoDeBarras As String) As String
        ' The barcode is trimmed and its single quotes doubled so it stays inside the literal, and
        ' upper on both sides makes the match case-insensitive, e.g. " ab'1" becomes 'ab''1' and
        ' matches AB'1.
        instrucaoSQL = "select pc.nconsignacao, pc.ncodigo,pc.ddata_ultima_compra," & _
            "m.cnome,sb.cdescricao,cmodelo,ctamanho,ccor,nqtde_atual,cidentificacao,npreco_venda_vista" & _
            " from  subgrupo sb,marca m,produto p,peca pc" & _
            " where sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto" & _
            " and upper(cidentificacao) = upper ('" & Replace(Trim(CodigoDeBarras), "'", "''") & "') order by cmodelo,ctamanho"
        localizarPecaGeral = analisarPecas(instrucaoSQL)
    End Function
    Public Function localizarPecaDevolucaoCondicional(ByRef CodigoDeBarras As String, ByRef codigoDaCondicional As String) As String
        ' Only items of this conditional with ndevolvido = 0 qualify. The ncodigo returned is
        ' ip.ncodigo, the item_da_prova row, not the piece code.
        instrucaoSQL = "select pc.nconsignacao, ip.ncodigo,m.cnome,pc.ddata_ultima_compra,sb.cdescricao,cmodelo,ctamanho,ccor,nqtde_atual,cidentificacao,npreco_venda_vista" & _
            " from  subgrupo sb,marca m,produto p,peca pc,item_da_prova ip" & _
            " where ip.nprova = " & literalSQL(codigoDaCondicional) & " and sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto" & _
            " and pc.ncodigo = ip.npeca and upper(cidentificacao) = upper ('" & Replace(Trim(CodigoDeBarras), "'", "''") & "') and ndevolvido = 0 order by cmodelo,ctamanho"
        localizarPecaDevolucaoCondicional = analisarPecas(instrucaoSQL)
    End Function
    Public Function localizarPecaConsultaProduto(ByRef codigoDoProduto As String) As String
        ' There is no barcode filter here, so a product with two or more pieces always opens the
        ' chooser.
        instrucaoSQL = "select pc.ncodigo,pc.nconsignacao,pc.ddata_ultima_compra,m.cnome,sb.cdescricao,cmodelo,ctamanho,ccor,nqtde_atual,cidentificacao,npreco_venda_vista from" & _
            " subgrupo sb,marca m,produto p,peca pc" & _
            " where sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto" & _
            " and p.ncodigo = " & literalSQL(codigoDoProduto) & " order by cmodelo,ctamanho"
        localizarPecaConsultaProduto = analisarPecas(instrucaoSQL)
    End Function
    Public Function localizarPecaDevolucaoVenda(ByRef CodigoDeBarras As String, ByRef codigoDaVenda As String) As String
        ' An empty barcode lists every item of the sale. Either query aliases the sold quantity
        ' and unit price to nqtde_atual and npreco_venda_vista, matching the column names of the
        ' stock queries, and ncodigo is the item_da_venda row.
        If CodigoDeBarras <> "" Then
            instrucaoSQL = "select pc.nconsignacao,pc.ddata_ultima_compra,iv.ncodigo,m.cnome,sb.cdescricao,cmodelo,ctamanho,ccor,iv.nqtde as nqtde_atual,cidentificacao,nunitario as npreco_venda_vista from subgrupo sb,marca m,produto p,peca pc,item_da_venda iv" & _
                " where sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto and pc.ncodigo = iv.npeca and iv.nvenda = " & literalSQL(codigoDaVenda) & " and upper(cidentificacao) = upper('" & Replace(Trim(CodigoDeBarras), "'", "''") & "') order by cmodelo,ctamanho"
        Else
            instrucaoSQL = "select pc.nconsignacao,pc.ddata_ultima_compra,iv.ncodigo,m.cnome,sb.cdescricao,cmodelo,ctamanho,ccor,iv.nqtde as nqtde_atual,cidentificacao,nunitario as npreco_venda_vista from subgrupo sb,marca m,produto p,peca pc,item_da_venda iv" & _
                " where sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto and pc.ncodigo = iv.npeca and iv.nvenda = " & literalSQL(codigoDaVenda) & " order by cmodelo,ctamanho"
        End If
        localizarPecaDevolucaoVenda = analisarPecas(instrucaoSQL)
    End Function
    Public Function localizarPecaDevolucaoCompra(ByRef CodigoDeBarras As String, ByRef codigoDaCompra As String) As String
        ' This mirrors the sale version for purchase items: an empty barcode lists every item of
        ' the purchase, and ncodigo is the item_da_compra row.
        If CodigoDeBarras <> "" Then
            instrucaoSQL = "select pc.nconsignacao,pc.ddata_ultima_compra,ic.ncodigo,m.cnome,sb.cdescricao,cmodelo,ctamanho,ccor,ic.nqtde as nqtde_atual,cidentificacao,nunitario as npreco_venda_vista from subgrupo sb,marca m,produto p,peca pc,item_da_compra ic" & _
                " where sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto and pc.ncodigo = ic.npeca and ic.ncompra = " & literalSQL(codigoDaCompra) & " and upper(cidentificacao) = upper('" & Replace(Trim(CodigoDeBarras), "'", "''") & "') order by cmodelo,ctamanho"
        Else
            instrucaoSQL = "select pc.nconsignacao,pc.ddata_ultima_compra,ic.ncodigo,m.cnome,sb.cdescricao,cmodelo,ctamanho,ccor,ic.nqtde as nqtde_atual,cidentificacao,nunitario as npreco_venda_vista from subgrupo sb,marca m,produto p,peca pc,item_da_compra ic" & _
                " where sb.ncodigo = nsubgrupo and m.ncodigo = nmarca and p.ncodigo = nproduto and pc.ncodigo = ic.npeca and ic.ncompra = " & literalSQL(codigoDaCompra) & " order by cmodelo,ctamanho"
        End If
        localizarPecaDevolucaoCompra = analisarPecas(instrucaoSQL)
    End Function
    Private Function literalSQL(ByVal valor As String) As String
        ' Wraps the value in quotes and doubles embedded quotes, e.g. 12 becomes '12' and O'Neil
        ' becomes 'O''Neil'.
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function
    Private Function analisarPecas(ByRef sql As String) As String
        ' Reset so the Catch block only closes a reader opened by this call.
        reader = Nothing
        Try
            Dim quantidade As Integer
            Dim codigo As String = ""
            quantidade = 0
            reader = selecionarSQL(sql)
            ' Only the last row's code is kept; the count alone decides whether it is used.
            While reader.Read
                quantidade = quantidade + 1
                codigo = reader("ncodigo").ToString
            End While
            ' The reader is closed before the dialog opens.
            reader.Close()
            If quantidade = 0 Then
                analisarPecas = ""
            ElseIf quantidade = 1 Then
                analisarPecas = codigo
            Else
                ' The default form instance receives the query before ShowDialog, and its
                ' codigoPeca is read after the dialog closes. Dispose makes the next My.Forms
                ' access create a fresh instance.
                My.Forms.FrmLocalizaPeca.instrucaoSQL = sql
                My.Forms.FrmLocalizaPeca.ShowDialog()
                analisarPecas = My.Forms.FrmLocalizaPeca.codigoPeca
                My.Forms.FrmLocalizaPeca.Dispose()
            End If
        Catch ex As Exception
            mostrarErro(ex)
            If Not reader Is Nothing Then
                reader.Close()
            End If
            ' On error the result is Nothing rather than the empty string used for no rows.
            Return Nothing
        End Try
    End Function
End Module
