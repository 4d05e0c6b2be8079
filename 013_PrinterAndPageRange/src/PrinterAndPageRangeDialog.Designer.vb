<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrinterAndPageRangeDialog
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
        Me.ComboBoxPrinter = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxPageRange = New System.Windows.Forms.TextBox
        Me.rbAllPage = New System.Windows.Forms.RadioButton
        Me.rbPageRange = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ComboBoxPrinter
        '
        Me.ComboBoxPrinter.FormattingEnabled = True
        Me.ComboBoxPrinter.Location = New System.Drawing.Point(128, 39)
        Me.ComboBoxPrinter.Name = "ComboBoxPrinter"
        Me.ComboBoxPrinter.Size = New System.Drawing.Size(313, 20)
        Me.ComboBoxPrinter.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(253, 309)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(366, 309)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "プリンタ選択"
        '
        'TextBoxPageRange
        '
        Me.TextBoxPageRange.Location = New System.Drawing.Point(128, 257)
        Me.TextBoxPageRange.Name = "TextBoxPageRange"
        Me.TextBoxPageRange.Size = New System.Drawing.Size(313, 19)
        Me.TextBoxPageRange.TabIndex = 4
        '
        'rbAllPage
        '
        Me.rbAllPage.AutoSize = True
        Me.rbAllPage.Location = New System.Drawing.Point(69, 120)
        Me.rbAllPage.Name = "rbAllPage"
        Me.rbAllPage.Size = New System.Drawing.Size(92, 16)
        Me.rbAllPage.TabIndex = 5
        Me.rbAllPage.TabStop = True
        Me.rbAllPage.Text = "すべてのページ"
        Me.rbAllPage.UseVisualStyleBackColor = True
        '
        'rbPageRange
        '
        Me.rbPageRange.AutoSize = True
        Me.rbPageRange.Location = New System.Drawing.Point(69, 154)
        Me.rbPageRange.Name = "rbPageRange"
        Me.rbPageRange.Size = New System.Drawing.Size(101, 16)
        Me.rbPageRange.TabIndex = 6
        Me.rbPageRange.TabStop = True
        Me.rbPageRange.Text = "ページ範囲指定"
        Me.rbPageRange.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(126, 196)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(276, 36)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "「1,3,6」のようにページ番号をカンマで区切って指定するか、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「4-10」のようにページ範囲を" & _
            "指定してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "空白の場合は「すべて」とします。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "ページ範囲"
        '
        'PrinterAndPageRangeDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 364)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rbPageRange)
        Me.Controls.Add(Me.rbAllPage)
        Me.Controls.Add(Me.TextBoxPageRange)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ComboBoxPrinter)
        Me.Name = "PrinterAndPageRangeDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "プリンタ設定"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPageRange As System.Windows.Forms.TextBox
    Friend WithEvents rbAllPage As System.Windows.Forms.RadioButton
    Friend WithEvents rbPageRange As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
