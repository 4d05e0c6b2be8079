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
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.TextBoxEndRecord = New System.Windows.Forms.TextBox
        Me.TextBoxStartRecord = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxStartPage = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxEndPage = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBoxRight = New System.Windows.Forms.TextBox
        Me.TextBoxBottom = New System.Windows.Forms.TextBox
        Me.TextBoxLeft = New System.Windows.Forms.TextBox
        Me.TextBoxTop = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBoxZoom = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBoxCompRate = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBoxReso = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(194, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 12)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "（空白は最終レコードとみなします）"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(194, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 12)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "（空白は１とみなします）"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(324, 357)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(212, 357)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 30
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TextBoxEndRecord
        '
        Me.TextBoxEndRecord.Location = New System.Drawing.Point(85, 87)
        Me.TextBoxEndRecord.Name = "TextBoxEndRecord"
        Me.TextBoxEndRecord.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxEndRecord.TabIndex = 29
        Me.TextBoxEndRecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxStartRecord
        '
        Me.TextBoxStartRecord.Location = New System.Drawing.Point(85, 62)
        Me.TextBoxStartRecord.Name = "TextBoxStartRecord"
        Me.TextBoxStartRecord.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxStartRecord.TabIndex = 28
        Me.TextBoxStartRecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "終了レコード"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "開始レコード"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "開始ページ"
        '
        'TextBoxStartPage
        '
        Me.TextBoxStartPage.Location = New System.Drawing.Point(85, 12)
        Me.TextBoxStartPage.Name = "TextBoxStartPage"
        Me.TextBoxStartPage.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxStartPage.TabIndex = 35
        Me.TextBoxStartPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "終了ページ"
        '
        'TextBoxEndPage
        '
        Me.TextBoxEndPage.Location = New System.Drawing.Point(85, 37)
        Me.TextBoxEndPage.Name = "TextBoxEndPage"
        Me.TextBoxEndPage.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxEndPage.TabIndex = 37
        Me.TextBoxEndPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(194, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 12)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "（空白は１とみなします）"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(194, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(162, 12)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "（空白は最終ページとみなします）"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.TextBoxRight)
        Me.GroupBox1.Controls.Add(Me.TextBoxBottom)
        Me.GroupBox1.Controls.Add(Me.TextBoxLeft)
        Me.GroupBox1.Controls.Add(Me.TextBoxTop)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(387, 153)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "クリッピングの座標　（1/10000ミリ単位）"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(38, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(281, 12)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "（すべてが0または空白ならばページサイズで出力されます。）"
        '
        'TextBoxRight
        '
        Me.TextBoxRight.Location = New System.Drawing.Point(275, 93)
        Me.TextBoxRight.Name = "TextBoxRight"
        Me.TextBoxRight.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxRight.TabIndex = 7
        Me.TextBoxRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxBottom
        '
        Me.TextBoxBottom.Location = New System.Drawing.Point(175, 126)
        Me.TextBoxBottom.Name = "TextBoxBottom"
        Me.TextBoxBottom.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxBottom.TabIndex = 6
        Me.TextBoxBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxLeft
        '
        Me.TextBoxLeft.Location = New System.Drawing.Point(75, 93)
        Me.TextBoxLeft.Name = "TextBoxLeft"
        Me.TextBoxLeft.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxLeft.TabIndex = 5
        Me.TextBoxLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTop
        '
        Me.TextBoxTop.Location = New System.Drawing.Point(175, 60)
        Me.TextBoxTop.Name = "TextBoxTop"
        Me.TextBoxTop.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxTop.TabIndex = 4
        Me.TextBoxTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(240, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "右→"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(198, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "下↓"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(40, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "左→"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(198, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "上↓"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(194, 282)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(159, 12)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "（1/10 倍単位, 1000 = 100 倍）"
        '
        'TextBoxZoom
        '
        Me.TextBoxZoom.Location = New System.Drawing.Point(85, 279)
        Me.TextBoxZoom.Name = "TextBoxZoom"
        Me.TextBoxZoom.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxZoom.TabIndex = 42
        Me.TextBoxZoom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 282)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "拡大倍率"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(194, 307)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(149, 12)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "（低圧縮←0～255→高圧縮）"
        '
        'TextBoxCompRate
        '
        Me.TextBoxCompRate.Location = New System.Drawing.Point(85, 304)
        Me.TextBoxCompRate.Name = "TextBoxCompRate"
        Me.TextBoxCompRate.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxCompRate.TabIndex = 45
        Me.TextBoxCompRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 307)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 12)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "圧縮率"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(194, 332)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(202, 12)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "（50dpi～200dpi、Windows 標準=96dpi）"
        '
        'TextBoxReso
        '
        Me.TextBoxReso.Location = New System.Drawing.Point(85, 329)
        Me.TextBoxReso.Name = "TextBoxReso"
        Me.TextBoxReso.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxReso.TabIndex = 48
        Me.TextBoxReso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 332)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 12)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "解像度"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(410, 395)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBoxReso)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBoxCompRate)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBoxZoom)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxEndPage)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxStartPage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TextBoxEndRecord)
        Me.Controls.Add(Me.TextBoxStartRecord)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TextBoxEndRecord As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxStartRecord As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxStartPage As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxEndPage As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxTop As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBottom As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxZoom As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompRate As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxReso As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label

End Class
