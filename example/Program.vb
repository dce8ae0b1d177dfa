' Usage: dotnet run --project example -- NUMBER OPERATOR NUMBER   (operator: ＋ － × ÷)
Module Program
    Sub Main(ByVal args As String())
        Dim calc As New cls0311VB04
        AddHandler calc.pevtError, Sub(vintError, vstrError) Console.WriteLine(vintError & " " & vstrError)
        Console.WriteLine(calc.pdblCalc(args(0), args(2), args(1)))
    End Sub
End Module
