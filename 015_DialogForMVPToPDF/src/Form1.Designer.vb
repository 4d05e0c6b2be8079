<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.TextBoxEndRecord = New System.Windows.Forms.TextBox
        Me.TextBoxStartRecord = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBoxPrinter = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabelUnitRecord = New System.Windows.Forms.Label
        Me.TextBoxUnitRecord = New System.Windows.Forms.TextBox
        Me.LabelUnitRecordComment = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(351, 154)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(227, 154)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TextBoxEndRecord
        '
        Me.TextBoxEndRecord.Location = New System.Drawing.Point(80, 95)
        Me.TextBoxEndRecord.Name = "TextBoxEndRecord"
        Me.TextBoxEndRecord.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxEndRecord.TabIndex = 16
        Me.TextBoxEndRecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxStartRecord
        '
        Me.TextBoxStartRecord.Location = New System.Drawing.Point(80, 70)
        Me.TextBoxStartRecord.Name = "TextBoxStartRecord"
        Me.TextBoxStartRecord.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxStartRecord.TabIndex = 15
        Me.TextBoxStartRecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "プリンタ選択"
        '
        'ComboBoxPrinter
        '
        Me.ComboBoxPrinter.FormattingEnabled = True
        Me.ComboBoxPrinter.Location = New System.Drawing.Point(80, 16)
        Me.ComboBoxPrinter.Name = "ComboBoxPrinter"
        Me.ComboBoxPrinter.Size = New System.Drawing.Size(346, 20)
        Me.ComboBoxPrinter.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "終了レコード"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "開始レコード"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(186, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 12)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "（空白は１とみなします）"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(186, 98)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 12)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "（空白は最終レコードとみなします）"
        '
        'LabelUnitRecord
        '
        Me.LabelUnitRecord.AutoSize = True
        Me.LabelUnitRecord.Location = New System.Drawing.Point(12, 123)
        Me.LabelUnitRecord.Name = "LabelUnitRecord"
        Me.LabelUnitRecord.Size = New System.Drawing.Size(65, 12)
        Me.LabelUnitRecord.TabIndex = 2
        Me.LabelUnitRecord.Text = "単位レコード"
        '
        'TextBoxUnitRecord
        '
        Me.TextBoxUnitRecord.Location = New System.Drawing.Point(80, 120)
        Me.TextBoxUnitRecord.Name = "TextBoxUnitRecord"
        Me.TextBoxUnitRecord.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxUnitRecord.TabIndex = 3
        Me.TextBoxUnitRecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelUnitRecordComment
        '
        Me.LabelUnitRecordComment.AutoSize = True
        Me.LabelUnitRecordComment.Location = New System.Drawing.Point(186, 123)
        Me.LabelUnitRecordComment.Name = "LabelUnitRecordComment"
        Me.LabelUnitRecordComment.Size = New System.Drawing.Size(166, 12)
        Me.LabelUnitRecordComment.TabIndex = 4
        Me.LabelUnitRecordComment.Text = "（最大100。空白は１とみなします）"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(80, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(346, 12)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "（ポートが「ファイルへ出力」に設定されているPSプリンタを選択してください）"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 193)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LabelUnitRecordComment)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxUnitRecord)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelUnitRecord)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TextBoxEndRecord)
        Me.Controls.Add(Me.TextBoxStartRecord)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxPrinter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TextBoxEndRecord As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxStartRecord As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelUnitRecord As System.Windows.Forms.Label
    Friend WithEvents TextBoxUnitRecord As System.Windows.Forms.TextBox
    Friend WithEvents LabelUnitRecordComment As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
