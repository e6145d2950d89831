Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        '
        'txtoffsetdk
        '
        Me.txtoffsetdk.TabIndex = 135
        Me.txtoffsetdk.Text = "3.66"
        '
        'txtoffsetspace
        '
        Me.txtoffsetspace.Location = New System.Drawing.Point(697, 220)
        Me.txtoffsetspace.Name = "txtoffsetspace"
        Me.txtoffsetspace.Size = New System.Drawing.Size(48, 20)
        Me.txtoffsetspace.TabIndex = 134
        Me.txtoffsetspace.Text = "0.009"
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(692, 200)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(62, 18)
        Me.Label126.TabIndex = 133
        Me.Label126.Text = "Space (S)"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(622, 225)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(18, 13)
        Me.Label129.TabIndex = 128
        Me.Label129.Text = "in."
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(557, 202)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(107, 13)
        Me.Label130.TabIndex = 127
        Me.Label130.Text = "Conductor Width (W)"
        '
        'txtoffsetwidth
        '
        Me.txtoffsetwidth.Location = New System.Drawing.Point(572, 218)
        Me.txtoffsetwidth.Name = "txtoffsetwidth"
        Me.txtoffsetwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtoffsetwidth.TabIndex = 125
        Me.txtoffsetwidth.Text = "0.045"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(566, 258)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(74, 13)
        Me.Label131.TabIndex = 126
        Me.Label131.Text = "Wo           Wc"
        '
        'txtoffsetwc
        '
        Me.txtoffsetwc.Location = New System.Drawing.Point(615, 274)
        Me.txtoffsetwc.Name = "txtoffsetwc"
        Me.txtoffsetwc.Size = New System.Drawing.Size(41, 20)
        Me.txtoffsetwc.TabIndex = 124
        Me.txtoffsetwc.Text = "0.015"
        '
        'txtoffsetwo
        '
        Me.txtoffsetwo.Location = New System.Drawing.Point(569, 274)
        Me.txtoffsetwo.Name = "txtoffsetwo"
        Me.txtoffsetwo.Size = New System.Drawing.Size(36, 20)
        Me.txtoffsetwo.TabIndex = 123
        Me.txtoffsetwo.Text = "0.035"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.stripcoupledoffset
        Me.PictureBox5.Location = New System.Drawing.Point(26, 41)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(491, 147)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 122
        Me.PictureBox5.TabStop = False
        '
        'tabbroadcoplanar
        '
        Me.tabbroadcoplanar.Controls.Add(Me.Label207)
        Me.tabbroadcoplanar.Controls.Add(Me.Label142)
        Me.tabbroadcoplanar.Controls.Add(Me.Label141)
        Me.tabbroadcoplanar.Controls.Add(Me.Label140)
        Me.tabbroadcoplanar.Controls.Add(Me.Button15)
        Me.tabbroadcoplanar.Controls.Add(Me.cmdcpwbroad)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroad)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroadthickness2)
        Me.tabbroadcoplanar.Controls.Add(Me.Label128)
        Me.tabbroadcoplanar.Controls.Add(Me.Label133)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroaddf2)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroaddk2)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroadfreq)
        Me.tabbroadcoplanar.Controls.Add(Me.Label134)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroadthickness1)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroadspace)
        Me.tabbroadcoplanar.Controls.Add(Me.Label135)
        Me.tabbroadcoplanar.Controls.Add(Me.Label136)
        Me.tabbroadcoplanar.Controls.Add(Me.Label137)
        Me.tabbroadcoplanar.Controls.Add(Me.Label138)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroadwidth)
        Me.tabbroadcoplanar.Controls.Add(Me.Label139)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcpwbroaddf1)
        Me.tabbroadcoplanar.Controls.Add(Me.txtcwpbroaddk1)
        Me.tabbroadcoplanar.Controls.Add(Me.PictureBox6)
        Me.tabbroadcoplanar.Location = New System.Drawing.Point(4, 22)
        Me.tabbroadcoplanar.Name = "tabbroadcoplanar"
        Me.tabbroadcoplanar.Size = New System.Drawing.Size(1006, 512)
        Me.tabbroadcoplanar.TabIndex = 11
        Me.tabbroadcoplanar.Text = "Broadside Coupled Coplanar Stripline"
        Me.tabbroadcoplanar.UseVisualStyleBackColor = True
        '
        'Label207
        '
        Me.Label207.Location = New System.Drawing.Point(519, 434)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(221, 26)
        Me.Label207.TabIndex = 146
        Me.Label207.Text = "Appears to be relatively accurate according to 2 references with data"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(710, 194)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(18, 13)
        Me.Label142.TabIndex = 145
        Me.Label142.Text = "in."
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(524, 94)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(21, 13)
        Me.Label141.TabIndex = 144
        Me.Label141.Text = "H2"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(526, 47)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(21, 13)
        Me.Label140.TabIndex = 143
        Me.Label140.Text = "H1"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(571, 376)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(163, 33)
        Me.Button15.TabIndex = 142
        Me.Button15.Text = "Close this View"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'cmdcpwbroad
        '
        Me.cmdcpwbroad.Location = New System.Drawing.Point(627, 319)
        Me.cmdcpwbroad.Name = "cmdcpwbroad"
        Me.cmdcpwbroad.Size = New System.Drawing.Size(70, 30)
        Me.cmdcpwbroad.TabIndex = 141
        Me.cmdcpwbroad.Text = "Calculate"
        Me.cmdcpwbroad.UseVisualStyleBackColor = True
        '
        'txtcpwbroad
        '
        Me.txtcpwbroad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcpwbroad.Location = New System.Drawing.Point(46, 211)
        Me.txtcpwbroad.Multiline = True
        Me.txtcpwbroad.Name = "txtcpwbroad"
        Me.txtcpwbroad.ReadOnly = True
        Me.txtcpwbroad.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtcpwbroad.Size = New System.Drawing.Size(434, 203)
        Me.txtcpwbroad.TabIndex = 140
        '
        'txtcpwbroadthickness2
        '
        Me.txtcpwbroadthickness2.Location = New System.Drawing.Point(657, 87)
        Me.txtcpwbroadthickness2.Name = "txtcpwbroadthickness2"
        Me.txtcpwbroadthickness2.Size = New System.Drawing.Size(48, 20)
        Me.txtcpwbroadthickness2.TabIndex = 139
        Me.txtcpwbroadthickness2.Text = "0.030"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(654, 76)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(77, 13)
        Me.Label128.TabIndex = 138
        Me.Label128.Text = "Thickness (h2)"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(544, 73)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(62, 13)
        Me.Label133.TabIndex = 137
        Me.Label133.Text = " Dk         Df"
        '
        'txtcpwbroaddf2
        '
        Me.txtcpwbroaddf2.Location = New System.Drawing.Point(589, 89)
        Me.txtcpwbroaddf2.Name = "txtcpwbroaddf2"
        Me.txtcpwbroaddf2.Size = New System.Drawing.Size(41, 20)
        Me.txtcpwbroaddf2.TabIndex = 136
        Me.txtcpwbroaddf2.Text = "0.0037"
        '
        'txtcpwbroaddk2
        '
        Me.txtcpwbroaddk2.Location = New System.Drawing.Point(547, 89)
        Me.txtcpwbroaddk2.Name = "txtcpwbroaddk2"
        Me.txtcpwbroaddk2.Size = New System.Drawing.Size(36, 20)
        Me.txtcpwbroaddk2.TabIndex = 135
        Me.txtcpwbroaddk2.Text = "3.66"
        '
        'txtcpwbroadfreq
        '
        Me.txtcpwbroadfreq.Location = New System.Drawing.Point(550, 260)
        Me.txtcpwbroadfreq.Name = "txtcpwbroadfreq"
        Me.txtcpwbroadfreq.Size = New System.Drawing.Size(48, 20)
        Me.txtcpwbroadfreq.TabIndex = 134
        Me.txtcpwbroadfreq.Text = "2"
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(553, 240)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(107, 18)
        Me.Label134.TabIndex = 133
        Me.Label134.Text = "Frequency (GHz)"
        '
        'txtcpwbroadthickness1
        '
        Me.txtcpwbroadthickness1.Location = New System.Drawing.Point(660, 38)
        Me.txtcpwbroadthickness1.Name = "txtcpwbroadthickness1"
        Me.txtcpwbroadthickness1.Size = New System.Drawing.Size(48, 20)
        Me.txtcpwbroadthickness1.TabIndex = 132
        Me.txtcpwbroadthickness1.Text = "0.030"
        '
        'txtcpwbroadspace
        '
        Me.txtcpwbroadspace.Location = New System.Drawing.Point(662, 189)
        Me.txtcpwbroadspace.Name = "txtcpwbroadspace"
        Me.txtcpwbroadspace.Size = New System.Drawing.Size(48, 20)
        Me.txtcpwbroadspace.TabIndex = 131
        Me.txtcpwbroadspace.Text = "0.0006"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(657, 27)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(77, 13)
        Me.Label135.TabIndex = 130
        Me.Label135.Text = "Thickness (h1)"
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(665, 169)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(107, 18)
        Me.Label136.TabIndex = 129
        Me.Label136.Text = "Space (S)"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(600, 196)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(18, 13)
        Me.Label137.TabIndex = 128
        Me.Label137.Text = "in."
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(529, 174)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(107, 13)
        Me.Label138.TabIndex = 127
        Me.Label138.Text = "Conductor Width (W)"
        '
        'txtcpwbroadwidth
        '
        Me.txtcpwbroadwidth.Location = New System.Drawing.Point(550, 189)
        Me.txtcpwbroadwidth.Name = "txtcpwbroadwidth"
        Me.txtcpwbroadwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtcpwbroadwidth.TabIndex = 125
        Me.txtcpwbroadwidth.Text = "0.045"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(547, 24)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(62, 13)
        Me.Label139.TabIndex = 126
        Me.Label139.Text = " Dk         Df"
        '
        'txtcpwbroaddf1
        '
        Me.txtcpwbroaddf1.Location = New System.Drawing.Point(592, 40)
        Me.txtcpwbroaddf1.Name = "txtcpwbroaddf1"
        Me.txtcpwbroaddf1.Size = New System.Drawing.Size(41, 20)
        Me.txtcpwbroaddf1.TabIndex = 124
        Me.txtcpwbroaddf1.Text = "0.0037"
        '
        'txtcwpbroaddk1
        '
        Me.txtcwpbroaddk1.Location = New System.Drawing.Point(550, 40)
        Me.txtcwpbroaddk1.Name = "txtcwpbroaddk1"
        Me.txtcwpbroaddk1.Size = New System.Drawing.Size(36, 20)
        Me.txtcwpbroaddk1.TabIndex = 123
        Me.txtcwpbroaddk1.Text = "3.66"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.cpwbroadside
        Me.PictureBox6.Location = New System.Drawing.Point(20, 34)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(491, 147)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 122
        Me.PictureBox6.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label206)
        Me.TabPage1.Controls.Add(Me.Label170)
        Me.TabPage1.Controls.Add(Me.Label169)
        Me.TabPage1.Controls.Add(Me.Label168)
        Me.TabPage1.Controls.Add(Me.txtresonatorlength)
        Me.TabPage1.Controls.Add(Me.Label167)
        Me.TabPage1.Controls.Add(Me.txtresonator)
        Me.TabPage1.Controls.Add(Me.txtresonatorh)
        Me.TabPage1.Controls.Add(Me.Label162)
        Me.TabPage1.Controls.Add(Me.txtresonatorcopper)
        Me.TabPage1.Controls.Add(Me.Label163)
        Me.TabPage1.Controls.Add(Me.Label164)
        Me.TabPage1.Controls.Add(Me.Label165)
        Me.TabPage1.Controls.Add(Me.txtresonatorwidth)
        Me.TabPage1.Controls.Add(Me.Label166)
        Me.TabPage1.Controls.Add(Me.txtresonatordk)
        Me.TabPage1.Controls.Add(Me.optstriplineresonator)
        Me.TabPage1.Controls.Add(Me.optmicroresonator)
        Me.TabPage1.Controls.Add(Me.cmdcalcresonator)
        Me.TabPage1.Controls.Add(Me.Button17)
        Me.TabPage1.Controls.Add(Me.Label158)
        Me.TabPage1.Controls.Add(Me.txtmicroringthickness)
        Me.TabPage1.Controls.Add(Me.Label157)
        Me.TabPage1.Controls.Add(Me.Label156)
        Me.TabPage1.Controls.Add(Me.txtmicroringcopperthickness)
        Me.TabPage1.Controls.Add(Me.Label153)
        Me.TabPage1.Controls.Add(Me.Label154)
        Me.TabPage1.Controls.Add(Me.Label155)
        Me.TabPage1.Controls.Add(Me.txtmicroringwidth)
        Me.TabPage1.Controls.Add(Me.Label152)
        Me.TabPage1.Controls.Add(Me.txtmicroringsummary)
        Me.TabPage1.Controls.Add(Me.Label151)
        Me.TabPage1.Controls.Add(Me.cmdmicroring)
        Me.TabPage1.Controls.Add(Me.Label150)
        Me.TabPage1.Controls.Add(Me.txtmicroringradius)
        Me.TabPage1.Controls.Add(Me.txtmicroringdk)
        Me.TabPage1.Controls.Add(Me.PictureBox10)
        Me.TabPage1.Controls.Add(Me.PictureBox9)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1006, 512)
        Me.TabPage1.TabIndex = 12
        Me.TabPage1.Text = "Resonators"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label206
        '
        Me.Label206.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label206.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label206.Location = New System.Drawing.Point(432, 248)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(231, 44)
        Me.Label206.TabIndex = 184
        Me.Label206.Text = "Coupling of feedline to either resonator can impact the node frequencies.  The ri" & _
            "ng resonator is much more sensitive to this effect."
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(763, 375)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(174, 13)
        Me.Label170.TabIndex = 183
        Me.Label170.Text = "Stripline is per IPC-TM-650.2.5.5.5c"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(763, 356)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(210, 13)
        Me.Label169.TabIndex = 182
        Me.Label169.Text = "Microstrip doesn't account for fringe effects"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(592, 145)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(88, 13)
        Me.Label168.TabIndex = 181
        Me.Label168.Text = "Resonator length"
        '
        'txtresonatorlength
        '
        Me.txtresonatorlength.Location = New System.Drawing.Point(595, 158)
        Me.txtresonatorlength.Name = "txtresonatorlength"
        Me.txtresonatorlength.Size = New System.Drawing.Size(41, 20)
        Me.txtresonatorlength.TabIndex = 180
        Me.txtresonatorlength.Text = "1.00"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(829, 192)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(131, 13)
        Me.Label167.TabIndex = 179
        Me.Label167.Text = "Frequency of nodes (GHz)"
        '
        'txtresonator
        '
        Me.txtresonator.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtresonator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtresonator.Location = New System.Drawing.Point(826, 210)
        Me.txtresonator.Multiline = True
        Me.txtresonator.Name = "txtresonator"
        Me.txtresonator.ReadOnly = True
        Me.txtresonator.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtresonator.Size = New System.Drawing.Size(154, 131)
        Me.txtresonator.TabIndex = 178
        '
        'txtresonatorh
        '
        Me.txtresonatorh.Location = New System.Drawing.Point(893, 106)
        Me.txtresonatorh.Name = "txtresonatorh"
        Me.txtresonatorh.Size = New System.Drawing.Size(48, 20)
        Me.txtresonatorh.TabIndex = 177
        Me.txtresonatorh.Text = "0.030"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(890, 93)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(71, 13)
        Me.Label162.TabIndex = 176
        Me.Label162.Text = "Thickness (h)"
        '
        'txtresonatorcopper
        '
        Me.txtresonatorcopper.Location = New System.Drawing.Point(893, 153)
        Me.txtresonatorcopper.Name = "txtresonatorcopper"
        Me.txtresonatorcopper.Size = New System.Drawing.Size(48, 20)
        Me.txtresonatorcopper.TabIndex = 175
        Me.txtresonatorcopper.Text = "0.0006"
        '
        'Label163
        '
        Me.Label163.Location = New System.Drawing.Point(896, 133)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(62, 18)
        Me.Label163.TabIndex = 174
        Me.Label163.Text = "Copper (t)"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(812, 113)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(18, 13)
        Me.Label164.TabIndex = 173
        Me.Label164.Text = "in."
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(763, 90)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(107, 13)
        Me.Label165.TabIndex = 172
        Me.Label165.Text = "Conductor Width (W)"
        '
        'txtresonatorwidth
        '
        Me.txtresonatorwidth.Location = New System.Drawing.Point(762, 106)
        Me.txtresonatorwidth.Name = "txtresonatorwidth"
        Me.txtresonatorwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtresonatorwidth.TabIndex = 171
        Me.txtresonatorwidth.Text = "0.045"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(761, 137)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(24, 13)
        Me.Label166.TabIndex = 170
        Me.Label166.Text = " Dk"
        '
        'txtresonatordk
        '
        Me.txtresonatordk.Location = New System.Drawing.Point(764, 153)
        Me.txtresonatordk.Name = "txtresonatordk"
        Me.txtresonatordk.Size = New System.Drawing.Size(36, 20)
        Me.txtresonatordk.TabIndex = 169
        Me.txtresonatordk.Text = "3.66"
        '
        'optstriplineresonator
        '
        Me.optstriplineresonator.AutoSize = True
        Me.optstriplineresonator.Location = New System.Drawing.Point(590, 113)
        Me.optstriplineresonator.Name = "optstriplineresonator"
        Me.optstriplineresonator.Size = New System.Drawing.Size(114, 17)
        Me.optstriplineresonator.TabIndex = 168
        Me.optstriplineresonator.Text = "Stripline Resonator"
        Me.optstriplineresonator.UseVisualStyleBackColor = True
        '
        'optmicroresonator
        '
        Me.optmicroresonator.AutoSize = True
        Me.optmicroresonator.Checked = True
        Me.optmicroresonator.Location = New System.Drawing.Point(590, 90)
        Me.optmicroresonator.Name = "optmicroresonator"
        Me.optmicroresonator.Size = New System.Drawing.Size(122, 17)
        Me.optmicroresonator.TabIndex = 167
        Me.optmicroresonator.TabStop = True
        Me.optmicroresonator.Text = "Microstrip Resonator"
        Me.optmicroresonator.UseVisualStyleBackColor = True
        '
        'cmdcalcresonator
        '
        Me.cmdcalcresonator.Location = New System.Drawing.Point(731, 210)
        Me.cmdcalcresonator.Name = "cmdcalcresonator"
        Me.cmdcalcresonator.Size = New System.Drawing.Size(79, 30)
        Me.cmdcalcresonator.TabIndex = 166
        Me.cmdcalcresonator.Text = "Calculate"
        Me.cmdcalcresonator.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(541, 444)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(163, 33)
        Me.Button17.TabIndex = 164
        Me.Button17.Text = "Close this View"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(222, 287)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(129, 13)
        Me.Label158.TabIndex = 122
        Me.Label158.Text = "Microstrip Ring Resonator"
        '
        'txtmicroringthickness
        '
        Me.txtmicroringthickness.Location = New System.Drawing.Point(149, 325)
        Me.txtmicroringthickness.Name = "txtmicroringthickness"
        Me.txtmicroringthickness.Size = New System.Drawing.Size(48, 20)
        Me.txtmicroringthickness.TabIndex = 121
        Me.txtmicroringthickness.Text = "0.030"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(146, 314)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(71, 13)
        Me.Label157.TabIndex = 120
        Me.Label157.Text = "Thickness (h)"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(19, 414)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(47, 13)
        Me.Label156.TabIndex = 119
        Me.Label156.Text = "radius (r)"
        '
        'txtmicroringcopperthickness
        '
        Me.txtmicroringcopperthickness.Location = New System.Drawing.Point(149, 372)
        Me.txtmicroringcopperthickness.Name = "txtmicroringcopperthickness"
        Me.txtmicroringcopperthickness.Size = New System.Drawing.Size(48, 20)
        Me.txtmicroringcopperthickness.TabIndex = 118
        Me.txtmicroringcopperthickness.Text = "0.0006"
        '
        'Label153
        '
        Me.Label153.Location = New System.Drawing.Point(152, 352)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(62, 18)
        Me.Label153.TabIndex = 117
        Me.Label153.Text = "Copper (t)"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(68, 332)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(18, 13)
        Me.Label154.TabIndex = 116
        Me.Label154.Text = "in."
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(19, 309)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(107, 13)
        Me.Label155.TabIndex = 115
        Me.Label155.Text = "Conductor Width (W)"
        '
        'txtmicroringwidth
        '
        Me.txtmicroringwidth.Location = New System.Drawing.Point(18, 325)
        Me.txtmicroringwidth.Name = "txtmicroringwidth"
        Me.txtmicroringwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtmicroringwidth.TabIndex = 114
        Me.txtmicroringwidth.Text = "0.045"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(246, 338)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(131, 13)
        Me.Label152.TabIndex = 113
        Me.Label152.Text = "Frequency of nodes (GHz)"
        '
        'txtmicroringsummary
        '
        Me.txtmicroringsummary.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtmicroringsummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmicroringsummary.Location = New System.Drawing.Point(243, 356)
        Me.txtmicroringsummary.Multiline = True
        Me.txtmicroringsummary.Name = "txtmicroringsummary"
        Me.txtmicroringsummary.ReadOnly = True
        Me.txtmicroringsummary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmicroringsummary.Size = New System.Drawing.Size(174, 108)
        Me.txtmicroringsummary.TabIndex = 112
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(17, 450)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(113, 13)
        Me.Label151.TabIndex = 111
        Me.Label151.Text = "radius (r) must be >> w"
        '
        'cmdmicroring
        '
        Me.cmdmicroring.Location = New System.Drawing.Point(111, 402)
        Me.cmdmicroring.Name = "cmdmicroring"
        Me.cmdmicroring.Size = New System.Drawing.Size(113, 36)
        Me.cmdmicroring.TabIndex = 110
        Me.cmdmicroring.Text = "Calculate Nodes"
        Me.cmdmicroring.UseVisualStyleBackColor = True
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(17, 356)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(24, 13)
        Me.Label150.TabIndex = 109
        Me.Label150.Text = " Dk"
        '
        'txtmicroringradius
        '
        Me.txtmicroringradius.Location = New System.Drawing.Point(22, 427)
        Me.txtmicroringradius.Name = "txtmicroringradius"
        Me.txtmicroringradius.Size = New System.Drawing.Size(41, 20)
        Me.txtmicroringradius.TabIndex = 108
        Me.txtmicroringradius.Text = "1.00"
        '
        'txtmicroringdk
        '
        Me.txtmicroringdk.Location = New System.Drawing.Point(20, 372)
        Me.txtmicroringdk.Name = "txtmicroringdk"
        Me.txtmicroringdk.Size = New System.Drawing.Size(36, 20)
        Me.txtmicroringdk.TabIndex = 107
        Me.txtmicroringdk.Text = "3.66"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.resonator
        Me.PictureBox10.Location = New System.Drawing.Point(565, 18)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(376, 53)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 165
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.ringresonator
        Me.PictureBox9.Location = New System.Drawing.Point(30, 15)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(321, 272)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 0
        Me.PictureBox9.TabStop = False
        '
        'Tabmicrophaselength
        '
        Me.Tabmicrophaselength.Controls.Add(Me.optmicrophasegroupdelay)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthroughness)
        Me.Tabmicrophaselength.Controls.Add(Me.Label203)
        Me.Tabmicrophaselength.Controls.Add(Me.optmicrophasewrappedphase)
        Me.Tabmicrophaselength.Controls.Add(Me.optmicrophaseunwrapped)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthdkendpoint)
        Me.Tabmicrophaselength.Controls.Add(Me.Label189)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthdkstartpoint)
        Me.Tabmicrophaselength.Controls.Add(Me.Label188)
        Me.Tabmicrophaselength.Controls.Add(Me.Label186)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthcondlengthdiff)
        Me.Tabmicrophaselength.Controls.Add(Me.Label187)
        Me.Tabmicrophaselength.Controls.Add(Me.Label185)
        Me.Tabmicrophaselength.Controls.Add(Me.TreeView3)
        Me.Tabmicrophaselength.Controls.Add(Me.Label184)
        Me.Tabmicrophaselength.Controls.Add(Me.Label183)
        Me.Tabmicrophaselength.Controls.Add(Me.Label182)
        Me.Tabmicrophaselength.Controls.Add(Me.TreeView2)
        Me.Tabmicrophaselength.Controls.Add(Me.Label148)
        Me.Tabmicrophaselength.Controls.Add(Me.TreeView1)
        Me.Tabmicrophaselength.Controls.Add(Me.cmdconvert)
        Me.Tabmicrophaselength.Controls.Add(Me.cmdcloseview)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthoutput)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthfreq)
        Me.Tabmicrophaselength.Controls.Add(Me.Label171)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengththk)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthcopperthk)
        Me.Tabmicrophaselength.Controls.Add(Me.Label177)
        Me.Tabmicrophaselength.Controls.Add(Me.Label178)
        Me.Tabmicrophaselength.Controls.Add(Me.Label179)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthcondwidth)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthdf)
        Me.Tabmicrophaselength.Controls.Add(Me.txtphaselengthdk)
        Me.Tabmicrophaselength.Controls.Add(Me.Label181)
        Me.Tabmicrophaselength.Controls.Add(Me.Label180)
        Me.Tabmicrophaselength.Controls.Add(Me.PictureBox11)
        Me.Tabmicrophaselength.Location = New System.Drawing.Point(4, 22)
        Me.Tabmicrophaselength.Name = "Tabmicrophaselength"
        Me.Tabmicrophaselength.Size = New System.Drawing.Size(1006, 512)
        Me.Tabmicrophaselength.TabIndex = 13
        Me.Tabmicrophaselength.Text = "Microstrip Phase Length"
        Me.Tabmicrophaselength.UseVisualStyleBackColor = True
        '
        'optmicrophasegroupdelay
        '
        Me.optmicrophasegroupdelay.AutoSize = True
        Me.optmicrophasegroupdelay.Location = New System.Drawing.Point(283, 182)
        Me.optmicrophasegroupdelay.Name = "optmicrophasegroupdelay"
        Me.optmicrophasegroupdelay.Size = New System.Drawing.Size(166, 17)
        Me.optmicrophasegroupdelay.TabIndex = 217
        Me.optmicrophasegroupdelay.Text = "Incoming Data is Group Delay"
        Me.optmicrophasegroupdelay.UseVisualStyleBackColor = True
        '
        'txtphaselengthroughness
        '
        Me.txtphaselengthroughness.Location = New System.Drawing.Point(257, 339)
        Me.txtphaselengthroughness.Name = "txtphaselengthroughness"
        Me.txtphaselengthroughness.Size = New System.Drawing.Size(48, 20)
        Me.txtphaselengthroughness.TabIndex = 216
        Me.txtphaselengthroughness.Text = "2.8"
        '
        'Label203
        '
        Me.Label203.Location = New System.Drawing.Point(252, 308)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(105, 37)
        Me.Label203.TabIndex = 215
        Me.Label203.Text = "Copper Roughness RMS (micron)"
        '
        'optmicrophasewrappedphase
        '
        Me.optmicrophasewrappedphase.AutoSize = True
        Me.optmicrophasewrappedphase.Location = New System.Drawing.Point(283, 159)
        Me.optmicrophasewrappedphase.Name = "optmicrophasewrappedphase"
        Me.optmicrophasewrappedphase.Size = New System.Drawing.Size(184, 17)
        Me.optmicrophasewrappedphase.TabIndex = 214
        Me.optmicrophasewrappedphase.Text = "Incoming Data is Wrapped Phase"
        Me.optmicrophasewrappedphase.UseVisualStyleBackColor = True
        '
        'optmicrophaseunwrapped
        '
        Me.optmicrophaseunwrapped.AutoSize = True
        Me.optmicrophaseunwrapped.Checked = True
        Me.optmicrophaseunwrapped.Location = New System.Drawing.Point(283, 136)
        Me.optmicrophaseunwrapped.Name = "optmicrophaseunwrapped"
        Me.optmicrophaseunwrapped.Size = New System.Drawing.Size(195, 17)
        Me.optmicrophaseunwrapped.TabIndex = 213
        Me.optmicrophaseunwrapped.TabStop = True
        Me.optmicrophaseunwrapped.Text = "Incoming Data is Unwrapped Phase"
        Me.optmicrophaseunwrapped.UseVisualStyleBackColor = True
        '
        'txtphaselengthdkendpoint
        '
        Me.txtphaselengthdkendpoint.Location = New System.Drawing.Point(373, 400)
        Me.txtphaselengthdkendpoint.Name = "txtphaselengthdkendpoint"
        Me.txtphaselengthdkendpoint.Size = New System.Drawing.Size(48, 20)
        Me.txtphaselengthdkendpoint.TabIndex = 212
        Me.txtphaselengthdkendpoint.Text = "6400"
        '
        'Label189
        '
        Me.Label189.Location = New System.Drawing.Point(371, 385)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(68, 16)
        Me.Label189.TabIndex = 211
        Me.Label189.Text = "End Point"
        '
        'txtphaselengthdkstartpoint
        '
        Me.txtphaselengthdkstartpoint.Location = New System.Drawing.Point(139, 399)
        Me.txtphaselengthdkstartpoint.Name = "txtphaselengthdkstartpoint"
        Me.txtphaselengthdkstartpoint.Size = New System.Drawing.Size(48, 20)
        Me.txtphaselengthdkstartpoint.TabIndex = 210
        Me.txtphaselengthdkstartpoint.Text = "0"
        '
        'Label188
        '
        Me.Label188.Location = New System.Drawing.Point(137, 384)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(68, 16)
        Me.Label188.TabIndex = 209
        Me.Label188.Text = "Start Point"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(422, 346)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(18, 13)
        Me.Label186.TabIndex = 208
        Me.Label186.Text = "in."
        '
        'txtphaselengthcondlengthdiff
        '
        Me.txtphaselengthcondlengthdiff.Location = New System.Drawing.Point(372, 339)
        Me.txtphaselengthcondlengthdiff.Name = "txtphaselengthcondlengthdiff"
        Me.txtphaselengthcondlengthdiff.Size = New System.Drawing.Size(48, 20)
        Me.txtphaselengthcondlengthdiff.TabIndex = 206
        Me.txtphaselengthcondlengthdiff.Text = "4"
        '
        'Label187
        '
        Me.Label187.Location = New System.Drawing.Point(367, 295)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(106, 46)
        Me.Label187.TabIndex = 207
        Me.Label187.Text = "Measured Conductor Length Difference (inch, W)"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(301, 86)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(215, 13)
        Me.Label185.TabIndex = 205
        Me.Label185.Text = "Import File for conversion (*.prn) Long Circuit"
        '
        'TreeView3
        '
        Me.TreeView3.Enabled = False
        Me.TreeView3.Location = New System.Drawing.Point(304, 101)
        Me.TreeView3.Name = "TreeView3"
        Me.TreeView3.Size = New System.Drawing.Size(186, 18)
        Me.TreeView3.TabIndex = 204
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(128, 224)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(18, 13)
        Me.Label184.TabIndex = 203
        Me.Label184.Text = "Df"
        '
        'Label183
        '
        Me.Label183.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label183.Location = New System.Drawing.Point(13, 12)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(488, 70)
        Me.Label183.TabIndex = 202
        Me.Label183.Text = resources.GetString("Label183.Text")
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(49, 156)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(190, 13)
        Me.Label182.TabIndex = 201
        Me.Label182.Text = "Export File for Excel Spreadsheet (*.txt)"
        '
        'TreeView2
        '
        Me.TreeView2.Enabled = False
        Me.TreeView2.Location = New System.Drawing.Point(52, 171)
        Me.TreeView2.Name = "TreeView2"
        Me.TreeView2.Size = New System.Drawing.Size(186, 18)
        Me.TreeView2.TabIndex = 200
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(49, 86)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(216, 13)
        Me.Label148.TabIndex = 199
        Me.Label148.Text = "Import File for conversion (*.prn) Short Circuit"
        '
        'TreeView1
        '
        Me.TreeView1.Enabled = False
        Me.TreeView1.Location = New System.Drawing.Point(52, 101)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(186, 18)
        Me.TreeView1.TabIndex = 198
        '
        'cmdconvert
        '
        Me.cmdconvert.Location = New System.Drawing.Point(257, 444)
        Me.cmdconvert.Name = "cmdconvert"
        Me.cmdconvert.Size = New System.Drawing.Size(74, 29)
        Me.cmdconvert.TabIndex = 197
        Me.cmdconvert.Text = "Convert"
        Me.cmdconvert.UseVisualStyleBackColor = True
        '
        'cmdcloseview
        '
        Me.cmdcloseview.Location = New System.Drawing.Point(60, 441)
        Me.cmdcloseview.Name = "cmdcloseview"
        Me.cmdcloseview.Size = New System.Drawing.Size(163, 33)
        Me.cmdcloseview.TabIndex = 196
        Me.cmdcloseview.Text = "Close this View"
        Me.cmdcloseview.UseVisualStyleBackColor = True
        '
        'txtphaselengthoutput
        '
        Me.txtphaselengthoutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtphaselengthoutput.Location = New System.Drawing.Point(476, 183)
        Me.txtphaselengthoutput.Multiline = True
        Me.txtphaselengthoutput.Name = "txtphaselengthoutput"
        Me.txtphaselengthoutput.ReadOnly = True
        Me.txtphaselengthoutput.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtphaselengthoutput.Size = New System.Drawing.Size(490, 293)
        Me.txtphaselengthoutput.TabIndex = 194
        '
        'txtphaselengthfreq
        '
        Me.txtphaselengthfreq.Location = New System.Drawing.Point(28, 399)
        Me.txtphaselengthfreq.Name = "txtphaselengthfreq"
        Me.txtphaselengthfreq.Size = New System.Drawing.Size(48, 20)
        Me.txtphaselengthfreq.TabIndex = 193
        Me.txtphaselengthfreq.Text = "0.0001"
        '
        'Label171
        '
        Me.Label171.Location = New System.Drawing.Point(31, 358)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(107, 39)
        Me.Label171.TabIndex = 192
        Me.Label171.Text = "Impedance Reference Frequency (GHz)"
        '
        'txtphaselengththk
        '
        Me.txtphaselengththk.Location = New System.Drawing.Point(183, 244)
        Me.txtphaselengththk.Name = "txtphaselengththk"
        Me.txtphaselengththk.Size = New System.Drawing.Size(48, 20)
        Me.txtphaselengththk.TabIndex = 191
        Me.txtphaselengththk.Text = "0.020"
        '
        'txtphaselengthcopperthk
        '
        Me.txtphaselengthcopperthk.Location = New System.Drawing.Point(141, 339)
        Me.txtphaselengthcopperthk.Name = "txtphaselengthcopperthk"
        Me.txtphaselengthcopperthk.Size = New System.Drawing.Size(48, 20)
        Me.txtphaselengthcopperthk.TabIndex = 190
        Me.txtphaselengthcopperthk.Text = "0.0006"
        '
        'Label177
        '
        Me.Label177.Location = New System.Drawing.Point(185, 216)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(103, 28)
        Me.Label177.TabIndex = 189
        Me.Label177.Text = "Measured Thickness (inch, h)"
        '
        'Label178
        '
        Me.Label178.Location = New System.Drawing.Point(136, 308)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(105, 37)
        Me.Label178.TabIndex = 188
        Me.Label178.Text = "Measured Copper thickness (inch, t)"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(80, 342)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(18, 13)
        Me.Label179.TabIndex = 187
        Me.Label179.Text = "in."
        '
        'txtphaselengthcondwidth
        '
        Me.txtphaselengthcondwidth.Location = New System.Drawing.Point(30, 335)
        Me.txtphaselengthcondwidth.Name = "txtphaselengthcondwidth"
        Me.txtphaselengthcondwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtphaselengthcondwidth.TabIndex = 184
        Me.txtphaselengthcondwidth.Text = "0.043"
        '
        'txtphaselengthdf
        '
        Me.txtphaselengthdf.Location = New System.Drawing.Point(112, 243)
        Me.txtphaselengthdf.Name = "txtphaselengthdf"
        Me.txtphaselengthdf.Size = New System.Drawing.Size(41, 20)
        Me.txtphaselengthdf.TabIndex = 183
        Me.txtphaselengthdf.Text = "0.0037"
        '
        'txtphaselengthdk
        '
        Me.txtphaselengthdk.Location = New System.Drawing.Point(53, 243)
        Me.txtphaselengthdk.Name = "txtphaselengthdk"
        Me.txtphaselengthdk.Size = New System.Drawing.Size(36, 20)
        Me.txtphaselengthdk.TabIndex = 182
        Me.txtphaselengthdk.Text = "3.66"
        '
        'Label181
        '
        Me.Label181.Location = New System.Drawing.Point(27, 213)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(62, 34)
        Me.Label181.TabIndex = 185
        Me.Label181.Text = "Approimate Dk"
        '
        'Label180
        '
        Me.Label180.Location = New System.Drawing.Point(25, 291)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(83, 46)
        Me.Label180.TabIndex = 186
        Me.Label180.Text = "Measured Conductor Width (inch, W)"
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.microc
        Me.PictureBox11.Location = New System.Drawing.Point(538, 23)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(413, 133)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 195
        Me.PictureBox11.TabStop = False
        '
        'Tabstriplinephase
        '
        Me.Tabstriplinephase.Controls.Add(Me.Label198)
        Me.Tabstriplinephase.Controls.Add(Me.GroupBox7)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphaseroughness)
        Me.Tabstriplinephase.Controls.Add(Me.Label204)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphaseend)
        Me.Tabstriplinephase.Controls.Add(Me.Label12)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphasestart)
        Me.Tabstriplinephase.Controls.Add(Me.Label73)
        Me.Tabstriplinephase.Controls.Add(Me.Label190)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphaselengthdiff)
        Me.Tabstriplinephase.Controls.Add(Me.Label191)
        Me.Tabstriplinephase.Controls.Add(Me.Label192)
        Me.Tabstriplinephase.Controls.Add(Me.TreeView4)
        Me.Tabstriplinephase.Controls.Add(Me.Label193)
        Me.Tabstriplinephase.Controls.Add(Me.Label194)
        Me.Tabstriplinephase.Controls.Add(Me.Label195)
        Me.Tabstriplinephase.Controls.Add(Me.TreeView5)
        Me.Tabstriplinephase.Controls.Add(Me.Label196)
        Me.Tabstriplinephase.Controls.Add(Me.TreeView6)
        Me.Tabstriplinephase.Controls.Add(Me.cmdconvertstriplinephase)
        Me.Tabstriplinephase.Controls.Add(Me.cmdclosestripphase)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphaseoutput)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphaseimpedreference)
        Me.Tabstriplinephase.Controls.Add(Me.Label197)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphasethickness)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphasecopper)
        Me.Tabstriplinephase.Controls.Add(Me.Label199)
        Me.Tabstriplinephase.Controls.Add(Me.Label200)
        Me.Tabstriplinephase.Controls.Add(Me.txtstriphasecondwidth)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphasedf)
        Me.Tabstriplinephase.Controls.Add(Me.txtstripphasedk)
        Me.Tabstriplinephase.Controls.Add(Me.Label201)
        Me.Tabstriplinephase.Controls.Add(Me.Label202)
        Me.Tabstriplinephase.Controls.Add(Me.PictureBox12)
        Me.Tabstriplinephase.Location = New System.Drawing.Point(4, 22)
        Me.Tabstriplinephase.Name = "Tabstriplinephase"
        Me.Tabstriplinephase.Size = New System.Drawing.Size(1006, 512)
        Me.Tabstriplinephase.TabIndex = 14
        Me.Tabstriplinephase.Text = "Stripline Phase Length"
        Me.Tabstriplinephase.UseVisualStyleBackColor = True
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.ForeColor = System.Drawing.Color.Red
        Me.Label198.Location = New System.Drawing.Point(18, 142)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(528, 24)
        Me.Label198.TabIndex = 251
        Me.Label198.Text = "Incoming data must be in Unwrapped phase angle format only"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.optstriplinewavelength)
        Me.GroupBox7.Controls.Add(Me.optstriplinephaselength)
        Me.GroupBox7.Location = New System.Drawing.Point(274, 179)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(272, 70)
        Me.GroupBox7.TabIndex = 250
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " Solution Method "
        '
        'optstriplinewavelength
        '
        Me.optstriplinewavelength.AutoSize = True
        Me.optstriplinewavelength.Location = New System.Drawing.Point(14, 46)
        Me.optstriplinewavelength.Name = "optstriplinewavelength"
        Me.optstriplinewavelength.Size = New System.Drawing.Size(256, 17)
        Me.optstriplinewavelength.TabIndex = 1
        Me.optstriplinewavelength.TabStop = True
        Me.optstriplinewavelength.Text = "Solve per Phase Length - Wavelength difference"
        Me.optstriplinewavelength.UseVisualStyleBackColor = True
        '
        'optstriplinephaselength
        '
        Me.optstriplinephaselength.AutoSize = True
        Me.optstriplinephaselength.Checked = True
        Me.optstriplinephaselength.Location = New System.Drawing.Point(14, 21)
        Me.optstriplinephaselength.Name = "optstriplinephaselength"
        Me.optstriplinephaselength.Size = New System.Drawing.Size(225, 17)
        Me.optstriplinephaselength.TabIndex = 0
        Me.optstriplinephaselength.TabStop = True
        Me.optstriplinephaselength.Text = "Solve per Phase Length - Angle difference"
        Me.optstriplinephaselength.UseVisualStyleBackColor = True
        '
        'txtstripphaseroughness
        '
        Me.txtstripphaseroughness.Location = New System.Drawing.Point(261, 351)
        Me.txtstripphaseroughness.Name = "txtstripphaseroughness"
        Me.txtstripphaseroughness.Size = New System.Drawing.Size(48, 20)
        Me.txtstripphaseroughness.TabIndex = 249
        Me.txtstripphaseroughness.Text = "2.8"
        '
        'Label204
        '
        Me.Label204.Location = New System.Drawing.Point(256, 320)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(105, 37)
        Me.Label204.TabIndex = 248
        Me.Label204.Text = "Copper Roughness RMS (micron)"
        '
    End Sub

End Class
