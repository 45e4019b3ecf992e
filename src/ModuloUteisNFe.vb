''' <summary>
''' String helpers for fixed-format fields: a modulo 11 check digit, zero padding on either side,
''' truncation and number text with two decimals.
''' </summary>
Public Module ModuloUteisNFe

    ''' <summary>
    ''' Weights 2 to 9 are applied from the rightmost digit leftwards, starting again at 2 after 9.
    ''' A remainder of 0 or 1 gives 0; otherwise the digit is 11 minus the remainder. Example: "123"
    ''' gives 3×2 + 2×3 + 1×4 = 16, remainder 5, digit 6. A non-digit character makes Integer.Parse
    ''' throw.
    ''' </summary>
    Public Function calcularModulo11(ByVal sequencia As String) As String
        Dim ret As Integer
        Dim soma As Integer
        Dim peso As Integer = 2
        Dim resto As Integer
        For i As Integer = sequencia.Length - 1 To 0 Step -1
            soma += peso * Integer.Parse(sequencia.Chars(i))
            peso += 1
            If peso > 9 Then
                peso = 2
            End If
        Next
        resto = (soma Mod 11)
        If (resto = 0) Or (resto = 1) Then
            ret = 0
        Else
            ret = 11 - resto
        End If
        Return ret.ToString
    End Function

    ''' <summary>
    ''' Pads on the left up to tamanho. Longer text comes back unchanged, so use cortarTexto as well
    ''' for an exact width.
    ''' </summary>
    Public Function completarComZeros(ByVal texto As String, ByVal tamanho As Integer) As String
        Dim rt As String = texto
        If rt.Length < tamanho Then
            For x As Integer = rt.Length To tamanho - 1
                rt = "0" & rt
            Next
        End If
        Return rt
    End Function

    Public Function completarComZerosDireita(ByVal texto As String, ByVal tamanho As Integer) As String
        Dim rt As String = texto
        If rt.Length < tamanho Then
            For x As Integer = rt.Length To tamanho - 1
                rt = rt & "0"
            Next
        End If
        Return rt
    End Function

    Public Function cortarTexto(ByVal texto As String, ByVal tamanho As Integer) As String
        Dim rt As String = texto
        If texto.Length > tamanho Then
            rt = texto.Substring(0, tamanho)
        End If
        Return rt
    End Function

    Public Function formatarNumero(ByVal valor As String) As String
        ' Two decimals, a leading zero and no grouping, then the comma is swapped for a dot. Under
        ' a comma-decimal locale, 1234,5 becomes "1234.50".
        Return Replace(FormatNumber(valor, 2, TriState.True, TriState.False, TriState.False), ",", ".")
    End Function

    Public Function formatarNumeroVirgula(ByVal valor As String) As String
        Return FormatNumber(valor, 2, TriState.True, TriState.False, TriState.False)
    End Function


End Module
