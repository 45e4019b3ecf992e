''' <summary>
''' Load fills the month list in calendar order and defaults the period to days 1 to 31 of the
''' current month. Ok checks that both day boxes hold numbers, then builds the query from the month
''' and the two days. It hands that query, with a heading made of "De", the two days and the month
''' name, to relatorioClientesAniversariante.
''' </summary>
Public Class FrmRelClienteAniversariante
    ' Lists the registered clients born in the chosen month, between two days of it, by day.

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        ' Both boxes must hold numbers before CInt runs below, so an empty box shows this message
        ' instead of raising a conversion error.
        If Not IsNumeric(Text1.Text) Or Not IsNumeric(Text2.Text) Then
            MsgBox("Informe os dias do período!", MsgBoxStyle.Information, "Controle de lojas")
            Exit Sub
        End If
        ' relatorioClientesAniversariantes takes the whole query; only whole numbers enter it.
        Dim mes As Integer = Combo1.SelectedIndex + 1
        Dim diaInicial As Integer = CInt(Text1.Text)
        ' A start day above the end day, such as 20 to 10, gives an empty between range, so the
        ' report lists nobody.
        Dim diaFinal As Integer = CInt(Text2.Text)
        ' The left join keeps clients that have no city, and their cidade comes out null; rows are
        ' sorted by day of birth, then by name.
        relatorioClientesAniversariantes("select cliente.ncodigo as codigo, cfantasia as nome, dnascimento as nascimento, cendereco as endereco, cnumero as numero, cbairro as bairro, " &
                                         "cidade.cnome as cidade, cfone as fone_residencia, ccelular as fone_celular, cfone_trabalho as fone_comercial " &
                                         "from cliente left join cidade on cidade.ncodigo = cliente.ncidade where csituacao_registro = 'D' " &
                                         "and extract(month from dnascimento) = " & mes & " and extract(day from dnascimento) between " & diaInicial & " and " & diaFinal &
                                         " order by extract(day from dnascimento), cfantasia",
                                         "De " & diaInicial & " a " & diaFinal & " de " & Combo1.Text)
    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        tratarTextBox(Text1, 3, eventArgs)
    End Sub

    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
        tratarTextBox(Text2, 3, eventArgs)
    End Sub

    Private Sub FrmRelClienteAniversariante_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmRelClienteAniversariante_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        For ni As Integer = 1 To 12
            Combo1.Items.Add(StrConv(MonthName(ni), VbStrConv.ProperCase))
        Next
        ' Today.Month runs from 1 to 12, and subtracting 1 turns it into the zero-based index of
        ' that month in the list.
        Combo1.SelectedIndex = Today.Month - 1
        Text1.Text = "1"
        ' An end of 31 covers the last day of any month, since days a month lacks simply match no
        ' birth date.
        Text2.Text = "31"
    End Sub
End Class
