' A dialog that edits one row of the config table, the row whose ncodigo matches codigoParametro.
' On load it centres itself and calls mostrarDados, which reads that row into Text2 and keeps
' ctipo in tipoParametro. tipoParametro then decides how Text2 filters keystrokes and how it
' formats the value when focus leaves. CmdOk writes the escaped text back to the same column it
' was read from and closes the form.
Option Strict Off
Option Explicit On

Imports System.Data.Common

Public Class FrmAlterarParametro

    ''' <summary>
    ''' The caller must set this to numeric text before the form loads, because every query converts
    ''' it with CInt. Non-numeric text throws inside each Try and is shown through mostrarErro.
    ''' </summary>
    Public codigoParametro As String
    ''' <summary>
    ''' This is taken from ctipo in mostrarDados. Until then, or for any type other than the four
    ''' handled, Text2 keystrokes and focus loss are not filtered.
    ''' </summary>
    Private tipoParametro As String
    Private reader As DbDataReader
    Private instrucaoSQL As String

    Private Sub mostrarDados()
        ' The reader is reset first so that, if selecionarSQL throws, the Catch does not close a
        ' reader left over from an earlier call.
        reader = Nothing

        Try


            instrucaoSQL = "select * from config where ncodigo = " & CInt(codigoParametro).ToString(System.Globalization.CultureInfo.InvariantCulture)
            reader = ModuloDataBase.selecionarSQL(instrucaoSQL)
            reader.Read()
            If CInt(codigoParametro) <> 64 Then
                Text2.Text = reader!cvalor.ToString
            Else
                Text2.Text = reader!cvalor_adicional.ToString
            End If

            tipoParametro = reader!ctipo.ToString

            reader.Close()

        Catch ex As Exception
            mostrarErro(ex)
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click

        Try

            ' Empty text saves nothing and leaves the dialog open.
            If Text2.Text <> "" Then
                Dim valortext As String

                ' Backslashes are doubled, then quotes: C:\a'b becomes C:\\a''b, which the E''
                ' literal reads back as C:\a'b.
                If Text2.Text.Contains("\") Then
                    valortext = Text2.Text.Replace("\", "\\")
                Else
                    valortext = Text2.Text
                End If

                valortext = valortext.Replace("'", "''")

                ' Parameter 64 keeps its value in cvalor_adicional, not cvalor; this must match
                ' the column read in mostrarDados. Both updates use E'' for the doubled backslashes.
                If CInt(codigoParametro) = 64 Then
                    instrucaoSQL = "update config set cvalor_adicional = E'" & valortext & "' where ncodigo = " & CInt(codigoParametro).ToString(System.Globalization.CultureInfo.InvariantCulture)
                Else
                    instrucaoSQL = "update config set cvalor = E'" & valortext & "' where ncodigo = " & CInt(codigoParametro).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If

                executarSQL(instrucaoSQL)
                ' The form closes only after executarSQL returns; an exception skips this, so the
                ' dialog stays open with the typed text.
                Me.Close()
            End If
        Catch ex As Exception
            ModuloValidacoes.mostrarErro(ex)
        End Try


    End Sub

    Private Sub CmdSair_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSair.Click
        Me.Close()
    End Sub

    Private Sub FrmAlterarParametro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        tratarTeclas(eventArgs)
    End Sub

    Private Sub FrmAlterarParametro_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CentralizaForm(Me)

        mostrarDados()

        ' Text2 gets focus with its text selected, so typing replaces the loaded value.
        Me.ActiveControl = Text2
        Text2.SelectAll()

    End Sub

    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress

        Select Case tipoParametro
            Case "Inteiro"
                tratarTextBox(Text2, 3, eventArgs)
            Case "Moeda"
                tratarTextBox(Text2, 2, eventArgs)
            Case "Real"
                tratarTextBox(Text2, 2, eventArgs)
            Case "Data"
                tratarTextBox(Text2, 1, eventArgs)
        End Select

    End Sub

    Private Sub Text2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Leave
        Select Case tipoParametro
            Case "Inteiro"
                trata_saida_foco(Text2, 3)
            Case "Real"
                trata_saida_foco(Text2, 3)
            Case "Moeda"
                trata_saida_foco(Text2, 2)
            Case "Data"
                trata_saida_foco(Text2, 1)
        End Select
    End Sub
End Class
