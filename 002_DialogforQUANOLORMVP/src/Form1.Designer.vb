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
    Me.LabelPrinterSetUpFile = New System.Windows.Forms.Label()
    Me.TextBoxPrinterSetUpFile = New System.Windows.Forms.TextBox()
    Me.ButtonRefPrinterSetUpFile = New System.Windows.Forms.Button()
    Me.ButtonAutoNamePrinterSetUpFile = New System.Windows.Forms.Button()
    Me.ButtonRefImpositionFile = New System.Windows.Forms.Button()
    Me.ButtonAutoNameImpositionFile = New System.Windows.Forms.Button()
    Me.TextBoxImpositionFile = New System.Windows.Forms.TextBox()
    Me.LabelImpositionFile = New System.Windows.Forms.Label()
    Me.ButtonSetUp = New System.Windows.Forms.Button()
    Me.TextBoxStartRecord = New System.Windows.Forms.TextBox()
    Me.TextBoxEndRecord = New System.Windows.Forms.TextBox()
    Me.LabelStartRecord = New System.Windows.Forms.Label()
    Me.LabelEndRecord = New System.Windows.Forms.Label()
    Me.ButtonOK = New System.Windows.Forms.Button()
    Me.ButtonCancel = New System.Windows.Forms.Button()
    Me.OpenFileDialogPrinterSetUp = New System.Windows.Forms.OpenFileDialog()
    Me.OpenFileDialogImposition = New System.Windows.Forms.OpenFileDialog()
    Me.LabelOutputFolder = New System.Windows.Forms.Label()
    Me.TextBoxOutputFolder = New System.Windows.Forms.TextBox()
    Me.ButtonOutputFolder = New System.Windows.Forms.Button()
    Me.RadioButtonPrint = New System.Windows.Forms.RadioButton()
    Me.RadioButtonPDF = New System.Windows.Forms.RadioButton()
    Me.RadioButtonPS = New System.Windows.Forms.RadioButton()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.RadioButtonSelectedRecords = New System.Windows.Forms.RadioButton()
    Me.RadioButtonAllRecords = New System.Windows.Forms.RadioButton()
    Me.FolderBrowserDialogOutputFolder = New System.Windows.Forms.FolderBrowserDialog()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.SuspendLayout()
    '
    'LabelPrinterSetUpFile
    '
    Me.LabelPrinterSetUpFile.AutoSize = True
    Me.LabelPrinterSetUpFile.Location = New System.Drawing.Point(25, 31)
    Me.LabelPrinterSetUpFile.Name = "LabelPrinterSetUpFile"
    Me.LabelPrinterSetUpFile.Size = New System.Drawing.Size(156, 12)
    Me.LabelPrinterSetUpFile.TabIndex = 0
    Me.LabelPrinterSetUpFile.Text = "出力設定ファイル（拡張子mvs）"
    '
    'TextBoxPrinterSetUpFile
    '
    Me.TextBoxPrinterSetUpFile.AllowDrop = True
    Me.TextBoxPrinterSetUpFile.Location = New System.Drawing.Point(127, 46)
    Me.TextBoxPrinterSetUpFile.Name = "TextBoxPrinterSetUpFile"
    Me.TextBoxPrinterSetUpFile.Size = New System.Drawing.Size(427, 19)
    Me.TextBoxPrinterSetUpFile.TabIndex = 1
    '
    'ButtonRefPrinterSetUpFile
    '
    Me.ButtonRefPrinterSetUpFile.Location = New System.Drawing.Point(560, 44)
    Me.ButtonRefPrinterSetUpFile.Name = "ButtonRefPrinterSetUpFile"
    Me.ButtonRefPrinterSetUpFile.Size = New System.Drawing.Size(43, 23)
    Me.ButtonRefPrinterSetUpFile.TabIndex = 2
    Me.ButtonRefPrinterSetUpFile.Text = "参照"
    Me.ButtonRefPrinterSetUpFile.UseVisualStyleBackColor = True
    '
    'ButtonAutoNamePrinterSetUpFile
    '
    Me.ButtonAutoNamePrinterSetUpFile.Location = New System.Drawing.Point(609, 44)
    Me.ButtonAutoNamePrinterSetUpFile.Name = "ButtonAutoNamePrinterSetUpFile"
    Me.ButtonAutoNamePrinterSetUpFile.Size = New System.Drawing.Size(63, 23)
    Me.ButtonAutoNamePrinterSetUpFile.TabIndex = 3
    Me.ButtonAutoNamePrinterSetUpFile.Text = "自動命名"
    Me.ButtonAutoNamePrinterSetUpFile.UseVisualStyleBackColor = True
    '
    'ButtonRefImpositionFile
    '
    Me.ButtonRefImpositionFile.Location = New System.Drawing.Point(560, 81)
    Me.ButtonRefImpositionFile.Name = "ButtonRefImpositionFile"
    Me.ButtonRefImpositionFile.Size = New System.Drawing.Size(43, 23)
    Me.ButtonRefImpositionFile.TabIndex = 4
    Me.ButtonRefImpositionFile.Text = "参照"
    Me.ButtonRefImpositionFile.UseVisualStyleBackColor = True
    '
    'ButtonAutoNameImpositionFile
    '
    Me.ButtonAutoNameImpositionFile.Location = New System.Drawing.Point(609, 81)
    Me.ButtonAutoNameImpositionFile.Name = "ButtonAutoNameImpositionFile"
    Me.ButtonAutoNameImpositionFile.Size = New System.Drawing.Size(63, 23)
    Me.ButtonAutoNameImpositionFile.TabIndex = 5
    Me.ButtonAutoNameImpositionFile.Text = "自動命名"
    Me.ButtonAutoNameImpositionFile.UseVisualStyleBackColor = True
    '
    'TextBoxImpositionFile
    '
    Me.TextBoxImpositionFile.AllowDrop = True
    Me.TextBoxImpositionFile.Location = New System.Drawing.Point(127, 83)
    Me.TextBoxImpositionFile.Name = "TextBoxImpositionFile"
    Me.TextBoxImpositionFile.Size = New System.Drawing.Size(427, 19)
    Me.TextBoxImpositionFile.TabIndex = 6
    '
    'LabelImpositionFile
    '
    Me.LabelImpositionFile.AutoSize = True
    Me.LabelImpositionFile.Location = New System.Drawing.Point(25, 68)
    Me.LabelImpositionFile.Name = "LabelImpositionFile"
    Me.LabelImpositionFile.Size = New System.Drawing.Size(150, 12)
    Me.LabelImpositionFile.TabIndex = 7
    Me.LabelImpositionFile.Text = "面付設定ファイル（拡張子idp）"
    '
    'ButtonSetUp
    '
    Me.ButtonSetUp.Location = New System.Drawing.Point(678, 44)
    Me.ButtonSetUp.Name = "ButtonSetUp"
    Me.ButtonSetUp.Size = New System.Drawing.Size(60, 60)
    Me.ButtonSetUp.TabIndex = 8
    Me.ButtonSetUp.Text = "設定"
    Me.ButtonSetUp.UseVisualStyleBackColor = True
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
    Me.LabelStartRecord.Location = New System.Drawing.Point(56, 87)
    Me.LabelStartRecord.Name = "LabelStartRecord"
    Me.LabelStartRecord.Size = New System.Drawing.Size(65, 12)
    Me.LabelStartRecord.TabIndex = 11
    Me.LabelStartRecord.Text = "開始レコード"
    '
    'LabelEndRecord
    '
    Me.LabelEndRecord.AutoSize = True
    Me.LabelEndRecord.Location = New System.Drawing.Point(56, 112)
    Me.LabelEndRecord.Name = "LabelEndRecord"
    Me.LabelEndRecord.Size = New System.Drawing.Size(65, 12)
    Me.LabelEndRecord.TabIndex = 12
    Me.LabelEndRecord.Text = "終了レコード"
    '
    'ButtonOK
    '
    Me.ButtonOK.Location = New System.Drawing.Point(517, 391)
    Me.ButtonOK.Name = "ButtonOK"
    Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
    Me.ButtonOK.TabIndex = 13
    Me.ButtonOK.Text = "OK"
    Me.ButtonOK.UseVisualStyleBackColor = True
    '
    'ButtonCancel
    '
    Me.ButtonCancel.Location = New System.Drawing.Point(689, 391)
    Me.ButtonCancel.Name = "ButtonCancel"
    Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
    Me.ButtonCancel.TabIndex = 14
    Me.ButtonCancel.Text = "キャンセル"
    Me.ButtonCancel.UseVisualStyleBackColor = True
    '
    'OpenFileDialogPrinterSetUp
    '
    Me.OpenFileDialogPrinterSetUp.CheckFileExists = False
    Me.OpenFileDialogPrinterSetUp.DefaultExt = "mvs"
    Me.OpenFileDialogPrinterSetUp.Title = "MVPプリンタ設定ファイル"
    '
    'OpenFileDialogImposition
    '
    Me.OpenFileDialogImposition.CheckFileExists = False
    Me.OpenFileDialogImposition.DefaultExt = "idp"
    Me.OpenFileDialogImposition.Title = "MVP面付設定ファイル"
    '
    'LabelOutputFolder
    '
    Me.LabelOutputFolder.AutoSize = True
    Me.LabelOutputFolder.Location = New System.Drawing.Point(25, 60)
    Me.LabelOutputFolder.Name = "LabelOutputFolder"
    Me.LabelOutputFolder.Size = New System.Drawing.Size(76, 12)
    Me.LabelOutputFolder.TabIndex = 15
    Me.LabelOutputFolder.Text = "出力先フォルダ"
    '
    'TextBoxOutputFolder
    '
    Me.TextBoxOutputFolder.AllowDrop = True
    Me.TextBoxOutputFolder.Location = New System.Drawing.Point(127, 57)
    Me.TextBoxOutputFolder.Name = "TextBoxOutputFolder"
    Me.TextBoxOutputFolder.Size = New System.Drawing.Size(427, 19)
    Me.TextBoxOutputFolder.TabIndex = 16
    '
    'ButtonOutputFolder
    '
    Me.ButtonOutputFolder.Location = New System.Drawing.Point(560, 55)
    Me.ButtonOutputFolder.Name = "ButtonOutputFolder"
    Me.ButtonOutputFolder.Size = New System.Drawing.Size(43, 23)
    Me.ButtonOutputFolder.TabIndex = 17
    Me.ButtonOutputFolder.Text = "参照"
    Me.ButtonOutputFolder.UseVisualStyleBackColor = True
    '
    'RadioButtonPrint
    '
    Me.RadioButtonPrint.AutoSize = True
    Me.RadioButtonPrint.Location = New System.Drawing.Point(27, 27)
    Me.RadioButtonPrint.Name = "RadioButtonPrint"
    Me.RadioButtonPrint.Size = New System.Drawing.Size(47, 16)
    Me.RadioButtonPrint.TabIndex = 18
    Me.RadioButtonPrint.TabStop = True
    Me.RadioButtonPrint.Text = "印刷"
    Me.RadioButtonPrint.UseVisualStyleBackColor = True
    '
    'RadioButtonPDF
    '
    Me.RadioButtonPDF.AutoSize = True
    Me.RadioButtonPDF.Location = New System.Drawing.Point(187, 27)
    Me.RadioButtonPDF.Name = "RadioButtonPDF"
    Me.RadioButtonPDF.Size = New System.Drawing.Size(69, 16)
    Me.RadioButtonPDF.TabIndex = 19
    Me.RadioButtonPDF.TabStop = True
    Me.RadioButtonPDF.Text = "PDF作成"
    Me.RadioButtonPDF.UseVisualStyleBackColor = True
    '
    'RadioButtonPS
    '
    Me.RadioButtonPS.AutoSize = True
    Me.RadioButtonPS.Location = New System.Drawing.Point(90, 27)
    Me.RadioButtonPS.Name = "RadioButtonPS"
    Me.RadioButtonPS.Size = New System.Drawing.Size(81, 16)
    Me.RadioButtonPS.TabIndex = 20
    Me.RadioButtonPS.TabStop = True
    Me.RadioButtonPS.Text = "ファイル作成"
    Me.RadioButtonPS.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.TextBoxPrinterSetUpFile)
    Me.GroupBox1.Controls.Add(Me.LabelPrinterSetUpFile)
    Me.GroupBox1.Controls.Add(Me.ButtonRefPrinterSetUpFile)
    Me.GroupBox1.Controls.Add(Me.ButtonAutoNamePrinterSetUpFile)
    Me.GroupBox1.Controls.Add(Me.ButtonRefImpositionFile)
    Me.GroupBox1.Controls.Add(Me.ButtonAutoNameImpositionFile)
    Me.GroupBox1.Controls.Add(Me.TextBoxImpositionFile)
    Me.GroupBox1.Controls.Add(Me.LabelImpositionFile)
    Me.GroupBox1.Controls.Add(Me.ButtonSetUp)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 117)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(752, 118)
    Me.GroupBox1.TabIndex = 22
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "設定ファイル"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.RadioButtonPDF)
    Me.GroupBox2.Controls.Add(Me.RadioButtonPrint)
    Me.GroupBox2.Controls.Add(Me.ButtonOutputFolder)
    Me.GroupBox2.Controls.Add(Me.TextBoxOutputFolder)
    Me.GroupBox2.Controls.Add(Me.RadioButtonPS)
    Me.GroupBox2.Controls.Add(Me.LabelOutputFolder)
    Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(752, 99)
    Me.GroupBox2.TabIndex = 23
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "出力"
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.RadioButtonSelectedRecords)
    Me.GroupBox3.Controls.Add(Me.RadioButtonAllRecords)
    Me.GroupBox3.Controls.Add(Me.TextBoxStartRecord)
    Me.GroupBox3.Controls.Add(Me.TextBoxEndRecord)
    Me.GroupBox3.Controls.Add(Me.LabelStartRecord)
    Me.GroupBox3.Controls.Add(Me.LabelEndRecord)
    Me.GroupBox3.Location = New System.Drawing.Point(12, 241)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(752, 144)
    Me.GroupBox3.TabIndex = 24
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
    Me.RadioButtonAllRecords.Location = New System.Drawing.Point(27, 29)
    Me.RadioButtonAllRecords.Name = "RadioButtonAllRecords"
    Me.RadioButtonAllRecords.Size = New System.Drawing.Size(52, 16)
    Me.RadioButtonAllRecords.TabIndex = 13
    Me.RadioButtonAllRecords.TabStop = True
    Me.RadioButtonAllRecords.Text = "すべて"
    Me.RadioButtonAllRecords.UseVisualStyleBackColor = True
    '
    'Form1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(778, 427)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.ButtonCancel)
    Me.Controls.Add(Me.ButtonOK)
    Me.Name = "Form1"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Form1"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents LabelPrinterSetUpFile As System.Windows.Forms.Label
  Friend WithEvents TextBoxPrinterSetUpFile As System.Windows.Forms.TextBox
  Friend WithEvents ButtonRefPrinterSetUpFile As System.Windows.Forms.Button
  Friend WithEvents ButtonAutoNamePrinterSetUpFile As System.Windows.Forms.Button
  Friend WithEvents ButtonRefImpositionFile As System.Windows.Forms.Button
  Friend WithEvents ButtonAutoNameImpositionFile As System.Windows.Forms.Button
  Friend WithEvents TextBoxImpositionFile As System.Windows.Forms.TextBox
  Friend WithEvents LabelImpositionFile As System.Windows.Forms.Label
  Friend WithEvents ButtonSetUp As System.Windows.Forms.Button
  Friend WithEvents TextBoxStartRecord As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxEndRecord As System.Windows.Forms.TextBox
  Friend WithEvents LabelStartRecord As System.Windows.Forms.Label
  Friend WithEvents LabelEndRecord As System.Windows.Forms.Label
  Friend WithEvents ButtonOK As System.Windows.Forms.Button
  Friend WithEvents ButtonCancel As System.Windows.Forms.Button
  Friend WithEvents OpenFileDialogPrinterSetUp As System.Windows.Forms.OpenFileDialog
  Friend WithEvents OpenFileDialogImposition As System.Windows.Forms.OpenFileDialog
  Friend WithEvents LabelOutputFolder As System.Windows.Forms.Label
  Friend WithEvents TextBoxOutputFolder As System.Windows.Forms.TextBox
  Friend WithEvents ButtonOutputFolder As System.Windows.Forms.Button
  Friend WithEvents RadioButtonPrint As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButtonPDF As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButtonPS As System.Windows.Forms.RadioButton
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents FolderBrowserDialogOutputFolder As System.Windows.Forms.FolderBrowserDialog
  Friend WithEvents RadioButtonSelectedRecords As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButtonAllRecords As System.Windows.Forms.RadioButton

End Class
