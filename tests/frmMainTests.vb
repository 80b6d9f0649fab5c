Imports System.IO
Imports System.Reflection
Imports System.Text
Imports ListCalculator

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 画面を表示し、利用者と同じようにボタンやメニューを操作して各機能を確かめます。
''' </summary>
Public Class frmMainTests
    Implements IDisposable

    ''' <summary>
    ''' The default settings object is shared with the application's My.Settings, so each test
    ''' resets it, and the assembly turns off parallel runs.
    ''' </summary>
    Private ReadOnly Settings As ListCalculator.My.MySettings = ListCalculator.My.MySettings.Default
    ''' <summary>
    ''' Test LCE files are written in Shift_JIS, and the save test compares bytes, so the form must
    ''' read and write the same encoding.
    ''' </summary>
    Private ReadOnly SJIS As Encoding = Encoding.GetEncoding("Shift_JIS")
    Private frm As frmMain

    Public Sub New()
        ' Full mode and no exit prompt give every test the same width and keep Close from waiting
        ' on a confirmation.
        Settings.ViewMode = 2
        Settings.IsExitCheck = False
        frm = New frmMain
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Reset before Close because a test may set IsExitCheck True, and an unanswered exit
        ' dialog would block here.
        Settings.IsExitCheck = False
        frm.Close()
        frm.Dispose()
    End Sub

    Private Sub Calculate(ByVal Expression As String)
        frm.txtExpression.Text = Expression
        ' Clicking the equals button runs the user's path, so results and error messages both land
        ' in the text box.
        frm.btnIs.PerformClick()
    End Sub

    Private Function History() As String()
        Return frm.lstCalculatedExps.Items.Cast(Of String).ToArray
    End Function

    'Shift_JISで書いた一時LCEファイル
    Private Function LceFile(ByVal ParamArray Lines() As String) As String
        ' A GUID name keeps files apart, and the .lce extension is what the form's drop check
        ' accepts.
        Dim FileName As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".lce")
        File.WriteAllLines(FileName, Lines, SJIS)
        Return FileName
    End Function

    Private Function Drop(ByVal FileName As String) As DragDropEffects
        ' The allowed effect is Copy and Effect starts as None, so only the form's DragEnter
        ' handling can change it.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {FileName}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        ' OnDragEnter is protected, so reflection invokes it; that raises DragEnter on the form as
        ' a real drag would.
        GetType(Control).GetMethod("OnDragEnter", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {e})
        ' A refused drag never drops, so OnDragDrop runs only after DragEnter chose an effect.
        If e.Effect <> DragDropEffects.None Then GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {e})
        Return e.Effect
    End Function

    'クリックで開いたメッセージボックスの本文を読んで閉じる
    Private Function ShownMessage(ByVal Caption As String, ByVal Click As Action) As String
        Dim Message As String = Nothing
        Using Answer As New DialogAnswer(Function(f) f.Text = Caption, Sub(f)
                                                                         Message = DialogAnswer.MessageText(f)
                                                                         f.Close()
                                                                     End Sub)
            ' Click does not return until the timer has read and closed the message box.
            Click()
        End Using
        Return Message
    End Function

    <Fact>
    Public Sub Start_OpensInSavedViewMode()
        ' The constructor's form already loaded with ViewMode 2, so a new one is needed to see
        ' ViewMode 1 applied; Dispose closes the replacement.
        frm.Close()
        Settings.ViewMode = 1
        frm = New frmMain
        frm.Show()
        Assert.Equal(frmMain.ADVANCEWIDTH, frm.Width)
        Assert.True(frm.mm_View_Advance.Checked)
    End Sub

    <Fact>
    Public Sub Calculate_ButtonsAndEnter_ShowResultAndAddOnce()
        frm.btn1.PerformClick()
        frm.btnPlus.PerformClick()
        frm.btn2.PerformClick()
        frm.btnMultiply.PerformClick()
        frm.btnRoot.PerformClick()
        frm.btn9.PerformClick()
        'テキストボックスにEnterの文字メッセージを送る
        GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.txtExpression, {Message.Create(frm.txtExpression.Handle, &H102, New IntPtr(13), IntPtr.Zero)})
        ' √9=3, 2*3=6, 1+6=7, and the result follows " =".
        Assert.Equal("1+2*√9 =7", frm.txtExpression.Text)
        Calculate("1+2*√9")
        ' Though both Enter and the button computed this expression, the history holds it once.
        Assert.Equal({"1+2*√9 =7"}, History())

        Calculate("1++2")
        ' An error message replaces the expression, and nothing is added to the history.
        Assert.Equal("演算子が２つ以上続いています。", frm.txtExpression.Text)
        Assert.Equal(1, frm.lstCalculatedExps.Items.Count)
    End Sub

    <Fact>
    Public Sub Edit_BackDropsLastCharacterAllClearEmptiesAndCtrlXDoesNotExit()
        frm.txtExpression.Text = "12+3"
        'Ctrl+Xはテキストボックスの切り取りに残し、終了のショートカットにしない
        Dim KeyDown As Message = Message.Create(frm.txtExpression.Handle, &H100, New IntPtr(Keys.X), IntPtr.Zero)
        ' False means no form shortcut took Ctrl+X, and the form not being disposed shows it did
        ' not exit.
        Assert.False(GetType(Control).GetMethod("ProcessCmdKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.txtExpression, {KeyDown, Keys.Control Or Keys.X}))
        Assert.False(frm.IsDisposed)
        frm.btnBack.PerformClick()
        Assert.Equal("12+", frm.txtExpression.Text)
        frm.btnAC.PerformClick()
        Assert.Equal("", frm.txtExpression.Text)
        frm.btnBack.PerformClick()
        Assert.Equal("", frm.txtExpression.Text)
    End Sub

    <Fact>
    Public Sub History_SelectRemoveClear_ButtonsFollowTheList()
        Assert.False(frm.btnListAllClear.Enabled Or frm.btnListItemClear.Enabled Or frm.btnExpsFuncs_Sum.Enabled Or frm.btnExpsFuncs_Average.Enabled)
        Calculate("1+2")
        Calculate("3*4")
        Assert.True(frm.btnListAllClear.Enabled And frm.btnExpsFuncs_Sum.Enabled And frm.btnExpsFuncs_Average.Enabled)
        ' Removing a single entry also needs a selection, which the list does not have yet.
        Assert.False(frm.btnListItemClear.Enabled)

        frm.lstCalculatedExps.SelectedIndex = 0
        ' Selecting an entry puts back only its expression: "1+2 =3" loads "1+2".
        Assert.Equal("1+2", frm.txtExpression.Text)
        Assert.True(frm.btnListItemClear.Enabled)
        frm.btnListItemClear.PerformClick()
        Assert.Equal({"3*4 =12"}, History())

        frm.btnListAllClear.PerformClick()
        Assert.Empty(History())
        Assert.False(frm.btnListAllClear.Enabled Or frm.btnExpsFuncs_Sum.Enabled Or frm.btnExpsFuncs_Average.Enabled)
    End Sub

    <Fact>
    Public Sub SumAndAverage_ShowTheResultsInAMessageBox()
        Calculate("1+2")
        Calculate("4*5")
        ' Each box is matched by its caption: the sum is 3+20=23, the average 23/2=11.5.
        Assert.Equal("23", ShownMessage("各式計を合計", AddressOf frm.btnExpsFuncs_Sum.PerformClick))
        Assert.Equal("11.5", ShownMessage("各式計の平均", AddressOf frm.btnExpsFuncs_Average.PerformClick))

        '計算結果のない行を読み込んだ時
        Drop(LceFile("メモ"))
        ' The dropped "メモ" line has no " =" result, so both functions refuse with an error box.
        Assert.Equal("計算結果のない項目があるため、合計できません。", ShownMessage("エラー", AddressOf frm.btnExpsFuncs_Sum.PerformClick))
        Assert.Equal("計算結果のない項目があるため、平均できません。", ShownMessage("エラー", AddressOf frm.btnExpsFuncs_Average.PerformClick))
    End Sub

    <Fact>
    Public Sub Save_WritesEachEntryAsAShiftJisLine()
        ' Saving must reproduce both lines, a label and an expression, exactly as written.
        Dim Source As String = LceFile("合計 =3", "1+2 =3")
        Drop(Source)
        Dim Target As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".lce")
        ' The save dialog is found by its caption and given the target name.
        Using Answer As New DialogAnswer(Function(f) f.Text = "ファイルを保存", Sub(f) DialogAnswer.ChooseFile(f, Target))
            frm.tb_Write.PerformClick()
            Assert.True(Answer.Answered)
        End Using
        ' Equal bytes mean each entry became one Shift_JIS line with the same line endings as
        ' WriteAllLines.
        Assert.Equal(File.ReadAllBytes(Source), File.ReadAllBytes(Target))

        '書き込めない場所(無いフォルダ)を選んだ時
        Using Answer As New DialogAnswer(Function(f) f.Text = "ファイルを保存", Sub(f) DialogAnswer.ChooseFile(f, Path.Combine(Target & ".dir", "x.lce")))
            ' The file dialog's answer and the error box's answer run together, each matching its
            ' own caption; the folder named after Target plus ".dir" does not exist, so writing
            ' fails.
            Assert.Equal("LCEファイルの書き込みに失敗しました。", ShownMessage("エラー", AddressOf frm.tb_Write.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub Open_AddsTheFileLinesToTheHistory()
        ' This entry equals the file's first line, and the expected list shows it only once.
        Calculate("1+2")
        Dim Source As String = LceFile("1+2 =3", "√4 =2")
        Using Answer As New DialogAnswer(Function(f) f.Text = "ファイルを開く", Sub(f) DialogAnswer.ChooseFile(f, Source))
            frm.mm_File_Read.PerformClick()
            Assert.True(Answer.Answered)
        End Using
        Assert.Equal({"1+2 =3", "√4 =2"}, History())
    End Sub

    <Fact>
    Public Sub Drop_TakesLceFilesOnly()
        ' ChangeExtension only alters the path string; the file written keeps its .lce name, and a
        ' refused drop adds nothing.
        Assert.Equal(DragDropEffects.None, Drop(Path.ChangeExtension(LceFile("1 =1"), ".txt")))
        Assert.Empty(History())
        Assert.Equal(DragDropEffects.Copy, Drop(LceFile("計算 =1", "2*3 =6")))
        Assert.Equal({"計算 =1", "2*3 =6"}, History())
        Assert.True(frm.btnExpsFuncs_Sum.Enabled)
    End Sub

    <Fact>
    Public Sub ViewMode_MenuAndToolbarResizeAndRemember()
        frm.mm_View_Advance.PerformClick()
        ' The menu switches to advanced width and saves ViewMode 1; the toolbar button below
        ' selects full width and saves 2.
        Assert.Equal(frmMain.ADVANCEWIDTH, frm.Width)
        Assert.Equal(1, Settings.ViewMode)
        frm.tb_Full.PerformClick()
        Assert.Equal(frmMain.FULLWIDTH, frm.Width)
        Assert.Equal(2, Settings.ViewMode)
    End Sub

    'オプションを開いた時の表示(終了時に確認しない, フルモード)
    Private OptionShown As Boolean()

    'オプションで「終了時に確認しない」と簡易モードを選び、OKかキャンセルを押す
    Private Function AnswerOption(ByVal OK As Boolean) As DialogAnswer
        Return New DialogAnswer(Function(f) TypeOf f Is dlgOption, Sub(f)
                                                                       Dim dlg As dlgOption = f
                                                                       ' Recorded before the changes below, so it shows
                                                                       ' what the dialog loaded from the settings.
                                                                       OptionShown = {dlg.chkExitCheck.Checked, dlg.rdbFullMode.Checked}
                                                                       ' Checked means no exit prompt; advanced mode is
                                                                       ' ViewMode 1.
                                                                       dlg.chkExitCheck.Checked = True
                                                                       dlg.rdbAdvanceMode.Checked = True
                                                                       If OK Then dlg.btnOK.PerformClick() Else dlg.btnCancel.PerformClick()
                                                                   End Sub)
    End Function

    <Fact>
    Public Sub Options_OkAppliesAndCancelKeeps()
        ' IsExitCheck True with ViewMode 2 from the constructor makes the dialog open unchecked
        ' with full mode selected: {False, True}.
        Settings.IsExitCheck = True
        Using Answer = AnswerOption(False)
            frm.mm_File_Option.PerformClick()
            Assert.True(Answer.Answered)
        End Using
        Assert.Equal({False, True}, OptionShown)
        Assert.True(Settings.IsExitCheck)
        Assert.Equal(frmMain.FULLWIDTH, frm.Width)

        Using Answer = AnswerOption(True)
            frm.mm_File_Option.PerformClick()
            Assert.True(Answer.Answered)
        End Using
        Assert.Equal({False, True}, OptionShown)
        Assert.False(Settings.IsExitCheck)
        Assert.Equal(1, Settings.ViewMode)
        Assert.Equal(frmMain.ADVANCEWIDTH, frm.Width)
    End Sub

    'ダイアログの「次回から確認しない」を設定してボタンを押す
    Private Function AnswerExit(ByVal NextExitCheck As Boolean, ByVal Yes As Boolean) As DialogAnswer
        Return New DialogAnswer(Function(f) TypeOf f Is dlgExitCheck, Sub(f)
                                                                          Dim dlg As dlgExitCheck = f
                                                                          dlg.chkNextExitCheck.Checked = NextExitCheck
                                                                          If Yes Then dlg.btnYes.PerformClick() Else dlg.btnNo.PerformClick()
                                                                      End Sub)
    End Function

    <Fact>
    Public Sub Exit_AsksWhileIsExitCheckAndNoKeepsTheWindow()
        Settings.IsExitCheck = True
        Using Answer = AnswerExit(True, False)
            ' Exit from the menu prompts while IsExitCheck is True, and No keeps both the window
            ' and the setting despite the ticked box.
            frm.mm_File_Exit.PerformClick()
            Assert.True(Answer.Answered)
        End Using
        Assert.True(frm.Visible)
        Assert.True(Settings.IsExitCheck)

        Using Answer = AnswerExit(True, True)
            ' Closing the window also prompts, and Yes with the box ticked closes it and turns
            ' IsExitCheck off.
            frm.Close()
            Assert.True(Answer.Answered)
        End Using
        Assert.True(frm.IsDisposed)
        Assert.False(Settings.IsExitCheck)

        frm = New frmMain
        frm.Show()
        Using Answer = AnswerExit(False, True)
            frm.Close()
            ' IsExitCheck is now False, so no prompt appears; the watcher exists only so that a
            ' prompt could not hang the test.
            Assert.False(Answer.Answered)
        End Using
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub About_ShowsNameAndVersionAndCloses()
        Using Answer As New DialogAnswer(Function(f) TypeOf f Is frmAbout, Sub(f)
                                                                               Dim dlg As frmAbout = f
                                                                               Assert.Equal("ListCalculator", dlg.lblTitle.Text)
                                                                               ' Contains, because the label also holds the
                                                                               ' Japanese prefix and every part of
                                                                               ' Version.ToString.
                                                                               Assert.Contains("1.0.0", dlg.lblVersion.Text)
                                                                               dlg.btnOK.PerformClick()
                                                                           End Sub)
            frm.mm_Help_About.PerformClick()
            Assert.True(Answer.Answered)
        End Using
        Calculate("2*3")
        Assert.Equal("2*3 =6", frm.txtExpression.Text)
    End Sub
End Class
