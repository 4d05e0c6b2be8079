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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabelID = New System.Windows.Forms.Label
        Me.LabelPage = New System.Windows.Forms.Label
        Me.LabelName = New System.Windows.Forms.Label
        Me.TBID = New System.Windows.Forms.TextBox
        Me.TBPage = New System.Windows.Forms.TextBox
        Me.TBName = New System.Windows.Forms.TextBox
        Me.RBID = New System.Windows.Forms.RadioButton
        Me.RBName = New System.Windows.Forms.RadioButton
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelID)
        Me.GroupBox1.Controls.Add(Me.LabelPage)
        Me.GroupBox1.Controls.Add(Me.LabelName)
        Me.GroupBox1.Controls.Add(Me.TBID)
        Me.GroupBox1.Controls.Add(Me.TBPage)
        Me.GroupBox1.Controls.Add(Me.TBName)
        Me.GroupBox1.Controls.Add(Me.RBID)
        Me.GroupBox1.Controls.Add(Me.RBName)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(337, 224)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ボックス指定"
        '
        'LabelID
        '
        Me.LabelID.AutoSize = True
        Me.LabelID.Location = New System.Drawing.Point(58, 183)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(22, 12)
        Me.LabelID.TabIndex = 7
        Me.LabelID.Text = "ID："
        '
        'LabelPage
        '
        Me.LabelPage.AutoSize = True
        Me.LabelPage.Location = New System.Drawing.Point(58, 145)
        Me.LabelPage.Name = "LabelPage"
        Me.LabelPage.Size = New System.Drawing.Size(41, 12)
        Me.LabelPage.TabIndex = 6
        Me.LabelPage.Text = "ページ："
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Location = New System.Drawing.Point(58, 68)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(35, 12)
        Me.LabelName.TabIndex = 5
        Me.LabelName.Text = "名称："
        '
        'TBID
        '
        Me.TBID.Location = New System.Drawing.Point(115, 180)
        Me.TBID.Name = "TBID"
        Me.TBID.Size = New System.Drawing.Size(100, 19)
        Me.TBID.TabIndex = 4
        '
        'TBPage
        '
        Me.TBPage.Location = New System.Drawing.Point(115, 142)
        Me.TBPage.Name = "TBPage"
        Me.TBPage.Size = New System.Drawing.Size(100, 19)
        Me.TBPage.TabIndex = 3
        '
        'TBName
        '
        Me.TBName.Location = New System.Drawing.Point(115, 65)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(182, 19)
        Me.TBName.TabIndex = 2
        '
        'RBID
        '
        Me.RBID.AutoSize = True
        Me.RBID.Location = New System.Drawing.Point(28, 112)
        Me.RBID.Name = "RBID"
        Me.RBID.Size = New System.Drawing.Size(58, 16)
        Me.RBID.TabIndex = 1
        Me.RBID.TabStop = True
        Me.RBID.Text = "ID指定"
        Me.RBID.UseVisualStyleBackColor = True
        '
        'RBName
        '
        Me.RBName.AutoSize = True
        Me.RBName.Location = New System.Drawing.Point(28, 30)
        Me.RBName.Name = "RBName"
        Me.RBName.Size = New System.Drawing.Size(71, 16)
        Me.RBName.TabIndex = 0
        Me.RBName.TabStop = True
        Me.RBName.Text = "名称指定"
        Me.RBName.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(290, 254)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 7
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(168, 254)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnOK.TabIndex = 6
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 304)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelID As System.Windows.Forms.Label
    Friend WithEvents LabelPage As System.Windows.Forms.Label
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TBID As System.Windows.Forms.TextBox
    Friend WithEvents TBPage As System.Windows.Forms.TextBox
    Friend WithEvents TBName As System.Windows.Forms.TextBox
    Friend WithEvents RBID As System.Windows.Forms.RadioButton
    Friend WithEvents RBName As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button

End Class
