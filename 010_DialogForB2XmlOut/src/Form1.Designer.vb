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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.BtnTable1 = New System.Windows.Forms.Button
        Me.TBTable1 = New System.Windows.Forms.TextBox
        Me.CBTable1 = New System.Windows.Forms.CheckBox
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CBCode = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BtnGetSection = New System.Windows.Forms.Button
        Me.CBSection = New System.Windows.Forms.ComboBox
        Me.TBB2FilePath = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.BtnTable2 = New System.Windows.Forms.Button
        Me.TBTable2 = New System.Windows.Forms.TextBox
        Me.CBTable2 = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.BtnDTD = New System.Windows.Forms.Button
        Me.TBDTD = New System.Windows.Forms.TextBox
        Me.CBDTD = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.BtnFilter = New System.Windows.Forms.Button
        Me.TBFilter = New System.Windows.Forms.TextBox
        Me.CBFilter = New System.Windows.Forms.CheckBox
        Me.Table1Dialog = New System.Windows.Forms.OpenFileDialog
        Me.Table2Dialog = New System.Windows.Forms.OpenFileDialog
        Me.DTDDialog = New System.Windows.Forms.OpenFileDialog
        Me.FilterDialog = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BtnTable1)
        Me.GroupBox3.Controls.Add(Me.TBTable1)
        Me.GroupBox3.Controls.Add(Me.CBTable1)
        Me.GroupBox3.Location = New System.Drawing.Point(29, 114)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(460, 80)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        '
        'BtnTable1
        '
        Me.BtnTable1.Location = New System.Drawing.Point(387, 38)
        Me.BtnTable1.Name = "BtnTable1"
        Me.BtnTable1.Size = New System.Drawing.Size(52, 23)
        Me.BtnTable1.TabIndex = 2
        Me.BtnTable1.Text = "参照"
        Me.BtnTable1.UseVisualStyleBackColor = True
        '
        'TBTable1
        '
        Me.TBTable1.Location = New System.Drawing.Point(79, 40)
        Me.TBTable1.Name = "TBTable1"
        Me.TBTable1.Size = New System.Drawing.Size(292, 19)
        Me.TBTable1.TabIndex = 1
        '
        'CBTable1
        '
        Me.CBTable1.AutoSize = True
        Me.CBTable1.Location = New System.Drawing.Point(21, 18)
        Me.CBTable1.Name = "CBTable1"
        Me.CBTable1.Size = New System.Drawing.Size(118, 16)
        Me.CBTable1.TabIndex = 0
        Me.CBTable1.Text = "変換テーブル１使用"
        Me.CBTable1.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(417, 542)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 14
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(287, 542)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnOK.TabIndex = 13
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.CBCode)
        Me.GroupBox2.Location = New System.Drawing.Point(29, 458)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(463, 61)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "コード選択："
        '
        'CBCode
        '
        Me.CBCode.FormattingEnabled = True
        Me.CBCode.Location = New System.Drawing.Point(79, 23)
        Me.CBCode.Name = "CBCode"
        Me.CBCode.Size = New System.Drawing.Size(150, 20)
        Me.CBCode.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnGetSection)
        Me.GroupBox1.Controls.Add(Me.CBSection)
        Me.GroupBox1.Controls.Add(Me.TBB2FilePath)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(29, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(460, 96)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "MC-B2"
        '
        'BtnGetSection
        '
        Me.BtnGetSection.Location = New System.Drawing.Point(387, 56)
        Me.BtnGetSection.Name = "BtnGetSection"
        Me.BtnGetSection.Size = New System.Drawing.Size(52, 23)
        Me.BtnGetSection.TabIndex = 4
        Me.BtnGetSection.Text = "取込"
        Me.BtnGetSection.UseVisualStyleBackColor = True
        '
        'CBSection
        '
        Me.CBSection.FormattingEnabled = True
        Me.CBSection.Location = New System.Drawing.Point(79, 58)
        Me.CBSection.Name = "CBSection"
        Me.CBSection.Size = New System.Drawing.Size(292, 20)
        Me.CBSection.TabIndex = 3
        '
        'TBB2FilePath
        '
        Me.TBB2FilePath.Location = New System.Drawing.Point(79, 28)
        Me.TBB2FilePath.Name = "TBB2FilePath"
        Me.TBB2FilePath.ReadOnly = True
        Me.TBB2FilePath.Size = New System.Drawing.Size(292, 19)
        Me.TBB2FilePath.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "セクション："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "文書："
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BtnTable2)
        Me.GroupBox4.Controls.Add(Me.TBTable2)
        Me.GroupBox4.Controls.Add(Me.CBTable2)
        Me.GroupBox4.Location = New System.Drawing.Point(29, 200)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(460, 80)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        '
        'BtnTable2
        '
        Me.BtnTable2.Location = New System.Drawing.Point(387, 38)
        Me.BtnTable2.Name = "BtnTable2"
        Me.BtnTable2.Size = New System.Drawing.Size(52, 23)
        Me.BtnTable2.TabIndex = 2
        Me.BtnTable2.Text = "参照"
        Me.BtnTable2.UseVisualStyleBackColor = True
        '
        'TBTable2
        '
        Me.TBTable2.Location = New System.Drawing.Point(79, 40)
        Me.TBTable2.Name = "TBTable2"
        Me.TBTable2.Size = New System.Drawing.Size(292, 19)
        Me.TBTable2.TabIndex = 1
        '
        'CBTable2
        '
        Me.CBTable2.AutoSize = True
        Me.CBTable2.Location = New System.Drawing.Point(21, 18)
        Me.CBTable2.Name = "CBTable2"
        Me.CBTable2.Size = New System.Drawing.Size(118, 16)
        Me.CBTable2.TabIndex = 0
        Me.CBTable2.Text = "変換テーブル２使用"
        Me.CBTable2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.BtnDTD)
        Me.GroupBox5.Controls.Add(Me.TBDTD)
        Me.GroupBox5.Controls.Add(Me.CBDTD)
        Me.GroupBox5.Location = New System.Drawing.Point(29, 286)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(460, 80)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        '
        'BtnDTD
        '
        Me.BtnDTD.Location = New System.Drawing.Point(387, 38)
        Me.BtnDTD.Name = "BtnDTD"
        Me.BtnDTD.Size = New System.Drawing.Size(52, 23)
        Me.BtnDTD.TabIndex = 2
        Me.BtnDTD.Text = "参照"
        Me.BtnDTD.UseVisualStyleBackColor = True
        '
        'TBDTD
        '
        Me.TBDTD.Location = New System.Drawing.Point(79, 40)
        Me.TBDTD.Name = "TBDTD"
        Me.TBDTD.Size = New System.Drawing.Size(292, 19)
        Me.TBDTD.TabIndex = 1
        '
        'CBDTD
        '
        Me.CBDTD.AutoSize = True
        Me.CBDTD.Location = New System.Drawing.Point(21, 18)
        Me.CBDTD.Name = "CBDTD"
        Me.CBDTD.Size = New System.Drawing.Size(105, 16)
        Me.CBDTD.TabIndex = 0
        Me.CBDTD.Text = "DTDファイル使用"
        Me.CBDTD.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BtnFilter)
        Me.GroupBox6.Controls.Add(Me.TBFilter)
        Me.GroupBox6.Controls.Add(Me.CBFilter)
        Me.GroupBox6.Location = New System.Drawing.Point(29, 372)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(460, 80)
        Me.GroupBox6.TabIndex = 17
        Me.GroupBox6.TabStop = False
        '
        'BtnFilter
        '
        Me.BtnFilter.Location = New System.Drawing.Point(387, 38)
        Me.BtnFilter.Name = "BtnFilter"
        Me.BtnFilter.Size = New System.Drawing.Size(52, 23)
        Me.BtnFilter.TabIndex = 2
        Me.BtnFilter.Text = "参照"
        Me.BtnFilter.UseVisualStyleBackColor = True
        '
        'TBFilter
        '
        Me.TBFilter.Location = New System.Drawing.Point(79, 40)
        Me.TBFilter.Name = "TBFilter"
        Me.TBFilter.Size = New System.Drawing.Size(292, 19)
        Me.TBFilter.TabIndex = 1
        '
        'CBFilter
        '
        Me.CBFilter.AutoSize = True
        Me.CBFilter.Location = New System.Drawing.Point(21, 18)
        Me.CBFilter.Name = "CBFilter"
        Me.CBFilter.Size = New System.Drawing.Size(91, 16)
        Me.CBFilter.TabIndex = 0
        Me.CBFilter.Text = "フィルター使用"
        Me.CBFilter.UseVisualStyleBackColor = True
        '
        'Table1Dialog
        '
        Me.Table1Dialog.Title = "ファイル選択"
        '
        'Table2Dialog
        '
        Me.Table2Dialog.Title = "ファイル選択"
        '
        'DTDDialog
        '
        Me.DTDDialog.Title = "ファイル選択"
        '
        'FilterDialog
        '
        Me.FilterDialog.Title = "ファイル選択"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 585)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnTable1 As System.Windows.Forms.Button
    Friend WithEvents TBTable1 As System.Windows.Forms.TextBox
    Friend WithEvents CBTable1 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CBCode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnGetSection As System.Windows.Forms.Button
    Friend WithEvents CBSection As System.Windows.Forms.ComboBox
    Friend WithEvents TBB2FilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnTable2 As System.Windows.Forms.Button
    Friend WithEvents TBTable2 As System.Windows.Forms.TextBox
    Friend WithEvents CBTable2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDTD As System.Windows.Forms.Button
    Friend WithEvents TBDTD As System.Windows.Forms.TextBox
    Friend WithEvents CBDTD As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFilter As System.Windows.Forms.Button
    Friend WithEvents TBFilter As System.Windows.Forms.TextBox
    Friend WithEvents CBFilter As System.Windows.Forms.CheckBox
    Friend WithEvents Table1Dialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Table2Dialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DTDDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FilterDialog As System.Windows.Forms.OpenFileDialog

End Class
