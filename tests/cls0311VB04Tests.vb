''' <summary>
''' Checks that cls0311VB04.pdblCalc applies each full-width operator to 6 and 2, and that bad input
''' returns 0 while raising pevtError exactly once with the expected code.
''' </summary>
Public Class cls0311VB04Tests

    <Theory>
    <InlineData("＋", 8.0)>
    <InlineData("－", 4.0)>
    <InlineData("×", 12.0)>
    <InlineData("÷", 3.0)>
    Public Sub pdblCalcComputesWithEachOperator(ByVal vstrTerm As String, ByVal vdblExpected As Double)
        ' The operator is the third argument, after both number strings, so this computes 6 ÷ 2 =
        ' 3.
        Assert.Equal(vdblExpected, New cls0311VB04().pdblCalc("6", "2", vstrTerm))
    End Sub

    ' Both numbers wrong raises only code 1; an ASCII "+" is no operator.
    <Theory>
    <InlineData("", "x", "＋", 1)>
    <InlineData("6", "x", "＋", 2)>
    <InlineData("6", "2", "+", 3)>
    Public Sub pevtErrorReportsWrongInputWithResultZero(ByVal vstrNum1 As String, ByVal vstrNum2 As String, ByVal vstrTerm As String, ByVal vintCode As Integer)
        Dim calc As New cls0311VB04
        Dim codes As New List(Of Integer)
        AddHandler calc.pevtError, Sub(vintError, vstrError) codes.Add(vintError)
        Assert.Equal(0.0, calc.pdblCalc(vstrNum1, vstrNum2, vstrTerm))
        ' Comparing the whole list, not just its contents, shows a single event fired per call.
        Assert.Equal({vintCode}, codes)
    End Sub
End Class
