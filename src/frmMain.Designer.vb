<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpNewCalculate = New System.Windows.Forms.GroupBox
        Me.btnRoot = New System.Windows.Forms.Button
        Me.btnPlus = New System.Windows.Forms.Button
        Me.btnMultiply = New System.Windows.Forms.Button
        Me.btnIs = New System.Windows.Forms.Button
        Me.btn6 = New System.Windows.Forms.Button
        Me.btn5 = New System.Windows.Forms.Button
        Me.btnDot = New System.Windows.Forms.Button
        Me.btn4 = New System.Windows.Forms.Button
        Me.btn9 = New System.Windows.Forms.Button
        Me.btn0 = New System.Windows.Forms.Button
        Me.btnDivide = New System.Windows.Forms.Button
        Me.btnMinus = New System.Windows.Forms.Button
        Me.btn1 = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn8 = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnAC = New System.Windows.Forms.Button
        Me.btn7 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtExpression = New System.Windows.Forms.TextBox
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.mm_File = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_File_Read = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_File_Write = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mm_File_Option = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mm_File_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_View = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_View_Advance = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_View_Full = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_Help_About = New System.Windows.Forms.ToolStripMenuItem
        Me.lstCalculatedExps = New System.Windows.Forms.ListBox
        Me.grpCalculatedExps = New System.Windows.Forms.GroupBox
        Me.btnListItemClear = New System.Windows.Forms.Button
        Me.btnListAllClear = New System.Windows.Forms.Button
        Me.ToolBar = New System.Windows.Forms.ToolStrip
        Me.tb_Open = New System.Windows.Forms.ToolStripButton
        Me.tb_Write = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tb_Advance = New System.Windows.Forms.ToolStripButton
        Me.tb_Full = New System.Windows.Forms.ToolStripButton
        Me.grpExpressionsFunctions = New System.Windows.Forms.GroupBox
        Me.btnExpsFuncs_Sum = New System.Windows.Forms.Button
        Me.btnExpsFuncs_Average = New System.Windows.Forms.Button
        Me.grpNewCalculate.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.grpCalculatedExps.SuspendLayout()
        Me.ToolBar.SuspendLayout()
        Me.grpExpressionsFunctions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpNewCalculate
        '
        Me.grpNewCalculate.Controls.Add(Me.btnRoot)
        Me.grpNewCalculate.Controls.Add(Me.btnPlus)
        Me.grpNewCalculate.Controls.Add(Me.btnMultiply)
        Me.grpNewCalculate.Controls.Add(Me.btnIs)
        Me.grpNewCalculate.Controls.Add(Me.btn6)
        Me.grpNewCalculate.Controls.Add(Me.btn5)
        Me.grpNewCalculate.Controls.Add(Me.btnDot)
        Me.grpNewCalculate.Controls.Add(Me.btn4)
        Me.grpNewCalculate.Controls.Add(Me.btn9)
        Me.grpNewCalculate.Controls.Add(Me.btn0)
        Me.grpNewCalculate.Controls.Add(Me.btnDivide)
        Me.grpNewCalculate.Controls.Add(Me.btnMinus)
        Me.grpNewCalculate.Controls.Add(Me.btn1)
        Me.grpNewCalculate.Controls.Add(Me.btn3)
        Me.grpNewCalculate.Controls.Add(Me.btn2)
        Me.grpNewCalculate.Controls.Add(Me.btn8)
        Me.grpNewCalculate.Controls.Add(Me.btnBack)
        Me.grpNewCalculate.Controls.Add(Me.btnAC)
        Me.grpNewCalculate.Controls.Add(Me.btn7)
        Me.grpNewCalculate.Controls.Add(Me.Label1)
        Me.grpNewCalculate.Controls.Add(Me.txtExpression)
        Me.grpNewCalculate.Location = New System.Drawing.Point(12, 54)
        Me.grpNewCalculate.Name = "grpNewCalculate"
        Me.grpNewCalculate.Size = New System.Drawing.Size(250, 224)
        Me.grpNewCalculate.TabIndex = 0
        Me.grpNewCalculate.TabStop = False
        Me.grpNewCalculate.Text = "新規計算"
        '
        'btnRoot
        '
        Me.btnRoot.ForeColor = System.Drawing.Color.Red
        Me.btnRoot.Location = New System.Drawing.Point(188, 195)
        Me.btnRoot.Name = "btnRoot"
        Me.btnRoot.Size = New System.Drawing.Size(54, 23)
        Me.btnRoot.TabIndex = 14
        Me.btnRoot.Text = "√"
        Me.btnRoot.UseVisualStyleBackColor = True
        '
        'btnPlus
        '
        Me.btnPlus.ForeColor = System.Drawing.Color.Red
        Me.btnPlus.Location = New System.Drawing.Point(188, 166)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(54, 23)
        Me.btnPlus.TabIndex = 14
        Me.btnPlus.Text = "+"
        Me.btnPlus.UseVisualStyleBackColor = True
        '
        'btnMultiply
        '
        Me.btnMultiply.ForeColor = System.Drawing.Color.Red
        Me.btnMultiply.Location = New System.Drawing.Point(188, 108)
        Me.btnMultiply.Name = "btnMultiply"
        Me.btnMultiply.Size = New System.Drawing.Size(54, 23)
        Me.btnMultiply.TabIndex = 16
        Me.btnMultiply.Text = "*"
        Me.btnMultiply.UseVisualStyleBackColor = True
        '
        'btnIs
        '
        Me.btnIs.ForeColor = System.Drawing.Color.Red
        Me.btnIs.Location = New System.Drawing.Point(128, 166)
        Me.btnIs.Name = "btnIs"
        Me.btnIs.Size = New System.Drawing.Size(54, 23)
        Me.btnIs.TabIndex = 19
        Me.btnIs.Text = "="
        Me.btnIs.UseVisualStyleBackColor = True
        '
        'btn6
        '
        Me.btn6.ForeColor = System.Drawing.Color.Blue
        Me.btn6.Location = New System.Drawing.Point(128, 108)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(54, 23)
        Me.btn6.TabIndex = 10
        Me.btn6.Text = "6"
        Me.btn6.UseVisualStyleBackColor = True
        '
        'btn5
        '
        Me.btn5.ForeColor = System.Drawing.Color.Blue
        Me.btn5.Location = New System.Drawing.Point(68, 108)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(54, 23)
        Me.btn5.TabIndex = 9
        Me.btn5.Text = "5"
        Me.btn5.UseVisualStyleBackColor = True
        '
        'btnDot
        '
        Me.btnDot.ForeColor = System.Drawing.Color.Blue
        Me.btnDot.Location = New System.Drawing.Point(68, 166)
        Me.btnDot.Name = "btnDot"
        Me.btnDot.Size = New System.Drawing.Size(54, 23)
        Me.btnDot.TabIndex = 18
        Me.btnDot.Text = "."
        Me.btnDot.UseVisualStyleBackColor = True
        '
        'btn4
        '
        Me.btn4.ForeColor = System.Drawing.Color.Blue
        Me.btn4.Location = New System.Drawing.Point(8, 108)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(54, 23)
        Me.btn4.TabIndex = 8
        Me.btn4.Text = "4"
        Me.btn4.UseVisualStyleBackColor = True
        '
        'btn9
        '
        Me.btn9.ForeColor = System.Drawing.Color.Blue
        Me.btn9.Location = New System.Drawing.Point(128, 79)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(54, 23)
        Me.btn9.TabIndex = 13
        Me.btn9.Text = "9"
        Me.btn9.UseVisualStyleBackColor = True
        '
        'btn0
        '
        Me.btn0.ForeColor = System.Drawing.Color.Blue
        Me.btn0.Location = New System.Drawing.Point(8, 166)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(54, 23)
        Me.btn0.TabIndex = 4
        Me.btn0.Text = "0"
        Me.btn0.UseVisualStyleBackColor = True
        '
        'btnDivide
        '
        Me.btnDivide.ForeColor = System.Drawing.Color.Red
        Me.btnDivide.Location = New System.Drawing.Point(188, 79)
        Me.btnDivide.Name = "btnDivide"
        Me.btnDivide.Size = New System.Drawing.Size(54, 23)
        Me.btnDivide.TabIndex = 17
        Me.btnDivide.Text = "/"
        Me.btnDivide.UseVisualStyleBackColor = True
        '
        'btnMinus
        '
        Me.btnMinus.ForeColor = System.Drawing.Color.Red
        Me.btnMinus.Location = New System.Drawing.Point(188, 137)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(54, 23)
        Me.btnMinus.TabIndex = 15
        Me.btnMinus.Text = "-"
        Me.btnMinus.UseVisualStyleBackColor = True
        '
        'btn1
        '
        Me.btn1.ForeColor = System.Drawing.Color.Blue
        Me.btn1.Location = New System.Drawing.Point(8, 137)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(54, 23)
        Me.btn1.TabIndex = 5
        Me.btn1.Text = "1"
        Me.btn1.UseVisualStyleBackColor = True
        '
        'btn3
        '
        Me.btn3.ForeColor = System.Drawing.Color.Blue
        Me.btn3.Location = New System.Drawing.Point(128, 137)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(54, 23)
        Me.btn3.TabIndex = 7
        Me.btn3.Text = "3"
        Me.btn3.UseVisualStyleBackColor = True
        '
        'btn2
        '
        Me.btn2.ForeColor = System.Drawing.Color.Blue
        Me.btn2.Location = New System.Drawing.Point(68, 137)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(54, 23)
        Me.btn2.TabIndex = 6
        Me.btn2.Text = "2"
        Me.btn2.UseVisualStyleBackColor = True
        '
        'btn8
        '
        Me.btn8.ForeColor = System.Drawing.Color.Blue
        Me.btn8.Location = New System.Drawing.Point(68, 79)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(54, 23)
        Me.btn8.TabIndex = 12
        Me.btn8.Text = "8"
        Me.btn8.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(8, 50)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 23)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnAC
        '
        Me.btnAC.ForeColor = System.Drawing.Color.Red
        Me.btnAC.Location = New System.Drawing.Point(88, 50)
        Me.btnAC.Name = "btnAC"
        Me.btnAC.Size = New System.Drawing.Size(154, 23)
        Me.btnAC.TabIndex = 2
        Me.btnAC.Text = "All Clear"
        Me.btnAC.UseVisualStyleBackColor = True
        '
        'btn7
        '
        Me.btn7.ForeColor = System.Drawing.Color.Blue
        Me.btn7.Location = New System.Drawing.Point(8, 79)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(54, 23)
        Me.btn7.TabIndex = 11
        Me.btn7.Text = "7"
        Me.btn7.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "計算式"
        '
        'txtExpression
        '
        Me.txtExpression.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtExpression.Location = New System.Drawing.Point(53, 18)
        Me.txtExpression.Name = "txtExpression"
        Me.txtExpression.Size = New System.Drawing.Size(191, 19)
        Me.txtExpression.TabIndex = 1
        Me.txtExpression.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_File, Me.mm_View, Me.mm_Help})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(607, 26)
        Me.MainMenu.TabIndex = 2
        Me.MainMenu.Text = "MenuStrip1"
        '
        'mm_File
        '
        Me.mm_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_File_Read, Me.mm_File_Write, Me.ToolStripSeparator1, Me.mm_File_Option, Me.ToolStripSeparator3, Me.mm_File_Exit})
        Me.mm_File.Name = "mm_File"
        Me.mm_File.Size = New System.Drawing.Size(85, 22)
        Me.mm_File.Text = "ファイル(&F)"
        '
        'mm_File_Read
        '
        Me.mm_File_Read.Name = "mm_File_Read"
        Me.mm_File_Read.ShortcutKeyDisplayString = "Ctrl+R"
        Me.mm_File_Read.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mm_File_Read.Size = New System.Drawing.Size(233, 22)
        Me.mm_File_Read.Text = "リスト読み込み(&R)"
        '
        'mm_File_Write
        '
        Me.mm_File_Write.Name = "mm_File_Write"
        Me.mm_File_Write.ShortcutKeyDisplayString = "Ctrl+W"
        Me.mm_File_Write.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mm_File_Write.Size = New System.Drawing.Size(233, 22)
        Me.mm_File_Write.Text = "リスト書き出し(&W)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'mm_File_Option
        '
        Me.mm_File_Option.Name = "mm_File_Option"
        Me.mm_File_Option.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mm_File_Option.Size = New System.Drawing.Size(233, 22)
        Me.mm_File_Option.Text = "オプション(&O)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(230, 6)
        '
        'mm_File_Exit
        '
        Me.mm_File_Exit.Name = "mm_File_Exit"
        Me.mm_File_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mm_File_Exit.Size = New System.Drawing.Size(233, 22)
        Me.mm_File_Exit.Text = "終了(&X)"
        '
        'mm_View
        '
        Me.mm_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_View_Advance, Me.mm_View_Full})
        Me.mm_View.Name = "mm_View"
        Me.mm_View.Size = New System.Drawing.Size(62, 22)
        Me.mm_View.Text = "表示(&V)"
        '
        'mm_View_Advance
        '
        Me.mm_View_Advance.Name = "mm_View_Advance"
        Me.mm_View_Advance.ShortcutKeyDisplayString = "Ctrl+A"
        Me.mm_View_Advance.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mm_View_Advance.Size = New System.Drawing.Size(201, 22)
        Me.mm_View_Advance.Text = "簡易モード(&A)"
        '
        'mm_View_Full
        '
        Me.mm_View_Full.Name = "mm_View_Full"
        Me.mm_View_Full.ShortcutKeyDisplayString = "Ctrl+F"
        Me.mm_View_Full.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mm_View_Full.Size = New System.Drawing.Size(201, 22)
        Me.mm_View_Full.Text = "フルモード(&F)"
        '
        'mm_Help
        '
        Me.mm_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_Help_About})
        Me.mm_Help.Name = "mm_Help"
        Me.mm_Help.Size = New System.Drawing.Size(75, 22)
        Me.mm_Help.Text = "ヘルプ(&H)"
        '
        'mm_Help_About
        '
        Me.mm_Help_About.Name = "mm_Help_About"
        Me.mm_Help_About.Size = New System.Drawing.Size(178, 22)
        Me.mm_Help_About.Text = "バージョン情報(&A)"
        '
        'lstCalculatedExps
        '
        Me.lstCalculatedExps.FormattingEnabled = True
        Me.lstCalculatedExps.HorizontalScrollbar = True
        Me.lstCalculatedExps.ItemHeight = 12
        Me.lstCalculatedExps.Location = New System.Drawing.Point(5, 17)
        Me.lstCalculatedExps.Name = "lstCalculatedExps"
        Me.lstCalculatedExps.ScrollAlwaysVisible = True
        Me.lstCalculatedExps.Size = New System.Drawing.Size(300, 148)
        Me.lstCalculatedExps.TabIndex = 0
        '
        'grpCalculatedExps
        '
        Me.grpCalculatedExps.Controls.Add(Me.btnListItemClear)
        Me.grpCalculatedExps.Controls.Add(Me.btnListAllClear)
        Me.grpCalculatedExps.Controls.Add(Me.lstCalculatedExps)
        Me.grpCalculatedExps.Location = New System.Drawing.Point(283, 54)
        Me.grpCalculatedExps.Name = "grpCalculatedExps"
        Me.grpCalculatedExps.Size = New System.Drawing.Size(312, 200)
        Me.grpCalculatedExps.TabIndex = 1
        Me.grpCalculatedExps.TabStop = False
        Me.grpCalculatedExps.Text = "計算履歴・再計算"
        '
        'btnListItemClear
        '
        Me.btnListItemClear.Enabled = False
        Me.btnListItemClear.Location = New System.Drawing.Point(109, 171)
        Me.btnListItemClear.Name = "btnListItemClear"
        Me.btnListItemClear.Size = New System.Drawing.Size(80, 23)
        Me.btnListItemClear.TabIndex = 2
        Me.btnListItemClear.Text = "履歴を消す"
        Me.btnListItemClear.UseVisualStyleBackColor = True
        '
        'btnListAllClear
        '
        Me.btnListAllClear.Enabled = False
        Me.btnListAllClear.Location = New System.Drawing.Point(195, 171)
        Me.btnListAllClear.Name = "btnListAllClear"
        Me.btnListAllClear.Size = New System.Drawing.Size(110, 23)
        Me.btnListAllClear.TabIndex = 3
        Me.btnListAllClear.Text = "履歴を全て消す"
        Me.btnListAllClear.UseVisualStyleBackColor = True
        '
        'ToolBar
        '
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Open, Me.tb_Write, Me.ToolStripSeparator2, Me.tb_Advance, Me.tb_Full})
        Me.ToolBar.Location = New System.Drawing.Point(0, 26)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(607, 25)
        Me.ToolBar.TabIndex = 3
        Me.ToolBar.Text = "ToolStrip1"
        '
        'tb_Open
        '
        Me.tb_Open.Image = My.Resources.Resources.open
        Me.tb_Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Open.Name = "tb_Open"
        Me.tb_Open.Size = New System.Drawing.Size(52, 22)
        Me.tb_Open.Text = "開く"
        '
        'tb_Write
        '
        Me.tb_Write.Image = My.Resources.Resources.save
        Me.tb_Write.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Write.Name = "tb_Write"
        Me.tb_Write.Size = New System.Drawing.Size(52, 22)
        Me.tb_Write.Text = "保存"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tb_Advance
        '
        Me.tb_Advance.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Advance.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Advance.Name = "tb_Advance"
        Me.tb_Advance.Size = New System.Drawing.Size(72, 22)
        Me.tb_Advance.Text = "簡易モード"
        '
        'tb_Full
        '
        Me.tb_Full.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Full.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Full.Name = "tb_Full"
        Me.tb_Full.Size = New System.Drawing.Size(72, 22)
        Me.tb_Full.Text = "フルモード"
        '
        'grpExpressionsFunctions
        '
        Me.grpExpressionsFunctions.Controls.Add(Me.btnExpsFuncs_Average)
        Me.grpExpressionsFunctions.Controls.Add(Me.btnExpsFuncs_Sum)
        Me.grpExpressionsFunctions.Location = New System.Drawing.Point(283, 261)
        Me.grpExpressionsFunctions.Name = "grpExpressionsFunctions"
        Me.grpExpressionsFunctions.Size = New System.Drawing.Size(312, 47)
        Me.grpExpressionsFunctions.TabIndex = 4
        Me.grpExpressionsFunctions.TabStop = False
        Me.grpExpressionsFunctions.Text = "履歴関連機能"
        '
        'btnExpsFuncs_Sum
        '
        Me.btnExpsFuncs_Sum.Location = New System.Drawing.Point(6, 18)
        Me.btnExpsFuncs_Sum.Name = "btnExpsFuncs_Sum"
        Me.btnExpsFuncs_Sum.Size = New System.Drawing.Size(90, 23)
        Me.btnExpsFuncs_Sum.TabIndex = 0
        Me.btnExpsFuncs_Sum.Text = "各式計を合計"
        Me.btnExpsFuncs_Sum.UseVisualStyleBackColor = True
        '
        'btnExpsFuncs_Average
        '
        Me.btnExpsFuncs_Average.Location = New System.Drawing.Point(102, 18)
        Me.btnExpsFuncs_Average.Name = "btnExpsFuncs_Average"
        Me.btnExpsFuncs_Average.Size = New System.Drawing.Size(90, 23)
        Me.btnExpsFuncs_Average.TabIndex = 1
        Me.btnExpsFuncs_Average.Text = "各式計の平均"
        Me.btnExpsFuncs_Average.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 320)
        Me.Controls.Add(Me.grpExpressionsFunctions)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.grpCalculatedExps)
        Me.Controls.Add(Me.grpNewCalculate)
        Me.Controls.Add(Me.MainMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMenu
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "ListCalculator"
        Me.grpNewCalculate.ResumeLayout(False)
        Me.grpNewCalculate.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.grpCalculatedExps.ResumeLayout(False)
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.grpExpressionsFunctions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mm_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mm_File_Read As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mm_File_Write As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mm_File_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtExpression As System.Windows.Forms.TextBox
    Friend WithEvents btnAC As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btnDivide As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btnPlus As System.Windows.Forms.Button
    Friend WithEvents btnMultiply As System.Windows.Forms.Button
    Friend WithEvents btnIs As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btnDot As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btnMinus As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents mm_Help_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstCalculatedExps As System.Windows.Forms.ListBox
    Friend WithEvents grpCalculatedExps As System.Windows.Forms.GroupBox
    Friend WithEvents mm_View As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mm_View_Advance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mm_View_Full As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpNewCalculate As System.Windows.Forms.GroupBox
    Friend WithEvents mm_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnListAllClear As System.Windows.Forms.Button
    Friend WithEvents btnListItemClear As System.Windows.Forms.Button
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tb_Open As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_Write As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_Advance As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_Full As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpExpressionsFunctions As System.Windows.Forms.GroupBox
    Friend WithEvents btnExpsFuncs_Sum As System.Windows.Forms.Button
    Friend WithEvents mm_File_Option As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRoot As System.Windows.Forms.Button
    Friend WithEvents btnExpsFuncs_Average As System.Windows.Forms.Button

End Class
