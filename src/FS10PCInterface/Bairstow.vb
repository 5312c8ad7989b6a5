Namespace FS10PCInterface
''' <summary>
''' Finds the roots of p(0) + p(1)x + ... + p(n)x^n by splitting off quadratic factors x^2 - r*x -
''' s.
''' </summary>
Public Class Bairstow
    Private p(100) As Double ' The polynomial
    Private n As Integer        ' Degree of the polynomial
    Private tol As Double = 0.000001
    Private nlim As Integer = 50 ' iteration limit
    Private r, s As Double       ' current guess
    Private rt(100, 2) As Double  ' roots
    ''' <summary>
    ''' Each brstow call starts the root list again.
    ''' </summary>
    Private count As Integer = 0

    Public Property degree() As Integer  ' Gets the degree.
        Get
            Return n
        End Get
        Set(ByVal Value As Integer)
            n = Value
        End Set
    End Property

    Public Property poly() As Array     ' Gets and sets the polynomial components.
        Get
            Return p
        End Get
        Set(ByVal Value As Array)
            p = Value
        End Set
    End Property

    Public ReadOnly Property roots() As Array  ' Gets the roots of the polynomial.
        Get
            Return rt
        End Get
    End Property

    Public ReadOnly Property NumRoots() As Integer  ' Gets the number of roots.
        Get
            Return count
        End Get
    End Property

    Public Property tolerance() As Double   ' Gets and sets the tolerance.
        Get
            Return tol
        End Get
        Set(ByVal Value As Double)
            tol = Value
        End Set
    End Property

    Public Property iterations() As Integer  ' Gets and sets the iteration limit.
        Get
            Return nlim
        End Get
        Set(ByVal Value As Integer)
            nlim = Value
        End Set
    End Property

    ''' <summary>
    ''' degree is lowered by 2 for each quadratic factor removed.
    ''' </summary>
    Public Sub brstow() ' Calculates the root of the quadratic and reduces the polynomial.
        Dim a(100), b(100), c(100) As Double
        Dim d, tr, ts As Double
        Dim j, m, msp As Integer

        ' initialize the current guess for the root
        ' and store the polynomial in a
        r = 0
        s = 0
        count = 0
        msp = n + 3
        For j = 0 To n
            a(j) = p(j)
        Next j
        m = 0
        While (m <= nlim)
            ' reduce roots by one degree
            For j = 0 To msp - 1
                b(j) = 0
                c(j) = 0
            Next j
            ' calculate the coefficients of the reduced polynomial
            For j = n To 0 Step -1
                b(j) = a(j) + r * b(j + 1) + s * b(j + 2)
                c(j) = b(j) + r * c(j + 1) + s * c(j + 2)
            Next j
            ' calculate the Jacobian determinant
            d = c(2) * c(2) - c(3) * c(1)
            If (d <> 0) Then
                ' Newton's method
                tr = (b(0) * c(3) - b(1) * c(2)) / d
                ts = (b(1) * c(1) - b(0) * c(2)) / d
                r = r + tr
                s = s + ts
                ' r and s are kept, so the search for the next factor starts from the last
                ' factor's values.
                If ((Math.Abs(tr) + Math.Abs(ts)) < tol) Then
                    check_quadratic(1, -r, -s)
                    n = n - 2  ' reduce poly by one quadratic
                    msp = n + 3
                    For j = 0 To msp - 1
                        ' The quotient becomes the polynomial to reduce next.
                        a(j) = b(j + 2)
                    Next j
                    ' are we at the termination stage
                    Select Case n
                        Case 0
                            Exit While
                        Case 1
                            check_quadratic(0, a(1), a(0))
                            Exit While
                        Case 2
                            check_quadratic(a(2), a(1), a(0))
                            Exit While
                    End Select
                    ' After the increment m is 0, so each new factor gets the full nlim
                    ' iterations.
                    m = -1  ' setting m to -1 ensures the loop starts
                End If
            Else
                ' Start over since the latest root is
                ' probably very close to a previous root;
                ' m keeps counting, so a determinant that stays zero (degree 0 or 1) ends at nlim
                r = r + 1.0
                s = s + 1.0
            End If
            m = m + 1
        End While
        If (m > nlim) Then
            MsgBox("Bairstow: iteration count of " & nlim & "exceeded")
        End If
    End Sub

    Private Sub check_quadratic(ByVal a As Double, ByVal b As Double, ByVal c As Double)
        Dim disc, alp, bet, ralp As Double
        ' A leading coefficient near zero is treated as linear, with root -c/b.
        If (Math.Abs(a) < 0.000000000001) Then
            rt(count, 1) = -c / b
            count = count + 1
        Else
            ' With b halved, disc is a quarter of the usual discriminant, and the roots are (-b ±
            ' sqrt(disc))/a.
            b = 0.5 * b
            disc = b * b - a * c
            If (disc > 0) Then
                disc = Math.Sqrt(disc)
                ' Taking the sign of b keeps the sum from cancelling, and the second root comes
                ' from c/ralp. For a = 1, b = -3, c = 2 this gives ralp = 2 and roots 2 and 1.
                ralp = -(b + IIf(b < 0, -disc, disc))
                rt(count, 1) = ralp / a
                count = count + 1
                rt(count, 1) = c / ralp
                count = count + 1
            ElseIf (disc < 0) Then
                ' For a complex pair, the real part goes in column 1 and ± the imaginary part in
                ' column 2.
                alp = -b / a
                bet = Math.Sqrt(-disc) / a
                rt(count, 1) = alp
                rt(count, 2) = bet
                count = count + 1
                rt(count, 1) = alp
                rt(count, 2) = -bet
                count = count + 1
            Else
                ' A double root is stored only once.
                rt(count, 1) = -b / a
                count = count + 1
            End If
        End If
    End Sub


End Class
End Namespace
