' Converts a numeric amount into Portuguese words followed by a currency name; for example, 1200
' with Reais/Real gives "Um Mil e Duzentos Reais". The integer part is split into six three-digit
' groups, from quadrillions down to units. Each group is spelled from lookup arrays, and the
' groups are joined with commas or "e". The cents are then spelled by a recursive call to the same
' function with Centavos/Centavo and appended.
Imports System.Math

Public Module ModuloExtenso
    '|========================================================================
    '|   Esta função lê o valor de entrada transformando-o em um texto       |
    '|   por extenso com a moeda especificada.                               |
    '|                                                                       |
    '|   ENTRADA:                                                            |
    '|       Valor -> É uma variável double                                  |
    '|       MoedaPlural e MoedaSingular ->                                  |
    '|               É um nome de moeda no plural e singular.               |
    '|               Usado para compor o extenso e adicionado junto          |
    '|               ao número como por exemplo: Reais, Reais/Real,          |
    '|               Dólares, Dólares/Dólar.                                 |
    '|                                                                       |
    '|   SAÍDA:                                                              |
    '|       String -> Texto criado no extenso textual do valor de entrada.  |
    '|                                                                       |
    '|========================================================================
    Public Function extenso(ByVal valor As Double, ByRef MoedaPlural As String, ByRef MoedaSingular As String) As String
        Dim Numero As Short
        Dim strNumero As String

        Dim strUnidade As Object
        Dim strCentena As Object
        Dim strDezena As Object
        Dim strMilhar As Object
        Dim strMilhao As Object

        Dim strValor As String
        Dim strNeg As Boolean
        Dim lngCount As Short
        Extenso = ""
        ' The sign is recorded before taking the absolute value so that "Menos" can be prepended
        ' at the end.
        If valor < 0 Then
            strNeg = True
        Else
            strNeg = False
        End If
        valor = Math.Abs(CDec(valor))
        ' A zero amount returns an empty string, with no currency name and no cents.
        If valor = 0 Then
            Exit Function
        End If

        ' These arrays are indexed directly by digit values: units from 0 to 19, then the tens
        ' digit, then the hundreds digit. Index 0 is empty, so zero digits add no text.
        strUnidade = {"", "Um", "Dois", "Três", "Quatro", "Cinco", "Seis", "Sete", "Oito", "Nove", "Dez", "Onze", "Doze", "Treze", "Quatorze", "Quinze", "Dezesseis", "Dezessete", "Dezoito", "Dezenove"}
        strDezena = {"", "", "Vinte", "Trinta", "Quarenta", "Cinqüenta", "Sessenta", "Setenta", "Oitenta", "Noventa"}
        strCentena = {"", "Cento", "Duzentos", "Trezentos", "Quatrocentos", "Quinhentos", "Seiscentos", "Setecentos", "Oitocentos", "Novecentos"}

        ' Scale arrays are indexed by group position, from 0 for units up to 5 for quadrillions.
        ' strMilhar holds the singular words used when a group equals 1, and strMilhao holds the
        ' plural words.
        strMilhar = {"", " Mil", " Milhão", " Bilhão", " Trilhão", " Quatrilhão"}
        strMilhao = {"", " Mil", " Milhões", " Bilhões", " Trilhões", " Quatrilhões"}
        ' Keeps the zero-padded integer part; for example, 1234.5 becomes "000000000000001234".
        strValor = Microsoft.VisualBasic.Left(Format(valor, New String("0"c, 18) & ".000"), 18)
        ' lngCount takes the values 1, 4, …, 16, and (18 - lngCount) \ 3 maps them to scale
        ' indices 5 down to 0.
        For lngCount = 1 To 18 Step 3
            Numero = CShort(Val(Mid(strValor, lngCount, 3)))

            ' All-zero groups add nothing, so 1000000 yields just "Um Milhão".
            If Numero = 0 Then

            Else

                ' A group of exactly 1 takes the singular scale word, and 100 becomes "Cem"
                ' instead of "Cento"; e.g. 1000 gives "Um Mil".
                If Numero = 1 Then

                    strNumero = "Um" & strMilhar(((18 - lngCount) \ 3))

                Else

                    If Numero = 100 Then

                        strNumero = "Cem" & strMilhao(((18 - lngCount) \ 3))

                    Else

                        ' For 345, this gives "Trezentos", then the remainder 45 adds " e Quarenta
                        ' e Cinco". Comparing with Nothing treats it as an empty string, so " e "
                        ' is added only after a non-empty word.
                        strNumero = strCentena(Numero \ 100)
                        Numero = CShort(Numero Mod 100)

                        If Numero <> 0 And strNumero <> Nothing Then strNumero &= " e "
                        If Numero < 20 Then

                            strNumero &= strUnidade(Numero)

                        Else

                            strNumero &= strDezena(Numero \ 10)
                            Numero = CShort(Numero Mod 10)
                            If Numero <> 0 And strNumero <> Nothing Then strNumero &= " e "
                            strNumero &= strUnidade(Numero)

                        End If
                        strNumero &= strMilhao(((18 - lngCount) \ 3))
                    End If
                End If

                If strNumero <> "" Then
                    If Extenso <> "" Then
                        ' Numero is re-read here because the steps above reduced it.
                        Numero = CShort(Val(Mid(strValor, lngCount, 3)))
                        ' Only the units group, when it is below 100 or a whole hundred, is joined
                        ' with " e ". Other joins use commas; for example, 1250 gives "Um Mil,
                        ' Duzentos e Cinquenta".
                        If lngCount = 16 And (Numero < 100 Or Numero Mod 100 = 0) Then
                            Extenso &= " e "
                        Else
                            Extenso &= ", "
                        End If
                    End If
                    Extenso &= strNumero
                End If
            End If
        Next

        If Extenso <> "" Then
            If strNeg = True Then
                Extenso = "Menos " & Extenso
            End If

            ' The singular currency name is used only when the integer part is exactly 1.
            If Microsoft.VisualBasic.Int(valor) = 1 Then
                Extenso = Extenso & " " & MoedaSingular
            Else
                Extenso = Extenso & " " & MoedaPlural
            End If
        End If

        ' Adding 0.1 absorbs binary error in the fraction. For 2.29, the fraction times 100 is
        ' about 28.9999, which becomes 29.0999 and truncates to 29.
        Numero = CShort(Microsoft.VisualBasic.Int((valor - Microsoft.VisualBasic.Int(valor)) * 100 + 0.1))

        If Numero <> 0 Then
            ' Cents are spelled as a whole number of Centavos; for example, 0.01 gives "Um
            ' Centavo".
            strNumero = extenso(Numero, "Centavos", "Centavo")

            If Extenso <> "" Then Extenso = Extenso & " e "
            ' When there is no integer text, the negative sign is added here instead.
            If Extenso = "" And strNeg = True Then Extenso = "Menos "
            Extenso = Extenso & strNumero
        End If
    End Function
End Module
