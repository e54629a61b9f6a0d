''' <summary>ToolboxForm13's layout, which no file held: the controls its files declare, in a
''' plain layout, one tab page for each of its calculators.</summary>
Partial Public Class ToolboxForm13

    Private Sub InitializeComponent()
        Me.GroupBox1 = New GroupBox()
        Me.NewText1 = New TextBox()
        Me.newLabel1 = New Label()
        Me.NewOption3 = New RadioButton()
        Me.NewOption2 = New RadioButton()
        Me.NewOption1 = New RadioButton()
        Me.NewButton1 = New Button()
        Me.NewLabel3 = New Label()
        Me.NewJS = New TextBox()
        Me.NewLabel2 = New Label()
        Me.GroupBox3 = New GroupBox()
        Me.NewText4 = New TextBox()
        Me.NewLabel5 = New Label()
        Me.NewText3 = New TextBox()
        Me.NewLabel4 = New Label()
        Me.NewText2 = New TextBox()
        Me.NewLabel6 = New Label()
        Me.NewButton2 = New Button()
        Me.NewButton3 = New Button()
        Me.Frame4 = New GroupBox()
        Me.Label28 = New Label()
        Me.Label25 = New Label()
        Me.Label24 = New Label()
        Me.Label23 = New Label()
        Me.Label22 = New Label()
        Me.Label21 = New Label()
        Me.Label20 = New Label()
        Me.Label19 = New Label()
        Me.Button4 = New Button()
        Me.Button6 = New Button()
        Me.TabControl1 = New TabControl()
        Me.TabPage2 = New TabPage()
        Me.TabPage3 = New TabPage()
        Me.GroupBox2 = New GroupBox()
        Me.Label3 = New Label()
        Me.Button1 = New Button()
        Me.OffsetBox = New TextBox()
        Me.Label2 = New Label()
        Me.Button13 = New Button()
        Me.NButton2 = New Button()
        Me.NButton3 = New Button()
        Me.GroupBox8 = New GroupBox()
        Me.NText4 = New TextBox()
        Me.NLabel5 = New Label()
        Me.NText2 = New TextBox()
        Me.NLabel6 = New Label()
        Me.NText3 = New TextBox()
        Me.NLabel4 = New Label()
        Me.GroupBox7 = New GroupBox()
        Me.Label32 = New Label()
        Me.Button7 = New Button()
        Me.NJS = New TextBox()
        Me.Label33 = New Label()
        Me.NText1 = New TextBox()
        Me.NLabel1 = New Label()
        Me.NOption3 = New RadioButton()
        Me.NOption1 = New RadioButton()
        Me.Label38 = New Label()
        Me.LinkLabel1 = New LinkLabel()
        Me.Label54 = New Label()
        Me.Label39 = New Label()
        Me.comYF = New ComboBox()
        Me.TabPage1 = New TabPage()
        Me.GroupBox9 = New GroupBox()
        Me.Label40 = New Label()
        Me.Label41 = New Label()
        Me.Label42 = New Label()
        Me.Label43 = New Label()
        Me.Label44 = New Label()
        Me.Label45 = New Label()
        Me.Label46 = New Label()
        Me.Label47 = New Label()
        Me.Label48 = New Label()
        Me.QNButton2 = New Button()
        Me.QNButton3 = New Button()
        Me.Nyjgs = New TextBox()
        Me.NLabel49 = New Label()
        Me.LinkLabel2 = New LinkLabel()
        Me.GroupBox10 = New GroupBox()
        Me.QNText4 = New TextBox()
        Me.Label51 = New Label()
        Me.QNText2 = New TextBox()
        Me.Label52 = New Label()
        Me.QNText3 = New TextBox()
        Me.Label53 = New Label()
        Me.Button16 = New Button()
        Me.QNtext1 = New TextBox()
        Me.Label50 = New Label()
        Me.Button14 = New Button()
        Me.Button15 = New Button()
        Me.NText7 = New TextBox()
        Me.NLabel7 = New Label()
        Me.LinkLabel3 = New LinkLabel()
        Me.TabPage4 = New TabPage()
        Me.Button9 = New Button()
        Me.Button10 = New Button()
        Me.LWbutton3 = New Button()
        Me.tLWJE = New TextBox()
        Me.Label37 = New Label()
        Me.LWbutton1 = New Button()
        Me.LWbutton2 = New Button()
        Me.Label49 = New Label()
        Me.GroupBox12 = New GroupBox()
        Me.Label59 = New Label()
        Me.Label60 = New Label()
        Me.Label61 = New Label()
        Me.Text1 = New TextBox()
        Me.Option3 = New RadioButton()
        Me.Text4 = New TextBox()
        Me.Label5 = New Label()
        Me.Text2 = New TextBox()
        Me.Label6 = New Label()
        Me.Text3 = New TextBox()
        Me.Label4 = New Label()
        Me.Button2 = New Button()
        Me.GroupBox5 = New GroupBox()
        Me.Label13 = New Label()
        Me.Label14 = New Label()
        Me.Label15 = New Label()
        Me.Label17 = New Label()
        Me.Label18 = New Label()
        Me.Label26 = New Label()
        Me.Label27 = New Label()
        Me.Label16 = New Label()
        Me.Option2 = New RadioButton()
        Me.Label1 = New Label()
        Me.Option1 = New RadioButton()
        Me.Label62 = New Label()
        Me.tLWSDE = New TextBox()
        Me.Label55 = New Label()
        Me.Label56 = New Label()
        Me.Label34 = New Label()
        Me.GroupBox11 = New GroupBox()
        Me.NameTextBox = New TextBox()
        Me.Label35 = New Label()
        Me.ColumnTextBox = New TextBox()
        Me.Label36 = New Label()
        Me.RowTextBox = New TextBox()
        Me.Label57 = New Label()
        Me.Button5 = New Button()
        Me.SuspendLayout()
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox1.TabIndex = 145
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.NewText1.Location = New System.Drawing.Point(234, 8)
        Me.NewText1.Name = "NewText1"
        Me.NewText1.Size = New System.Drawing.Size(120, 21)
        Me.NewText1.TabIndex = 150
        Me.TabPage2.Controls.Add(Me.NewText1)
        Me.newLabel1.Location = New System.Drawing.Point(360, 8)
        Me.newLabel1.Name = "newLabel1"
        Me.newLabel1.Size = New System.Drawing.Size(100, 20)
        Me.newLabel1.TabIndex = 155
        Me.TabPage2.Controls.Add(Me.newLabel1)
        Me.NewOption3.Location = New System.Drawing.Point(8, 74)
        Me.NewOption3.Name = "NewOption3"
        Me.NewOption3.Size = New System.Drawing.Size(130, 20)
        Me.NewOption3.TabIndex = 160
        Me.TabPage2.Controls.Add(Me.NewOption3)
        Me.NewOption2.Location = New System.Drawing.Point(144, 74)
        Me.NewOption2.Name = "NewOption2"
        Me.NewOption2.Size = New System.Drawing.Size(130, 20)
        Me.NewOption2.TabIndex = 165
        Me.TabPage2.Controls.Add(Me.NewOption2)
        Me.NewOption1.Location = New System.Drawing.Point(280, 74)
        Me.NewOption1.Name = "NewOption1"
        Me.NewOption1.Size = New System.Drawing.Size(130, 20)
        Me.NewOption1.TabIndex = 170
        Me.TabPage2.Controls.Add(Me.NewOption1)
        Me.NewButton1.Location = New System.Drawing.Point(416, 74)
        Me.NewButton1.Name = "NewButton1"
        Me.NewButton1.Size = New System.Drawing.Size(90, 25)
        Me.NewButton1.TabIndex = 175
        Me.TabPage2.Controls.Add(Me.NewButton1)
        Me.NewLabel3.Location = New System.Drawing.Point(8, 105)
        Me.NewLabel3.Name = "NewLabel3"
        Me.NewLabel3.Size = New System.Drawing.Size(100, 20)
        Me.NewLabel3.TabIndex = 180
        Me.TabPage2.Controls.Add(Me.NewLabel3)
        Me.NewJS.Location = New System.Drawing.Point(114, 105)
        Me.NewJS.Name = "NewJS"
        Me.NewJS.Size = New System.Drawing.Size(120, 21)
        Me.NewJS.TabIndex = 185
        Me.TabPage2.Controls.Add(Me.NewJS)
        Me.NewLabel2.Location = New System.Drawing.Point(240, 105)
        Me.NewLabel2.Name = "NewLabel2"
        Me.NewLabel2.Size = New System.Drawing.Size(100, 20)
        Me.NewLabel2.TabIndex = 190
        Me.TabPage2.Controls.Add(Me.NewLabel2)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 132)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox3.TabIndex = 195
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.NewText4.Location = New System.Drawing.Point(234, 132)
        Me.NewText4.Name = "NewText4"
        Me.NewText4.Size = New System.Drawing.Size(120, 21)
        Me.NewText4.TabIndex = 200
        Me.TabPage2.Controls.Add(Me.NewText4)
        Me.NewLabel5.Location = New System.Drawing.Point(360, 132)
        Me.NewLabel5.Name = "NewLabel5"
        Me.NewLabel5.Size = New System.Drawing.Size(100, 20)
        Me.NewLabel5.TabIndex = 205
        Me.TabPage2.Controls.Add(Me.NewLabel5)
        Me.NewText3.Location = New System.Drawing.Point(8, 198)
        Me.NewText3.Name = "NewText3"
        Me.NewText3.Size = New System.Drawing.Size(120, 21)
        Me.NewText3.TabIndex = 210
        Me.TabPage2.Controls.Add(Me.NewText3)
        Me.NewLabel4.Location = New System.Drawing.Point(134, 198)
        Me.NewLabel4.Name = "NewLabel4"
        Me.NewLabel4.Size = New System.Drawing.Size(100, 20)
        Me.NewLabel4.TabIndex = 215
        Me.TabPage2.Controls.Add(Me.NewLabel4)
        Me.NewText2.Location = New System.Drawing.Point(240, 198)
        Me.NewText2.Name = "NewText2"
        Me.NewText2.Size = New System.Drawing.Size(120, 21)
        Me.NewText2.TabIndex = 220
        Me.TabPage2.Controls.Add(Me.NewText2)
        Me.NewLabel6.Location = New System.Drawing.Point(366, 198)
        Me.NewLabel6.Name = "NewLabel6"
        Me.NewLabel6.Size = New System.Drawing.Size(100, 20)
        Me.NewLabel6.TabIndex = 225
        Me.TabPage2.Controls.Add(Me.NewLabel6)
        Me.NewButton2.Location = New System.Drawing.Point(8, 225)
        Me.NewButton2.Name = "NewButton2"
        Me.NewButton2.Size = New System.Drawing.Size(90, 25)
        Me.NewButton2.TabIndex = 230
        Me.TabPage2.Controls.Add(Me.NewButton2)
        Me.NewButton3.Location = New System.Drawing.Point(104, 225)
        Me.NewButton3.Name = "NewButton3"
        Me.NewButton3.Size = New System.Drawing.Size(90, 25)
        Me.NewButton3.TabIndex = 235
        Me.TabPage2.Controls.Add(Me.NewButton3)
        Me.Frame4.Location = New System.Drawing.Point(200, 225)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(220, 60)
        Me.Frame4.TabIndex = 240
        Me.TabPage2.Controls.Add(Me.Frame4)
        Me.Label28.Location = New System.Drawing.Point(426, 225)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(100, 20)
        Me.Label28.TabIndex = 245
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.Label25.Location = New System.Drawing.Point(8, 291)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 20)
        Me.Label25.TabIndex = 250
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.Label24.Location = New System.Drawing.Point(114, 291)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 20)
        Me.Label24.TabIndex = 255
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.Label23.Location = New System.Drawing.Point(220, 291)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 20)
        Me.Label23.TabIndex = 260
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.Label22.Location = New System.Drawing.Point(326, 291)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 20)
        Me.Label22.TabIndex = 265
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.Label21.Location = New System.Drawing.Point(432, 291)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 20)
        Me.Label21.TabIndex = 270
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.Label20.Location = New System.Drawing.Point(8, 317)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 20)
        Me.Label20.TabIndex = 275
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.Label19.Location = New System.Drawing.Point(114, 317)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 20)
        Me.Label19.TabIndex = 280
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.Button4.Location = New System.Drawing.Point(220, 317)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 25)
        Me.Button4.TabIndex = 285
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.Button6.Location = New System.Drawing.Point(316, 317)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(90, 25)
        Me.Button6.TabIndex = 290
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.Button13.Location = New System.Drawing.Point(8, 8)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(90, 25)
        Me.Button13.TabIndex = 297
        Me.TabPage3.Controls.Add(Me.Button13)
        Me.NButton2.Location = New System.Drawing.Point(104, 8)
        Me.NButton2.Name = "NButton2"
        Me.NButton2.Size = New System.Drawing.Size(90, 25)
        Me.NButton2.TabIndex = 302
        Me.TabPage3.Controls.Add(Me.NButton2)
        Me.NButton3.Location = New System.Drawing.Point(200, 8)
        Me.NButton3.Name = "NButton3"
        Me.NButton3.Size = New System.Drawing.Size(90, 25)
        Me.NButton3.TabIndex = 307
        Me.TabPage3.Controls.Add(Me.NButton3)
        Me.GroupBox8.Location = New System.Drawing.Point(296, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox8.TabIndex = 312
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.NText4.Location = New System.Drawing.Point(8, 74)
        Me.NText4.Name = "NText4"
        Me.NText4.Size = New System.Drawing.Size(120, 21)
        Me.NText4.TabIndex = 317
        Me.TabPage3.Controls.Add(Me.NText4)
        Me.NLabel5.Location = New System.Drawing.Point(134, 74)
        Me.NLabel5.Name = "NLabel5"
        Me.NLabel5.Size = New System.Drawing.Size(100, 20)
        Me.NLabel5.TabIndex = 322
        Me.TabPage3.Controls.Add(Me.NLabel5)
        Me.NText2.Location = New System.Drawing.Point(240, 74)
        Me.NText2.Name = "NText2"
        Me.NText2.Size = New System.Drawing.Size(120, 21)
        Me.NText2.TabIndex = 327
        Me.TabPage3.Controls.Add(Me.NText2)
        Me.NLabel6.Location = New System.Drawing.Point(366, 74)
        Me.NLabel6.Name = "NLabel6"
        Me.NLabel6.Size = New System.Drawing.Size(100, 20)
        Me.NLabel6.TabIndex = 332
        Me.TabPage3.Controls.Add(Me.NLabel6)
        Me.NText3.Location = New System.Drawing.Point(8, 101)
        Me.NText3.Name = "NText3"
        Me.NText3.Size = New System.Drawing.Size(120, 21)
        Me.NText3.TabIndex = 337
        Me.TabPage3.Controls.Add(Me.NText3)
        Me.NLabel4.Location = New System.Drawing.Point(134, 101)
        Me.NLabel4.Name = "NLabel4"
        Me.NLabel4.Size = New System.Drawing.Size(100, 20)
        Me.NLabel4.TabIndex = 342
        Me.TabPage3.Controls.Add(Me.NLabel4)
        Me.GroupBox7.Location = New System.Drawing.Point(240, 101)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox7.TabIndex = 347
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.Label32.Location = New System.Drawing.Point(8, 167)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 20)
        Me.Label32.TabIndex = 352
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.Button7.Location = New System.Drawing.Point(114, 167)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(90, 25)
        Me.Button7.TabIndex = 357
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.NJS.Location = New System.Drawing.Point(210, 167)
        Me.NJS.Name = "NJS"
        Me.NJS.Size = New System.Drawing.Size(120, 21)
        Me.NJS.TabIndex = 362
        Me.TabPage3.Controls.Add(Me.NJS)
        Me.Label33.Location = New System.Drawing.Point(336, 167)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(100, 20)
        Me.Label33.TabIndex = 367
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.NText1.Location = New System.Drawing.Point(8, 198)
        Me.NText1.Name = "NText1"
        Me.NText1.Size = New System.Drawing.Size(120, 21)
        Me.NText1.TabIndex = 372
        Me.TabPage3.Controls.Add(Me.NText1)
        Me.NLabel1.Location = New System.Drawing.Point(134, 198)
        Me.NLabel1.Name = "NLabel1"
        Me.NLabel1.Size = New System.Drawing.Size(100, 20)
        Me.NLabel1.TabIndex = 377
        Me.TabPage3.Controls.Add(Me.NLabel1)
        Me.NOption3.Location = New System.Drawing.Point(240, 198)
        Me.NOption3.Name = "NOption3"
        Me.NOption3.Size = New System.Drawing.Size(130, 20)
        Me.NOption3.TabIndex = 382
        Me.TabPage3.Controls.Add(Me.NOption3)
        Me.NOption1.Location = New System.Drawing.Point(376, 198)
        Me.NOption1.Name = "NOption1"
        Me.NOption1.Size = New System.Drawing.Size(130, 20)
        Me.NOption1.TabIndex = 387
        Me.TabPage3.Controls.Add(Me.NOption1)
        Me.Label38.Location = New System.Drawing.Point(8, 225)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(100, 20)
        Me.Label38.TabIndex = 392
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.LinkLabel1.Location = New System.Drawing.Point(114, 225)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel1.TabIndex = 397
        Me.TabPage3.Controls.Add(Me.LinkLabel1)
        Me.Label54.Location = New System.Drawing.Point(220, 225)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(100, 20)
        Me.Label54.TabIndex = 402
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.Label39.Location = New System.Drawing.Point(326, 225)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(100, 20)
        Me.Label39.TabIndex = 407
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.comYF.Location = New System.Drawing.Point(8, 251)
        Me.comYF.Name = "comYF"
        Me.comYF.Size = New System.Drawing.Size(120, 21)
        Me.comYF.TabIndex = 412
        Me.TabPage3.Controls.Add(Me.comYF)
        Me.Nyjgs.Location = New System.Drawing.Point(134, 251)
        Me.Nyjgs.Name = "Nyjgs"
        Me.Nyjgs.Size = New System.Drawing.Size(120, 21)
        Me.Nyjgs.TabIndex = 417
        Me.TabPage3.Controls.Add(Me.Nyjgs)
        Me.NLabel49.Location = New System.Drawing.Point(260, 251)
        Me.NLabel49.Name = "NLabel49"
        Me.NLabel49.Size = New System.Drawing.Size(100, 20)
        Me.NLabel49.TabIndex = 422
        Me.TabPage3.Controls.Add(Me.NLabel49)
        Me.NText7.Location = New System.Drawing.Point(366, 251)
        Me.NText7.Name = "NText7"
        Me.NText7.Size = New System.Drawing.Size(120, 21)
        Me.NText7.TabIndex = 427
        Me.TabPage3.Controls.Add(Me.NText7)
        Me.NLabel7.Location = New System.Drawing.Point(8, 278)
        Me.NLabel7.Name = "NLabel7"
        Me.NLabel7.Size = New System.Drawing.Size(100, 20)
        Me.NLabel7.TabIndex = 432
        Me.TabPage3.Controls.Add(Me.NLabel7)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.GroupBox9.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox9.TabIndex = 439
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.Label40.Location = New System.Drawing.Point(234, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 20)
        Me.Label40.TabIndex = 444
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.Label41.Location = New System.Drawing.Point(340, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(100, 20)
        Me.Label41.TabIndex = 449
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.Label42.Location = New System.Drawing.Point(8, 74)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(100, 20)
        Me.Label42.TabIndex = 454
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.Label43.Location = New System.Drawing.Point(114, 74)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(100, 20)
        Me.Label43.TabIndex = 459
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.Label44.Location = New System.Drawing.Point(220, 74)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(100, 20)
        Me.Label44.TabIndex = 464
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.Label45.Location = New System.Drawing.Point(326, 74)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 20)
        Me.Label45.TabIndex = 469
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.Label46.Location = New System.Drawing.Point(432, 74)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(100, 20)
        Me.Label46.TabIndex = 474
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.Label47.Location = New System.Drawing.Point(8, 100)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(100, 20)
        Me.Label47.TabIndex = 479
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.Label48.Location = New System.Drawing.Point(114, 100)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(100, 20)
        Me.Label48.TabIndex = 484
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.QNButton2.Location = New System.Drawing.Point(220, 100)
        Me.QNButton2.Name = "QNButton2"
        Me.QNButton2.Size = New System.Drawing.Size(90, 25)
        Me.QNButton2.TabIndex = 489
        Me.TabPage1.Controls.Add(Me.QNButton2)
        Me.QNButton3.Location = New System.Drawing.Point(316, 100)
        Me.QNButton3.Name = "QNButton3"
        Me.QNButton3.Size = New System.Drawing.Size(90, 25)
        Me.QNButton3.TabIndex = 494
        Me.TabPage1.Controls.Add(Me.QNButton3)
        Me.LinkLabel2.Location = New System.Drawing.Point(412, 100)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel2.TabIndex = 499
        Me.TabPage1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 131)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox10.TabIndex = 504
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.QNText4.Location = New System.Drawing.Point(234, 131)
        Me.QNText4.Name = "QNText4"
        Me.QNText4.Size = New System.Drawing.Size(120, 21)
        Me.QNText4.TabIndex = 509
        Me.TabPage1.Controls.Add(Me.QNText4)
        Me.Label51.Location = New System.Drawing.Point(360, 131)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(100, 20)
        Me.Label51.TabIndex = 514
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.QNText2.Location = New System.Drawing.Point(8, 197)
        Me.QNText2.Name = "QNText2"
        Me.QNText2.Size = New System.Drawing.Size(120, 21)
        Me.QNText2.TabIndex = 519
        Me.TabPage1.Controls.Add(Me.QNText2)
        Me.Label52.Location = New System.Drawing.Point(134, 197)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(100, 20)
        Me.Label52.TabIndex = 524
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.QNText3.Location = New System.Drawing.Point(240, 197)
        Me.QNText3.Name = "QNText3"
        Me.QNText3.Size = New System.Drawing.Size(120, 21)
        Me.QNText3.TabIndex = 529
        Me.TabPage1.Controls.Add(Me.QNText3)
        Me.Label53.Location = New System.Drawing.Point(366, 197)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(100, 20)
        Me.Label53.TabIndex = 534
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.Button16.Location = New System.Drawing.Point(8, 224)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(90, 25)
        Me.Button16.TabIndex = 539
        Me.TabPage1.Controls.Add(Me.Button16)
        Me.QNtext1.Location = New System.Drawing.Point(104, 224)
        Me.QNtext1.Name = "QNtext1"
        Me.QNtext1.Size = New System.Drawing.Size(120, 21)
        Me.QNtext1.TabIndex = 544
        Me.TabPage1.Controls.Add(Me.QNtext1)
        Me.Label50.Location = New System.Drawing.Point(230, 224)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(100, 20)
        Me.Label50.TabIndex = 549
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.Button14.Location = New System.Drawing.Point(336, 224)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(90, 25)
        Me.Button14.TabIndex = 554
        Me.TabPage1.Controls.Add(Me.Button14)
        Me.Button15.Location = New System.Drawing.Point(432, 224)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(90, 25)
        Me.Button15.TabIndex = 559
        Me.TabPage1.Controls.Add(Me.Button15)
        Me.LinkLabel3.Location = New System.Drawing.Point(8, 255)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel3.TabIndex = 564
        Me.TabPage1.Controls.Add(Me.LinkLabel3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox2.TabIndex = 571
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.Label3.Location = New System.Drawing.Point(234, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 576
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.Button1.Location = New System.Drawing.Point(340, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 25)
        Me.Button1.TabIndex = 581
        Me.TabPage4.Controls.Add(Me.Button1)
        Me.OffsetBox.Location = New System.Drawing.Point(8, 74)
        Me.OffsetBox.Name = "OffsetBox"
        Me.OffsetBox.Size = New System.Drawing.Size(120, 21)
        Me.OffsetBox.TabIndex = 586
        Me.TabPage4.Controls.Add(Me.OffsetBox)
        Me.Label2.Location = New System.Drawing.Point(134, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 591
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.Button9.Location = New System.Drawing.Point(240, 74)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(90, 25)
        Me.Button9.TabIndex = 596
        Me.TabPage4.Controls.Add(Me.Button9)
        Me.Button10.Location = New System.Drawing.Point(336, 74)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(90, 25)
        Me.Button10.TabIndex = 601
        Me.TabPage4.Controls.Add(Me.Button10)
        Me.LWbutton3.Location = New System.Drawing.Point(432, 74)
        Me.LWbutton3.Name = "LWbutton3"
        Me.LWbutton3.Size = New System.Drawing.Size(90, 25)
        Me.LWbutton3.TabIndex = 606
        Me.TabPage4.Controls.Add(Me.LWbutton3)
        Me.tLWJE.Location = New System.Drawing.Point(8, 105)
        Me.tLWJE.Name = "tLWJE"
        Me.tLWJE.Size = New System.Drawing.Size(120, 21)
        Me.tLWJE.TabIndex = 611
        Me.TabPage4.Controls.Add(Me.tLWJE)
        Me.Label37.Location = New System.Drawing.Point(134, 105)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(100, 20)
        Me.Label37.TabIndex = 616
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.LWbutton1.Location = New System.Drawing.Point(240, 105)
        Me.LWbutton1.Name = "LWbutton1"
        Me.LWbutton1.Size = New System.Drawing.Size(90, 25)
        Me.LWbutton1.TabIndex = 621
        Me.TabPage4.Controls.Add(Me.LWbutton1)
        Me.LWbutton2.Location = New System.Drawing.Point(336, 105)
        Me.LWbutton2.Name = "LWbutton2"
        Me.LWbutton2.Size = New System.Drawing.Size(90, 25)
        Me.LWbutton2.TabIndex = 626
        Me.TabPage4.Controls.Add(Me.LWbutton2)
        Me.Label49.Location = New System.Drawing.Point(432, 105)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(100, 20)
        Me.Label49.TabIndex = 631
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 136)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox12.TabIndex = 636
        Me.TabPage4.Controls.Add(Me.GroupBox12)
        Me.Label59.Location = New System.Drawing.Point(234, 136)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(100, 20)
        Me.Label59.TabIndex = 641
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.Label60.Location = New System.Drawing.Point(340, 136)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(100, 20)
        Me.Label60.TabIndex = 646
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.Label61.Location = New System.Drawing.Point(8, 202)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(100, 20)
        Me.Label61.TabIndex = 651
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.Text1.Location = New System.Drawing.Point(114, 202)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(120, 21)
        Me.Text1.TabIndex = 656
        Me.TabPage4.Controls.Add(Me.Text1)
        Me.Option3.Location = New System.Drawing.Point(240, 202)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(130, 20)
        Me.Option3.TabIndex = 661
        Me.TabPage4.Controls.Add(Me.Option3)
        Me.Text4.Location = New System.Drawing.Point(376, 202)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(120, 21)
        Me.Text4.TabIndex = 666
        Me.TabPage4.Controls.Add(Me.Text4)
        Me.Label5.Location = New System.Drawing.Point(8, 229)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 671
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.Text2.Location = New System.Drawing.Point(114, 229)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(120, 21)
        Me.Text2.TabIndex = 676
        Me.TabPage4.Controls.Add(Me.Text2)
        Me.Label6.Location = New System.Drawing.Point(240, 229)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 681
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.Text3.Location = New System.Drawing.Point(346, 229)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(120, 21)
        Me.Text3.TabIndex = 686
        Me.TabPage4.Controls.Add(Me.Text3)
        Me.Label4.Location = New System.Drawing.Point(8, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 691
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.Button2.Location = New System.Drawing.Point(114, 256)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 25)
        Me.Button2.TabIndex = 696
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.GroupBox5.Location = New System.Drawing.Point(210, 256)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox5.TabIndex = 701
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.Label13.Location = New System.Drawing.Point(436, 256)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 20)
        Me.Label13.TabIndex = 706
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.Label14.Location = New System.Drawing.Point(8, 322)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 20)
        Me.Label14.TabIndex = 711
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.Label15.Location = New System.Drawing.Point(114, 322)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 20)
        Me.Label15.TabIndex = 716
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.Label17.Location = New System.Drawing.Point(220, 322)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 20)
        Me.Label17.TabIndex = 721
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.Label18.Location = New System.Drawing.Point(326, 322)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 20)
        Me.Label18.TabIndex = 726
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.Label26.Location = New System.Drawing.Point(432, 322)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 20)
        Me.Label26.TabIndex = 731
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.Label27.Location = New System.Drawing.Point(8, 348)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(100, 20)
        Me.Label27.TabIndex = 736
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.Label16.Location = New System.Drawing.Point(114, 348)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 20)
        Me.Label16.TabIndex = 741
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.Option2.Location = New System.Drawing.Point(220, 348)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(130, 20)
        Me.Option2.TabIndex = 746
        Me.TabPage4.Controls.Add(Me.Option2)
        Me.Label1.Location = New System.Drawing.Point(356, 348)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 751
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.Option1.Location = New System.Drawing.Point(8, 374)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(130, 20)
        Me.Option1.TabIndex = 756
        Me.TabPage4.Controls.Add(Me.Option1)
        Me.Label62.Location = New System.Drawing.Point(144, 374)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(100, 20)
        Me.Label62.TabIndex = 761
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.tLWSDE.Location = New System.Drawing.Point(250, 374)
        Me.tLWSDE.Name = "tLWSDE"
        Me.tLWSDE.Size = New System.Drawing.Size(120, 21)
        Me.tLWSDE.TabIndex = 766
        Me.TabPage4.Controls.Add(Me.tLWSDE)
        Me.Label55.Location = New System.Drawing.Point(376, 374)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(100, 20)
        Me.Label55.TabIndex = 771
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.Label56.Location = New System.Drawing.Point(8, 401)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(100, 20)
        Me.Label56.TabIndex = 776
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.Label34.Location = New System.Drawing.Point(114, 401)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 20)
        Me.Label34.TabIndex = 781
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.GroupBox11.Location = New System.Drawing.Point(220, 401)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(220, 60)
        Me.GroupBox11.TabIndex = 786
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.NameTextBox.Location = New System.Drawing.Point(8, 467)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(120, 21)
        Me.NameTextBox.TabIndex = 791
        Me.TabPage4.Controls.Add(Me.NameTextBox)
        Me.Label35.Location = New System.Drawing.Point(134, 467)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 20)
        Me.Label35.TabIndex = 796
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.ColumnTextBox.Location = New System.Drawing.Point(240, 467)
        Me.ColumnTextBox.Name = "ColumnTextBox"
        Me.ColumnTextBox.Size = New System.Drawing.Size(120, 21)
        Me.ColumnTextBox.TabIndex = 801
        Me.TabPage4.Controls.Add(Me.ColumnTextBox)
        Me.Label36.Location = New System.Drawing.Point(366, 467)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(100, 20)
        Me.Label36.TabIndex = 806
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.RowTextBox.Location = New System.Drawing.Point(8, 494)
        Me.RowTextBox.Name = "RowTextBox"
        Me.RowTextBox.Size = New System.Drawing.Size(120, 21)
        Me.RowTextBox.TabIndex = 811
        Me.TabPage4.Controls.Add(Me.RowTextBox)
        Me.Label57.Location = New System.Drawing.Point(134, 494)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(100, 20)
        Me.Label57.TabIndex = 816
        Me.TabPage4.Controls.Add(Me.Label57)
        Me.Button5.Location = New System.Drawing.Point(240, 494)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 25)
        Me.Button5.TabIndex = 821
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(560, 557)
        Me.TabControl1.TabIndex = 832
        Me.Controls.Add(Me.TabControl1)
        Me.ClientSize = New System.Drawing.Size(578, 573)
        Me.Name = "ToolboxForm13"
        Me.ResumeLayout(False)
    End Sub
End Class

Partial Public Class ToolboxForm13
    ' The controls the calculator on the fourth page reaches through accessors; each is the one
    ' the matching line of newTZ (the first page) uses for the same caption or input.
    Private Shared Function ReadScriptTextBox(ByVal form As ToolboxForm13) As TextBox
        ' OffsetBox serves as the threshold in CalculateTaxClick and Calculate, and Option2 of
        ' Calculate reads it directly.
        Return form.OffsetBox
    End Function

    Private Shared Function ReadScriptLabel(ByVal form As ToolboxForm13) As Label
        Return form.Label2
    End Function

    Private Shared Function ReadTargetLabel(ByVal form As ToolboxForm13) As Label
        Return form.Label6
    End Function

    Private Shared Function ReadModeLabel(ByVal form As ToolboxForm13) As Label
        Return form.Label4
    End Function

    Private Shared Function ReadTargetTextBox(ByVal form As ToolboxForm13) As TextBox
        Return form.Text3
    End Function

    Private Shared Function ReadSourceLabel(ByVal form As ToolboxForm13) As Label
        Return form.Label5
    End Function

    ''' <summary>
    ''' ReadExtraControl and ReadResultTextBox both return Text4, so writes through either land in
    ''' one box.
    ''' </summary>
    Private Shared Function ReadExtraControl(ByVal form As ToolboxForm13) As TextBox
        Return form.Text4
    End Function

    Private Shared Function ReadResultTextBox(ByVal form As ToolboxForm13) As TextBox
        Return form.Text4
    End Function

    ''' <summary>
    ''' Text2 is also where Calculate puts its tax and its gross result.
    ''' </summary>
    Private Shared Function ReadSourceTextBox(ByVal form As ToolboxForm13) As TextBox
        Return form.Text2
    End Function

    ''' <summary>
    ''' CalculateTaxClick sets mode 2 from this radio and mode 3 from GetOption3. If several were
    ''' checked, the later test wins.
    ''' </summary>
    Private Shared Function ReadSecondOptionRadio(ByVal form As ToolboxForm13) As RadioButton
        Return form.Option2
    End Function

    Private Shared Function GetOption3(ByVal form As ToolboxForm13) As RadioButton
        Return form.Option3
    End Function

    ''' <summary>
    ''' NewJS sits on TabPage2, unlike the TabPage4 controls that the other accessors return.
    ''' </summary>
    Private Shared Function GetNewJs(ByVal form As ToolboxForm13) As TextBox
        Return form.NewJS
    End Function
End Class
