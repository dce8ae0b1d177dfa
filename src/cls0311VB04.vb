''' <summary>
''' Parses two numeric strings to Double and combines them with an operator chosen by a full-width
''' symbol; failures are reported through pevtError instead of being thrown, and the function then
''' returns 0.
''' </summary>
Public Class cls0311VB04

    '---------------------------------------------------------------------
    '* event declaration of control
    '---------------------------------------------------------------------
    Public Event pevtError(ByVal vintError As Integer, ByVal vstrError As String)   'エラー

    '---------------------------------------------------------------------
    '* function name    : pdblCalc
    '* overview         : 二つの数値を指定された計算で演算する
    '* value1           : vstrNum1  1番目の数値
    '*                  : vstrTerm  計算の種類
    '*                  : vstrNum2  2番目の数値
    '* return value     : 計算結果
    '* explanation      :
    '---------------------------------------------------------------------
    Public Function pdblCalc(ByVal vstrNum1 As String, ByVal vstrNum2 As String, ByVal vstrTerm As String) As Double
        Dim db1 As Double
        Dim db2 As Double

        Try
            db1 = Convert.ToDouble(vstrNum1)
            Try
                db2 = Convert.ToDouble(vstrNum2)
                ' Operators must match the full-width characters exactly, so a half-width "+"
                ' falls to Case Else and raises code 3.
                Select Case vstrTerm
                    Case "＋"
                        pdblCalc = db1 + db2
                    Case "－"
                        pdblCalc = db1 - db2
                    Case "×"
                        pdblCalc = db1 * db2
                    Case "÷"
                        ' Double division never throws, so "5" ÷ "0" returns positive infinity and
                        ' "0" ÷ "0" returns NaN, with no error event.
                        pdblCalc = db1 / db2
                    Case Else
                        RaiseEvent pevtError(3, "演算子を選択してください。")
                End Select
            Catch ex As Exception
                RaiseEvent pevtError(2, "数値を指定してください。")
            End Try
        Catch ex As Exception
            RaiseEvent pevtError(1, "数値を指定してください。")
        End Try
    End Function
End Class
