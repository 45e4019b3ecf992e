' Stand-in for the chart control of System.Windows.Forms.DataVisualization, whose Mono build leaves
' the chart areas without axes and draws nothing. FrmComparativoGraficoVendasPeriodo is its only
' user: it fills one series with a point per period and saves the chart as an image, which the
' report shows. Only the members that form uses are here; the chart is drawn as labelled bars.
Imports System.Collections.ObjectModel
Imports System.Drawing.Imaging

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Only two formats are here, whereas the library's ChartImageFormat also offers others such as
    ''' Jpeg, Gif and Tiff.
    ''' </summary>
    Public Enum ChartImageFormat
        Bmp
        Png
    End Enum

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class TickMark
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Public Property LineColor As Color = Color.Black
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property LabelStyle As New LabelStyle
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property Enabled As Boolean = True
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property CustomProperties As String = ""
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelFormat As String = ""
        Public Property YValues As Double()

        ''' <summary>
        ''' xValue is ignored here; the library's constructor stores it as the point's XValue, a
        ''' property this stub lacks.
        ''' </summary>
        Public Sub New(ByVal xValue As Double, ByVal yValue As Double)
            YValues = {yValue}
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public ReadOnly Property Points As New Collection(Of DataPoint)
    End Class

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        ''' <summary>
        ''' The legends are only held here. SaveImage draws no legend even when Enabled is True,
        ''' whereas the library draws enabled legends.
        ''' </summary>
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New Collection(Of Series)

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>Draws the first series as bars over the first chart area's axes and saves it.</summary>
        Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
            Dim area = ChartAreas(0)
            Dim pontos = Series(0).Points
            Dim maior As Double = Math.Max(1, pontos.Select(Function(p) p.YValues(0)).DefaultIfEmpty(0).Max())
            Using imagem As New Bitmap(Width, Height), g = Graphics.FromImage(imagem), fonte As New Font("Arial", 8)
                g.Clear(Color.White)
                Dim esquerda = 80, topo = 20, base = Height - 40, direita = Width - 20
                Using eixoY As New Pen(area.AxisY.LineColor), grade As New Pen(area.AxisY.MajorGrid.LineColor)
                    For i As Integer = 0 To 4
                        Dim valor = maior * i / 4
                        Dim y = CInt(base - (base - topo) * i / 4)
                        If area.AxisY.MajorGrid.Enabled Then g.DrawLine(grade, esquerda, y, direita, y)
                        g.DrawString(valor.ToString(area.AxisY.LabelStyle.Format), fonte, Brushes.Black, 2, y - 6)
                    Next
                    g.DrawLine(eixoY, esquerda, topo, esquerda, base)
                End Using
                Using eixoX As New Pen(area.AxisX.LineColor)
                    g.DrawLine(eixoX, esquerda, base, direita, base)
                End Using
                Dim largura = (direita - esquerda) / Math.Max(1, pontos.Count)
                For i As Integer = 0 To pontos.Count - 1
                    Dim p = pontos(i)
                    Dim x = CInt(esquerda + largura * i + largura / 4)
                    Dim altura = CInt((base - topo) * p.YValues(0) / maior)
                    g.FillRectangle(Brushes.SteelBlue, x, base - altura, CInt(largura / 2), altura)
                    g.DrawString(p.AxisLabel, fonte, Brushes.Black, x, base + 4)
                    If p.IsValueShownAsLabel Then g.DrawString(p.YValues(0).ToString(p.LabelFormat), fonte, Brushes.Black, x, base - altura - 14)
                Next
                ' Through a stream, so the program's backslash paths reach the file as Mono maps them.
                Using arquivo = Global.System.IO.File.Create(imageFileName)
                    imagem.Save(arquivo, If(format = ChartImageFormat.Png, ImageFormat.Png, ImageFormat.Bmp))
                End Using
            End Using
        End Sub
    End Class

End Namespace
