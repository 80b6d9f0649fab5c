Imports ListCalculator

''' <summary>
''' 計算の規則(優先順位、左からの畳み込み、√の表記、エラー)を確かめます。
''' </summary>
Public Class CalculateFromExpressionTests

    ''' <summary>
    ''' xUnit creates a new class instance per test, so each test gets a fresh calculator with no
    ''' remembered expression.
    ''' </summary>
    Private ReadOnly Calculator As New CalculateFromExpression

    <Theory>
    <InlineData("1+2*3", 7)>
    <InlineData("8/4/2", 1)>
    <InlineData("2*3/4-10", -8.5)>
    <InlineData("-2*3+10", 4)>
    Public Sub MultiplyAndDivideFirst_FromTheLeft(ByVal Expression As String, ByVal Expected As Decimal)
        ' In "2*3/4-10", 2*3=6 and 6/4=1.5 come first, then 1.5-10=-8.5; "8/4/2" gives 1 only when
        ' folded from the left as (8/4)/2.
        Assert.Equal(Expected, Calculator.Calculate(Expression))
    End Sub

    <Theory>
    <InlineData("√9", 3)>
    <InlineData("2√4+1", 5)>
    <InlineData("1+2√4", 5)>
    Public Sub RootForms(ByVal Expression As String, ByVal Expected As Decimal)
        ' A number written before √ multiplies the root: "2√4+1" is 2*2+1=5.
        Assert.Equal(Expected, Calculator.Calculate(Expression))
    End Sub

    <Fact>
    Public Sub CalculatedExpression_KeepsTheUsersNotation()
        ' Asking for the calculated expression before any Calculate call throws
        ' ApplicationException.
        Assert.Throws(Of ApplicationException)(Sub() Calculator.GetCalculatedExpression())
        Calculator.Calculate("√16/8")
        ' The stored text keeps √ as typed and appends " =" and the result: √16=4, then 4/8=0.5.
        Assert.Equal("√16/8 =0.5", Calculator.GetCalculatedExpression())
    End Sub

    <Theory>
    <InlineData("", "数値の最後に演算子があります。")>
    <InlineData(".5", "式の先頭に小数点があります。")>
    <InlineData("*2", "式の先頭にプラスかマイナス以外の演算子があります。")>
    <InlineData("1++2", "演算子が２つ以上続いています。")>
    <InlineData("1.+2", "数値の最後に小数点があります。")>
    <InlineData("1+.5", "数値の先頭に小数点があります。")>
    <InlineData("√2√3", "数値の中に√が２つ以上含まれています。")>
    <InlineData("2√+1", "数値の最後に√があります。")>
    <InlineData("1a", "式に不正な文字が含まれています。")>
    <InlineData("5/0", "0で除算をしようとしました。")>
    Public Sub BadExpressions_ThrowTheirMessage(ByVal Expression As String, ByVal Message As String)
        ' Messages must match exactly; an expression that does not throw makes Record.Exception
        ' return Nothing, and the test then fails on .Message.
        Assert.Equal(Message, Record.Exception(Sub() Calculator.Calculate(Expression)).Message)
    End Sub
End Class
