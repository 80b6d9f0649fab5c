<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOption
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
        Me.chkExitCheck = New System.Windows.Forms.CheckBox()
        Me.grpStartMode = New System.Windows.Forms.GroupBox()
        Me.rdbAdvanceMode = New System.Windows.Forms.RadioButton()
        Me.rdbFullMode = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.grpStartMode.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkExitCheck
        '
        Me.chkExitCheck.AutoSize = True
        Me.chkExitCheck.Location = New System.Drawing.Point(18, 15)
        Me.chkExitCheck.Name = "chkExitCheck"
        Me.chkExitCheck.Size = New System.Drawing.Size(131, 16)
        Me.chkExitCheck.TabIndex = 1
        Me.chkExitCheck.Text = "終了時に確認しない"
        Me.chkExitCheck.UseVisualStyleBackColor = True
        '
        'grpStartMode
        '
        Me.grpStartMode.Controls.Add(Me.rdbAdvanceMode)
        Me.grpStartMode.Controls.Add(Me.rdbFullMode)
        Me.grpStartMode.Location = New System.Drawing.Point(12, 41)
        Me.grpStartMode.Name = "grpStartMode"
        Me.grpStartMode.Size = New System.Drawing.Size(158, 68)
        Me.grpStartMode.TabIndex = 2
        Me.grpStartMode.TabStop = False
        Me.grpStartMode.Text = "既定の起動モード"
        '
        'rdbAdvanceMode
        '
        Me.rdbAdvanceMode.AutoSize = True
        Me.rdbAdvanceMode.Location = New System.Drawing.Point(12, 20)
        Me.rdbAdvanceMode.Name = "rdbAdvanceMode"
        Me.rdbAdvanceMode.Size = New System.Drawing.Size(83, 16)
        Me.rdbAdvanceMode.TabIndex = 0
        Me.rdbAdvanceMode.Text = "簡易モード"
        Me.rdbAdvanceMode.UseVisualStyleBackColor = True
        '
        'rdbFullMode
        '
        Me.rdbFullMode.AutoSize = True
        Me.rdbFullMode.Location = New System.Drawing.Point(12, 42)
        Me.rdbFullMode.Name = "rdbFullMode"
        Me.rdbFullMode.Size = New System.Drawing.Size(83, 16)
        Me.rdbFullMode.TabIndex = 1
        Me.rdbFullMode.Text = "フルモード"
        Me.rdbFullMode.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(73, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(82, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(73, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 119)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(158, 32)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'dlgOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(182, 163)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.grpStartMode)
        Me.Controls.Add(Me.chkExitCheck)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOption"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション"
        Me.grpStartMode.ResumeLayout(False)
        Me.grpStartMode.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkExitCheck As System.Windows.Forms.CheckBox
    Friend WithEvents grpStartMode As System.Windows.Forms.GroupBox
    Friend WithEvents rdbAdvanceMode As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFullMode As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
