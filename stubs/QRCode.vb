' Stand-in for the QR code members that iTextSharp.LGPLv2.Core lacks (QRCodeWriter, ByteMatrix,
' EncodeHintType), used by ModuloUteisExtratoSAT; the encoding itself is handed to QRCoder.
Imports QRCoder

Namespace Global.iTextSharp.text.pdf.qrcode

    Public Enum EncodeHintType
        ERROR_CORRECTION
    End Enum

    ''' <summary>A grid of pixels, one row per array: 1 is a dark module, 0 is light.</summary>
    Public Class ByteMatrix
        Private ReadOnly linhas As SByte()()

        Public Sub New(ByVal width As Integer, ByVal height As Integer)
            linhas = New SByte(height - 1)() {}
            For y As Integer = 0 To height - 1
                linhas(y) = New SByte(width - 1) {}
            Next
        End Sub

        Public Function GetWidth() As Integer
            Return linhas(0).Length
        End Function

        Public Function GetHeight() As Integer
            Return linhas.Length
        End Function

        Public Function GetArray() As SByte()()
            Return linhas
        End Function
    End Class

    Public Class QRCodeWriter

        ''' <summary>
        ''' Encodes content (error correction L unless hints give a QRCoder ECCLevel under
        ''' ERROR_CORRECTION) and scales the modules, quiet zone included, by the largest whole
        ''' factor that fits width x height, centred. The matrix grows only if one pixel per module
        ''' does not fit.
        ''' </summary>
        Public Function Encode(ByVal content As String, ByVal width As Integer, ByVal height As Integer, ByVal hints As IDictionary(Of EncodeHintType, Object)) As ByteMatrix
            Dim nivel As QRCodeGenerator.ECCLevel = QRCodeGenerator.ECCLevel.L
            If hints IsNot Nothing AndAlso hints.ContainsKey(EncodeHintType.ERROR_CORRECTION) Then nivel = hints(EncodeHintType.ERROR_CORRECTION)

            Using gerador As New QRCodeGenerator(), dados As QRCodeData = gerador.CreateQrCode(content, nivel)
                Dim modulos As List(Of BitArray) = dados.ModuleMatrix
                Dim n As Integer = modulos.Count
                Dim escala As Integer = Math.Max(1, Math.Min(width \ n, height \ n))
                Dim resultado As New ByteMatrix(Math.Max(width, n * escala), Math.Max(height, n * escala))
                Dim linhas As SByte()() = resultado.GetArray()
                Dim margemX As Integer = (linhas(0).Length - n * escala) \ 2
                Dim margemY As Integer = (linhas.Length - n * escala) \ 2

                For y As Integer = 0 To linhas.Length - 1
                    For x As Integer = 0 To linhas(y).Length - 1
                        Dim my As Integer = (y - margemY) \ escala
                        Dim mx As Integer = (x - margemX) \ escala
                        Dim escuro As Boolean = y >= margemY AndAlso x >= margemX AndAlso my < n AndAlso mx < n AndAlso modulos(my)(mx)
                        linhas(y)(x) = If(escuro, CSByte(1), CSByte(0))
                    Next
                Next
                Return resultado
            End Using
        End Function
    End Class

End Namespace
