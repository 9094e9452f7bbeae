' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Mono build throws
' NotImplementedException. It holds only what MainForm sets and reads, and paints the first
' series' points as pie slices and the first legend's custom items as coloured lines of text.
Imports System.ComponentModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    Public Enum ChartColorPalette
        None
        Pastel
    End Enum

    Public Enum SeriesChartType
        Pie
    End Enum

    Public Class Area3DStyle
        Public Property Enable3D As Boolean
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BorderWidth As Integer
        Public ReadOnly Property Area3DStyle As New Area3DStyle
    End Class

    Public Class LegendItem
        Public Property Name As String
        Public Property Color As Color
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BorderWidth As Integer
        Public Property ItemColumnSpacing As Integer
        Public Property TextWrapThreshold As Integer
        Public ReadOnly Property CustomItems As New List(Of LegendItem)
    End Class

    Public Class Title
        Public Property Name As String
        Public Property BackColor As Color
    End Class

    Public Class DataPoint
        Public Property YValue As Double
        Public Property Color As Color
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        ''' <summary>Adds a point of the given value and returns it, still without colour.</summary>
        Public Overloads Function Add(ByVal yValue As Double) As DataPoint
            Dim thePoint As New DataPoint With {.YValue = yValue}
            MyBase.Add(thePoint)
            Return thePoint
        End Function
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType
        Public Property IsVisibleInLegend As Boolean = True
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly PastelColors As Color() = {Color.SkyBlue, Color.LimeGreen, Color.MediumOrchid, Color.LightCoral, Color.SteelBlue, Color.YellowGreen, Color.Turquoise, Color.HotPink, Color.Khaki, Color.Tan, Color.DarkSeaGreen, Color.CornflowerBlue, Color.Plum, Color.CadetBlue, Color.PeachPuff, Color.LightSalmon}

        Public Property BorderlineColor As Color
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineWidth As Integer
        Public Property Palette As ChartColorPalette
        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New List(Of Series)
        Public ReadOnly Property Titles As New List(Of Title)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        ''' <summary>
        ''' Both init calls are empty in this stub, so nothing is deferred between them; the real
        ''' Chart uses BeginInit and EndInit to hold off its work until setup is finished.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Gives each point without a colour the palette colour of its position.</summary>
        Public Sub ApplyPaletteColors()
            If Palette = ChartColorPalette.None Then Exit Sub
            For Each theSeries As Series In Series
                For i As Integer = 0 To theSeries.Points.Count - 1
                    If theSeries.Points(i).Color.IsEmpty Then theSeries.Points(i).Color = PastelColors(i Mod PastelColors.Length)
                Next
            Next
            Invalidate()
        End Sub

        ''' <summary>
        ''' ChartType, chart areas, Area3DStyle, titles, the borderline settings and the legend
        ''' entries the real Chart builds from its series are all ignored here, whereas the real
        ''' Chart renders each of them.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Series.Count > 0 Then
                Dim theTotal As Double = Series(0).Points.Sum(Function(p) Math.Max(p.YValue, 0))
                Dim theSide As Integer = Math.Min(ClientSize.Width \ 2, ClientSize.Height) - 8
                If theTotal > 0 AndAlso theSide > 0 Then
                    Dim theAngle As Single = -90
                    For Each thePoint As DataPoint In Series(0).Points
                        Dim theSweep As Single = CSng(Math.Max(thePoint.YValue, 0) / theTotal * 360)
                        Using theBrush As New SolidBrush(thePoint.Color)
                            e.Graphics.FillPie(theBrush, 4, 4, theSide, theSide, theAngle, theSweep)
                        End Using
                        theAngle += theSweep
                    Next
                End If
            End If
            If Legends.Count > 0 Then
                Dim theTop As Single = 4
                For Each theItem As LegendItem In Legends(0).CustomItems
                    Using theBrush As New SolidBrush(theItem.Color)
                        e.Graphics.FillRectangle(theBrush, ClientSize.Width \ 2 + 8, theTop + 2, 12, 12)
                    End Using
                    TextRenderer.DrawText(e.Graphics, theItem.Name, Font, New Point(ClientSize.Width \ 2 + 24, CInt(theTop)), ForeColor)
                    theTop += Font.Height + 2
                Next
            End If
        End Sub
    End Class

End Namespace
