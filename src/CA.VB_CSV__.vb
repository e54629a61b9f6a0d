Partial Public Class CsvImportForm
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CSV_ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.CSV_GRP2 = New System.Windows.Forms.GroupBox
        Me.CSV_chkHLSH = New System.Windows.Forms.CheckBox
        Me.CSV_GRP1 = New System.Windows.Forms.GroupBox
        Me.CSV_R2 = New System.Windows.Forms.RadioButton
        Me.CSV_R1 = New System.Windows.Forms.RadioButton
        Me.CSV_ZML = New System.Windows.Forms.CheckBox
        Me.CSV_Button3 = New System.Windows.Forms.Button
        Me.CSV_Button2 = New System.Windows.Forms.Button
        Me.CSV_Button1 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TXT_ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.TXT_GRP2 = New System.Windows.Forms.GroupBox
        Me.TXTr2 = New System.Windows.Forms.RadioButton
        Me.TXT_GRP3 = New System.Windows.Forms.GroupBox
        Me.TXTcomFGF = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TXToneSheet = New System.Windows.Forms.CheckBox
        Me.TXTr1 = New System.Windows.Forms.RadioButton
        Me.TXT_GRP1 = New System.Windows.Forms.GroupBox
        Me.RadioFold = New System.Windows.Forms.RadioButton
        Me.Radiofiles = New System.Windows.Forms.RadioButton
        Me.Czml = New System.Windows.Forms.CheckBox
        Me.TXT_Button3 = New System.Windows.Forms.Button
        Me.TXT_Button2 = New System.Windows.Forms.Button
        Me.TXT_Button1 = New System.Windows.Forms.Button
        Me.TXTcom1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.CSVcom1 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.CSV_GRP2.SuspendLayout()
        Me.CSV_GRP1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TXT_GRP2.SuspendLayout()
        Me.TXT_GRP3.SuspendLayout()
        Me.TXT_GRP1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(78, 25)
        Me.TabControl1.Location = New System.Drawing.Point(4, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(464, 287)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.CSV_ProgressBar1)
        Me.TabPage1.Controls.Add(Me.CSV_GRP2)
        Me.TabPage1.Controls.Add(Me.CSV_GRP1)
        Me.TabPage1.Controls.Add(Me.CSV_Button3)
        Me.TabPage1.Controls.Add(Me.CSV_Button2)
        Me.TabPage1.Controls.Add(Me.CSV_Button1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(456, 254)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "生成文本窗体"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(299, 12)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "顺便说一下，如果你的表头里没有““,””,““;””这两个英文符号，选择第二个““逗号””项。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(419, 12)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "编码默认自动，从左往右默认简码PHP,python,excel,C++,JAVA,C#,最后会输出中文编码"
        '
        'CSV_ProgressBar1
        '
        Me.CSV_ProgressBar1.Location = New System.Drawing.Point(4, 199)
        Me.CSV_ProgressBar1.Name = "CSV_ProgressBar1"
        Me.CSV_ProgressBar1.Size = New System.Drawing.Size(446, 10)
        Me.CSV_ProgressBar1.TabIndex = 48
        Me.CSV_ProgressBar1.Visible = False
        '
        'CSV_GRP2
        '
        Me.CSV_GRP2.Controls.Add(Me.LinkLabel2)
        Me.CSV_GRP2.Controls.Add(Me.CSVcom1)
        Me.CSV_GRP2.Controls.Add(Me.Label5)
        Me.CSV_GRP2.Controls.Add(Me.CSV_chkHLSH)
        Me.CSV_GRP2.Location = New System.Drawing.Point(6, 59)
        Me.CSV_GRP2.Name = "CSV_GRP2"
        Me.CSV_GRP2.Size = New System.Drawing.Size(447, 75)
        Me.CSV_GRP2.TabIndex = 47
        Me.CSV_GRP2.TabStop = False
        Me.CSV_GRP2.Text = "整列"
        '
        'CSV_chkHLSH
        '
        Me.CSV_chkHLSH.AutoSize = True
        Me.CSV_chkHLSH.Checked = True
        Me.CSV_chkHLSH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CSV_chkHLSH.Location = New System.Drawing.Point(14, 26)
        Me.CSV_chkHLSH.Name = "CSV_chkHLSH"
        Me.CSV_chkHLSH.Size = New System.Drawing.Size(264, 16)
        Me.CSV_chkHLSH.TabIndex = 0
        Me.CSV_chkHLSH.Text = "在文本文档头增加所选分隔符符号表示这是个逗号分隔"
        Me.CSV_chkHLSH.UseVisualStyleBackColor = True
        '
        'CSV_GRP1
        '
        Me.CSV_GRP1.Controls.Add(Me.CSV_R2)
        Me.CSV_GRP1.Controls.Add(Me.CSV_R1)
        Me.CSV_GRP1.Controls.Add(Me.CSV_ZML)
        Me.CSV_GRP1.Location = New System.Drawing.Point(6, 8)
        Me.CSV_GRP1.Name = "CSV_GRP1"
        Me.CSV_GRP1.Size = New System.Drawing.Size(447, 44)
        Me.CSV_GRP1.TabIndex = 46
        Me.CSV_GRP1.TabStop = False
        Me.CSV_GRP1.Text = "分隔符类型选择"
        '
        'CSV_R2
        '
        Me.CSV_R2.AutoSize = True
        Me.CSV_R2.Location = New System.Drawing.Point(213, 18)
        Me.CSV_R2.Name = "CSV_R2"
        Me.CSV_R2.Size = New System.Drawing.Size(83, 16)
        Me.CSV_R2.TabIndex = 3
        Me.CSV_R2.Text = "娱乐大姐姐"
        Me.CSV_R2.UseVisualStyleBackColor = True
        '
        'CSV_R1
        '
        Me.CSV_R1.AutoSize = True
        Me.CSV_R1.Checked = True
        Me.CSV_R1.Location = New System.Drawing.Point(14, 18)
        Me.CSV_R1.Name = "CSV_R1"
        Me.CSV_R1.Size = New System.Drawing.Size(95, 16)
        Me.CSV_R1.TabIndex = 2
        Me.CSV_R1.TabStop = True
        Me.CSV_R1.Text = "默认不良品"
        Me.CSV_R1.UseVisualStyleBackColor = True
        '
        'CSV_ZML
        '
        Me.CSV_ZML.AutoSize = True
        Me.CSV_ZML.Enabled = False
        Me.CSV_ZML.Location = New System.Drawing.Point(318, 19)
        Me.CSV_ZML.Name = "CSV_ZML"
        Me.CSV_ZML.Size = New System.Drawing.Size(84, 16)
        Me.CSV_ZML.TabIndex = 1
        Me.CSV_ZML.Text = "增加字母列"
        Me.CSV_ZML.UseVisualStyleBackColor = True
        '
        'CSV_Button3
        '
        Me.CSV_Button3.Location = New System.Drawing.Point(354, 215)
        Me.CSV_Button3.Name = "CSV_Button3"
        Me.CSV_Button3.Size = New System.Drawing.Size(93, 34)
        Me.CSV_Button3.TabIndex = 45
        Me.CSV_Button3.Text = "生成两个sheet便于对比"
        Me.CSV_Button3.UseVisualStyleBackColor = True
        '
        'CSV_Button2
        '
        Me.CSV_Button2.Location = New System.Drawing.Point(236, 215)
        Me.CSV_Button2.Name = "CSV_Button2"
        Me.CSV_Button2.Size = New System.Drawing.Size(93, 34)
        Me.CSV_Button2.TabIndex = 44
        Me.CSV_Button2.Text = "预览"
        Me.CSV_Button2.UseVisualStyleBackColor = True
        '
        'CSV_Button1
        '
        Me.CSV_Button1.Location = New System.Drawing.Point(126, 215)
        Me.CSV_Button1.Name = "CSV_Button1"
        Me.CSV_Button1.Size = New System.Drawing.Size(93, 34)
        Me.CSV_Button1.TabIndex = 43
        Me.CSV_Button1.Text = "生成"
        Me.CSV_Button1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.TXT_ProgressBar1)
        Me.TabPage2.Controls.Add(Me.TXT_GRP2)
        Me.TabPage2.Controls.Add(Me.TXT_GRP1)
        Me.TabPage2.Controls.Add(Me.TXT_Button3)
        Me.TabPage2.Controls.Add(Me.TXT_Button2)
        Me.TabPage2.Controls.Add(Me.TXT_Button1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(456, 254)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "自定义生成"
        '
        'TXT_ProgressBar1
        '
        Me.TXT_ProgressBar1.Location = New System.Drawing.Point(4, 200)
        Me.TXT_ProgressBar1.Name = "TXT_ProgressBar1"
        Me.TXT_ProgressBar1.Size = New System.Drawing.Size(446, 10)
        Me.TXT_ProgressBar1.TabIndex = 42
        Me.TXT_ProgressBar1.Visible = False
        '
        'TXT_GRP2
        '
        Me.TXT_GRP2.Controls.Add(Me.LinkLabel1)
        Me.TXT_GRP2.Controls.Add(Me.TXTcom1)
        Me.TXT_GRP2.Controls.Add(Me.Label4)
        Me.TXT_GRP2.Controls.Add(Me.TXTr2)
        Me.TXT_GRP2.Controls.Add(Me.TXT_GRP3)
        Me.TXT_GRP2.Controls.Add(Me.TXTr1)
        Me.TXT_GRP2.Location = New System.Drawing.Point(6, 59)
        Me.TXT_GRP2.Name = "TXT_GRP2"
        Me.TXT_GRP2.Size = New System.Drawing.Size(447, 138)
        Me.TXT_GRP2.TabIndex = 41
        Me.TXT_GRP2.TabStop = False
        Me.TXT_GRP2.Text = "整列"
        '
        'TXTr2
        '
        Me.TXTr2.AutoSize = True
        Me.TXTr2.Location = New System.Drawing.Point(14, 43)
        Me.TXTr2.Name = "TXTr2"
        Me.TXTr2.Size = New System.Drawing.Size(125, 16)
        Me.TXTr2.TabIndex = 1
        Me.TXTr2.Text = "真实网格，标准的表格，注意Tab中包含的回车换行的合并单元格嵌套嵌套(保留标头)"
        Me.TXTr2.UseVisualStyleBackColor = True
        '
        'TXT_GRP3
        '
        Me.TXT_GRP3.Controls.Add(Me.TXTcomFGF)
        Me.TXT_GRP3.Controls.Add(Me.Label1)
        Me.TXT_GRP3.Controls.Add(Me.TXToneSheet)
        Me.TXT_GRP3.Location = New System.Drawing.Point(29, 57)
        Me.TXT_GRP3.Name = "TXT_GRP3"
        Me.TXT_GRP3.Size = New System.Drawing.Size(408, 67)
        Me.TXT_GRP3.TabIndex = 2
        Me.TXT_GRP3.TabStop = False
        '
        'TXTcomFGF
        '
        Me.TXTcomFGF.FormattingEnabled = True
        Me.TXTcomFGF.Items.AddRange(New Object() {"自动", "定制", "逗号", "空格", "TAB符", "分号", "竖线", "问号", "等号"})
        Me.TXTcomFGF.Location = New System.Drawing.Point(168, 39)
        Me.TXTcomFGF.Name = "TXTcomFGF"
        Me.TXTcomFGF.Size = New System.Drawing.Size(121, 20)
        Me.TXTcomFGF.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "按宽度强制拆分工作表行数"
        '
        'TXToneSheet
        '
        Me.TXToneSheet.AutoSize = True
        Me.TXToneSheet.Location = New System.Drawing.Point(12, 17)
        Me.TXToneSheet.Name = "TXToneSheet"
        Me.TXToneSheet.Size = New System.Drawing.Size(216, 16)
        Me.TXToneSheet.TabIndex = 0
        Me.TXToneSheet.Text = "在纯文本文档头增加所选分隔符表示"
        Me.TXToneSheet.UseVisualStyleBackColor = True
        '
        'TXTr1
        '
        Me.TXTr1.AutoSize = True
        Me.TXTr1.Checked = True
        Me.TXTr1.Location = New System.Drawing.Point(14, 21)
        Me.TXTr1.Name = "TXTr1"
        Me.TXTr1.Size = New System.Drawing.Size(161, 16)
        Me.TXTr1.TabIndex = 0
        Me.TXTr1.TabStop = True
        Me.TXTr1.Text = "用不常见的随机/字符将网格拆准确"
        Me.TXTr1.UseVisualStyleBackColor = True
        '
        'TXT_GRP1
        '
        Me.TXT_GRP1.Controls.Add(Me.RadioFold)
        Me.TXT_GRP1.Controls.Add(Me.Radiofiles)
        Me.TXT_GRP1.Controls.Add(Me.Czml)
        Me.TXT_GRP1.Location = New System.Drawing.Point(6, 8)
        Me.TXT_GRP1.Name = "TXT_GRP1"
        Me.TXT_GRP1.Size = New System.Drawing.Size(447, 44)
        Me.TXT_GRP1.TabIndex = 40
        Me.TXT_GRP1.TabStop = False
        Me.TXT_GRP1.Text = "分隔符类型选择"
        '
        'RadioFold
        '
        Me.RadioFold.AutoSize = True
        Me.RadioFold.Location = New System.Drawing.Point(213, 18)
        Me.RadioFold.Name = "RadioFold"
        Me.RadioFold.Size = New System.Drawing.Size(83, 16)
        Me.RadioFold.TabIndex = 3
        Me.RadioFold.Text = "娱乐大姐姐"
        Me.RadioFold.UseVisualStyleBackColor = True
        '
        'Radiofiles
        '
        Me.Radiofiles.AutoSize = True
        Me.Radiofiles.Checked = True
        Me.Radiofiles.Location = New System.Drawing.Point(14, 18)
        Me.Radiofiles.Name = "Radiofiles"
        Me.Radiofiles.Size = New System.Drawing.Size(95, 16)
        Me.Radiofiles.TabIndex = 2
        Me.Radiofiles.TabStop = True
        Me.Radiofiles.Text = "默认不良品"
        Me.Radiofiles.UseVisualStyleBackColor = True
        '
        'Czml
        '
        Me.Czml.AutoSize = True
        Me.Czml.Enabled = False
        Me.Czml.Location = New System.Drawing.Point(318, 19)
        Me.Czml.Name = "Czml"
        Me.Czml.Size = New System.Drawing.Size(84, 16)
        Me.Czml.TabIndex = 1
        Me.Czml.Text = "增加字母列"
        Me.Czml.UseVisualStyleBackColor = True
        '
        'TXT_Button3
        '
        Me.TXT_Button3.Location = New System.Drawing.Point(354, 215)
        Me.TXT_Button3.Name = "TXT_Button3"
        Me.TXT_Button3.Size = New System.Drawing.Size(93, 34)
        Me.TXT_Button3.TabIndex = 2
        Me.TXT_Button3.Text = "生成两个sheet便于对比"
        Me.TXT_Button3.UseVisualStyleBackColor = True
        '
        'TXT_Button2
        '
        Me.TXT_Button2.Location = New System.Drawing.Point(236, 215)
        Me.TXT_Button2.Name = "TXT_Button2"
        Me.TXT_Button2.Size = New System.Drawing.Size(93, 34)
        Me.TXT_Button2.TabIndex = 1
        Me.TXT_Button2.Text = "预览"
        Me.TXT_Button2.UseVisualStyleBackColor = True
        '
        'TXT_Button1
        '
        Me.TXT_Button1.Location = New System.Drawing.Point(126, 215)
        Me.TXT_Button1.Name = "TXT_Button1"
        Me.TXT_Button1.Size = New System.Drawing.Size(93, 34)
        Me.TXT_Button1.TabIndex = 0
        Me.TXT_Button1.Text = "生成"
        Me.TXT_Button1.UseVisualStyleBackColor = True
        '
        'TXTcom1
        '
        Me.TXTcom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TXTcom1.FormattingEnabled = True
        Me.TXTcom1.Items.AddRange(New Object() {"额定排序", "居中对齐"})
        Me.TXTcom1.Location = New System.Drawing.Point(293, 30)
        Me.TXTcom1.Name = "TXTcom1"
        Me.TXTcom1.Size = New System.Drawing.Size(69, 20)
        Me.TXTcom1.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(233, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "编码默认自动，从左往右默认简码ascii,gb2312，gb18030,unicode,bigendianunicode,ut" & _
            "f8,utf32"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(370, 34)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "弹窗"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(152, 52)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel2.TabIndex = 11
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "弹窗"
        '
        'CSVcom1
        '
        Me.CSVcom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CSVcom1.FormattingEnabled = True
        Me.CSVcom1.Items.AddRange(New Object() {"额定排序", "居中对齐"})
        Me.CSVcom1.Location = New System.Drawing.Point(75, 48)
        Me.CSVcom1.Name = "CSVcom1"
        Me.CSVcom1.Size = New System.Drawing.Size(69, 20)
        Me.CSVcom1.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "编码默认自动，从左往右默认简码ascii,gb2312，gb18030,unicode,bigendianunicode,ut" & _
            "f8,utf32"
        '
        'txt2csv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 291)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "txt2csv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "文本转换CSV外链分隔符"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.CSV_GRP2.ResumeLayout(False)
        Me.CSV_GRP2.PerformLayout()
        Me.CSV_GRP1.ResumeLayout(False)
        Me.CSV_GRP1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TXT_GRP2.ResumeLayout(False)
        Me.TXT_GRP2.PerformLayout()
        Me.TXT_GRP3.ResumeLayout(False)
        Me.TXT_GRP3.PerformLayout()
        Me.TXT_GRP1.ResumeLayout(False)
        Me.TXT_GRP1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts checked, so code reading it sees True unless the user clears it.
    ''' </summary>
    Friend WithEvents CSV_chkHLSH As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DropDownList with no index set, so SelectedIndex stays -1 until the user picks one.
    ''' </summary>
    Friend WithEvents TXTcom1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared WithEvents so a Handles clause can bind its LinkClicked event; it sits beside
    ''' TXTcom1 in TXT_GRP2.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Same role, beside CSVcom1 in CSV_GRP2.
    ''' </summary>
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Same as TXTcom1: SelectedIndex is -1 until a choice is made.
    ''' </summary>
    Friend WithEvents CSVcom1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' AutoSize is on, so its width follows its long text rather than the set 65 pixels.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label

#End Region
End Class
