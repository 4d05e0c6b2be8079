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
        Me.GBStructText = New System.Windows.Forms.GroupBox
        Me.CBTable = New System.Windows.Forms.CheckBox
        Me.CBTextBox = New System.Windows.Forms.CheckBox
        Me.CBHonbun = New System.Windows.Forms.CheckBox
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.GBStructText.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBStructText
        '
        Me.GBStructText.Controls.Add(Me.CBTable)
        Me.GBStructText.Controls.Add(Me.CBTextBox)
        Me.GBStructText.Controls.Add(Me.CBHonbun)
        Me.GBStructText.Location = New System.Drawing.Point(23, 25)
        Me.GBStructText.Name = "GBStructText"
        Me.GBStructText.Size = New System.Drawing.Size(463, 121)
        Me.GBStructText.TabIndex = 7
        Me.GBStructText.TabStop = False
        Me.GBStructText.Text = "構造化テキスト"
        '
        'CBTable
        '
        Me.CBTable.AutoSize = True
        Me.CBTable.Location = New System.Drawing.Point(21, 90)
        Me.CBTable.Name = "CBTable"
        Me.CBTable.Size = New System.Drawing.Size(88, 16)
        Me.CBTable.TabIndex = 2
        Me.CBTable.Text = "表を入力する"
        Me.CBTable.UseVisualStyleBackColor = True
        '
        'CBTextBox
        '
        Me.CBTextBox.AutoSize = True
        Me.CBTextBox.Location = New System.Drawing.Point(21, 59)
        Me.CBTextBox.Name = "CBTextBox"
        Me.CBTextBox.Size = New System.Drawing.Size(146, 16)
        Me.CBTextBox.TabIndex = 1
        Me.CBTextBox.Text = "テキストボックスを入力する"
        Me.CBTextBox.UseVisualStyleBackColor = True
        '
        'CBHonbun
        '
        Me.CBHonbun.AutoSize = True
        Me.CBHonbun.Location = New System.Drawing.Point(21, 27)
        Me.CBHonbun.Name = "CBHonbun"
        Me.CBHonbun.Size = New System.Drawing.Size(292, 16)
        Me.CBHonbun.TabIndex = 0
        Me.CBHonbun.Text = "本文を入力する　（スタイル表組は本文として扱われます）"
        Me.CBHonbun.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(411, 167)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 6
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(282, 167)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnOK.TabIndex = 5
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 212)
        Me.Controls.Add(Me.GBStructText)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GBStructText.ResumeLayout(False)
        Me.GBStructText.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBStructText As System.Windows.Forms.GroupBox
    Friend WithEvents CBTable As System.Windows.Forms.CheckBox
    Friend WithEvents CBTextBox As System.Windows.Forms.CheckBox
    Friend WithEvents CBHonbun As System.Windows.Forms.CheckBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button

End Class
