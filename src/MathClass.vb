''' <summary>
''' Numeric helpers for the cross-correlation and the corrections. Texts are read with the current
''' culture, as the form reads its text boxes.
''' </summary>
Public Class MathClass

#Region "Winkel"
    Public Function Rad(ByVal Grad As Double) As Double
        Return Grad * Math.PI / 180
    End Function

    ''' <summary>
    ''' A negative degree value makes the whole angle negative: "-5", "30", "0" is -5.5°. The sign
    ''' of "-0" counts too.
    ''' </summary>
    Public Function GradRad(ByVal Grad As String, ByVal Minute As String, ByVal Sekunde As String) As Double
        Dim Winkel As Double = Math.Abs(CDbl(Grad)) + CDbl(Minute) / 60 + CDbl(Sekunde) / 3600
        If Grad.Trim().StartsWith("-") Then
            Winkel = -Winkel
        End If
        Return Rad(Winkel)
    End Function

    ''' <summary>
    ''' Right ascension: 15° an hour.
    ''' </summary>
    Public Function StundeRad(ByVal Stunde As String, ByVal Minute As String, ByVal Sekunde As String) As Double
        Return Rad((CDbl(Stunde) + CDbl(Minute) / 60 + CDbl(Sekunde) / 3600) * 15)
    End Function
#End Region

#Region "Statistik"
    Public Function Summe(ByVal werte() As Double) As Double
        Dim s As Double = 0
        For Each w As Double In werte
            s += w
        Next
        Return s
    End Function

    Public Function Mittelwert(ByVal werte() As Double) As Double
        Return Summe(werte) / werte.Length
    End Function

    ''' <summary>
    ''' Row 0 holds x and row 1 holds y, one column per point of x.
    ''' </summary>
    Public Function MatrixErweitern(ByVal x() As Double, ByVal y() As Double) As Double(,)
        Dim Matrix(1, x.GetUpperBound(0)) As Double
        For j As Integer = 0 To x.GetUpperBound(0)
            Matrix(0, j) = x(j)
            Matrix(1, j) = y(j)
        Next
        Return Matrix
    End Function
#End Region

#Region "Spline"
    ''' <summary>
    ''' Natural cubic spline through (x, y), x ascending, evaluated at every xNeu. xAus gets a copy
    ''' of xNeu and yAus the spline's values; both are sized here.
    ''' </summary>
    Public Sub cspline(ByVal x() As Double, ByVal y() As Double, ByVal xNeu() As Double, ByRef xAus() As Double, ByRef yAus() As Double)
        Dim n As Integer = x.GetUpperBound(0)
        Dim h(n) As Double
        Dim M(n) As Double          'zweite Ableitungen, an den Enden 0
        Dim c(n) As Double
        Dim d(n) As Double

        For i As Integer = 0 To n - 1
            h(i) = x(i + 1) - x(i)
        Next

        ' Tridiagonales System für M(1) … M(n - 1), vorwärts eliminieren und rückwärts einsetzen
        For i As Integer = 1 To n - 1
            Dim Diagonale As Double = 2 * (h(i - 1) + h(i)) - h(i - 1) * c(i - 1)
            c(i) = h(i) / Diagonale
            d(i) = (6 * ((y(i + 1) - y(i)) / h(i) - (y(i) - y(i - 1)) / h(i - 1)) - h(i - 1) * d(i - 1)) / Diagonale
        Next
        For i As Integer = n - 1 To 1 Step -1
            M(i) = d(i) - c(i) * M(i + 1)
        Next

        ReDim xAus(xNeu.GetUpperBound(0))
        ReDim yAus(xNeu.GetUpperBound(0))
        For j As Integer = 0 To xNeu.GetUpperBound(0)
            ' Abschnitt k mit x(k) <= xNeu(j) < x(k + 1); außerhalb gilt der Randabschnitt
            Dim k As Integer = Array.BinarySearch(x, xNeu(j))
            If k < 0 Then k = (Not k) - 1
            k = Math.Max(0, Math.Min(k, n - 1))
            Dim t As Double = xNeu(j) - x(k)
            Dim b As Double = (y(k + 1) - y(k)) / h(k) - h(k) * (2 * M(k) + M(k + 1)) / 6
            xAus(j) = xNeu(j)
            yAus(j) = y(k) + b * t + M(k) / 2 * t ^ 2 + (M(k + 1) - M(k)) / (6 * h(k)) * t ^ 3
        Next
    End Sub
#End Region

End Class
