' Runs a list-based calculator window. Buttons and keys build an expression in txtExpression,
' btnIs passes it to a CalculateFromExpression instance, and each successful result string is
' added once to lstCalculatedExps. The list can be saved to or loaded from Shift_JIS text files,
' one entry per line, either through file dialogs or by dropping a file on the form. Each handler
' that alters the list or its selection then calls lstCalculatedExps_SelectedIndexChanged, which
' enables or disables the list, Sum and Average buttons. Window mode and exit confirmation are
' kept in My.Settings across runs.
Option Explicit On

Imports System.IO

Public Class frmMain

#Region "定数"
    '簡易モード時のウィンドウサイズ
    Public Const ADVANCEWIDTH As Integer = 280
    ''' <summary>
    ''' Both size pairs are applied only by the view-mode handlers: ViewMode 1 uses the ADVANCE pair
    ''' and ViewMode 2 uses the FULL pair.
    ''' </summary>
    Public Const ADVANCEHEIGHT As Integer = 317
    '詳細モード時のウィンドウサイズ
    Public Const FULLWIDTH As Integer = 613
    Public Const FULLHEIGHT As Integer = 347
#End Region

#Region "フィールド"
    '計算を行うクラス
    Private Calculator As New CalculateFromExpression
    '計算が正常に行われたかのフラグ
    Private flgCalculateError As Boolean = False
    '計算不可時に発生した例外が持つエラーメッセージ
    Private CalculateErrorMessage As String
#End Region

    ''' <summary>
    ''' Select with start TextLength and length 0 puts the caret after the last character with
    ''' nothing highlighted, so the next appended character goes to the end; for "12+3" the caret
    ''' lands at index 4.
    ''' </summary>
    Private Sub SetFocus()
        'テキストボックスにフォーカスをセットし、末尾にカーソルを移動する

        'フォーカスセット
        txtExpression.Focus()
        '末尾にカーソルを移動
        txtExpression.Select(txtExpression.TextLength, 0)

    End Sub

#Region "フォームイベント"

    ''' <summary>
    ''' ViewMode 1 or 2 reuses the menu handlers, which resize the window and write the same value
    ''' back to settings; any other value leaves the designer size untouched. The final call runs
    ''' before any list item exists, so it disables the item-clear, clear-all, Sum and Average
    ''' buttons.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '電卓 起動時の初期設定

        '前終了時の表示モードによって処理分岐
        If My.Settings.ViewMode = 1 Then
            '簡易モードで起動
            Call mm_View_Advance_Click(Me, New System.EventArgs)
        ElseIf My.Settings.ViewMode = 2 Then
            '詳細モードで起動
            Call mm_View_Full_Click(Me, New System.EventArgs)
        End If

        '終了前の計算リストが空なので、各ボタンを無効にする
        Call lstCalculatedExps_SelectedIndexChanged(Me, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' When IsExitCheck is True, the close goes ahead only on a Yes from dlgExitCheck; any other
    ''' result sets e.Cancel so the form stays open. When it is False, the form closes without
    ''' asking.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '再度終了確認しないフラグの設定に伴う、確認ダイアログ表示実行

        If My.Settings.IsExitCheck Then
            '再度しないに設定されていない場合

            '終了確認ダイアログを表示
            If dlgExitCheck.ShowDialog() = Windows.Forms.DialogResult.Yes Then

            Else
                '終了キャンセル
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The checkbox is read from the dialog instance after it has closed, so ticking it during the
    ''' last confirmation turns the prompt off for later sessions.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '再度終了確認フラグのユーザー再設定処理

        If dlgExitCheck.chkNextExitCheck.Checked Then
            '再度終了確認チェックボックスにチェックが入っているならば
            'アプリケーション設定値を書き換え。
            My.Settings.IsExitCheck = False
        Else
            '何もしない
        End If

    End Sub

    ''' <summary>
    ''' Only the first dragged path is checked, and EndsWith is case-sensitive here, so "calc.lce"
    ''' gets the Copy effect but "CALC.LCE" leaves the effect at None and DragDrop is not raised for
    ''' it.
    ''' </summary>
    Private Sub frmMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        'ドラッグ＆ドロップ処理
        'イベントの説明では、DragEventArgsクラスのAllowedEffectプロパティで条件分岐させているが、
        '今回の場合は意味がないので、単体のLceファイルのドロップで処理する

        'ファイル以外がドラッグされているならば、何もしない
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Exit Sub

        '開始時、ドラッグされているものがLCEファイルならば、次へ
        If e.Data.GetData(DataFormats.FileDrop)(0).ToString.EndsWith(".lce") Then
            'ドラッグ中のマウスポインタを変える
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    ''' <summary>
    ''' As in DragEnter, only the first path in the drop is read; other files dropped together are
    ''' ignored.
    ''' </summary>
    Private Sub frmMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        'ドラッグした.lceをリストに追加する

        Dim CalculatedExps As List(Of String)

        'LCEファイルの読み込み処理(Function内で、ドロップしたファイル名を取得
        CalculatedExps = Me.ReadLCEFile(e.Data.GetData(DataFormats.FileDrop)(0).ToString)

        ' ReadLCEFile returns an empty list for an empty file and when opening fails, having
        ' already shown its own message, so nothing more is reported here.
        If CalculatedExps.Count = 0 Then
            'LCEファイルに記述がなければ
            Exit Sub
        End If

        'リストボックスに追加
        For Each Exp In CalculatedExps
            ' AddExpressionToList skips entries already in the list, so dropping the same file
            ' twice adds nothing the second time.
            Call AddExpressionToList(Exp)
        Next

        'ボタン等使用制御処理
        Call lstCalculatedExps_SelectedIndexChanged(Me, New System.EventArgs)
    End Sub

#End Region

#Region "メニュー"

#Region "ファイル"

    Private Sub mm_File_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mm_File_Exit.Click
        '終了
        Me.Close()

    End Sub
    ''' <summary>
    ''' The list starts empty so that a cancelled dialog falls through to the loop with nothing to
    ''' add, then still refreshes the buttons and focus.
    ''' </summary>
    Private Sub mm_File_Read_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Open.Click, mm_File_Read.Click
        '計算結果リスト読み込み
        Dim CalculatedExps As New List(Of String)

        'ファイル読み込みダイアログボックスを表示
        Dim dlgFileDialog As New OpenFileDialog

        '開く場所、Filter、インデックスを設定
        dlgFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' The filter string alternates description and pattern separated by "|"; FilterIndex is
        ' one-based, so 1 selects the *.lce pair.
        dlgFileDialog.Filter = "LCE(ListCalculatorExpressions)ファイル (*.lce)|*.lce|すべてのファイル (*.*)|*.*"
        dlgFileDialog.FilterIndex = 1
        dlgFileDialog.Title = "ファイルを開く"

        If dlgFileDialog.ShowDialog() = DialogResult.OK Then
            'ファイル選択処理実行

            'LCEファイルの読み込み処理(Function内で、選択されたファイル名を取得
            CalculatedExps = Me.ReadLCEFile(dlgFileDialog.FileName)

            ' Returning here also skips the button refresh and focus reset below, which does no
            ' harm because the list was not changed.
            If CalculatedExps.Count = 0 Then
                'LCEファイルに記述がなければ
                Exit Sub
            End If

        End If

        'リストボックスに追加
        For Each Exp In CalculatedExps
            ' Entries are skipped when FindStringExact matches an existing item, ignoring case.
            Call AddExpressionToList(Exp)
        Next

        ' Refreshes the button states for the new item count; with no selection, the textbox keeps
        ' its text.
        Call lstCalculatedExps_SelectedIndexChanged(Me, New System.EventArgs)

        Call Me.SetFocus()

    End Sub
    ''' <summary>
    ''' The file is written from the list items in display order, one item per line, which is the
    ''' layout ReadLCEFile reads back line by line.
    ''' </summary>
    Private Sub mm_File_Write_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Write.Click, mm_File_Write.Click
        '計算結果リスト書き出し処理

        'ファイル書込みダイアログを宣言
        Dim dlgFileDialog As New SaveFileDialog
        'フォルダを設定
        dlgFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        '表示するファイルと種類を設定
        dlgFileDialog.Filter = "LCE(ListCalculatorExpressions)ファイル (*.lce)|*.lce|すべてのファイル (*.*)|*.*"
        'デフォルトの種類を設定
        dlgFileDialog.FilterIndex = 1
        'ダイアログボックスのタイトルを設定
        dlgFileDialog.Title = "ファイルを保存"

        'ダイアログを表示
        If dlgFileDialog.ShowDialog() = DialogResult.OK Then
            '決定されたとき

            'LCEファイル書き込みへ羅列
            Dim WriteExpressions As New List(Of String)
            ' The loop variable casts each item to String; in this form, items are added only as
            ' strings through AddExpressionToList.
            For Each Expression As String In Me.lstCalculatedExps.Items
                WriteExpressions.Add(Expression)
            Next

            'LCEファイルに書き込む
            Call Me.WriteLCEFile(dlgFileDialog.FileName, WriteExpressions)

        End If

        Call Me.SetFocus()

    End Sub
#End Region
#Region "オプション"
    ''' <summary>
    ''' The dialog's controls are read only after OK, so Cancel leaves settings and view unchanged.
    ''' A ticked chkExitCheck means the close prompt is turned off, so its inverse is stored in
    ''' IsExitCheck, and the chosen mode is applied at once through the view handlers, which also
    ''' persist it.
    ''' </summary>
    Private Sub mm_File_Option_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_File_Option.Click

        '設定ダイアログを表示
        If dlgOption.ShowDialog() = DialogResult.OK Then
            'OKボタンならば

            '再度終了確認
            If dlgOption.chkExitCheck.Checked = True Then
                'チェックが入っているなら、終了確認フラグFalse
                My.Settings.IsExitCheck = False
            ElseIf dlgOption.chkExitCheck.Checked = False Then
                'チェックが入っていないなら、終了確認フラグTrue
                My.Settings.IsExitCheck = True
            End If

            '既定の起動モード
            If dlgOption.rdbAdvanceMode.Checked = True Then
                '簡易モードならば
                Call mm_View_Advance_Click(Me, New System.EventArgs)
            ElseIf dlgOption.rdbFullMode.Checked = True Then
                '詳細モードならば
                Call mm_View_Full_Click(Me, New System.EventArgs)
            End If

        End If

    End Sub

#End Region
#Region "表示"
    ''' <summary>
    ''' The early exit keeps repeated clicks from resizing the window again. Setting both check
    ''' marks keeps exactly one mode ticked, which the guard in the other handler relies on.
    ''' </summary>
    Private Sub mm_View_Advance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Advance.Click, mm_View_Advance.Click
        '簡易モードで起動
        '既に簡易モードならば、何もしない
        If Me.mm_View_Advance.Checked = True Then Exit Sub

        '簡易モードならば、詳細モードをFalse、簡易モードにチェックを入れ、
        'ウィンドウサイズを小さくする

        'モードチェック
        Me.mm_View_Advance.Checked = True
        Me.mm_View_Full.Checked = False
        'ウィンドウサイズ
        Me.Width = frmMain.ADVANCEWIDTH
        Me.Height = frmMain.ADVANCEHEIGHT
        'アプリケーション設定値を書き換え
        My.Settings.ViewMode = 1

    End Sub

    ''' <summary>
    ''' Mirrors the simple-mode handler: it uses the FULL size pair and stores ViewMode 2, which
    ''' frmMain_Load reads on the next start.
    ''' </summary>
    Private Sub mm_View_Full_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Full.Click, mm_View_Full.Click

        '詳細モードなら、何もしない
        If Me.mm_View_Full.Checked = True Then Exit Sub

        '詳細モードならば、簡易モードをFalse、詳細モードにチェックを入れ、
        'ウィンドウサイズを大きくする

        'モードチェック
        Me.mm_View_Advance.Checked = False
        Me.mm_View_Full.Checked = True
        'ウィンドウサイズ
        Me.Width = frmMain.FULLWIDTH
        Me.Height = frmMain.FULLHEIGHT
        'アプリケーション設定値を書き換え
        My.Settings.ViewMode = 2

    End Sub
#End Region
#Region "ヘルプ"
    Private Sub mm_Help_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mm_Help_About.Click
        'ダイアログを表示し、フォーカス変更
        Call frmAbout.ShowDialog()
        ' After the modal About box closes, focus returns to the expression box with the caret at
        ' the end.
        Call Me.SetFocus()
    End Sub
#End Region

#End Region 'メニュー

#Region "電卓部分"

#Region "入力ボタン"

    '数字、演算記号のボタン
    Private Sub InputButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click, btnPlus.Click, btnMinus.Click, btnMultiply.Click, btnDivide.Click, btnDot.Click, btnRoot.Click

        'テキストボックスに文字を追加
        txtExpression.AppendText(sender.Text)

        'フォーカスセット
        Call SetFocus()

    End Sub

    Private Sub btnAC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAC.Click
        '全てクリアボタン
        txtExpression.Clear()

        'フォーカスセット
        Call SetFocus()

    End Sub

    ''' <summary>
    ''' An empty box returns early because Remove would be called with start index TextLength - 1,
    ''' which is -1.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        'バックボタン

        If txtExpression.TextLength = 0 Then
            'テキストが空ならば
            'フォーカスセット
            Call SetFocus()
            Exit Sub
        End If

        ' Drops the last character: "12+3" has length 4, so Remove(3, 1) gives "12+"; SetFocus
        ' below then places the caret after the shortened text.
        txtExpression.Text = txtExpression.Text.Remove(txtExpression.TextLength - 1, 1)

        'フォーカスセット
        Call SetFocus()

    End Sub

    ''' <summary>
    ''' Chr(Keys.Enter) is Chr(13), the carriage return that Enter produces as a KeyPress character,
    ''' so pressing Enter behaves like the equals button.
    ''' </summary>
    Private Sub frmMain_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        'キー入力イベント

        If e.KeyChar = Chr(Keys.Enter) Then
            '入力されたのがEnterならば、計算ボタンと同じ処理を行う
            Call btnIs_Click(Me, New System.EventArgs)

            ' Marking the key handled stops the carriage return from being passed on for default
            ' processing.
            e.Handled = True
        End If


    End Sub

#End Region '入力ボタン

    ''' <summary>
    ''' Calculate either throws, in which case the exception message replaces the expression and the
    ''' list is untouched, or returns, after which GetCalculatedExpression supplies the string that
    ''' goes to both the list and the textbox.
    ''' </summary>
    Private Sub btnIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIs.Click
        '計算ボタン
        '入力された命令を並び替え、演算する

        Try
            '計算処理へ
            Me.Calculator.Calculate(txtExpression.Text)
        Catch ex As Exception
            '例外(計算不可項目)が発生

            '例外発生によるエラーメッセージの表示
            Me.txtExpression.Text = ex.Message
            '以降の処理は行わない
            Exit Sub
        End Try

        '計算処理が正常終了

        '計算結果をリストに追加し、ボタン等使用制御処理の後で計算結果を表示
        'リストに追加するメソッド内で、計算式とその結果を追加する
        Call AddExpressionToList(Me.Calculator.GetCalculatedExpression)
        ' This refresh enables Sum, Average and clear-all once the first result exists; if an item
        ' is selected, the refresh writes that item into the box, and the next line replaces it
        ' with the new result.
        Call lstCalculatedExps_SelectedIndexChanged(Me, New System.EventArgs)
        Me.txtExpression.Text = Me.Calculator.GetCalculatedExpression

        '計算終了後のフォーカス
        Call Me.SetFocus()

    End Sub

#End Region '電卓部分

#Region "リスト部分"
    '計算結果を解釈したのちの文字列、計算結果の値がはいったデータをリストにセットする
    Private Sub AddExpressionToList(ByVal Expression As String)
        'リストに追加

        If Me.lstCalculatedExps.FindStringExact(Expression) = -1 Then
            'リストにかぶって追加されないので追加する
            Me.lstCalculatedExps.Items.Add(Expression)
        Else
            '既にリストに追加されていれば、変更しない
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' This is also called directly after calculating, loading, dropping, removing and clearing, so
    ''' the buttons follow the current item count and selection.
    ''' </summary>
    Private Sub lstCalculatedExps_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCalculatedExps.SelectedIndexChanged
        '選択状態に応じて各種ボタンを制御し、選択中の計算式を表示する

        '選択項目が無くなったときの各種ボタン類の使用可否
        If lstCalculatedExps.SelectedIndex = -1 Then
            '選択中のインデックスがないならば、削除操作は不可能なので
            btnListItemClear.Enabled = False
        Else
            ' Item removal needs a selection, so btnListItemClear_Click can rely on SelectedIndex
            ' being valid.
            btnListItemClear.Enabled = True
        End If

        'リスト中の項目がない場合の各種ボタン使用可否
        If lstCalculatedExps.Items.Count = 0 Then
            '項目がない時
            btnListAllClear.Enabled = False
            '計算結果で行う各種機能ボタン類
            btnExpsFuncs_Sum.Enabled = False
            ' Disabling Sum and Average on an empty list keeps the average from dividing by a zero
            ' count.
            btnExpsFuncs_Average.Enabled = False
        Else
            btnListAllClear.Enabled = True
            '計算結果で行う各種機能ボタン類
            btnExpsFuncs_Sum.Enabled = True
            ' The display step below cuts the selected item at its first space, so an item "1+2
            ' =3" shows as "1+2", and an item without a space is shown whole.
            btnExpsFuncs_Average.Enabled = True
        End If

        '選択中の項目表示
        If lstCalculatedExps.Items.Count >= 1 And lstCalculatedExps.SelectedIndex <> -1 Then
            '要素が1以上あり、かつ選択中の要素が存在するならば、選択中の要素をtextboxにセット
            'ボタンでリストの操作をする場合もこの勝手に発生するイベントを利用して表示している
            txtExpression.Text = Me.lstCalculatedExps.Items.Item(Me.lstCalculatedExps.SelectedIndex).ToString
            '計算結果は表記の最後に記載されているので、先頭の計算式のみをテキストボックスにいれる(Splitを使って)
            txtExpression.Text = txtExpression.Text.Split(New Char() {" "c})(0)
            '末尾にフォーカスセット
            Call Me.SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' RemoveAt uses the current SelectedIndex, which is valid because this button is enabled only
    ''' while an item is selected; the refresh afterwards disables the buttons that no longer apply.
    ''' </summary>
    Private Sub btnListItemClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListItemClear.Click
        '選択中のアイテムを1つ削除する

        '削除実行
        lstCalculatedExps.Items.RemoveAt(lstCalculatedExps.SelectedIndex)

        'ボタン等使用制御処理
        Call lstCalculatedExps_SelectedIndexChanged(Me, New System.EventArgs)

        '末尾にフォーカスセット
        Call Me.SetFocus()

    End Sub

    ''' <summary>
    ''' After clearing, the refresh sees zero items and no selection, so it disables every list and
    ''' function button.
    ''' </summary>
    Private Sub btnListAllClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListAllClear.Click
        '全て削除

        '全削除実行
        lstCalculatedExps.Items.Clear()

        'ボタン等使用制御処理
        Call lstCalculatedExps_SelectedIndexChanged(Me, New System.EventArgs)

        '末尾にフォーカスセット
        Call Me.SetFocus()

    End Sub

#End Region 'リスト部分

#Region "ファイル操作"
    ''' <summary>
    ''' The file is read as Shift_JIS text with no check of its contents, one line per entry, so
    ''' blank or non-result lines are passed on unchanged and only fail later in Sum and Average.
    ''' </summary>
    Private Function ReadLCEFile(ByVal FileName As String) As List(Of String)
        'LCEファイル読み込み
        'LCEファイルの中身をそのまま読み込む。解釈は読み込んだ側で行う。

        '読み込み結果　を配列にいれる
        Dim CalculatedExps As New List(Of String)

        Try
            Dim sr As New StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift_JIS"))

            ' Peek returns -1 at the end of the stream, so the loop stops after the last line; an
            ' empty file yields an empty list.
            Do While sr.Peek() >= 0
                CalculatedExps.Add(sr.ReadLine())
            Loop

            sr.Close()

        Catch ex As Exception
            ' After an error, the returned list holds whatever lines were read before it.
            MsgBox("LCEファイルの読み込みに失敗しました。", MsgBoxStyle.Critical, "エラー")
        End Try

        Return CalculatedExps

    End Function

    Private Function WriteLCEFile(ByVal FileName As String, ByVal Expressions As List(Of String)) As Boolean
        'ListをLCEファイルに書き込む

        Try
            ' Append is False, so an existing file of that name is overwritten rather than
            ' extended.
            Dim sw As New StreamWriter(FileName, False, System.Text.Encoding.GetEncoding("Shift_JIS"))

            For Each Expression In Expressions
                sw.WriteLine(Expression)
            Next

            sw.Close()

        Catch ex As Exception
            MsgBox("LCEファイルの書き込みに失敗しました。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Function
#End Region 'ファイル操作

#Region "各種機能"
    ''' <summary>
    ''' Each item's value is the text between its first "=" and any next "=", converted with CDbl,
    ''' so "1+2=3" contributes 3. An item with no "=" or a non-numeric tail throws and stops the
    ''' whole sum with a message.
    ''' </summary>
    Private Sub btnExpsFuncs_Sum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpsFuncs_Sum.Click
        '式の計算結果の合計を導く

        Dim SumOfExps As Decimal

        Try
            For Each Exp As String In Me.lstCalculatedExps.Items
                '各式の值を抽出
                SumOfExps += CDbl(Exp.Split(New Char() {"="c})(1))
            Next
        Catch ex As Exception
            '計算結果のない項目(空行など)があれば、合計しない
            MsgBox("計算結果のない項目があるため、合計できません。", MsgBoxStyle.Critical, "エラー")
            ' Leaving here means no partial total is shown.
            Exit Sub
        End Try

        'メッセージボックス表示
        MsgBox(SumOfExps, , "各式計を合計")

    End Sub

    ''' <summary>
    ''' Uses the same extraction as Sum, then divides by the item count; items "1+2=3" and "2*3=6"
    ''' give 9 / 2 = 4.5.
    ''' </summary>
    Private Sub btnExpsFuncs_Average_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpsFuncs_Average.Click
        '計算結果の平均

        Dim SumOfExps As Decimal

        Try
            For Each Exp As String In Me.lstCalculatedExps.Items
                '各式の值を抽出
                SumOfExps += CDbl(Exp.Split(New Char() {"="c})(1))
            Next
        Catch ex As Exception
            '計算結果のない項目(空行など)があれば、平均しない
            MsgBox("計算結果のない項目があるため、平均できません。", MsgBoxStyle.Critical, "エラー")
            Exit Sub
        End Try

        ' Count is at least 1 here because the button is disabled on an empty list.
        SumOfExps = SumOfExps / Me.lstCalculatedExps.Items.Count

        'メッセージボックス表示
        MsgBox(SumOfExps, , "各式計の平均")

    End Sub
#End Region '各種機能


End Class 'frmMain
