Module ModuloCodigoBarras

    ''' <summary>
    ''' An EAN-13 barcode for the given code (the piece code): the code left-padded with zeros to
    ''' 12 digits, followed by its check digit. For example, 123 gives 0000000001236.
    ''' </summary>
    Function GerarEAN13(ByVal codigo As String) As String
        Dim digitos As String = Trim(codigo).PadLeft(12, "0"c)
        Dim soma As Integer = 0
        ' From the left, odd positions weigh 1 and even positions weigh 3.
        For ni As Integer = 0 To 11
            soma = soma + CInt(digitos.Substring(ni, 1)) * If(ni Mod 2 = 0, 1, 3)
        Next
        Return digitos & ((10 - soma Mod 10) Mod 10).ToString
    End Function

End Module
