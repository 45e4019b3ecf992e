' Writes the images for a SAT receipt as PNG files in the relatorio folder under the current
' directory: a QR code built from a signature string and a Code 128 barcode of the SAT key. The
' isVenda argument picks either the sale file name or the cancellation file name. gerarQRCode
' stores that choice in the module field venda before the nested BarcodeQRCode class encodes and
' draws the code. It reports the outcome only through conseguiuGerarQrCode.
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Drawing.Imaging
Imports iTextSharp.text.pdf.qrcode


Public Module ModuloUteisExtratoSAT

    Private venda As Boolean
    ''' <summary>
    ''' Ends with the directory separator, so file names are simply appended.
    ''' </summary>
    Private diretorio As String = Path.Combine(Environment.CurrentDirectory, "relatorio") & Path.DirectorySeparatorChar
    ''' <summary>
    ''' Reset to False at the start of each call and set True only after the image file is saved.
    ''' Callers check this flag instead of catching exceptions.
    ''' </summary>
    Public conseguiuGerarQrCode As Boolean

    Public Sub gerarQRCode(ByVal assinaturaQRCode As String, ByVal isVenda As Boolean)
        Try
            conseguiuGerarQrCode = False
            venda = isVenda

            ' Requests 250 by 250 pixels with no encoding hints.
            Dim barcode As New BarcodeQRCode(assinaturaQRCode, 250, 250, Nothing)
            barcode.GetImage()

            conseguiuGerarQrCode = True

        Catch ex As Exception
            conseguiuGerarQrCode = False
        End Try
    End Sub

    Public Sub gerarCodigoBarras(ByVal chaveSat As String, ByVal isVenda As Boolean)
        Dim code As Barcode128 = New Barcode128
        code.Code = chaveSat
        ' iTextSharp draws the barcode as a SkiaSharp image. It is encoded to PNG bytes and
        ' reloaded as a System.Drawing Bitmap so it can be saved with ImageFormat. Unlike
        ' gerarQRCode, failures here pass on to the caller.
        Dim bm As Bitmap = New Bitmap(New MemoryStream(code.CreateDrawingImage(Color.Black, Color.White).Encode(SkiaSharp.SKEncodedImageFormat.Png, 100).ToArray()))

        If isVenda Then
            bm.Save(diretorio & "codigobarras_venda.png", ImageFormat.Png)
        Else
            bm.Save(diretorio & "codigobarras_cancelamento.png", ImageFormat.Png)
        End If
    End Sub

    Private Class BarcodeQRCode
        Private bm As ByteMatrix

        ''' <summary>
        ''' Encoding happens in the constructor, and the resulting module matrix is kept for
        ''' GetImage.
        ''' </summary>
        Public Sub New(ByVal content As String, ByVal width As Integer, ByVal height As Integer, ByVal hints As System.Collections.Generic.IDictionary(Of iTextSharp.text.pdf.qrcode.EncodeHintType, Object))
            Dim writer As New QRCodeWriter
            Me.bm = writer.Encode(content, width, height, hints)
        End Sub

        Private Function GetBitMatrix() As Byte()
            Dim width As Integer = Me.bm.GetWidth
            Dim height As Integer = Me.bm.GetHeight
            Dim rowWidth As Integer = CInt((width + 7) / 8)
            Dim retVal((rowWidth * height) - 1) As Byte
            Dim mArray As SByte()() = Me.bm.GetArray

            For y As Integer = 0 To height - 1
                Dim mRow() As SByte = mArray(y)
                For x As Integer = 0 To width - 1
                    If mRow(x) <> 0 Then
                        Dim offset As Integer = CInt((rowWidth * y) + (x / 8))
                        retVal(offset) = retVal(offset) Or CByte(128 >> (x Mod 8))
                    End If
                Next
            Next
            Return retVal
        End Function

        ''' <summary>
        ''' Draws one pixel per matrix cell (black for a set cell, white otherwise) on a bitmap
        ''' sized to the matrix, then saves it under the name chosen by the module's venda flag.
        ''' </summary>
        Public Sub GetImage()
            Dim aux As SByte()() = bm.GetArray

            Dim imagem As New Bitmap(bm.GetWidth, bm.GetHeight)

            Dim grafico As Graphics = Graphics.FromImage(imagem)

            grafico.Clear(Color.White)

            Dim r, c As Integer

            For r = 0 To aux.Length - 1
                For c = 0 To aux(r).Length - 1
                    If aux(c)(r) <> 0 Then
                        grafico.FillRectangle(Brushes.Black, r, c, 1, 1)
                    Else
                        grafico.FillRectangle(Brushes.White, r, c, 1, 1)
                    End If
                Next
            Next

            If venda Then
                imagem.Save(diretorio & "qrcode_venda.png", ImageFormat.Png)
            Else
                imagem.Save(diretorio & "qrcode_cancelamento.png", ImageFormat.Png)
            End If
        End Sub
    End Class
End Module
