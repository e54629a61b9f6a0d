''' <summary>ToolboxForm16's layout, which no file held: the controls its files declare, in a
''' plain layout (the tab pages in TabControl12, each control on the page declared before it).</summary>
Partial Public Class ToolboxForm16

    Private Sub InitializeComponent()
        Me.Label110 = New Label()
        Me.Command22 = New Button()
        Me.Label510 = New Label()
        Me.Label62 = New Label()
        Me.Label102 = New Label()
        Me.Label142 = New Label()
        Me.Label152 = New Label()
        Me.Label192 = New Label()
        Me.Label202 = New Label()
        Me.Label72 = New Label()
        Me.Label82 = New Label()
        Me.Label212 = New Label()
        Me.Label11 = New Label()
        Me.Command12 = New Button()
        Me.TabControl12 = New TabControl()
        Me.IncomeTaxTab = New TabPage()
        Me.Label410 = New Label()
        Me.Label310 = New Label()
        Me.Label210 = New Label()
        Me.NetToGrossSalaryTab = New TabPage()
        Me.IdCardCheckTab = New TabPage()
        Me.ChineseUpperAmountTab = New TabPage()
        Me.ExpressionEvalTab = New TabPage()
        Me.LookupTab = New TabPage()
        Me.CommentTextTab = New TabPage()
        Me.Label92 = New Label()
        Me.Label232 = New Label()
        Me.Label222 = New Label()
        Me.Label252 = New Label()
        Me.Label242 = New Label()
        Me.Label262 = New Label()
        Me.Label272 = New Label()
        Me.TranslateTab = New TabPage()
        Me.Label282 = New Label()
        Me.ConnectionStringTab = New TabPage()
        Me.Label292 = New Label()
        Me.Label302 = New Label()
        Me.IfsTab = New TabPage()
        Me.Label312 = New Label()
        Me.Label322 = New Label()
        Me.Label332 = New Label()
        Me.Button16 = New Button()
        Me.CreditCodeCheckTab = New TabPage()
        Me.Label342 = New Label()
        Me.Label352 = New Label()
        Me.Label362 = New Label()
        Me.Label372 = New Label()
        Me.LinkLabel12 = New LinkLabel()
        Me.Label382 = New Label()
        Me.LowerAmountTab = New TabPage()
        Me.Label392 = New Label()
        Me.ColorSumCountTab = New TabPage()
        Me.Label402 = New Label()
        Me.Label412 = New Label()
        Me.RegexTab = New TabPage()
        Me.Label442 = New Label()
        Me.Label422 = New Label()
        Me.Label432 = New Label()
        Me.Label462 = New Label()
        Me.Label452 = New Label()
        Me.LinkLabel32 = New LinkLabel()
        Me.LinkLabel22 = New LinkLabel()
        Me.CompanyNameByCreditCodeTab = New TabPage()
        Me.LinkLabel42 = New LinkLabel()
        Me.Label472 = New Label()
        Me.Label482 = New Label()
        Me.Label492 = New Label()
        Me.Label502 = New Label()
        Me.Label52 = New Label()
        Me.Label532 = New Label()
        Me.LinkLabel52 = New LinkLabel()
        Me.Label542 = New Label()
        Me.LinkLabel62 = New LinkLabel()
        Me.Label122 = New Label()
        Me.Label132 = New Label()
        Me.Label552 = New Label()
        Me.Label592 = New Label()
        Me.Label582 = New Label()
        Me.Label572 = New Label()
        Me.Label562 = New Label()
        Me.Label602 = New Label()
        Me.Label172 = New Label()
        Me.Label162 = New Label()
        Me.LinkLabel82 = New LinkLabel()
        Me.LinkLabel7 = New LinkLabel()
        Me.LinkLabel92 = New LinkLabel()
        Me.Label182 = New Label()
        Me.LinkLabel102 = New LinkLabel()
        Me.Label512 = New Label()
        Me.Label18 = New Label()
        Me.LinkLabel10 = New LinkLabel()
        Me.Label51 = New Label()
        Me.SuspendLayout()
        Me.Label410.Location = New System.Drawing.Point(8, 8)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New System.Drawing.Size(100, 20)
        Me.Label310.Location = New System.Drawing.Point(114, 8)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(100, 20)
        Me.Label210.Location = New System.Drawing.Point(220, 8)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(100, 20)
        Me.IncomeTaxTab.Name = "IncomeTaxTab"
        Me.IncomeTaxTab.UseVisualStyleBackColor = True
        Me.IncomeTaxTab.Controls.Add(Me.Label410)
        Me.IncomeTaxTab.Controls.Add(Me.Label310)
        Me.IncomeTaxTab.Controls.Add(Me.Label210)
        Me.NetToGrossSalaryTab.Name = "NetToGrossSalaryTab"
        Me.NetToGrossSalaryTab.UseVisualStyleBackColor = True
        Me.IdCardCheckTab.Name = "IdCardCheckTab"
        Me.IdCardCheckTab.UseVisualStyleBackColor = True
        Me.ChineseUpperAmountTab.Name = "ChineseUpperAmountTab"
        Me.ChineseUpperAmountTab.UseVisualStyleBackColor = True
        Me.ExpressionEvalTab.Name = "ExpressionEvalTab"
        Me.ExpressionEvalTab.UseVisualStyleBackColor = True
        Me.LookupTab.Name = "LookupTab"
        Me.LookupTab.UseVisualStyleBackColor = True
        Me.Label92.Location = New System.Drawing.Point(8, 8)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(100, 20)
        Me.Label232.Location = New System.Drawing.Point(114, 8)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(100, 20)
        Me.Label222.Location = New System.Drawing.Point(220, 8)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(100, 20)
        Me.Label252.Location = New System.Drawing.Point(326, 8)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(100, 20)
        Me.Label242.Location = New System.Drawing.Point(432, 8)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(100, 20)
        Me.Label262.Location = New System.Drawing.Point(8, 34)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(100, 20)
        Me.Label272.Location = New System.Drawing.Point(114, 34)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(100, 20)
        Me.CommentTextTab.Name = "CommentTextTab"
        Me.CommentTextTab.UseVisualStyleBackColor = True
        Me.CommentTextTab.Controls.Add(Me.Label92)
        Me.CommentTextTab.Controls.Add(Me.Label232)
        Me.CommentTextTab.Controls.Add(Me.Label222)
        Me.CommentTextTab.Controls.Add(Me.Label252)
        Me.CommentTextTab.Controls.Add(Me.Label242)
        Me.CommentTextTab.Controls.Add(Me.Label262)
        Me.CommentTextTab.Controls.Add(Me.Label272)
        Me.Label282.Location = New System.Drawing.Point(8, 8)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(100, 20)
        Me.TranslateTab.Name = "TranslateTab"
        Me.TranslateTab.UseVisualStyleBackColor = True
        Me.TranslateTab.Controls.Add(Me.Label282)
        Me.Label292.Location = New System.Drawing.Point(8, 8)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(100, 20)
        Me.Label302.Location = New System.Drawing.Point(114, 8)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(100, 20)
        Me.ConnectionStringTab.Name = "ConnectionStringTab"
        Me.ConnectionStringTab.UseVisualStyleBackColor = True
        Me.ConnectionStringTab.Controls.Add(Me.Label292)
        Me.ConnectionStringTab.Controls.Add(Me.Label302)
        Me.Label312.Location = New System.Drawing.Point(8, 8)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(100, 20)
        Me.Label322.Location = New System.Drawing.Point(114, 8)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(100, 20)
        Me.Label332.Location = New System.Drawing.Point(220, 8)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(100, 20)
        Me.Button16.Location = New System.Drawing.Point(326, 8)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(90, 25)
        Me.IfsTab.Name = "IfsTab"
        Me.IfsTab.UseVisualStyleBackColor = True
        Me.IfsTab.Controls.Add(Me.Label312)
        Me.IfsTab.Controls.Add(Me.Label322)
        Me.IfsTab.Controls.Add(Me.Label332)
        Me.IfsTab.Controls.Add(Me.Button16)
        Me.Label342.Location = New System.Drawing.Point(8, 8)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(100, 20)
        Me.Label352.Location = New System.Drawing.Point(114, 8)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New System.Drawing.Size(100, 20)
        Me.Label362.Location = New System.Drawing.Point(220, 8)
        Me.Label362.Name = "Label362"
        Me.Label362.Size = New System.Drawing.Size(100, 20)
        Me.Label372.Location = New System.Drawing.Point(326, 8)
        Me.Label372.Name = "Label372"
        Me.Label372.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel12.Location = New System.Drawing.Point(432, 8)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(100, 20)
        Me.Label382.Location = New System.Drawing.Point(8, 34)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New System.Drawing.Size(100, 20)
        Me.CreditCodeCheckTab.Name = "CreditCodeCheckTab"
        Me.CreditCodeCheckTab.UseVisualStyleBackColor = True
        Me.CreditCodeCheckTab.Controls.Add(Me.Label342)
        Me.CreditCodeCheckTab.Controls.Add(Me.Label352)
        Me.CreditCodeCheckTab.Controls.Add(Me.Label362)
        Me.CreditCodeCheckTab.Controls.Add(Me.Label372)
        Me.CreditCodeCheckTab.Controls.Add(Me.LinkLabel12)
        Me.CreditCodeCheckTab.Controls.Add(Me.Label382)
        Me.Label392.Location = New System.Drawing.Point(8, 8)
        Me.Label392.Name = "Label392"
        Me.Label392.Size = New System.Drawing.Size(100, 20)
        Me.LowerAmountTab.Name = "LowerAmountTab"
        Me.LowerAmountTab.UseVisualStyleBackColor = True
        Me.LowerAmountTab.Controls.Add(Me.Label392)
        Me.Label402.Location = New System.Drawing.Point(8, 8)
        Me.Label402.Name = "Label402"
        Me.Label402.Size = New System.Drawing.Size(100, 20)
        Me.Label412.Location = New System.Drawing.Point(114, 8)
        Me.Label412.Name = "Label412"
        Me.Label412.Size = New System.Drawing.Size(100, 20)
        Me.ColorSumCountTab.Name = "ColorSumCountTab"
        Me.ColorSumCountTab.UseVisualStyleBackColor = True
        Me.ColorSumCountTab.Controls.Add(Me.Label402)
        Me.ColorSumCountTab.Controls.Add(Me.Label412)
        Me.Label442.Location = New System.Drawing.Point(8, 8)
        Me.Label442.Name = "Label442"
        Me.Label442.Size = New System.Drawing.Size(100, 20)
        Me.Label422.Location = New System.Drawing.Point(114, 8)
        Me.Label422.Name = "Label422"
        Me.Label422.Size = New System.Drawing.Size(100, 20)
        Me.Label432.Location = New System.Drawing.Point(220, 8)
        Me.Label432.Name = "Label432"
        Me.Label432.Size = New System.Drawing.Size(100, 20)
        Me.Label462.Location = New System.Drawing.Point(326, 8)
        Me.Label462.Name = "Label462"
        Me.Label462.Size = New System.Drawing.Size(100, 20)
        Me.Label452.Location = New System.Drawing.Point(432, 8)
        Me.Label452.Name = "Label452"
        Me.Label452.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel32.Location = New System.Drawing.Point(8, 34)
        Me.LinkLabel32.Name = "LinkLabel32"
        Me.LinkLabel32.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel22.Location = New System.Drawing.Point(114, 34)
        Me.LinkLabel22.Name = "LinkLabel22"
        Me.LinkLabel22.Size = New System.Drawing.Size(100, 20)
        Me.RegexTab.Name = "RegexTab"
        Me.RegexTab.UseVisualStyleBackColor = True
        Me.RegexTab.Controls.Add(Me.Label442)
        Me.RegexTab.Controls.Add(Me.Label422)
        Me.RegexTab.Controls.Add(Me.Label432)
        Me.RegexTab.Controls.Add(Me.Label462)
        Me.RegexTab.Controls.Add(Me.Label452)
        Me.RegexTab.Controls.Add(Me.LinkLabel32)
        Me.RegexTab.Controls.Add(Me.LinkLabel22)
        Me.LinkLabel42.Location = New System.Drawing.Point(8, 8)
        Me.LinkLabel42.Name = "LinkLabel42"
        Me.LinkLabel42.Size = New System.Drawing.Size(100, 20)
        Me.Label472.Location = New System.Drawing.Point(114, 8)
        Me.Label472.Name = "Label472"
        Me.Label472.Size = New System.Drawing.Size(100, 20)
        Me.Label482.Location = New System.Drawing.Point(220, 8)
        Me.Label482.Name = "Label482"
        Me.Label482.Size = New System.Drawing.Size(100, 20)
        Me.Label492.Location = New System.Drawing.Point(326, 8)
        Me.Label492.Name = "Label492"
        Me.Label492.Size = New System.Drawing.Size(100, 20)
        Me.Label502.Location = New System.Drawing.Point(432, 8)
        Me.Label502.Name = "Label502"
        Me.Label502.Size = New System.Drawing.Size(100, 20)
        Me.Label52.Location = New System.Drawing.Point(8, 34)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(100, 20)
        Me.Label532.Location = New System.Drawing.Point(114, 34)
        Me.Label532.Name = "Label532"
        Me.Label532.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel52.Location = New System.Drawing.Point(220, 34)
        Me.LinkLabel52.Name = "LinkLabel52"
        Me.LinkLabel52.Size = New System.Drawing.Size(100, 20)
        Me.Label542.Location = New System.Drawing.Point(326, 34)
        Me.Label542.Name = "Label542"
        Me.Label542.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel62.Location = New System.Drawing.Point(432, 34)
        Me.LinkLabel62.Name = "LinkLabel62"
        Me.LinkLabel62.Size = New System.Drawing.Size(100, 20)
        Me.Label122.Location = New System.Drawing.Point(8, 60)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(100, 20)
        Me.Label132.Location = New System.Drawing.Point(114, 60)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(100, 20)
        Me.Label552.Location = New System.Drawing.Point(220, 60)
        Me.Label552.Name = "Label552"
        Me.Label552.Size = New System.Drawing.Size(100, 20)
        Me.Label592.Location = New System.Drawing.Point(326, 60)
        Me.Label592.Name = "Label592"
        Me.Label592.Size = New System.Drawing.Size(100, 20)
        Me.Label582.Location = New System.Drawing.Point(432, 60)
        Me.Label582.Name = "Label582"
        Me.Label582.Size = New System.Drawing.Size(100, 20)
        Me.Label572.Location = New System.Drawing.Point(8, 86)
        Me.Label572.Name = "Label572"
        Me.Label572.Size = New System.Drawing.Size(100, 20)
        Me.Label562.Location = New System.Drawing.Point(114, 86)
        Me.Label562.Name = "Label562"
        Me.Label562.Size = New System.Drawing.Size(100, 20)
        Me.Label602.Location = New System.Drawing.Point(220, 86)
        Me.Label602.Name = "Label602"
        Me.Label602.Size = New System.Drawing.Size(100, 20)
        Me.Label172.Location = New System.Drawing.Point(326, 86)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(100, 20)
        Me.Label162.Location = New System.Drawing.Point(432, 86)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel82.Location = New System.Drawing.Point(8, 112)
        Me.LinkLabel82.Name = "LinkLabel82"
        Me.LinkLabel82.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel7.Location = New System.Drawing.Point(114, 112)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel92.Location = New System.Drawing.Point(220, 112)
        Me.LinkLabel92.Name = "LinkLabel92"
        Me.LinkLabel92.Size = New System.Drawing.Size(100, 20)
        Me.Label182.Location = New System.Drawing.Point(326, 112)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel102.Location = New System.Drawing.Point(432, 112)
        Me.LinkLabel102.Name = "LinkLabel102"
        Me.LinkLabel102.Size = New System.Drawing.Size(100, 20)
        Me.Label512.Location = New System.Drawing.Point(8, 138)
        Me.Label512.Name = "Label512"
        Me.Label512.Size = New System.Drawing.Size(100, 20)
        Me.Label18.Location = New System.Drawing.Point(114, 138)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel10.Location = New System.Drawing.Point(220, 138)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(100, 20)
        Me.Label51.Location = New System.Drawing.Point(326, 138)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(100, 20)
        Me.CompanyNameByCreditCodeTab.Name = "CompanyNameByCreditCodeTab"
        Me.CompanyNameByCreditCodeTab.UseVisualStyleBackColor = True
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.LinkLabel42)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label472)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label482)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label492)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label502)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label52)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label532)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.LinkLabel52)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label542)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.LinkLabel62)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label122)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label132)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label552)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label592)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label582)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label572)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label562)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label602)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label172)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label162)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.LinkLabel82)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.LinkLabel7)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.LinkLabel92)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label182)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.LinkLabel102)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label512)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label18)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.LinkLabel10)
        Me.CompanyNameByCreditCodeTab.Controls.Add(Me.Label51)
        Me.Label110.Location = New System.Drawing.Point(8, 8)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(100, 20)
        Me.Command22.Location = New System.Drawing.Point(114, 8)
        Me.Command22.Name = "Command22"
        Me.Command22.Size = New System.Drawing.Size(90, 25)
        Me.Label510.Location = New System.Drawing.Point(210, 8)
        Me.Label510.Name = "Label510"
        Me.Label510.Size = New System.Drawing.Size(100, 20)
        Me.Label62.Location = New System.Drawing.Point(316, 8)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(100, 20)
        Me.Label102.Location = New System.Drawing.Point(422, 8)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(100, 20)
        Me.Label142.Location = New System.Drawing.Point(8, 39)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(100, 20)
        Me.Label152.Location = New System.Drawing.Point(114, 39)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(100, 20)
        Me.Label192.Location = New System.Drawing.Point(220, 39)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(100, 20)
        Me.Label202.Location = New System.Drawing.Point(326, 39)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(100, 20)
        Me.Label72.Location = New System.Drawing.Point(432, 39)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(100, 20)
        Me.Label82.Location = New System.Drawing.Point(8, 65)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(100, 20)
        Me.Label212.Location = New System.Drawing.Point(114, 65)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(100, 20)
        Me.Label11.Location = New System.Drawing.Point(220, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Command12.Location = New System.Drawing.Point(326, 65)
        Me.Command12.Name = "Command12"
        Me.Command12.Size = New System.Drawing.Size(90, 25)
        Me.TabControl12.Location = New System.Drawing.Point(0, 98)
        Me.TabControl12.Name = "TabControl12"
        Me.TabControl12.Size = New System.Drawing.Size(580, 196)
        Me.TabControl12.Controls.Add(Me.IncomeTaxTab)
        Me.TabControl12.Controls.Add(Me.NetToGrossSalaryTab)
        Me.TabControl12.Controls.Add(Me.IdCardCheckTab)
        Me.TabControl12.Controls.Add(Me.ChineseUpperAmountTab)
        Me.TabControl12.Controls.Add(Me.ExpressionEvalTab)
        Me.TabControl12.Controls.Add(Me.LookupTab)
        Me.TabControl12.Controls.Add(Me.CommentTextTab)
        Me.TabControl12.Controls.Add(Me.TranslateTab)
        Me.TabControl12.Controls.Add(Me.ConnectionStringTab)
        Me.TabControl12.Controls.Add(Me.IfsTab)
        Me.TabControl12.Controls.Add(Me.CreditCodeCheckTab)
        Me.TabControl12.Controls.Add(Me.LowerAmountTab)
        Me.TabControl12.Controls.Add(Me.ColorSumCountTab)
        Me.TabControl12.Controls.Add(Me.RegexTab)
        Me.TabControl12.Controls.Add(Me.CompanyNameByCreditCodeTab)
        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(580, 298)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Command22)
        Me.Controls.Add(Me.Label510)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label142)
        Me.Controls.Add(Me.Label152)
        Me.Controls.Add(Me.Label192)
        Me.Controls.Add(Me.Label202)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.Label212)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Command12)
        Me.Controls.Add(Me.TabControl12)
        Me.Controls.Add(Me.TabControl12)
        Me.Name = "ToolboxForm16"
        Me.ResumeLayout(False)
    End Sub
End Class
