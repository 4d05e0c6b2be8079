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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnOutFolder = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBOutFolder = New System.Windows.Forms.TextBox()
        Me.BtnInFolder = New System.Windows.Forms.Button()
        Me.TBInFolder = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CBAutoStop = New System.Windows.Forms.CheckBox()
        Me.CBAutoStart = New System.Windows.Forms.CheckBox()
        Me.BtnApl = New System.Windows.Forms.Button()
        Me.TBApl = New System.Windows.Forms.TextBox()
        Me.LabelProgFile = New System.Windows.Forms.Label()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.FolderBrowserDialogIn = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialogOut = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialogApl = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.BtnOutFolder)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TBOutFolder)
        Me.GroupBox1.Controls.Add(Me.BtnInFolder)
        Me.GroupBox1.Controls.Add(Me.TBInFolder)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(580, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ホットフォルダ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "出力フォルダ"
        '
        'BtnOutFolder
        '
        Me.BtnOutFolder.Location = New System.Drawing.Point(480, 65)
        Me.BtnOutFolder.Name = "BtnOutFolder"
        Me.BtnOutFolder.Size = New System.Drawing.Size(75, 23)
        Me.BtnOutFolder.TabIndex = 4
        Me.BtnOutFolder.Text = "参照"
        Me.BtnOutFolder.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "入力フォルダ"
        '
        'TBOutFolder
        '
        Me.TBOutFolder.Location = New System.Drawing.Point(143, 67)
        Me.TBOutFolder.Name = "TBOutFolder"
        Me.TBOutFolder.Size = New System.Drawing.Size(327, 19)
        Me.TBOutFolder.TabIndex = 3
        '
        'BtnInFolder
        '
        Me.BtnInFolder.Location = New System.Drawing.Point(480, 28)
        Me.BtnInFolder.Name = "BtnInFolder"
        Me.BtnInFolder.Size = New System.Drawing.Size(75, 23)
        Me.BtnInFolder.TabIndex = 1
        Me.BtnInFolder.Text = "参照"
        Me.BtnInFolder.UseVisualStyleBackColor = True
        '
        'TBInFolder
        '
        Me.TBInFolder.Location = New System.Drawing.Point(143, 30)
        Me.TBInFolder.Name = "TBInFolder"
        Me.TBInFolder.Size = New System.Drawing.Size(327, 19)
        Me.TBInFolder.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CBAutoStop)
        Me.GroupBox2.Controls.Add(Me.CBAutoStart)
        Me.GroupBox2.Controls.Add(Me.BtnApl)
        Me.GroupBox2.Controls.Add(Me.TBApl)
        Me.GroupBox2.Controls.Add(Me.LabelProgFile)
        Me.GroupBox2.Location = New System.Drawing.Point(28, 150)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(580, 133)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ホットフォルダアプリケーション"
        '
        'CBAutoStop
        '
        Me.CBAutoStop.AutoSize = True
        Me.CBAutoStop.Location = New System.Drawing.Point(74, 96)
        Me.CBAutoStop.Name = "CBAutoStop"
        Me.CBAutoStop.Size = New System.Drawing.Size(318, 16)
        Me.CBAutoStop.TabIndex = 4
        Me.CBAutoStop.Text = "処理後停止　（あらかじめ起動されていた場合は停止しません）"
        Me.CBAutoStop.UseVisualStyleBackColor = True
        '
        'CBAutoStart
        '
        Me.CBAutoStart.AutoSize = True
        Me.CBAutoStart.Location = New System.Drawing.Point(42, 30)
        Me.CBAutoStart.Name = "CBAutoStart"
        Me.CBAutoStart.Size = New System.Drawing.Size(72, 16)
        Me.CBAutoStart.TabIndex = 3
        Me.CBAutoStart.Text = "自動起動"
        Me.CBAutoStart.UseVisualStyleBackColor = True
        '
        'BtnApl
        '
        Me.BtnApl.Location = New System.Drawing.Point(480, 60)
        Me.BtnApl.Name = "BtnApl"
        Me.BtnApl.Size = New System.Drawing.Size(75, 23)
        Me.BtnApl.TabIndex = 2
        Me.BtnApl.Text = "参照"
        Me.BtnApl.UseVisualStyleBackColor = True
        '
        'TBApl
        '
        Me.TBApl.Location = New System.Drawing.Point(162, 62)
        Me.TBApl.Name = "TBApl"
        Me.TBApl.Size = New System.Drawing.Size(308, 19)
        Me.TBApl.TabIndex = 1
        '
        'LabelProgFile
        '
        Me.LabelProgFile.AutoSize = True
        Me.LabelProgFile.Location = New System.Drawing.Point(72, 65)
        Me.LabelProgFile.Name = "LabelProgFile"
        Me.LabelProgFile.Size = New System.Drawing.Size(84, 12)
        Me.LabelProgFile.TabIndex = 0
        Me.LabelProgFile.Text = "プログラムファイル"
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(407, 303)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(533, 303)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'OpenFileDialogApl
        '
        Me.OpenFileDialogApl.Title = "ファイル選択"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 351)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ホットフォルダアプリケーション設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnOutFolder As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBOutFolder As System.Windows.Forms.TextBox
    Friend WithEvents BtnInFolder As System.Windows.Forms.Button
    Friend WithEvents TBInFolder As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CBAutoStop As System.Windows.Forms.CheckBox
    Friend WithEvents CBAutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents BtnApl As System.Windows.Forms.Button
    Friend WithEvents TBApl As System.Windows.Forms.TextBox
    Friend WithEvents LabelProgFile As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialogIn As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FolderBrowserDialogOut As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialogApl As System.Windows.Forms.OpenFileDialog

End Class
