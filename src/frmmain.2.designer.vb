Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Impedance"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(306, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "Ohms"
        '
        'txtimpedance
        '
        Me.txtimpedance.Location = New System.Drawing.Point(272, 27)
        Me.txtimpedance.Name = "txtimpedance"
        Me.txtimpedance.Size = New System.Drawing.Size(32, 20)
        Me.txtimpedance.TabIndex = 13
        Me.txtimpedance.Text = "50"
        '
        'optsynthesiswidth
        '
        Me.optsynthesiswidth.AutoSize = True
        Me.optsynthesiswidth.Location = New System.Drawing.Point(15, 44)
        Me.optsynthesiswidth.Name = "optsynthesiswidth"
        Me.optsynthesiswidth.Size = New System.Drawing.Size(101, 17)
        Me.optsynthesiswidth.TabIndex = 11
        Me.optsynthesiswidth.TabStop = True
        Me.optsynthesiswidth.Text = "Synthesis Width"
        Me.optsynthesiswidth.UseVisualStyleBackColor = True
        '
        'optanalytical
        '
        Me.optanalytical.AutoSize = True
        Me.optanalytical.Checked = True
        Me.optanalytical.Location = New System.Drawing.Point(15, 21)
        Me.optanalytical.Name = "optanalytical"
        Me.optanalytical.Size = New System.Drawing.Size(70, 17)
        Me.optanalytical.TabIndex = 66
        Me.optanalytical.TabStop = True
        Me.optanalytical.Text = "Analytical"
        Me.optanalytical.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(392, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 28)
        Me.Label17.TabIndex = 89
        Me.Label17.Text = "Freq. Range"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabpagematerial)
        Me.TabControl1.Controls.Add(Me.tabstub)
        Me.TabControl1.Controls.Add(Me.tabradome)
        Me.TabControl1.Controls.Add(Me.tabvswr)
        Me.TabControl1.Controls.Add(Me.tab2dlaplace)
        Me.TabControl1.Controls.Add(Me.tabtlinedis)
        Me.TabControl1.Controls.Add(Me.tabparallel)
        Me.TabControl1.Controls.Add(Me.tabwaveguide)
        Me.TabControl1.Controls.Add(Me.tabcoveredmicro)
        Me.TabControl1.Controls.Add(Me.tabpaired)
        Me.TabControl1.Controls.Add(Me.taboffsetcoupledstrip)
        Me.TabControl1.Controls.Add(Me.tabbroadcoplanar)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.Tabmicrophaselength)
        Me.TabControl1.Controls.Add(Me.Tabstriplinephase)
        Me.TabControl1.Location = New System.Drawing.Point(4, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1014, 538)
        Me.TabControl1.TabIndex = 91
        '
        'tabpagematerial
        '
        Me.tabpagematerial.Controls.Add(Me.cmdclosetab)
        Me.tabpagematerial.Controls.Add(Me.GroupBox3)
        Me.tabpagematerial.Controls.Add(Me.GroupBox2)
        Me.tabpagematerial.Controls.Add(Me.GroupBox4)
        Me.tabpagematerial.Location = New System.Drawing.Point(4, 22)
        Me.tabpagematerial.Name = "tabpagematerial"
        Me.tabpagematerial.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpagematerial.Size = New System.Drawing.Size(1006, 512)
        Me.tabpagematerial.TabIndex = 0
        Me.tabpagematerial.Text = "Metal, Dk, Df"
        Me.tabpagematerial.UseVisualStyleBackColor = True
        '
        'cmdclosetab
        '
        Me.cmdclosetab.Location = New System.Drawing.Point(487, 382)
        Me.cmdclosetab.Name = "cmdclosetab"
        Me.cmdclosetab.Size = New System.Drawing.Size(163, 33)
        Me.cmdclosetab.TabIndex = 48
        Me.cmdclosetab.Text = "Close this View"
        Me.cmdclosetab.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label161)
        Me.GroupBox3.Controls.Add(Me.cmdcalcdf)
        Me.GroupBox3.Controls.Add(Me.txtoverall)
        Me.GroupBox3.Controls.Add(Me.txtcompositedf)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtdfthk5)
        Me.GroupBox3.Controls.Add(Me.txtdfthk4)
        Me.GroupBox3.Controls.Add(Me.txtdfthk3)
        Me.GroupBox3.Controls.Add(Me.txtdfthk2)
        Me.GroupBox3.Controls.Add(Me.txtdfthk1)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtdf5)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtdf4)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtdf3)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.txtdf2)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtdf1)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Location = New System.Drawing.Point(617, 53)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(207, 306)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Composite Disipation Factor "
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(1, 281)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(201, 13)
        Me.Label161.TabIndex = 74
        Me.Label161.Text = "Based on layered parallel plate dielectrics"
        '
        'cmdcalcdf
        '
        Me.cmdcalcdf.Location = New System.Drawing.Point(83, 222)
        Me.cmdcalcdf.Name = "cmdcalcdf"
        Me.cmdcalcdf.Size = New System.Drawing.Size(67, 25)
        Me.cmdcalcdf.TabIndex = 60
        Me.cmdcalcdf.Text = "Calculate"
        Me.cmdcalcdf.UseVisualStyleBackColor = True
        '
        'txtoverall
        '
        Me.txtoverall.Enabled = False
        Me.txtoverall.Location = New System.Drawing.Point(128, 196)
        Me.txtoverall.Name = "txtoverall"
        Me.txtoverall.Size = New System.Drawing.Size(54, 20)
        Me.txtoverall.TabIndex = 58
        '
        'txtcompositedf
        '
        Me.txtcompositedf.Enabled = False
        Me.txtcompositedf.Location = New System.Drawing.Point(50, 196)
        Me.txtcompositedf.Name = "txtcompositedf"
        Me.txtcompositedf.Size = New System.Drawing.Size(54, 20)
        Me.txtcompositedf.TabIndex = 57
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(38, 178)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 20)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Composite df"
        '
        'txtdfthk5
        '
        Me.txtdfthk5.Location = New System.Drawing.Point(127, 136)
        Me.txtdfthk5.Name = "txtdfthk5"
        Me.txtdfthk5.Size = New System.Drawing.Size(54, 20)
        Me.txtdfthk5.TabIndex = 55
        Me.txtdfthk5.Text = "0"
        '
        'txtdfthk4
        '
        Me.txtdfthk4.Location = New System.Drawing.Point(127, 110)
        Me.txtdfthk4.Name = "txtdfthk4"
        Me.txtdfthk4.Size = New System.Drawing.Size(54, 20)
        Me.txtdfthk4.TabIndex = 54
        Me.txtdfthk4.Text = "0"
        '
        'txtdfthk3
        '
        Me.txtdfthk3.Location = New System.Drawing.Point(127, 84)
        Me.txtdfthk3.Name = "txtdfthk3"
        Me.txtdfthk3.Size = New System.Drawing.Size(54, 20)
        Me.txtdfthk3.TabIndex = 53
        Me.txtdfthk3.Text = "20"
        '
        'txtdfthk2
        '
        Me.txtdfthk2.Location = New System.Drawing.Point(127, 59)
        Me.txtdfthk2.Name = "txtdfthk2"
        Me.txtdfthk2.Size = New System.Drawing.Size(54, 20)
        Me.txtdfthk2.TabIndex = 52
        Me.txtdfthk2.Text = "4"
        '
        'txtdfthk1
        '
        Me.txtdfthk1.Location = New System.Drawing.Point(127, 33)
        Me.txtdfthk1.Name = "txtdfthk1"
        Me.txtdfthk1.Size = New System.Drawing.Size(54, 20)
        Me.txtdfthk1.TabIndex = 51
        Me.txtdfthk1.Text = "10"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(128, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 15)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "Thickness"
        '
        'txtdf5
        '
        Me.txtdf5.Location = New System.Drawing.Point(50, 136)
        Me.txtdf5.Name = "txtdf5"
        Me.txtdf5.Size = New System.Drawing.Size(54, 20)
        Me.txtdf5.TabIndex = 49
        Me.txtdf5.Text = "1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 139)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 48
        Me.Label20.Text = "df #5"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(9, 87)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 13)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "df #3"
        '
        'txtdf4
        '
        Me.txtdf4.Location = New System.Drawing.Point(50, 110)
        Me.txtdf4.Name = "txtdf4"
        Me.txtdf4.Size = New System.Drawing.Size(54, 20)
        Me.txtdf4.TabIndex = 46
        Me.txtdf4.Text = "1"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 13)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "df #2"
        '
        'txtdf3
        '
        Me.txtdf3.Location = New System.Drawing.Point(50, 84)
        Me.txtdf3.Name = "txtdf3"
        Me.txtdf3.Size = New System.Drawing.Size(54, 20)
        Me.txtdf3.TabIndex = 44
        Me.txtdf3.Text = ".009"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(9, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 13)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "df #4"
        '
        'txtdf2
        '
        Me.txtdf2.Location = New System.Drawing.Point(50, 59)
        Me.txtdf2.Name = "txtdf2"
        Me.txtdf2.Size = New System.Drawing.Size(54, 20)
        Me.txtdf2.TabIndex = 42
        Me.txtdf2.Text = ".004"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 36)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 13)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "df #1"
        '
        'txtdf1
        '
        Me.txtdf1.Location = New System.Drawing.Point(50, 33)
        Me.txtdf1.Name = "txtdf1"
        Me.txtdf1.Size = New System.Drawing.Size(54, 20)
        Me.txtdf1.TabIndex = 40
        Me.txtdf1.Text = ".009"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(124, 167)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 30)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "Overall Thickness"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label159)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.txtskinmils)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.optpcbmetalno)
        Me.GroupBox2.Controls.Add(Me.optpcbmetalyes)
        Me.GroupBox2.Controls.Add(Me.cmdcalcmetal)
        Me.GroupBox2.Controls.Add(Me.txtoverallmetalthk)
        Me.GroupBox2.Controls.Add(Me.txtcompositemetal)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.cbometal3)
        Me.GroupBox2.Controls.Add(Me.txtmetalthk3)
        Me.GroupBox2.Controls.Add(Me.cbometal2)
        Me.GroupBox2.Controls.Add(Me.txtmetalthk2)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.cbometal1)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.txtmetalfreq)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.txtskin)
        Me.GroupBox2.Controls.Add(Me.txtmetalthk1)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 53)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(307, 306)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Composite Metals "
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(6, 281)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(198, 13)
        Me.Label159.TabIndex = 72
        Me.Label159.Text = "This gives a bulk conductivity value only"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(214, 191)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(86, 13)
        Me.Label42.TabIndex = 71
        Me.Label42.Text = "Skin Depth (mils)"
        '
        'txtskinmils
        '
        Me.txtskinmils.Enabled = False
        Me.txtskinmils.Location = New System.Drawing.Point(212, 209)
        Me.txtskinmils.Name = "txtskinmils"
        Me.txtskinmils.Size = New System.Drawing.Size(72, 20)
        Me.txtskinmils.TabIndex = 70
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 177)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(118, 13)
        Me.Label21.TabIndex = 69
        Me.Label21.Text = "Reference: Copper=5.8"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(23, 215)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(138, 33)
        Me.Label27.TabIndex = 68
        Me.Label27.Text = "Non-copper metal on three sides of the conductor ?"
        '
        'optpcbmetalno
        '
        Me.optpcbmetalno.AutoSize = True
        Me.optpcbmetalno.Location = New System.Drawing.Point(97, 251)
        Me.optpcbmetalno.Name = "optpcbmetalno"
        Me.optpcbmetalno.Size = New System.Drawing.Size(39, 17)
        Me.optpcbmetalno.TabIndex = 67
        Me.optpcbmetalno.TabStop = True
        Me.optpcbmetalno.Text = "No"
        Me.optpcbmetalno.UseVisualStyleBackColor = True
        '
        'optpcbmetalyes
        '
        Me.optpcbmetalyes.AutoSize = True
        Me.optpcbmetalyes.Checked = True
        Me.optpcbmetalyes.Location = New System.Drawing.Point(34, 251)
        Me.optpcbmetalyes.Name = "optpcbmetalyes"
        Me.optpcbmetalyes.Size = New System.Drawing.Size(43, 17)
        Me.optpcbmetalyes.TabIndex = 66
        Me.optpcbmetalyes.TabStop = True
        Me.optpcbmetalyes.Text = "Yes"
        Me.optpcbmetalyes.UseVisualStyleBackColor = True
        '
        'cmdcalcmetal
        '
        Me.cmdcalcmetal.Location = New System.Drawing.Point(212, 241)
        Me.cmdcalcmetal.Name = "cmdcalcmetal"
        Me.cmdcalcmetal.Size = New System.Drawing.Size(67, 25)
        Me.cmdcalcmetal.TabIndex = 65
        Me.cmdcalcmetal.Text = "Calculate"
        Me.cmdcalcmetal.UseVisualStyleBackColor = True
        '
        'txtoverallmetalthk
        '
        Me.txtoverallmetalthk.Enabled = False
        Me.txtoverallmetalthk.Location = New System.Drawing.Point(129, 154)
        Me.txtoverallmetalthk.Name = "txtoverallmetalthk"
        Me.txtoverallmetalthk.Size = New System.Drawing.Size(54, 20)
        Me.txtoverallmetalthk.TabIndex = 63
        '
        'txtcompositemetal
        '
        Me.txtcompositemetal.Enabled = False
        Me.txtcompositemetal.Location = New System.Drawing.Point(26, 154)
        Me.txtcompositemetal.Name = "txtcompositemetal"
        Me.txtcompositemetal.Size = New System.Drawing.Size(72, 20)
        Me.txtcompositemetal.TabIndex = 62
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 125)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 30)
        Me.Label28.TabIndex = 61
        Me.Label28.Text = "Composite Conductivity (10^7 S)"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(118, 125)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(87, 30)
        Me.Label29.TabIndex = 64
        Me.Label29.Text = "Overall Thickness (um)"
        '
        'cbometal3
        '
        Me.cbometal3.FormattingEnabled = True
        Me.cbometal3.Items.AddRange(New Object() {"None", "Copper", "Silver", "Gold", "Nickel", "Aluminum", "Brass", "Solder"})
        Me.cbometal3.Location = New System.Drawing.Point(119, 96)
        Me.cbometal3.Name = "cbometal3"
        Me.cbometal3.Size = New System.Drawing.Size(77, 21)
        Me.cbometal3.TabIndex = 45
        '
        'txtmetalthk3
        '
        Me.txtmetalthk3.Location = New System.Drawing.Point(34, 96)
        Me.txtmetalthk3.Name = "txtmetalthk3"
        Me.txtmetalthk3.Size = New System.Drawing.Size(54, 20)
        Me.txtmetalthk3.TabIndex = 44
        Me.txtmetalthk3.Text = "0"
        '
        'cbometal2
        '
        Me.cbometal2.FormattingEnabled = True
        Me.cbometal2.Items.AddRange(New Object() {"None", "Copper", "Silver", "Gold", "Nickel", "Aluminum", "Brass", "Solder"})
        Me.cbometal2.Location = New System.Drawing.Point(119, 71)
        Me.cbometal2.Name = "cbometal2"
        Me.cbometal2.Size = New System.Drawing.Size(77, 21)
        Me.cbometal2.TabIndex = 43
        '
        'txtmetalthk2
        '
        Me.txtmetalthk2.Location = New System.Drawing.Point(34, 71)
        Me.txtmetalthk2.Name = "txtmetalthk2"
        Me.txtmetalthk2.Size = New System.Drawing.Size(54, 20)
        Me.txtmetalthk2.TabIndex = 42
        Me.txtmetalthk2.Text = "0"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(120, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 18)
        Me.Label30.TabIndex = 41
        Me.Label30.Text = "Metal"
        '
        'cbometal1
        '
        Me.cbometal1.FormattingEnabled = True
        Me.cbometal1.Items.AddRange(New Object() {"None", "Copper", "Silver", "Gold", "Nickel", "Aluminum", "Brass", "Solder"})
        Me.cbometal1.Location = New System.Drawing.Point(119, 48)
        Me.cbometal1.Name = "cbometal1"
        Me.cbometal1.Size = New System.Drawing.Size(77, 21)
        Me.cbometal1.TabIndex = 40
        Me.cbometal1.Text = "Copper"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(209, 55)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 14)
        Me.Label31.TabIndex = 38
        Me.Label31.Text = "Freq. (GHz)"
        '
        'txtmetalfreq
        '
        Me.txtmetalfreq.Location = New System.Drawing.Point(212, 72)
        Me.txtmetalfreq.Name = "txtmetalfreq"
        Me.txtmetalfreq.Size = New System.Drawing.Size(54, 20)
        Me.txtmetalfreq.TabIndex = 37
        Me.txtmetalfreq.Text = "1"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(23, 32)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(79, 13)
        Me.Label32.TabIndex = 35
        Me.Label32.Text = "Thickness (um)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(214, 136)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(83, 13)
        Me.Label33.TabIndex = 34
        Me.Label33.Text = "Skin Depth (um)"
        '
        'txtskin
        '
        Me.txtskin.Enabled = False
        Me.txtskin.Location = New System.Drawing.Point(212, 154)
        Me.txtskin.Name = "txtskin"
        Me.txtskin.Size = New System.Drawing.Size(72, 20)
        Me.txtskin.TabIndex = 33
        '
        'txtmetalthk1
        '
        Me.txtmetalthk1.Location = New System.Drawing.Point(34, 48)
        Me.txtmetalthk1.Name = "txtmetalthk1"
        Me.txtmetalthk1.Size = New System.Drawing.Size(54, 20)
        Me.txtmetalthk1.TabIndex = 32
        Me.txtmetalthk1.Text = "18"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label160)
        Me.GroupBox4.Controls.Add(Me.cmdcompositedk)
        Me.GroupBox4.Controls.Add(Me.txtoveralldkthk)
        Me.GroupBox4.Controls.Add(Me.txtcompositedk)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.txtdkthk5)
        Me.GroupBox4.Controls.Add(Me.txtdkthk4)
        Me.GroupBox4.Controls.Add(Me.txtdkthk3)
        Me.GroupBox4.Controls.Add(Me.txtdkthk2)
        Me.GroupBox4.Controls.Add(Me.txtdkthk1)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.txtdk5)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.txtdk4)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.txtdk3)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.txtdk2)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.txtdk1)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Location = New System.Drawing.Point(363, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(207, 305)
        Me.GroupBox4.TabIndex = 45
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Composite Dielectric Constant "
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(3, 280)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(201, 13)
        Me.Label160.TabIndex = 73
        Me.Label160.Text = "Based on layered parallel plate dielectrics"
        '
        'cmdcompositedk
        '
        Me.cmdcompositedk.Location = New System.Drawing.Point(87, 222)
        Me.cmdcompositedk.Name = "cmdcompositedk"
        Me.cmdcompositedk.Size = New System.Drawing.Size(67, 25)
        Me.cmdcompositedk.TabIndex = 60
        Me.cmdcompositedk.Text = "Calculate"
        Me.cmdcompositedk.UseVisualStyleBackColor = True
        '
        'txtoveralldkthk
        '
        Me.txtoveralldkthk.Enabled = False
        Me.txtoveralldkthk.Location = New System.Drawing.Point(132, 196)
        Me.txtoveralldkthk.Name = "txtoveralldkthk"
        Me.txtoveralldkthk.Size = New System.Drawing.Size(54, 20)
        Me.txtoveralldkthk.TabIndex = 58
        '
        'txtcompositedk
        '
        Me.txtcompositedk.Enabled = False
        Me.txtcompositedk.Location = New System.Drawing.Point(54, 196)
        Me.txtcompositedk.Name = "txtcompositedk"
        Me.txtcompositedk.Size = New System.Drawing.Size(54, 20)
        Me.txtcompositedk.TabIndex = 57
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(42, 178)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(76, 20)
        Me.Label34.TabIndex = 56
        Me.Label34.Text = "Composite dk"
        '
        'txtdkthk5
        '
        Me.txtdkthk5.Location = New System.Drawing.Point(131, 136)
        Me.txtdkthk5.Name = "txtdkthk5"
        Me.txtdkthk5.Size = New System.Drawing.Size(54, 20)
        Me.txtdkthk5.TabIndex = 55
        Me.txtdkthk5.Text = "0"
        '
        'txtdkthk4
        '
        Me.txtdkthk4.Location = New System.Drawing.Point(131, 110)
        Me.txtdkthk4.Name = "txtdkthk4"
        Me.txtdkthk4.Size = New System.Drawing.Size(54, 20)
        Me.txtdkthk4.TabIndex = 54
        Me.txtdkthk4.Text = "0"
        '
        'txtdkthk3
        '
        Me.txtdkthk3.Location = New System.Drawing.Point(131, 84)
        Me.txtdkthk3.Name = "txtdkthk3"
        Me.txtdkthk3.Size = New System.Drawing.Size(54, 20)
        Me.txtdkthk3.TabIndex = 53
        Me.txtdkthk3.Text = "20"
        '
        'txtdkthk2
        '
        Me.txtdkthk2.Location = New System.Drawing.Point(131, 59)
        Me.txtdkthk2.Name = "txtdkthk2"
        Me.txtdkthk2.Size = New System.Drawing.Size(54, 20)
        Me.txtdkthk2.TabIndex = 52
        Me.txtdkthk2.Text = "4"
        '
        'txtdkthk1
        '
        Me.txtdkthk1.Location = New System.Drawing.Point(131, 33)
        Me.txtdkthk1.Name = "txtdkthk1"
        Me.txtdkthk1.Size = New System.Drawing.Size(54, 20)
        Me.txtdkthk1.TabIndex = 51
        Me.txtdkthk1.Text = "10"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(128, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(77, 15)
        Me.Label35.TabIndex = 50
        Me.Label35.Text = "Thickness"
        '
        'txtdk5
        '
        Me.txtdk5.Location = New System.Drawing.Point(54, 136)
        Me.txtdk5.Name = "txtdk5"
        Me.txtdk5.Size = New System.Drawing.Size(54, 20)
        Me.txtdk5.TabIndex = 49
        Me.txtdk5.Text = "1"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(13, 139)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 13)
        Me.Label36.TabIndex = 48
        Me.Label36.Text = "dk #5"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(13, 87)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(35, 13)
        Me.Label37.TabIndex = 47
        Me.Label37.Text = "dk #3"
        '
        'txtdk4
        '
        Me.txtdk4.Location = New System.Drawing.Point(54, 110)
        Me.txtdk4.Name = "txtdk4"
        Me.txtdk4.Size = New System.Drawing.Size(54, 20)
        Me.txtdk4.TabIndex = 46
        Me.txtdk4.Text = "1"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(13, 62)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 13)
        Me.Label38.TabIndex = 45
        Me.Label38.Text = "dk #2"
        '
        'txtdk3
        '
        Me.txtdk3.Location = New System.Drawing.Point(54, 84)
        Me.txtdk3.Name = "txtdk3"
        Me.txtdk3.Size = New System.Drawing.Size(54, 20)
        Me.txtdk3.TabIndex = 44
        Me.txtdk3.Text = "2.2"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(13, 113)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 13)
        Me.Label39.TabIndex = 43
        Me.Label39.Text = "dk #4"
        '
        'txtdk2
        '
        Me.txtdk2.Location = New System.Drawing.Point(54, 59)
        Me.txtdk2.Name = "txtdk2"
        Me.txtdk2.Size = New System.Drawing.Size(54, 20)
        Me.txtdk2.TabIndex = 42
        Me.txtdk2.Text = "3.51"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(13, 36)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 13)
        Me.Label40.TabIndex = 41
        Me.Label40.Text = "dk #1"
        '
        'txtdk1
        '
        Me.txtdk1.Location = New System.Drawing.Point(54, 33)
        Me.txtdk1.Name = "txtdk1"
        Me.txtdk1.Size = New System.Drawing.Size(54, 20)
        Me.txtdk1.TabIndex = 40
        Me.txtdk1.Text = "2.2"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(128, 167)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 30)
        Me.Label41.TabIndex = 59
        Me.Label41.Text = "Overall Thickness"
        '
        'tabstub
        '
        Me.tabstub.Controls.Add(Me.Button3)
        Me.tabstub.Controls.Add(Me.Label63)
        Me.tabstub.Controls.Add(Me.Label57)
        Me.tabstub.Controls.Add(Me.Label58)
        Me.tabstub.Controls.Add(Me.txtd12)
        Me.tabstub.Controls.Add(Me.Label59)
        Me.tabstub.Controls.Add(Me.txtd1)
        Me.tabstub.Controls.Add(Me.Label60)
        Me.tabstub.Controls.Add(Me.txtmatchx)
        Me.tabstub.Controls.Add(Me.Label61)
        Me.tabstub.Controls.Add(Me.txtmatchr)
        Me.tabstub.Controls.Add(Me.Label62)
        Me.tabstub.Controls.Add(Me.txtmatchz0)
        Me.tabstub.Controls.Add(Me.txtmatched)
        Me.tabstub.Controls.Add(Me.Button2)
        Me.tabstub.Controls.Add(Me.PictureBox2)
        Me.tabstub.Location = New System.Drawing.Point(4, 22)
        Me.tabstub.Name = "tabstub"
        Me.tabstub.Padding = New System.Windows.Forms.Padding(3)
        Me.tabstub.Size = New System.Drawing.Size(1006, 512)
        Me.tabstub.TabIndex = 1
        Me.tabstub.Text = "Electrical Length, Stub Tunning"
        Me.tabstub.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(80, 263)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(163, 33)
        Me.Button3.TabIndex = 49
        Me.Button3.Text = "Close this View"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Red
        Me.Label63.Location = New System.Drawing.Point(63, 325)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(345, 37)
        Me.Label63.TabIndex = 30
        Me.Label63.Text = "Not working correct yet"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(602, 295)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(66, 13)
        Me.Label57.TabIndex = 29
        Me.Label57.Text = "Double Stub"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(495, 50)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(104, 13)
        Me.Label58.TabIndex = 27
        Me.Label58.Text = "D12 for Double Stub"
        '
        'txtd12
        '
        Me.txtd12.Location = New System.Drawing.Point(445, 47)
        Me.txtd12.Name = "txtd12"
        Me.txtd12.Size = New System.Drawing.Size(44, 20)
        Me.txtd12.TabIndex = 26
        Me.txtd12.Text = "0.375"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(653, 50)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(98, 13)
        Me.Label59.TabIndex = 25
        Me.Label59.Text = "D1 for Double Stub"
        '
        'txtd1
        '
        Me.txtd1.Location = New System.Drawing.Point(603, 47)
        Me.txtd1.Name = "txtd1"
        Me.txtd1.Size = New System.Drawing.Size(44, 20)
        Me.txtd1.TabIndex = 24
        Me.txtd1.Text = "0"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(61, 95)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(129, 13)
        Me.Label60.TabIndex = 23
        Me.Label60.Text = "X (reactive) value of Load"
        '
        'txtmatchx
        '
        Me.txtmatchx.Location = New System.Drawing.Point(11, 92)
        Me.txtmatchx.Name = "txtmatchx"
        Me.txtmatchx.Size = New System.Drawing.Size(44, 20)
        Me.txtmatchx.TabIndex = 22
        Me.txtmatchx.Text = "-40"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(61, 64)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(83, 13)
        Me.Label61.TabIndex = 21
        Me.Label61.Text = "R value of Load"
        '
        'txtmatchr
        '
        Me.txtmatchr.Location = New System.Drawing.Point(11, 61)
        Me.txtmatchr.Name = "txtmatchr"
        Me.txtmatchr.Size = New System.Drawing.Size(44, 20)
        Me.txtmatchr.TabIndex = 20
        Me.txtmatchr.Text = "30"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(61, 34)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(127, 13)
        Me.Label62.TabIndex = 19
        Me.Label62.Text = "Characteristic Impedance"
        '
        'txtmatchz0
        '
        Me.txtmatchz0.Location = New System.Drawing.Point(11, 31)
        Me.txtmatchz0.Name = "txtmatchz0"
        Me.txtmatchz0.Size = New System.Drawing.Size(44, 20)
        Me.txtmatchz0.TabIndex = 18
        Me.txtmatchz0.Text = "50"
        '
        'txtmatched
        '
        Me.txtmatched.Location = New System.Drawing.Point(11, 130)
        Me.txtmatched.Multiline = True
        Me.txtmatched.Name = "txtmatched"
        Me.txtmatched.Size = New System.Drawing.Size(408, 122)
        Me.txtmatched.TabIndex = 17
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(284, 268)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 23)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Calculate"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(429, 88)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(369, 193)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'tabradome
        '
        Me.tabradome.Controls.Add(Me.Button4)
        Me.tabradome.Controls.Add(Me.cmdcalcmaterialprop)
        Me.tabradome.Controls.Add(Me.Label49)
        Me.tabradome.Controls.Add(Me.Label50)
        Me.tabradome.Controls.Add(Me.txtfreqmaterialprop)
        Me.tabradome.Controls.Add(Me.txtdkmaterialprop)
        Me.tabradome.Controls.Add(Me.txtresistivityprop)
        Me.tabradome.Controls.Add(Me.txtblar)
        Me.tabradome.Controls.Add(Me.Label51)
        Me.tabradome.Location = New System.Drawing.Point(4, 22)
        Me.tabradome.Name = "tabradome"
        Me.tabradome.Size = New System.Drawing.Size(1006, 512)
        Me.tabradome.TabIndex = 2
        Me.tabradome.Text = "Radome"
        Me.tabradome.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(31, 229)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(163, 33)
        Me.Button4.TabIndex = 60
        Me.Button4.Text = "Close this View"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cmdcalcmaterialprop
        '
        Me.cmdcalcmaterialprop.Location = New System.Drawing.Point(76, 164)
        Me.cmdcalcmaterialprop.Name = "cmdcalcmaterialprop"
        Me.cmdcalcmaterialprop.Size = New System.Drawing.Size(76, 23)
        Me.cmdcalcmaterialprop.TabIndex = 59
        Me.cmdcalcmaterialprop.Text = "Calculate"
        Me.cmdcalcmaterialprop.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(34, 102)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(58, 13)
        Me.Label49.TabIndex = 58
        Me.Label49.Text = "Freq (GHz)"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(74, 76)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(19, 13)
        Me.Label50.TabIndex = 57
        Me.Label50.Text = "dk"
        '
        'txtfreqmaterialprop
        '
        Me.txtfreqmaterialprop.Location = New System.Drawing.Point(98, 95)
        Me.txtfreqmaterialprop.Name = "txtfreqmaterialprop"
        Me.txtfreqmaterialprop.Size = New System.Drawing.Size(54, 20)
        Me.txtfreqmaterialprop.TabIndex = 56
        Me.txtfreqmaterialprop.Text = "5"
        '
        'txtdkmaterialprop
        '
        Me.txtdkmaterialprop.Location = New System.Drawing.Point(98, 69)
        Me.txtdkmaterialprop.Name = "txtdkmaterialprop"
        Me.txtdkmaterialprop.Size = New System.Drawing.Size(54, 20)
        Me.txtdkmaterialprop.TabIndex = 55
        Me.txtdkmaterialprop.Text = "3.66"
        '
        'txtresistivityprop
        '
        Me.txtresistivityprop.Location = New System.Drawing.Point(98, 43)
        Me.txtresistivityprop.Name = "txtresistivityprop"
        Me.txtresistivityprop.Size = New System.Drawing.Size(54, 20)
        Me.txtresistivityprop.TabIndex = 53
        Me.txtresistivityprop.Text = "1.7"
        '
        'txtblar
        '
        Me.txtblar.Location = New System.Drawing.Point(174, 43)
        Me.txtblar.Multiline = True
        Me.txtblar.Name = "txtblar"
        Me.txtblar.Size = New System.Drawing.Size(308, 173)
        Me.txtblar.TabIndex = 52
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(28, 26)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(108, 40)
        Me.Label51.TabIndex = 54
        Me.Label51.Text = "Resistivity (10^10 M*Ohm/m)"
        '
        'tabvswr
        '
        Me.tabvswr.Controls.Add(Me.Label46)
        Me.tabvswr.Controls.Add(Me.txtvswranswer)
        Me.tabvswr.Controls.Add(Me.cbovswr)
        Me.tabvswr.Controls.Add(Me.Label48)
        Me.tabvswr.Controls.Add(Me.txtmismatch)
        Me.tabvswr.Controls.Add(Me.Label45)
        Me.tabvswr.Controls.Add(Me.txtreturn)
        Me.tabvswr.Controls.Add(Me.Label44)
        Me.tabvswr.Controls.Add(Me.txtreflect)
        Me.tabvswr.Controls.Add(Me.Label43)
        Me.tabvswr.Controls.Add(Me.txtvswr)
        Me.tabvswr.Controls.Add(Me.Button1)
        Me.tabvswr.Controls.Add(Me.cmdcalcvswr)
        Me.tabvswr.Location = New System.Drawing.Point(4, 22)
        Me.tabvswr.Name = "tabvswr"
        Me.tabvswr.Size = New System.Drawing.Size(1006, 512)
        Me.tabvswr.TabIndex = 3
        Me.tabvswr.Text = "VSWR"
        Me.tabvswr.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(477, 51)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 13)
        Me.Label46.TabIndex = 64
        Me.Label46.Text = "VSWR"
        '
        'txtvswranswer
        '
        Me.txtvswranswer.Location = New System.Drawing.Point(420, 45)
        Me.txtvswranswer.Name = "txtvswranswer"
        Me.txtvswranswer.Size = New System.Drawing.Size(52, 20)
        Me.txtvswranswer.TabIndex = 63
        '
        'cbovswr
        '
        Me.cbovswr.FormattingEnabled = True
        Me.cbovswr.Items.AddRange(New Object() {"VSWR", "Reflection Coefficient", "Return Loss"})
        Me.cbovswr.Location = New System.Drawing.Point(88, 73)
        Me.cbovswr.Name = "cbovswr"
        Me.cbovswr.Size = New System.Drawing.Size(158, 21)
        Me.cbovswr.TabIndex = 62
        Me.cbovswr.Text = "VSWR"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(481, 144)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(77, 13)
        Me.Label48.TabIndex = 57
        Me.Label48.Text = "Mismatch Loss"
        '
        'txtmismatch
        '
        Me.txtmismatch.Location = New System.Drawing.Point(420, 141)
        Me.txtmismatch.Name = "txtmismatch"
        Me.txtmismatch.Size = New System.Drawing.Size(57, 20)
        Me.txtmismatch.TabIndex = 56
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(477, 113)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(64, 13)
        Me.Label45.TabIndex = 55
        Me.Label45.Text = "Return Loss"
        '
        'txtreturn
        '
        Me.txtreturn.Location = New System.Drawing.Point(420, 107)
        Me.txtreturn.Name = "txtreturn"
        Me.txtreturn.Size = New System.Drawing.Size(52, 20)
        Me.txtreturn.TabIndex = 54
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(477, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(108, 13)
        Me.Label44.TabIndex = 53
        Me.Label44.Text = "Reflection Coefficient"
        '
        'txtreflect
        '
        Me.txtreflect.Location = New System.Drawing.Point(420, 74)
        Me.txtreflect.Name = "txtreflect"
        Me.txtreflect.Size = New System.Drawing.Size(52, 20)
        Me.txtreflect.TabIndex = 52
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(35, 51)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(312, 13)
        Me.Label43.TabIndex = 51
        Me.Label43.Text = "Enter a number for  VSWR, Reflection Coefficient or Return Loss"
        '
        'txtvswr
        '
        Me.txtvswr.Location = New System.Drawing.Point(37, 73)
        Me.txtvswr.Name = "txtvswr"
        Me.txtvswr.Size = New System.Drawing.Size(41, 20)
        Me.txtvswr.TabIndex = 50
        Me.txtvswr.Text = "5.830"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(369, 241)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(163, 33)
        Me.Button1.TabIndex = 49
        Me.Button1.Text = "Close this View"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdcalcvswr
        '
        Me.cmdcalcvswr.Location = New System.Drawing.Point(416, 179)
        Me.cmdcalcvswr.Name = "cmdcalcvswr"
        Me.cmdcalcvswr.Size = New System.Drawing.Size(70, 30)
        Me.cmdcalcvswr.TabIndex = 0
        Me.cmdcalcvswr.Text = "Calculate"
        Me.cmdcalcvswr.UseVisualStyleBackColor = True
        '
        'tab2dlaplace
        '
        Me.tab2dlaplace.Controls.Add(Me.Label210)
        Me.tab2dlaplace.Controls.Add(Me.Button16)
        Me.tab2dlaplace.Controls.Add(Me.Label146)
        Me.tab2dlaplace.Controls.Add(Me.Label145)
        Me.tab2dlaplace.Controls.Add(Me.Label144)
        Me.tab2dlaplace.Controls.Add(Me.txtconductivity)
        Me.tab2dlaplace.Controls.Add(Me.Label149)
        Me.tab2dlaplace.Controls.Add(Me.Label143)
        Me.tab2dlaplace.Controls.Add(Me.cmdwheeler)
        Me.tab2dlaplace.Controls.Add(Me.Label85)
        Me.tab2dlaplace.Controls.Add(Me.Label84)
        Me.tab2dlaplace.Controls.Add(Me.Label83)
        Me.tab2dlaplace.Controls.Add(Me.txtfreqaltmethod)
        Me.tab2dlaplace.Controls.Add(Me.Label82)
        Me.tab2dlaplace.Controls.Add(Me.txthaltmethod)
        Me.tab2dlaplace.Controls.Add(Me.txtcopperaltmethod)
        Me.tab2dlaplace.Controls.Add(Me.Label78)
        Me.tab2dlaplace.Controls.Add(Me.Label77)
        Me.tab2dlaplace.Controls.Add(Me.Label79)
        Me.tab2dlaplace.Controls.Add(Me.Label80)
        Me.tab2dlaplace.Controls.Add(Me.txtconductoraltmethod)
        Me.tab2dlaplace.Controls.Add(Me.Label81)
        Me.tab2dlaplace.Controls.Add(Me.txtdfaltmethod)
        Me.tab2dlaplace.Controls.Add(Me.txtdkaltmethod)
        Me.tab2dlaplace.Controls.Add(Me.cmdfield)
        Me.tab2dlaplace.Controls.Add(Me.cmdkandj)
        Me.tab2dlaplace.Controls.Add(Me.cmdpozar)
        Me.tab2dlaplace.Controls.Add(Me.txtoutputaltmethod)
        Me.tab2dlaplace.Controls.Add(Me.picmicroaltmethod)
        Me.tab2dlaplace.Location = New System.Drawing.Point(4, 22)
        Me.tab2dlaplace.Name = "tab2dlaplace"
        Me.tab2dlaplace.Size = New System.Drawing.Size(1006, 512)
        Me.tab2dlaplace.TabIndex = 4
        Me.tab2dlaplace.Text = "Different Micorstrip Models"
        Me.tab2dlaplace.UseVisualStyleBackColor = True
        '
        'Label210
        '
        Me.Label210.Location = New System.Drawing.Point(808, 135)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(165, 26)
        Me.Label210.TabIndex = 147
        Me.Label210.Text = "Losses are in dB/m, but debatable for accuracy"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(746, 300)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(118, 42)
        Me.Button16.TabIndex = 115
        Me.Button16.Text = "Close this View"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.Location = New System.Drawing.Point(771, 432)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(13, 13)
        Me.Label146.TabIndex = 114
        Me.Label146.Text = "7"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.Location = New System.Drawing.Point(746, 438)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(31, 16)
        Me.Label145.TabIndex = 109
        Me.Label145.Text = "x 10"
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(691, 414)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(96, 19)
        Me.Label144.TabIndex = 110
        Me.Label144.Text = "Conductivity (S/m)"
        '
        'txtconductivity
        '
        Me.txtconductivity.Location = New System.Drawing.Point(710, 432)
        Me.txtconductivity.Name = "txtconductivity"
        Me.txtconductivity.Size = New System.Drawing.Size(36, 20)
        Me.txtconductivity.TabIndex = 108
        Me.txtconductivity.Text = "5.813"
        '
        'Label149
        '
        Me.Label149.Location = New System.Drawing.Point(694, 397)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(69, 17)
        Me.Label149.TabIndex = 113
    End Sub

End Class
