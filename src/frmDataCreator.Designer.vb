<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataCreator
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
    	Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataCreator))
    	Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    	Me.chkHed = New System.Windows.Forms.CheckBox()
    	Me.optType_1 = New System.Windows.Forms.RadioButton()
    	Me.optType_2 = New System.Windows.Forms.RadioButton()
    	Me.chkKai = New System.Windows.Forms.CheckBox()
    	Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    	Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    	Me.chkCre = New System.Windows.Forms.CheckBox()
    	Me.optType_3 = New System.Windows.Forms.RadioButton()
    	Me.cmdStart = New System.Windows.Forms.Button()
    	Me.cmdEnd = New System.Windows.Forms.Button()
    	Me.txtRec = New System.Windows.Forms.TextBox()
    	Me.Label1 = New System.Windows.Forms.Label()
    	Me.lbl_LstCount = New System.Windows.Forms.Label()
    	Me.lbl_RecCount = New System.Windows.Forms.Label()
    	Me.lbl_FieldName = New System.Windows.Forms.Label()
    	Me.lbl_FileName = New System.Windows.Forms.Label()
    	Me.GroupBox1.SuspendLayout
    	Me.GroupBox2.SuspendLayout
    	Me.GroupBox3.SuspendLayout
    	Me.SuspendLayout
    	'
    	'GroupBox1
    	'
    	Me.GroupBox1.Controls.Add(Me.chkHed)
    	Me.GroupBox1.Location = New System.Drawing.Point(12, 55)
    	Me.GroupBox1.Name = "GroupBox1"
    	Me.GroupBox1.Size = New System.Drawing.Size(106, 50)
    	Me.GroupBox1.TabIndex = 0
    	Me.GroupBox1.TabStop = false
    	Me.GroupBox1.Text = "GroupBox1"
    	'
    	'chkHed
    	'
    	Me.chkHed.AutoSize = true
    	Me.chkHed.Location = New System.Drawing.Point(20, 22)
    	Me.chkHed.Name = "chkHed"
    	Me.chkHed.Size = New System.Drawing.Size(64, 16)
    	Me.chkHed.TabIndex = 3
    	Me.chkHed.Text = "ﾍｯﾀﾞ-付"
    	Me.chkHed.UseVisualStyleBackColor = true
    	'
    	'optType_1
    	'
    	Me.optType_1.AutoSize = true
    	Me.optType_1.Checked = true
    	Me.optType_1.Location = New System.Drawing.Point(21, 53)
    	Me.optType_1.Name = "optType_1"
    	Me.optType_1.Size = New System.Drawing.Size(74, 16)
    	Me.optType_1.TabIndex = 0
    	Me.optType_1.TabStop = true
    	Me.optType_1.Text = "CSVﾌｧｲﾙ"
    	Me.optType_1.UseVisualStyleBackColor = true
    	'
    	'optType_2
    	'
    	Me.optType_2.AutoSize = true
    	Me.optType_2.Location = New System.Drawing.Point(133, 53)
    	Me.optType_2.Name = "optType_2"
    	Me.optType_2.Size = New System.Drawing.Size(87, 16)
    	Me.optType_2.TabIndex = 1
    	Me.optType_2.TabStop = true
    	Me.optType_2.Text = "固定長ﾌｧｲﾙ"
    	Me.optType_2.UseVisualStyleBackColor = true
    	'
    	'chkKai
    	'
    	Me.chkKai.AutoSize = true
    	Me.chkKai.Location = New System.Drawing.Point(20, 22)
    	Me.chkKai.Name = "chkKai"
    	Me.chkKai.Size = New System.Drawing.Size(60, 16)
    	Me.chkKai.TabIndex = 4
    	Me.chkKai.Text = "改行付"
    	Me.chkKai.UseVisualStyleBackColor = true
    	'
    	'GroupBox2
    	'
    	Me.GroupBox2.Controls.Add(Me.chkKai)
    	Me.GroupBox2.Location = New System.Drawing.Point(124, 55)
    	Me.GroupBox2.Name = "GroupBox2"
    	Me.GroupBox2.Size = New System.Drawing.Size(106, 50)
    	Me.GroupBox2.TabIndex = 1
    	Me.GroupBox2.TabStop = false
    	Me.GroupBox2.Text = "GroupBox2"
    	'
    	'GroupBox3
    	'
    	Me.GroupBox3.Controls.Add(Me.chkCre)
    	Me.GroupBox3.Location = New System.Drawing.Point(236, 55)
    	Me.GroupBox3.Name = "GroupBox3"
    	Me.GroupBox3.Size = New System.Drawing.Size(106, 50)
    	Me.GroupBox3.TabIndex = 2
    	Me.GroupBox3.TabStop = false
    	Me.GroupBox3.Text = "GroupBox3"
    	'
    	'chkCre
    	'
    	Me.chkCre.AutoSize = true
    	Me.chkCre.Location = New System.Drawing.Point(20, 22)
    	Me.chkCre.Name = "chkCre"
    	Me.chkCre.Size = New System.Drawing.Size(70, 16)
    	Me.chkCre.TabIndex = 5
    	Me.chkCre.Text = "Create文"
    	Me.chkCre.UseVisualStyleBackColor = true
    	'
    	'optType_3
    	'
    	Me.optType_3.AutoSize = true
    	Me.optType_3.Location = New System.Drawing.Point(245, 53)
    	Me.optType_3.Name = "optType_3"
    	Me.optType_3.Size = New System.Drawing.Size(72, 16)
    	Me.optType_3.TabIndex = 2
    	Me.optType_3.TabStop = true
    	Me.optType_3.Text = "SQLﾌｧｲﾙ"
    	Me.optType_3.UseVisualStyleBackColor = true
    	'
    	'cmdStart
    	'
    	Me.cmdStart.Location = New System.Drawing.Point(353, 82)
    	Me.cmdStart.Name = "cmdStart"
    	Me.cmdStart.Size = New System.Drawing.Size(59, 23)
    	Me.cmdStart.TabIndex = 7
    	Me.cmdStart.Text = "開始"
    	Me.cmdStart.UseVisualStyleBackColor = true
    	'
    	'cmdEnd
    	'
    	Me.cmdEnd.Location = New System.Drawing.Point(418, 82)
    	Me.cmdEnd.Name = "cmdEnd"
    	Me.cmdEnd.Size = New System.Drawing.Size(59, 23)
    	Me.cmdEnd.TabIndex = 8
    	Me.cmdEnd.Text = "終了"
    	Me.cmdEnd.UseVisualStyleBackColor = true
    	'
    	'txtRec
    	'
    	Me.txtRec.Location = New System.Drawing.Point(353, 57)
    	Me.txtRec.Name = "txtRec"
    	Me.txtRec.Size = New System.Drawing.Size(78, 19)
    	Me.txtRec.TabIndex = 6
    	Me.txtRec.Text = "100"
    	Me.txtRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    	'
    	'Label1
    	'
    	Me.Label1.AutoSize = true
    	Me.Label1.Location = New System.Drawing.Point(437, 60)
    	Me.Label1.Name = "Label1"
    	Me.Label1.Size = New System.Drawing.Size(35, 12)
    	Me.Label1.TabIndex = 6
    	Me.Label1.Text = "ﾚｺｰﾄﾞ"
    	'
    	'lbl_LstCount
    	'
    	Me.lbl_LstCount.Location = New System.Drawing.Point(378, 11)
    	Me.lbl_LstCount.Name = "lbl_LstCount"
    	Me.lbl_LstCount.Size = New System.Drawing.Size(99, 15)
    	Me.lbl_LstCount.TabIndex = 7
    	'
    	'lbl_RecCount
    	'
    	Me.lbl_RecCount.Location = New System.Drawing.Point(378, 26)
    	Me.lbl_RecCount.Name = "lbl_RecCount"
    	Me.lbl_RecCount.Size = New System.Drawing.Size(99, 15)
    	Me.lbl_RecCount.TabIndex = 8
    	'
    	'lbl_FieldName
    	'
    	Me.lbl_FieldName.Location = New System.Drawing.Point(10, 26)
    	Me.lbl_FieldName.Name = "lbl_FieldName"
    	Me.lbl_FieldName.Size = New System.Drawing.Size(362, 15)
    	Me.lbl_FieldName.TabIndex = 10
    	'
    	'lbl_FileName
    	'
    	Me.lbl_FileName.Location = New System.Drawing.Point(10, 11)
    	Me.lbl_FileName.Name = "lbl_FileName"
    	Me.lbl_FileName.Size = New System.Drawing.Size(362, 15)
    	Me.lbl_FileName.TabIndex = 9
    	'
    	'frmDataCreator
    	'
    	Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
    	Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    	Me.ClientSize = New System.Drawing.Size(484, 118)
    	Me.Controls.Add(Me.lbl_FieldName)
    	Me.Controls.Add(Me.optType_3)
    	Me.Controls.Add(Me.optType_1)
    	Me.Controls.Add(Me.optType_2)
    	Me.Controls.Add(Me.lbl_FileName)
    	Me.Controls.Add(Me.lbl_RecCount)
    	Me.Controls.Add(Me.lbl_LstCount)
    	Me.Controls.Add(Me.Label1)
    	Me.Controls.Add(Me.txtRec)
    	Me.Controls.Add(Me.cmdEnd)
    	Me.Controls.Add(Me.cmdStart)
    	Me.Controls.Add(Me.GroupBox3)
    	Me.Controls.Add(Me.GroupBox2)
    	Me.Controls.Add(Me.GroupBox1)
    	Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    	Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    	Me.MaximizeBox = false
    	Me.Name = "frmDataCreator"
    	Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    	Me.Text = "frmDataCreator"
    	Me.GroupBox1.ResumeLayout(false)
    	Me.GroupBox1.PerformLayout
    	Me.GroupBox2.ResumeLayout(false)
    	Me.GroupBox2.PerformLayout
    	Me.GroupBox3.ResumeLayout(false)
    	Me.GroupBox3.PerformLayout
    	Me.ResumeLayout(false)
    	Me.PerformLayout
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optType_1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkHed As System.Windows.Forms.CheckBox
    Friend WithEvents optType_2 As System.Windows.Forms.RadioButton
    Friend WithEvents chkKai As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkCre As System.Windows.Forms.CheckBox
    Friend WithEvents optType_3 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents txtRec As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_LstCount As System.Windows.Forms.Label
    Friend WithEvents lbl_RecCount As System.Windows.Forms.Label
    Friend WithEvents lbl_FieldName As System.Windows.Forms.Label
    Friend WithEvents lbl_FileName As System.Windows.Forms.Label
End Class
