' Solves a·x = b for indices 1 to n by Gauss-Jordan elimination with full pivoting, in place.
' Callers set NumEq, aMat and bVec, call gaussj, then read aMat (now the inverse) and bVec (now
' the solution). A singular matrix shows a message and stops early with both arrays partly
' reduced.
Namespace FS10PCInterface
Public Class GaussJordan

    Private n As Integer
    Private a(50, 50) As Double
    Private b(50) As Double

    Public Property aMat() As Array
        Get
            Return a
        End Get
        Set(ByVal Value As Array)
            a = Value
        End Set
    End Property

    Public Property bVec() As Array
        Get
            Return b
        End Get
        Set(ByVal Value As Array)
            b = Value
        End Set
    End Property

    Public WriteOnly Property NumEq() As Integer
        Set(ByVal Value As Integer)
            n = Value
        End Set
    End Property

    Public Sub gaussj()
        Dim i, icol, irow, j, k, l, ll As Integer
        Dim big, dum, pivinv As Double
        Dim ipiv(50), indxr(50), indxc(50) As Integer

        ' ipiv(k) counts how often column k has served as pivot; a count above one is reported as
        ' singular below.
        For j = 1 To n
            ipiv(j) = 0
        Next j
        For i = 1 To n
            big = 0
            For j = 1 To n
                If ipiv(j) <> 1 Then
                    For k = 1 To n
                        If ipiv(k) = 0 Then
                            ' Searches unpivoted rows and columns for the largest magnitude.
                            ' Because of >=, a later equal entry wins, and an all-zero remainder
                            ' still picks an entry, so the zero check after the swap catches it.
                            If Math.Abs(a(j, k)) >= big Then
                                big = Math.Abs(a(j, k))
                                irow = j
                                icol = k
                            End If
                        ElseIf ipiv(k) > 1 Then
                            MsgBox("pause 1 in GAUSSJ - singular matrix")
                            Exit Sub
                        End If
                    Next k
                End If
            Next j
            ipiv(icol) = ipiv(icol) + 1
            ' Swaps rows so the pivot lands on the diagonal at (icol, icol); indxr and indxc
            ' record this so the inverse's columns can be put back at the end.
            If (irow <> icol) Then
                For l = 1 To n
                    dum = a(irow, l)
                    a(irow, l) = a(icol, l)
                    a(icol, l) = dum
                Next l
                dum = b(irow)
                b(irow) = b(icol)
                b(icol) = dum
            End If
            indxr(i) = irow
            indxc(i) = icol
            If (a(icol, icol) = 0) Then
                MsgBox("pause 2 in GAUSSJ - singular matrix")
                Exit Sub
            End If
            pivinv = 1 / a(icol, icol)
            ' Setting the diagonal to 1 before scaling leaves pivinv there, building the inverse
            ' inside a.
            a(icol, icol) = 1
            For l = 1 To n
                a(icol, l) = a(icol, l) * pivinv
            Next l
            b(icol) = b(icol) * pivinv
            For ll = 1 To n
                If (ll <> icol) Then
                    dum = a(ll, icol)
                    ' Zeroing first makes this entry end as −dum·pivinv, the inverse's value for
                    ' that position.
                    a(ll, icol) = 0
                    For l = 1 To n
                        a(ll, l) = a(ll, l) - (a(icol, l) * dum)
                    Next l
                    b(ll) = b(ll) - (b(icol) * dum)
                End If
            Next ll
        Next i
        ' Undoes the row interchanges by swapping columns of the inverse in reverse order.
        For l = n To 1 Step -1
            If (indxr(l) <> indxc(l)) Then
                For k = 1 To n
                    dum = a(k, indxr(l))
                    a(k, indxr(l)) = a(k, indxc(l))
                    a(k, indxc(l)) = dum
                Next k
            End If
        Next l
    End Sub

End Class
End Namespace
