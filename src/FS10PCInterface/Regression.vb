' Fits the line y = b(1) + b(2)·x by least squares. BuildMat fills the 2 by 2 normal equations in
' a and b from points 1 to n. Regr hands them to GaussJordan, leaving intercept and slope in b(1)
' and b(2) and the inverse normal matrix in a. The exponential and power subclasses take logs
' before the same steps.
Imports System.Math

Namespace FS10PCInterface
Public Class Regression
    ''' <summary>
    ''' Data points sit at indices 1 to n; index 0 is unused.
    ''' </summary>
    Protected x(100) As Double
    Protected y(100) As Double
    Protected a(50, 50) As Double
    Protected b(50) As Double
    Protected n As Integer

    Public Property xVec() As Array
        Get
            Return x
        End Get
        Set(ByVal Value As Array)
            x = Value
        End Set
    End Property

    Public Property yVec() As Array
        Get
            Return y
        End Get
        Set(ByVal Value As Array)
            y = Value
        End Set
    End Property

    Public Property NumData() As Integer
        Get
            Return n
        End Get
        Set(ByVal Value As Integer)
            n = Value
        End Set
    End Property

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

    Public Overridable Sub Regr()
        Dim GaussJordan As New GaussJordan
        BuildMat()
        GaussJordan.NumEq = 2
        GaussJordan.aMat = a
        GaussJordan.bVec = b
        GaussJordan.gaussj()
        a = GaussJordan.aMat
        b = GaussJordan.bVec
    End Sub

    Public Sub BuildMat()
        ' Builds the matrix used in regression
        Dim i, j, k As Integer
        ' For x = 1, 2, 3 and y = 2, 4, 6, a becomes [3, 6; 6, 14] and b becomes [12, 28]. These
        ' solve to b(1) = 0 and b(2) = 2.
        For i = 1 To 2
            b(i) = 0
            For j = 1 To 2
                If (i + j > 2) Then
                    ' Each sum starts at zero, as after Regr a and b hold the inverse and the
                    ' coefficients.
                    a(i, j) = 0
                    For k = 1 To n
                        a(i, j) = a(i, j) + x(k) ^ (i + j - 2)
                    Next k
                Else
                    ' The (1,1) entry is the sum of x^0 over n points, which is n itself.
                    a(i, j) = n
                End If
            Next j
            For k = 1 To n
                If (i > 1) Then
                    b(i) = b(i) + y(k) * x(k) ^ (i - 1)
                Else
                    b(i) = b(i) + y(k)
                End If
            Next k
        Next i
    End Sub

End Class

End Namespace
