' Fits y = e^b(1)·e^(b(2)x) by fitting a straight line to ln y with the base solver. EvaluateX and
' EvaluateY then use b(1) and b(2) to map x to y and y back to x.
Imports System.Math
Namespace FS10PCInterface
Public Class ExpRegression
    Inherits Regression
    Public Overrides Sub Regr()
        Dim GaussJordan As New GaussJordan
        Dim i As Integer
        For i = 1 To n
            ' Overwrites y in place, so each y must be positive; Log of zero or less is not
            ' finite.
            y(i) = Log(y(i))
        Next i
        BuildMat()
        GaussJordan.NumEq = 2
        GaussJordan.aMat = a
        GaussJordan.bVec = b
        GaussJordan.gaussj()
        a = GaussJordan.aMat
        b = GaussJordan.bVec
    End Sub

    Sub EvaluateX()
        Dim X1, Y1 As Double
        Dim str1 As String
        ' Cancel, or text that is not a number, ends the evaluation without a result.
        str1 = InputBox("Interpolation (enter x value)")
        If Not IsNumeric(str1) Then Exit Sub
        X1 = CDbl(str1)
        Y1 = Exp(b(1)) * Exp(X1 * b(2))
        MsgBox("For x= " + Format(X1, "0.000") + vbNewLine + "y= " + Format(Y1, "0.000"))
    End Sub

    Sub EvaluateY()
        Dim X1, Y1 As Double
        Dim str1 As String
        str1 = InputBox("Interpolation (enter y value)")
        If Not IsNumeric(str1) Then Exit Sub
        Y1 = CDbl(str1)
        ' Inverts the fit: with b(1) = 0 and b(2) = 1, y = e gives x = ln(e / 1) / 1 = 1.
        X1 = Log(Y1 / Exp(b(1))) / b(2)
        MsgBox("For y= " + Format(Y1, "0.000") + vbNewLine + "x= " + Format(X1, "0.000"))
    End Sub
End Class
End Namespace
