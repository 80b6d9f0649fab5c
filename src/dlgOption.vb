''' <summary>
''' Options dialog that refills its controls from My.Settings on every load, showing IsExitCheck
''' inverted and ViewMode 1 or 2 as a radio button; both buttons close it through one handler.
''' </summary>
Public Class dlgOption

    ''' <summary>
    ''' 開くたびに現在の設定を表示するので、変更せずにOKしても何も変わりません。
    ''' </summary>
    Private Sub dlgOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '終了確認しないならチェックを入れる
        chkExitCheck.Checked = Not My.Settings.IsExitCheck
        '現在の表示モードを選択
        rdbAdvanceMode.Checked = (My.Settings.ViewMode = 1)
        ' Any other ViewMode leaves both radio buttons unchecked.
        rdbFullMode.Checked = (My.Settings.ViewMode = 2)
    End Sub

    ''' <summary>
    ''' どちらのボタンもDialogResultを持つので、呼び出し側はOKかキャンセルを受け取ります。
    ''' </summary>
    Private Sub Buttons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnCancel.Click
        Me.Close()
    End Sub
End Class
