Imports System.Reflection

''' <summary>
''' モーダルダイアログが開いたら一度だけ操作する、テスト用のタイマーです。
''' 開いている間はダイアログのメッセージループでTickが発生します。
''' </summary>
Friend Class DialogAnswer
    Implements IDisposable

    Private WithEvents tmrWatch As New Timer With {.Interval = 50}
    Private ReadOnly Match As Func(Of Form, Boolean)
    Private ReadOnly Act As Action(Of Form)
    'ダイアログを操作したかどうか
    Public Answered As Boolean
    '操作中に失敗した検証(ダイアログは閉じて、Disposeで投げ直す)
    Private Failure As Exception

    Public Sub New(ByVal Match As Func(Of Form, Boolean), ByVal Act As Action(Of Form))
        Me.Match = Match
        Me.Act = Act
        ' The timer starts here, so the instance must be created before the click that opens the
        ' dialog, as the tests do with Using.
        tmrWatch.Start()
    End Sub

    Private Sub tmrWatch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWatch.Tick
        ' The main form is open too, so Match must reject it; only visible forms are considered.
        Dim Found As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Match(f))
        If Found Is Nothing Then Exit Sub
        ' Stopped before Act so that later ticks cannot answer a second time.
        tmrWatch.Stop()
        Answered = True
        Try
            Act(Found)
        Catch ex As Exception
            Failure = ex
            ' Closing lets the blocked ShowDialog return; the failure waits for Dispose.
            Found.Close()
        End Try
    End Sub

    'メッセージボックスの本文(Monoの内部フィールド)
    Public Shared Function MessageText(ByVal Box As Form) As String
        Return Box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Box)
    End Function

    'ファイルダイアログにファイル名を入れて決定する
    Public Shared Sub ChooseFile(ByVal Dialog As Form, ByVal FileName As String)
        Dim Boxes As New List(Of Control) From {Dialog}
        Dim i As Integer
        Do While i < Boxes.Count
            ' The list grows while it is scanned, so an index loop walks every nested control
            ' breadth-first.
            Boxes.AddRange(Boxes(i).Controls.Cast(Of Control))
            i += 1
        Loop
        ' First throws when no editable drop-down exists, and Tick then stores that in Failure.
        Boxes.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
        CType(Dialog.AcceptButton, Button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrWatch.Dispose()
        ' Rethrown so that a failure inside Act fails the test when its Using block ends; a dialog
        ' that never opened throws nothing here.
        If Failure IsNot Nothing Then Throw Failure
    End Sub
End Class
