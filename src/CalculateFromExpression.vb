''' <summary>
''' Evaluates an arithmetic string containing + - * / and √ (rewritten as R) and returns a Decimal.
''' One pass over the characters splits the text into two parallel lists: numbers in ValList and, in
''' OPList, the operator that precedes each number. Multiplications and divisions are then folded
''' into the value before them, and the remaining signed values are summed. Sum and LastExpression
''' persist after Calculate, so GetCalculatedExpression only returns a result once Calculate has
''' run.
''' </summary>
Public Class CalculateFromExpression
    Private Const PLUS As Int16 = 1
    Private Const MINUS As Int16 = 2
    Private Const MULTIPLY As Int16 = 3
    Private Const DIVIDE As Int16 = 4
    Private Sum As Decimal
    Private LastExpression As String

    ''' <summary>
    ''' 数式を計算する関数です。
    ''' </summary>
    Public Function Calculate(ByVal Expression As String) As Decimal
        Dim ValList As New List(Of Decimal)
        Dim OPList As New List(Of Int16)
        Dim tmpVal As String
        Dim c As Char
        Dim i As Integer

        ' Saved before √ is replaced, so GetCalculatedExpression shows the original text.
        LastExpression = Expression
        ' ルートの表記をRに置換
        Expression = Expression.Replace("√", "R")

        ValList.Clear()
        OPList.Clear()
        Sum = 0

        If Expression.StartsWith(".") Then Throw New _
                ArgumentException("式の先頭に小数点があります。")
        If Expression.StartsWith("*") OrElse Expression.StartsWith("/") Then _
                Throw New ArgumentException("式の先頭にプラスかマイナス以外の演算子" & _
                                            "があります。")

        tmpVal = ""

        ' A leading + gives every number an operator, keeping OPList and ValList the same length
        ' with index k pairing operator k and value k.
        If Not Expression.StartsWith("-") And Not Expression.StartsWith("+") Then _
            Expression = Expression.Insert(0, "+")

        '数式を上から分析していきます
        For Each c In Expression '数式から１文字ずつ検査していきます
            If c = "+" OrElse c = "-" OrElse c = "*" OrElse c = "/" Then '現在の文字が演算子を表す場合
                '数字がなく、不正なら
                If i <> 0 And tmpVal = "" Then Throw New _
                    ArgumentException("演算子が２つ以上続いています。")
                '数字の最後に「.」があるなら
                If tmpVal.EndsWith(".") Then Throw New _
                    ArgumentException("数値の最後に小数点があります。")

                If i <> 0 Then  '文字の区切りに達した場合
                    'ルート計算があれば
                    If tmpVal.IndexOf("R") <> -1 Then
                        If tmpVal.Split("R").Length > 2 Then Throw New _
                        ArgumentException("数値の中に√が２つ以上含まれています。")
                        If tmpVal.EndsWith("R") Then Throw New _
                                    ArgumentException("数値の最後に√があります。")
                        ' A bare √9 gives 3, while 2√9 means 2 times √9, computed as Sqrt(2*2*9) =
                        ' Sqrt(36) = 6.
                        If tmpVal.StartsWith("R") Then
                            tmpVal = Math.Sqrt(tmpVal.Split("R")(1))
                        Else
                            tmpVal = Math.Sqrt(tmpVal.Split("R")(0) * tmpVal.Split("R")(0) * tmpVal.Split("R")(1))
                        End If
                    End If

                    ' The string is converted to Decimal implicitly when it is added.
                    ValList.Add(tmpVal)
                    tmpVal = ""
                End If

                Select Case True
                    Case c = "+" '記号に割り当てられた定数を追加
                        OPList.Add(PLUS)
                    Case c = "-" '記号に割り当てられた定数を追加
                        OPList.Add(MINUS)
                    Case c = "*" '記号に割り当てられた定数を追加
                        OPList.Add(MULTIPLY)
                    Case c = "/"  '記号に割り当てられた定数を追加
                        OPList.Add(DIVIDE)
                End Select
            ElseIf Char.IsNumber(c) OrElse _
                   c = "." OrElse _
                   c = "R" Then '現在の文字が数字の場合
                If tmpVal = "" And c = "." Then Throw New _
                    ArgumentException("数値の先頭に小数点があります。")
                tmpVal = tmpVal & c '数字を保持
            Else
                Throw New ArgumentException("式に不正な文字が含まれています。")
            End If
            i += 1
        Next

        ' An empty buffer here means the expression ended on an operator.
        If tmpVal = "" Then Throw New ArgumentException("数値の最後に演算子があります。")
        '数字の最後に「.」があるなら
        If tmpVal.EndsWith(".") Then Throw New _
            ArgumentException("数値の最後に小数点があります。")

        'ルート演算がある場合
        If tmpVal.IndexOf("R") <> -1 Then
            If tmpVal.Split("R").Length > 2 Then Throw New ArgumentException("数値の中に√が２つ以上含まれています。")
            If tmpVal.EndsWith("R") Then Throw New ArgumentException("数値の最後に√があります。")
            If tmpVal.StartsWith("R") Then
                tmpVal = Math.Sqrt(tmpVal.Split("R")(1))
            Else
                tmpVal = Math.Sqrt(tmpVal.Split("R")(0) * tmpVal.Split("R")(0) * tmpVal.Split("R")(1))
            End If
        End If

        ValList.Add(tmpVal)

        ' 掛け算・割り算があれば優先して計算を行います
        i = 0
        Do
            ' OPList(0) is always + or -, so i-1 is never negative. With 2*3-4, ValList [2,3,4]
            ' and OPList [+,*,-] become [6,4] and [+,-]. i is not advanced after a merge, because
            ' the next operator shifts into position i.
            If OPList(i) = MULTIPLY Then
                ValList(i - 1) *= ValList(i)
                ValList.RemoveAt(i)
                OPList.RemoveAt(i)
            ElseIf OPList(i) = DIVIDE Then
                If ValList(i) = 0 Then Throw New _
                        DivideByZeroException("0で除算をしようとしました。")
                ValList(i - 1) /= ValList(i)
                ValList.RemoveAt(i)
                OPList.RemoveAt(i)
            Else
                i += 1
            End If
        Loop Until i = OPList.Count
        ' After the folding step, only + and - remain and each one signs its paired value. In the
        ' example above, 6-4 gives 2.
        For i = 0 To OPList.Count - 1
            If OPList(i) = PLUS Then
                Sum += ValList(i)
            ElseIf OPList(i) = MINUS Then
                Sum -= ValList(i)
            End If
        Next
        Return Sum
    End Function

    Public Function GetCalculatedExpression() As String
        ' An unset LastExpression also compares equal to "" here.
        If LastExpression = "" Then Throw New ApplicationException("まだ計算が行われていません。")
        Return LastExpression & " =" & Sum.ToString
    End Function
End Class
