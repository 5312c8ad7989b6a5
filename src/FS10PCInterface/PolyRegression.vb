' Fits a polynomial of degree Degree by linear least squares. Regr gives each point unit weight,
' marks every term fitted and calls Lfit, which builds normal equations from the powers of x that
' funcs supplies and solves them with GaussJordan. The resulting coefficients run from b(1) for
' x^0 to b(Degree+1) for x^Degree. Lfit also sets chisq, r2 and StdErr and reorders covar with
' covsrt. EvaluateX evaluates the polynomial, and EvaluateY passes the polynomial minus y to
' Bairstow.
Imports System.Math
Namespace FS10PCInterface
Public Class PolyRegression
    Inherits Regression
    Dim Degree As Integer
    Dim Chisq, r2, StdErr As Double

    ''' <summary>
    ''' Stored in the Integer Degree, so a fractional value is rounded.
    ''' </summary>
    Public Property DegreePoly() As Double
        Get
            Return Degree
        End Get
        Set(ByVal Value As Double)
            Degree = Value
        End Set
    End Property

    ''' <summary>
    ''' Reports only whether chisq is nonzero, not its value; StandardError and Getr2 do the same
    ''' for StdErr and r2.
    ''' </summary>
    Public ReadOnly Property ChiSquare() As Boolean
        Get
            If Chisq <> 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property StandardError() As Boolean
        Get
            If StdErr <> 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property Getr2() As Boolean
        Get
            If r2 <> 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public Overrides Sub Regr()
        ' n and Degree+1 may not exceed 20, the upper index of ysig, FitTerm and covar.
        Dim covar(20, 20) As Double
        Dim FitTerm(20) As Integer
        Dim i As Integer
        Dim ysig(20) As Double
        For i = 1 To n
            ysig(i) = 1
        Next i
        For i = 1 To Degree + 1
            FitTerm(i) = 1
        Next i
        Lfit(x, y, ysig, n, b, FitTerm, Degree, covar, Chisq, r2, StdErr)
    End Sub

    Sub Lfit(ByVal x() As Double, ByVal y() As Double, ByVal xsig() As Double, _
    ByVal ndata As Integer, ByRef b() As Double, ByVal FitTerm() As Integer, _
    ByVal Degree As Integer, ByRef covar(,) As Double, ByRef chisq As Double, _
    ByRef r2 As Double, ByRef StdErr As Double)
        Dim dummy(20), sig2i, sum, sumSqe, sumy2, delta, afunc(20), dof As Double
        Dim dummy_old(20) As Double
        Dim covar_old(20, 20) As Double
        Dim i, j, k, l, m, mfit As Integer
        Dim GaussJordan As New GaussJordan

        ' mfit counts terms with a nonzero FitTerm and sets the size of the system given to
        ' GaussJordan.
        mfit = 0
        'count the number of parameters
        For j = 1 To Degree + 1
            If FitTerm(j) Then mfit = mfit + 1
        Next j
        If mfit = 0 Then 'no parameters to be fitted
            MsgBox("lfit: no parameters to be fitted")
        Else
            'zero the normal matrix (works only with increasing degree)
            For j = 1 To Degree + 1
                For k = 1 To Degree + 1
                    covar(j, k) = 0
                Next k
                dummy(j) = 0
            Next j
            For i = 1 To ndata  ' loop over data
                funcs(x(i), afunc, Degree + 1)
                sum = y(i)
                ' Entered only when some terms are not fitted; Regr marks all terms fitted, so it
                ' skips this block.
                If mfit < Degree + 1 Then  ' subtract "old" parameters
                    For j = 1 To Degree + 1
                        If Not FitTerm(j) Then
                            sum = sum - b(j) * afunc(j)
                        End If
                    Next j
                End If
                ' With the unit weights from Regr, sig2i is 1, making this an unweighted fit.
                sig2i = 1 / xsig(i) ^ 2
                j = 0
                ' Only the lower triangle is filled, packed by fitted-term counters j and k. With
                ' Degree = 2 and FitTerm = 1, 0, 1, term 3 goes to row and column 2, and mfit = 2.
                For l = 1 To Degree + 1 ' build matrix
                    If FitTerm(l) Then
                        delta = afunc(l) * sig2i
                        j = j + 1
                        k = 0
                        For m = 1 To l
                            ' Held terms have no column, so k counts fitted terms only.
                            If FitTerm(m) Then
                                k = k + 1
                                covar(j, k) = covar(j, k) + delta * afunc(m)
                            End If
                        Next m
                        dummy(j) = dummy(j) + sum * delta
                    End If
                Next l
            Next i
            ' Copies the lower triangle into the upper one so GaussJordan gets the full symmetric
            ' matrix.
            For j = 2 To mfit ' reflect matrix
                For k = 1 To j - 1
                    covar(k, j) = covar(j, k)
                Next k
            Next j
            'Save the matrices in case a singular matrix is detected
            dummy_old = dummy
            covar_old = covar

            ' GaussJordan works on these same arrays, so afterwards dummy holds the solution and
            ' covar the inverse of the normal matrix.
            GaussJordan.NumEq = mfit
            GaussJordan.aMat = covar
            GaussJordan.bVec = dummy
            GaussJordan.gaussj()
            covar = GaussJordan.aMat
            dummy = GaussJordan.bVec
            j = 0
            ' Spreads the packed solution back: the j-th fitted term's value goes to b at that
            ' term's own position i.
            For i = 1 To Degree + 1  ' unscramble the fits
                If FitTerm(i) Then
                    j = j + 1
                    b(i) = dummy(j)
                End If
            Next i

            ' compute the chi squared estimates
            chisq = 0
            sumy2 = 0
            ' chisq sums squared residuals (y minus the fitted polynomial at x) divided by xsig;
            ' sumy2 sums y² for the r-square step.
            For i = 1 To ndata
                funcs(x(i), afunc, Degree + 1)
                sum = 0
                For j = 1 To Degree + 1
                    sum = sum + b(j) * afunc(j)
                Next j
                chisq = chisq + ((y(i) - sum) / xsig(i)) ^ 2
                sumy2 = sumy2 + y(i) ^ 2
            Next i

            'r-square
            sum = 0
            For j = 2 To Degree + 1
                sum = sum + b(j) * (dummy_old(j) - covar_old(j, 1) * dummy_old(1) / ndata)
            Next j
            sumSqe = sumy2 - dummy_old(1) ^ 2 / ndata
            delta = sumSqe - sum
            ' One degree of freedom is used per coefficient. With 3 points and Degree 2, dof is 0
            ' and StdErr stays 0.
            dof = ndata - Degree - 1
            r2 = sum / sumSqe
            If dof > 0 Then
                StdErr = (delta / dof) ^ 0.5
            Else
                StdErr = 0
            End If
            ' Passes Degree+1 as the full term count so covsrt can move packed covariances to
            ' their term positions.
            covsrt(covar, Degree + 1, FitTerm, mfit)

        End If
    End Sub

    ''' <summary>
    ''' Fills afunc(1..NumTerms) with successive powers of x by repeated multiplication: x = 2 and
    ''' NumTerms = 3 give 1, 2, 4.
    ''' </summary>
    Sub funcs(ByVal x As Double, ByRef afunc() As Double, ByVal NumTerms As Integer)
        Dim i As Integer

        afunc(1) = 1
        For i = 2 To NumTerms
            afunc(i) = x * afunc(i - 1)
        Next i

    End Sub
    ''' <summary>
    ''' Works in place on covar. It first clears rows and columns past mfit. It then walks terms
    ''' from last to first, swapping each fitted term's row and column from packed index k to its
    ''' own index j.
    ''' </summary>
    Sub covsrt(ByVal covar(,) As Double, ByVal NumTerms As Integer, _
        ByVal FitTerm() As Integer, ByVal mfit As Integer)
        Dim i, j, k As Integer

        For i = mfit + 1 To NumTerms
            For j = 1 To i
                covar(i, j) = 0
                covar(j, i) = 0
            Next j
        Next i

        k = mfit
        For j = NumTerms To 1 Step -1
            If FitTerm(j) Then
                For i = 1 To NumTerms
                    swap(covar(i, k), covar(i, j))
                Next i
                For i = 1 To NumTerms
                    swap(covar(k, i), covar(j, i))
                Next i
                k = k - 1
            End If
        Next j
    End Sub

    Sub swap(ByRef a As Double, ByRef b As Double)
        Dim temp As Double
        temp = a
        a = b
        b = temp
    End Sub

    Sub EvaluateX()
        ' Evaluates any function given a value of x.
        Dim X1, Y1 As Double
        Dim str1 As String
        Dim i As Integer
        Dim afunc(20) As Double

        str1 = InputBox("Interpolation (enter x value)")
        ' Cancel, or text that is not a number, ends the evaluation without a result.
        If Not IsNumeric(str1) Then Exit Sub
        X1 = CDbl(str1)
        funcs(X1, afunc, Degree + 1)
        Y1 = 0
        ' Resets the result to zero.
        For i = 1 To Degree + 1 ' Evaluates the next term.
            ' Sums b(i)·x^(i−1): b = 1, 0, 2 and x = 3 give 1 + 0 + 18 = 19.
            Y1 = Y1 + b(i) * afunc(i)
        Next i
        MsgBox("For x= " + Format(X1, "0.000") + vbNewLine + "y= " + Format(Y1, "0.000"))
    End Sub

    Sub EvaluateY()
        ' Evaluates and displays the roots of a given y
        Dim X1 As String
        Dim str1 As String
        Dim Y1 As Double
        Dim i As Integer

        str1 = ""
        X1 = ""
        Dim NewRegr As New Bairstow

        str1 = InputBox("Interpolation (enter y value)")
        If Not IsNumeric(str1) Then Exit Sub
        Y1 = CDbl(str1)

        ' Coefficients move to Bairstow's zero-based order and y is subtracted from the constant,
        ' so roots are the x where the polynomial equals y. For example, b = −1, 0, 1 and y = 3
        ' give x² − 4, whose roots are 2 and −2.
        NewRegr.degree = Degree
        For i = 0 To Degree + 1
            NewRegr.poly(i) = b(i + 1)
        Next i
        NewRegr.poly(0) = b(1) - Y1
        NewRegr.brstow()

        ' Only roots with zero imaginary part are listed; complex pairs are left out.
        For i = 0 To NewRegr.NumRoots - 1
            If NewRegr.roots(i, 2) = 0 Then
                X1 += "x" & i + 1 & " = " & Format(NewRegr.roots(i, 1), "0.000") & vbCrLf
            End If
        Next i
        MsgBox("For y= " + Format(Y1, "0.000") + vbNewLine + X1)
    End Sub

End Class
End Namespace
