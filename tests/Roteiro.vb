Imports System.Reflection

''' <summary>
''' Plays the user while the program's own code waits in a modal dialog: a timer on the UI thread
''' notes and answers every message box, and hands each form, once, to the step given for its type.
''' </summary>
Public Class Roteiro
    Implements IDisposable

    Public ReadOnly mensagens As New List(Of String)
    Public respostaMensagem As DialogResult = DialogResult.No
    Private ReadOnly passos As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly vistos As New HashSet(Of Form)
    Private ReadOnly falhas As New List(Of Exception)
    Private WithEvents relogio As New Timer With {.Interval = 150}

    Public Sub New()
        relogio.Start()
    End Sub

    Public Function Quando(ByVal nomeDoTipo As String, ByVal passo As Action(Of Form)) As Roteiro
        passos(nomeDoTipo) = passo
        Return Me
    End Function

    Private Sub relogio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles relogio.Tick
        For Each janela As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not janela.Visible OrElse vistos.Contains(janela) Then Continue For
            If janela.GetType().Name = "MessageBoxForm" Then
                vistos.Add(janela)
                mensagens.Add(CStr(janela.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(janela)))
                janela.DialogResult = respostaMensagem
            ElseIf passos.ContainsKey(janela.GetType().Name) Then
                vistos.Add(janela)
                ' Run after this tick returns, so the timer goes on answering the dialogs the step opens.
                ' A step that fails closes its form, so the program's code returns and the test fails.
                Dim passo = passos(janela.GetType().Name)
                janela.BeginInvoke(New Action(Sub()
                    Try
                        passo(janela)
                    Catch ex As Exception
                        falhas.Add(ex)
                        janela.Close()
                    End Try
                End Sub))
            End If
        Next
    End Sub

    ''' <summary>A control of the form by name, wherever it sits.</summary>
    Public Shared Function Controle(Of T As Control)(ByVal janela As Control, ByVal nome As String) As T
        Return CType(janela.Controls.Find(nome, True)(0), T)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        relogio.Stop()
        relogio.Dispose()
        If falhas.Count > 0 Then Throw New AggregateException(falhas)
    End Sub

End Class
