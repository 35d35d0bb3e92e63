' Stand-in for SRS1Regression (a vendor's regression component, not the real library): Lowess, a
' locally weighted polynomial regression computed for real, and clsRegression, which the program
' only imports. SetPassword takes the vendor's licence key for the component; any key is accepted.
Imports System.Collections.Generic

Namespace SRS1Regression

    ''' <summary>
    ''' LOWESS: for each x the estimate is the value at x of a polynomial of order FitOrder, fitted by
    ''' weighted least squares to the source points in a window around x, with tricube weights.
    ''' The window holds at least max(MinPointsToUseFraction * n, MinPointsToUseCount, FitOrder + 1)
    ''' points (the nearest ones, or as many on each side when ForceEqualNumSourcePtsOnEachSise), and
    ''' spans at least MinWindowSizeFraction of the X range and at least MinWindowSizeRange in X.
    ''' SigmaAtWindowEnd shapes the weights: the point at the window end gets the weight that a
    ''' Gaussian curve has at that many sigmas from its centre (small: nearly even weights; large:
    ''' the plain tricube, which falls to 0 at the window end).
    ''' </summary>
    Public Class Lowess
        Private mX() As Double = New Double() {}
        Private mY() As Double = New Double() {}
        Private mKey As String = ""

        Public Property FitOrder As Integer = 1
        Public Property SigmaAtWindowEnd As Double = 1.7
        Public Property MinWindowSizeFraction As Double
        Public Property MinWindowSizeRange As Double
        Public Property MinPointsToUseFraction As Double = 0.1
        Public Property MinPointsToUseCount As Integer
        Public Property ForceEqualNumSourcePtsOnEachSise As Boolean

        Public Sub New()
        End Sub

        Public Sub SetPassword(ByVal password As String)
            mKey = password
        End Sub

        ''' <summary>Takes copies of the source points, sorted by X.</summary>
        Public Sub SetSourceData(ByVal X() As Double, ByVal Y() As Double)
            If X.Length <> Y.Length Then Throw New ArgumentException("X and Y must have the same number of points.")
            mX = CType(X.Clone(), Double())
            mY = CType(Y.Clone(), Double())
            Array.Sort(mX, mY)
        End Sub

        Public Function GetLowessEst(ByVal x As Double) As Double
            Dim n As Integer = mX.Length
            If n = 0 Then Throw New InvalidOperationException("Lowess: no source data.")

            ' Points to use.
            Dim q As Integer = CInt(Math.Ceiling(MinPointsToUseFraction * n))
            q = Math.Max(q, MinPointsToUseCount)
            q = Math.Max(q, Math.Max(FitOrder, 0) + 1)
            q = Math.Min(q, n)

            ' p = the first point at or right of x; the window is the index range lo .. hi.
            Dim p As Integer = Array.BinarySearch(mX, x)
            If p < 0 Then p = Not p
            Dim lo, hi As Integer
            If ForceEqualNumSourcePtsOnEachSise Then
                lo = p - q \ 2
                hi = lo + q - 1
                If lo < 0 Then lo = 0 : hi = q - 1
                If hi > n - 1 Then hi = n - 1 : lo = n - q
            Else
                lo = p : hi = p - 1
                Do While hi - lo + 1 < q
                    If lo = 0 Then
                        hi += 1
                    ElseIf hi = n - 1 Then
                        lo -= 1
                    ElseIf x - mX(lo - 1) <= mX(hi + 1) - x Then
                        lo -= 1
                    Else
                        hi += 1
                    End If
                Loop
            End If

            ' Widen to the minimum X span, then take every point within the half-width h.
            Dim h As Double = Math.Max(Math.Abs(x - mX(lo)), Math.Abs(mX(hi) - x))
            Dim minSpan As Double = Math.Max(MinWindowSizeFraction * (mX(n - 1) - mX(0)), MinWindowSizeRange)
            h = Math.Max(h, minSpan / 2)
            Do While lo > 0 AndAlso x - mX(lo - 1) <= h
                lo -= 1
            Loop
            Do While hi < n - 1 AndAlso mX(hi + 1) - x <= h
                hi += 1
            Loop

            ' Tricube weights over a bandwidth H >= h, so that the weight at distance h equals the
            ' Gaussian exp(-s^2/2): (1 - (h/H)^3)^3 = exp(-s^2/2).
            Dim s As Double = SigmaAtWindowEnd
            Dim bandwidth As Double
            If s <= 0 Then
                bandwidth = Double.PositiveInfinity
            Else
                bandwidth = h / Math.Pow(1 - Math.Exp(-s * s / 6), 1.0 / 3.0)
            End If
            Dim m As Integer = hi - lo + 1
            Dim t(m - 1), w(m - 1), yy(m - 1) As Double
            Dim used As Integer = 0
            For i As Integer = 0 To m - 1
                Dim d As Double = mX(lo + i) - x
                Dim u As Double = If(bandwidth > 0, Math.Abs(d) / bandwidth, 0)
                Dim v As Double = 1 - u * u * u
                w(i) = If(u >= 1, 0, v * v * v)
                If h > 0 Then t(i) = d / h Else t(i) = 0
                yy(i) = mY(lo + i)
                If w(i) > 0 Then used += 1
            Next
            If used = 0 Then
                For i As Integer = 0 To m - 1
                    w(i) = 1
                Next
                used = m
            End If

            ' Fit the highest order the points allow; the estimate is the constant term at t = 0.
            Dim order As Integer = Math.Min(Math.Max(FitOrder, 0), used - 1)
            If h = 0 Then order = 0
            Do
                Dim c() As Double = WeightedPolyFit(t, yy, w, order)
                If c IsNot Nothing Then Return c(0)
                order -= 1
            Loop While order >= 0
            Throw New InvalidOperationException("Lowess: the local fit failed.")
        End Function

        ''' <summary>Weighted least squares polynomial of the given order; Nothing when singular.</summary>
        Private Shared Function WeightedPolyFit(ByVal t() As Double, ByVal y() As Double, ByVal w() As Double, ByVal order As Integer) As Double()
            Dim k As Integer = order + 1
            Dim a(k - 1, k) As Double
            Dim pw(2 * order) As Double
            For i As Integer = 0 To t.Length - 1
                If w(i) = 0 Then Continue For
                Dim v As Double = w(i)
                For j As Integer = 0 To 2 * order
                    If j <= order Then a(j, k) += v * y(i)
                    pw(j) += v
                    v *= t(i)
                Next
            Next
            For r As Integer = 0 To k - 1
                For c As Integer = 0 To k - 1
                    a(r, c) = pw(r + c)
                Next
            Next
            ' Gaussian elimination with partial pivoting.
            For col As Integer = 0 To k - 1
                Dim piv As Integer = col
                For r As Integer = col + 1 To k - 1
                    If Math.Abs(a(r, col)) > Math.Abs(a(piv, col)) Then piv = r
                Next
                If Math.Abs(a(piv, col)) < 0.000000000001 * Math.Max(1, Math.Abs(pw(0))) Then Return Nothing
                If piv <> col Then
                    For c As Integer = 0 To k
                        Dim tmp As Double = a(col, c) : a(col, c) = a(piv, c) : a(piv, c) = tmp
                    Next
                End If
                For r As Integer = 0 To k - 1
                    If r = col Then Continue For
                    Dim f As Double = a(r, col) / a(col, col)
                    If f = 0 Then Continue For
                    For c As Integer = col To k
                        a(r, c) -= f * a(col, c)
                    Next
                Next
            Next
            Dim coef(k - 1) As Double
            For r As Integer = 0 To k - 1
                coef(r) = a(r, k) / a(r, r)
            Next
            Return coef
        End Function
    End Class

    ''' <summary>The component's general regression class: imported by the program, no member used.</summary>
    Public Class clsRegression
    End Class

End Namespace
