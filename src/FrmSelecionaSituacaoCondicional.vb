''' <summary>
''' Lets the user pick options and a date range, then hands the whole form to
''' relatorioCondicionaisFuncionario when Command2 is clicked. Loading centers the form, sets both
''' date pickers to today and gives focus to Option1. Command1 just closes the form, and key presses
''' go to tratarTeclas. The public codigoFuncionario and nomeFuncionario fields are open to other
''' code.
''' </summary>
Public Class FrmSelecionaSituacaoCondicional
    Public codigoFuncionario As String
    Public nomeFuncionario As String

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub Command2_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Command2.Click

        relatorioCondicionaisFuncionario(Me)

    End Sub


    Private Sub FrmSelecionaSituacaoCondicional_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub


    Private Sub FrmSelecionaSituacaoCondicional_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CentralizaForm(Me)
        DTPicker1.Value = Today()
        DTPicker2.Value = Today()

        Me.ActiveControl = Option1
    End Sub
End Class
