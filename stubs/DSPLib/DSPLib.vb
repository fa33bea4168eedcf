' Stand-in for the third-party DSPLib library (not available here), written for this program.
' Only the members GARVEVEL_APP calls are provided (see Button_DFT_Click and the Math.Round calls).
Imports System.Drawing
Imports System.Linq
Imports System.Numerics
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting

Namespace DSPLib

    Public Class DSP

        Public Class Window
            Public Enum Type
                HFT95
            End Enum

            ' Periodic window of the given length, w(n) = sum_k (-1)^k a_k cos(2*pi*k*n/N), with the
            ' HFT95 flat-top coefficients (Heinzel/Ruediger/Schilling 2002).
            Public Shared Function Coefficients(ByVal windowType As Type, ByVal points As UInteger) As Double()
                Dim a() As Double = {1.0, 1.9383379, 1.3045202, 0.402827, 0.0350665}
                Dim w(CInt(points) - 1) As Double
                For n As Integer = 0 To w.Length - 1
                    Dim z As Double = 2.0 * System.Math.PI * n / points
                    Dim s As Double = 0
                    For k As Integer = 0 To a.Length - 1
                        s += If(k Mod 2 = 0, 1.0, -1.0) * a(k) * System.Math.Cos(k * z)
                    Next
                    w(n) = s
                Next
                Return w
            End Function

            Public Class ScaleFactor
                ' Factor that restores the amplitude of a sine after windowing: 1 / mean(window).
                Public Shared Function Signal(ByVal windowCoefficients() As Double) As Double
                    Return 1.0 / windowCoefficients.Average()
                End Function
            End Class
        End Class

        Public Class Math
            Public Shared Function Multiply(ByVal a() As Double, ByVal b() As Double) As Double()
                Return a.Select(Function(v, i) v * b(i)).ToArray()
            End Function

            Public Shared Function Multiply(ByVal a() As Double, ByVal factor As Double) As Double()
                Return a.Select(Function(v) v * factor).ToArray()
            End Function

            ' Same rounding as System.Math.Round(Double, Integer) (banker's rounding).
            Public Shared Function Round(ByVal value As Double, ByVal digits As Integer) As Double
                Return System.Math.Round(value, digits)
            End Function
        End Class

        Public Class ConvertComplex
            Public Shared Function ToMagnitude(ByVal values() As Complex) As Double()
                Return values.Select(Function(c) c.Magnitude).ToArray()
            End Function
        End Class

        Public Class ConvertMagnitude
            Public Shared Function ToMagnitudeDBV(ByVal magnitude() As Double) As Double()
                Return magnitude.Select(Function(m) 20.0 * System.Math.Log10(m)).ToArray()
            End Function
        End Class

        ' Plain DFT using a twiddle table. The input (inputLength samples) is followed by zeroPadding
        ' zeros, so N = inputLength + zeroPadding. Results are scaled by the number of real samples so
        ' that a windowed sine of amplitude A reads A after multiplying by Window.ScaleFactor.Signal.
        Public Class DFT
            Private mInputLength As Integer
            Private mLength As Integer
            Private mCos() As Double, mSin() As Double

            ' Only the single-sided spectrum is made (fullFrequencyData is False here).
            Public Sub Initialize(ByVal inputLength As UInteger, ByVal zeroPadding As UInteger, ByVal fullFrequencyData As Boolean)
                mInputLength = CInt(inputLength)
                mLength = CInt(inputLength + zeroPadding)
                ReDim mCos(mLength - 1), mSin(mLength - 1)
                For i As Integer = 0 To mLength - 1
                    mCos(i) = System.Math.Cos(2.0 * System.Math.PI * i / mLength)
                    mSin(i) = System.Math.Sin(2.0 * System.Math.PI * i / mLength)
                Next
            End Sub

            ' Single-sided spectrum: N/2+1 bins, non-DC/Nyquist bins doubled.
            Public Function Execute(ByVal timeSeries() As Double) As Complex()
                Dim bins As Integer = mLength \ 2 + 1
                Dim r(bins - 1) As Complex
                For k As Integer = 0 To bins - 1
                    Dim re As Double = 0, im As Double = 0
                    Dim idx As Long = 0
                    For n As Integer = 0 To timeSeries.Length - 1
                        re += timeSeries(n) * mCos(CInt(idx))
                        im -= timeSeries(n) * mSin(CInt(idx))
                        idx += k
                        If idx >= mLength Then idx -= mLength
                    Next
                    Dim scale As Double = 1.0 / mInputLength
                    If k > 0 AndAlso 2 * k <> mLength Then scale *= 2.0
                    r(k) = New Complex(re * scale, im * scale)
                Next
                Return r
            End Function

            ' Bin frequencies k * fs / N for the bins Execute returns.
            Public Function FrequencySpan(ByVal samplingFrequency As Double) As Double()
                Return Enumerable.Range(0, mLength \ 2 + 1).Select(Function(k) k * samplingFrequency / mLength).ToArray()
            End Function
        End Class
    End Class

    Namespace PlotWrapper
        ' A window with one line chart: the title in its caption, the Y label in the legend, the
        ' X label under the chart.
        Public Class Plot
            Private ReadOnly mForm As Form
            Private ReadOnly mChart As Chart
            Private ReadOnly mYLabel As String

            Public Sub New(ByVal title As String, ByVal xLabel As String, ByVal yLabel As String)
                mYLabel = yLabel
                mChart = New Chart With {.Dock = DockStyle.Fill}
                mChart.ChartAreas.Add(New ChartArea With {.Name = "Main"})
                mChart.Legends.Add(New Legend With {.Name = "Legend1"})
                mForm = New Form With {.Text = title, .Width = 800, .Height = 500}
                mForm.Controls.Add(mChart)
                mForm.Controls.Add(New Label With {.Text = xLabel, .Dock = DockStyle.Bottom, .TextAlign = ContentAlignment.MiddleCenter})
            End Sub

            Public Sub PlotData(ByVal y() As Double)
                PlotData(Enumerable.Range(0, y.Length).Select(Function(i) CDbl(i)).ToArray(), y)
            End Sub

            Public Sub PlotData(ByVal x() As Double, ByVal y() As Double)
                Dim s As New Series With {.Name = mYLabel, .ChartType = SeriesChartType.Line, .ChartArea = "Main", .Legend = "Legend1"}
                ' Infinities and NaN (e.g. 20*log10(0)) cannot be drawn; those points are left out.
                For i As Integer = 0 To System.Math.Min(x.Length, y.Length) - 1
                    If Not (Double.IsInfinity(y(i)) OrElse Double.IsNaN(y(i))) Then s.Points.AddXY(x(i), y(i))
                Next
                mChart.Series.Add(s)
            End Sub

            Public Sub Show()
                mForm.Show()
            End Sub
        End Class
    End Namespace

End Namespace
