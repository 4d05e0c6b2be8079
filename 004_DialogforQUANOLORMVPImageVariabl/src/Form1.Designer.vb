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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonSelectedRecords = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAllRecords = New System.Windows.Forms.RadioButton()
        Me.TextBoxStartRecord = New System.Windows.Forms.TextBox()
        Me.TextBoxEndRecord = New System.Windows.Forms.TextBox()
        Me.LabelStartRecord = New System.Windows.Forms.Label()
        Me.LabelEndRecord = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxSettingName = New System.Windows.Forms.ComboBox()
        Me.ButtonGetSettingName = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButtonSelectedRecords)
        Me.GroupBox3.Controls.Add(Me.RadioButtonAllRecords)
        Me.GroupBox3.Controls.Add(Me.TextBoxStartRecord)
        Me.GroupBox3.Controls.Add(Me.TextBoxEndRecord)
        Me.GroupBox3.Controls.Add(Me.LabelStartRecord)
        Me.GroupBox3.Controls.Add(Me.LabelEndRecord)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 100)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(392, 146)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "レコード"
        '
        'RadioButtonSelectedRecords
        '
        Me.RadioButtonSelectedRecords.AutoSize = True
        Me.RadioButtonSelectedRecords.Location = New System.Drawing.Point(27, 55)
        Me.RadioButtonSelectedRecords.Name = "RadioButtonSelectedRecords"
        Me.RadioButtonSelectedRecords.Size = New System.Drawing.Size(71, 16)
        Me.RadioButtonSelectedRecords.TabIndex = 14
        Me.RadioButtonSelectedRecords.TabStop = True
        Me.RadioButtonSelectedRecords.Text = "範囲指定"
        Me.RadioButtonSelectedRecords.UseVisualStyleBackColor = True
        '
        'RadioButtonAllRecords
        '
        Me.RadioButtonAllRecords.AutoSize = True
        Me.RadioButtonAllRecords.Location = New System.Drawing.Point(27, 28)
        Me.RadioButtonAllRecords.Name = "RadioButtonAllRecords"
        Me.RadioButtonAllRecords.Size = New System.Drawing.Size(52, 16)
        Me.RadioButtonAllRecords.TabIndex = 13
        Me.RadioButtonAllRecords.TabStop = True
        Me.RadioButtonAllRecords.Text = "すべて"
        Me.RadioButtonAllRecords.UseVisualStyleBackColor = True
        '
        'TextBoxStartRecord
        '
        Me.TextBoxStartRecord.Location = New System.Drawing.Point(127, 84)
        Me.TextBoxStartRecord.Name = "TextBoxStartRecord"
        Me.TextBoxStartRecord.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxStartRecord.TabIndex = 9
        Me.TextBoxStartRecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxEndRecord
        '
        Me.TextBoxEndRecord.Location = New System.Drawing.Point(127, 109)
        Me.TextBoxEndRecord.Name = "TextBoxEndRecord"
        Me.TextBoxEndRecord.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxEndRecord.TabIndex = 10
        Me.TextBoxEndRecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelStartRecord
        '
        Me.LabelStartRecord.AutoSize = True
        Me.LabelStartRecord.Location = New System.Drawing.Point(54, 87)
        Me.LabelStartRecord.Name = "LabelStartRecord"
        Me.LabelStartRecord.Size = New System.Drawing.Size(65, 12)
        Me.LabelStartRecord.TabIndex = 11
        Me.LabelStartRecord.Text = "開始レコード"
        '
        'LabelEndRecord
        '
        Me.LabelEndRecord.AutoSize = True
        Me.LabelEndRecord.Location = New System.Drawing.Point(54, 112)
        Me.LabelEndRecord.Name = "LabelEndRecord"
        Me.LabelEndRecord.Size = New System.Drawing.Size(65, 12)
        Me.LabelEndRecord.TabIndex = 12
        Me.LabelEndRecord.Text = "終了レコード"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(333, 261)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 27
        Me.ButtonCancel.Text = "キャンセル"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(211, 261)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 26
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxSettingName)
        Me.GroupBox1.Controls.Add(Me.ButtonGetSettingName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 63)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "イメージバリアブル"
        '
        'ComboBoxSettingName
        '
        Me.ComboBoxSettingName.FormattingEnabled = True
        Me.ComboBoxSettingName.Location = New System.Drawing.Point(127, 26)
        Me.ComboBoxSettingName.Name = "ComboBoxSettingName"
        Me.ComboBoxSettingName.Size = New System.Drawing.Size(186, 20)
        Me.ComboBoxSettingName.TabIndex = 3
        '
        'ButtonGetSettingName
        '
        Me.ButtonGetSettingName.Location = New System.Drawing.Point(319, 24)
        Me.ButtonGetSettingName.Name = "ButtonGetSettingName"
        Me.ButtonGetSettingName.Size = New System.Drawing.Size(55, 23)
        Me.ButtonGetSettingName.TabIndex = 2
        Me.ButtonGetSettingName.Text = "取込"
        Me.ButtonGetSettingName.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "設定名"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 302)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxStartRecord As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxEndRecord As System.Windows.Forms.TextBox
    Friend WithEvents LabelStartRecord As System.Windows.Forms.Label
    Friend WithEvents LabelEndRecord As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonSelectedRecords As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAllRecords As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonGetSettingName As System.Windows.Forms.Button
    Friend WithEvents ComboBoxSettingName As System.Windows.Forms.ComboBox

End Class
