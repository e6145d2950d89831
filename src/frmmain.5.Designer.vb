Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        '
        'txtstripphaseend
        '
        Me.txtstripphaseend.Location = New System.Drawing.Point(368, 412)
        Me.txtstripphaseend.Name = "txtstripphaseend"
        Me.txtstripphaseend.Size = New System.Drawing.Size(48, 20)
        Me.txtstripphaseend.TabIndex = 245
        Me.txtstripphaseend.Text = "6400"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(366, 397)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 16)
        Me.Label12.TabIndex = 244
        Me.Label12.Text = "End Point"
        '
        'txtstripphasestart
        '
        Me.txtstripphasestart.Location = New System.Drawing.Point(153, 411)
        Me.txtstripphasestart.Name = "txtstripphasestart"
        Me.txtstripphasestart.Size = New System.Drawing.Size(48, 20)
        Me.txtstripphasestart.TabIndex = 243
        Me.txtstripphasestart.Text = "0"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(151, 396)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(68, 16)
        Me.Label73.TabIndex = 242
        Me.Label73.Text = "Start Point"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(417, 358)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(18, 13)
        Me.Label190.TabIndex = 241
        Me.Label190.Text = "in."
        '
        'txtstripphaselengthdiff
        '
        Me.txtstripphaselengthdiff.Location = New System.Drawing.Point(367, 351)
        Me.txtstripphaselengthdiff.Name = "txtstripphaselengthdiff"
        Me.txtstripphaselengthdiff.Size = New System.Drawing.Size(48, 20)
        Me.txtstripphaselengthdiff.TabIndex = 239
        Me.txtstripphaselengthdiff.Text = "0.100965202"
        '
        'Label191
        '
        Me.Label191.Location = New System.Drawing.Point(362, 307)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(106, 46)
        Me.Label191.TabIndex = 240
        Me.Label191.Text = "Measured Conductor Length Difference (inch, W)"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(315, 98)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(215, 13)
        Me.Label192.TabIndex = 238
        Me.Label192.Text = "Import File for conversion (*.prn) Long Circuit"
        '
        'TreeView4
        '
        Me.TreeView4.Enabled = False
        Me.TreeView4.Location = New System.Drawing.Point(318, 113)
        Me.TreeView4.Name = "TreeView4"
        Me.TreeView4.Size = New System.Drawing.Size(186, 18)
        Me.TreeView4.TabIndex = 237
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(142, 236)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(18, 13)
        Me.Label193.TabIndex = 236
        Me.Label193.Text = "Df"
        '
        'Label194
        '
        Me.Label194.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label194.Location = New System.Drawing.Point(27, 24)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(503, 70)
        Me.Label194.TabIndex = 235
        Me.Label194.Text = resources.GetString("Label194.Text")
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(63, 180)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(190, 13)
        Me.Label195.TabIndex = 234
        Me.Label195.Text = "Export File for Excel Spreadsheet (*.txt)"
        '
        'TreeView5
        '
        Me.TreeView5.Enabled = False
        Me.TreeView5.Location = New System.Drawing.Point(66, 195)
        Me.TreeView5.Name = "TreeView5"
        Me.TreeView5.Size = New System.Drawing.Size(186, 18)
        Me.TreeView5.TabIndex = 233
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(63, 98)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(216, 13)
        Me.Label196.TabIndex = 232
        Me.Label196.Text = "Import File for conversion (*.prn) Short Circuit"
        '
        'TreeView6
        '
        Me.TreeView6.Enabled = False
        Me.TreeView6.Location = New System.Drawing.Point(66, 113)
        Me.TreeView6.Name = "TreeView6"
        Me.TreeView6.Size = New System.Drawing.Size(186, 18)
        Me.TreeView6.TabIndex = 231
        '
        'cmdconvertstriplinephase
        '
        Me.cmdconvertstriplinephase.Location = New System.Drawing.Point(271, 456)
        Me.cmdconvertstriplinephase.Name = "cmdconvertstriplinephase"
        Me.cmdconvertstriplinephase.Size = New System.Drawing.Size(74, 29)
        Me.cmdconvertstriplinephase.TabIndex = 230
        Me.cmdconvertstriplinephase.Text = "Convert"
        Me.cmdconvertstriplinephase.UseVisualStyleBackColor = True
        '
        'cmdclosestripphase
        '
        Me.cmdclosestripphase.Location = New System.Drawing.Point(74, 453)
        Me.cmdclosestripphase.Name = "cmdclosestripphase"
        Me.cmdclosestripphase.Size = New System.Drawing.Size(163, 33)
        Me.cmdclosestripphase.TabIndex = 229
        Me.cmdclosestripphase.Text = "Close this View"
        Me.cmdclosestripphase.UseVisualStyleBackColor = True
        '
        'txtstripphaseoutput
        '
        Me.txtstripphaseoutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstripphaseoutput.Location = New System.Drawing.Point(552, 195)
        Me.txtstripphaseoutput.Multiline = True
        Me.txtstripphaseoutput.Name = "txtstripphaseoutput"
        Me.txtstripphaseoutput.ReadOnly = True
        Me.txtstripphaseoutput.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtstripphaseoutput.Size = New System.Drawing.Size(428, 293)
        Me.txtstripphaseoutput.TabIndex = 227
        '
        'txtstripphaseimpedreference
        '
        Me.txtstripphaseimpedreference.Location = New System.Drawing.Point(42, 411)
        Me.txtstripphaseimpedreference.Name = "txtstripphaseimpedreference"
        Me.txtstripphaseimpedreference.Size = New System.Drawing.Size(48, 20)
        Me.txtstripphaseimpedreference.TabIndex = 226
        Me.txtstripphaseimpedreference.Text = "0.0001"
        '
        'Label197
        '
        Me.Label197.Location = New System.Drawing.Point(45, 370)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(107, 39)
        Me.Label197.TabIndex = 225
        Me.Label197.Text = "Impedance Reference Frequency (GHz)"
        '
        'txtstripphasethickness
        '
        Me.txtstripphasethickness.Location = New System.Drawing.Point(197, 256)
        Me.txtstripphasethickness.Name = "txtstripphasethickness"
        Me.txtstripphasethickness.Size = New System.Drawing.Size(48, 20)
        Me.txtstripphasethickness.TabIndex = 224
        Me.txtstripphasethickness.Text = "0.030"
        '
        'txtstripphasecopper
        '
        Me.txtstripphasecopper.Location = New System.Drawing.Point(155, 351)
        Me.txtstripphasecopper.Name = "txtstripphasecopper"
        Me.txtstripphasecopper.Size = New System.Drawing.Size(48, 20)
        Me.txtstripphasecopper.TabIndex = 223
        Me.txtstripphasecopper.Text = "0.0006"
        '
        'Label199
        '
        Me.Label199.Location = New System.Drawing.Point(150, 320)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(105, 37)
        Me.Label199.TabIndex = 221
        Me.Label199.Text = "Measured Copper thickness (inch, t)"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(94, 354)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(18, 13)
        Me.Label200.TabIndex = 220
        Me.Label200.Text = "in."
        '
        'txtstriphasecondwidth
        '
        Me.txtstriphasecondwidth.Location = New System.Drawing.Point(44, 347)
        Me.txtstriphasecondwidth.Name = "txtstriphasecondwidth"
        Me.txtstriphasecondwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtstriphasecondwidth.TabIndex = 217
        Me.txtstriphasecondwidth.Text = "0.045"
        '
        'txtstripphasedf
        '
        Me.txtstripphasedf.Location = New System.Drawing.Point(126, 255)
        Me.txtstripphasedf.Name = "txtstripphasedf"
        Me.txtstripphasedf.Size = New System.Drawing.Size(41, 20)
        Me.txtstripphasedf.TabIndex = 216
        Me.txtstripphasedf.Text = "0.0037"
        '
        'txtstripphasedk
        '
        Me.txtstripphasedk.Location = New System.Drawing.Point(67, 255)
        Me.txtstripphasedk.Name = "txtstripphasedk"
        Me.txtstripphasedk.Size = New System.Drawing.Size(36, 20)
        Me.txtstripphasedk.TabIndex = 215
        Me.txtstripphasedk.Text = "3.66"
        '
        'Label201
        '
        Me.Label201.Location = New System.Drawing.Point(41, 225)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(62, 34)
        Me.Label201.TabIndex = 218
        Me.Label201.Text = "Approimate Dk"
        '
        'Label202
        '
        Me.Label202.Location = New System.Drawing.Point(39, 303)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(83, 46)
        Me.Label202.TabIndex = 219
        Me.Label202.Text = "Measured Conductor Width (inch, W)"
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Resources.stripc
        Me.PictureBox12.Location = New System.Drawing.Point(552, 35)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(413, 133)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 228
        Me.PictureBox12.TabStop = False
        '
        'lblfield
        '
        Me.lblfield.AutoSize = True
        Me.lblfield.Location = New System.Drawing.Point(300, 208)
        Me.lblfield.Name = "lblfield"
        Me.lblfield.Size = New System.Drawing.Size(70, 13)
        Me.lblfield.TabIndex = 84
        Me.lblfield.Text = "Field Solving:"
        '
        'cmdfieldadvanced
        '
        Me.cmdfieldadvanced.Location = New System.Drawing.Point(368, 194)
        Me.cmdfieldadvanced.Name = "cmdfieldadvanced"
        Me.cmdfieldadvanced.Size = New System.Drawing.Size(75, 27)
        Me.cmdfieldadvanced.TabIndex = 85
        Me.cmdfieldadvanced.Text = "Advanced"
        Me.cmdfieldadvanced.UseVisualStyleBackColor = True
        '
        'grpcomposite
        '
        Me.grpcomposite.Controls.Add(Me.Label92)
        Me.grpcomposite.Controls.Add(Me.Label90)
        Me.grpcomposite.Controls.Add(Me.cbocomposite3)
        Me.grpcomposite.Controls.Add(Me.cbocomposite2)
        Me.grpcomposite.Controls.Add(Me.cbocomposite1)
        Me.grpcomposite.Controls.Add(Me.txtcompositedf3)
        Me.grpcomposite.Controls.Add(Me.txtcompositedk3)
        Me.grpcomposite.Controls.Add(Me.lblunitinmm8)
        Me.grpcomposite.Controls.Add(Me.cbocompositethk3)
        Me.grpcomposite.Controls.Add(Me.txtcompositedf2)
        Me.grpcomposite.Controls.Add(Me.txtcompositedk2)
        Me.grpcomposite.Controls.Add(Me.lblunitinmm7)
        Me.grpcomposite.Controls.Add(Me.cbocompositethk2)
        Me.grpcomposite.Controls.Add(Me.Label74)
        Me.grpcomposite.Controls.Add(Me.txtcompositedf1)
        Me.grpcomposite.Controls.Add(Me.txtcompositedk1)
        Me.grpcomposite.Controls.Add(Me.Label71)
        Me.grpcomposite.Controls.Add(Me.Label72)
        Me.grpcomposite.Controls.Add(Me.lblunitinmm6)
        Me.grpcomposite.Controls.Add(Me.cbocompositethk1)
        Me.grpcomposite.Controls.Add(Me.Label70)
        Me.grpcomposite.Controls.Add(Me.Label69)
        Me.grpcomposite.Controls.Add(Me.Label68)
        Me.grpcomposite.Location = New System.Drawing.Point(449, 45)
        Me.grpcomposite.Name = "grpcomposite"
        Me.grpcomposite.Size = New System.Drawing.Size(366, 193)
        Me.grpcomposite.TabIndex = 96
        Me.grpcomposite.TabStop = False
        Me.grpcomposite.Text = " Composite "
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(41, 156)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(304, 31)
        Me.Label92.TabIndex = 130
        Me.Label92.Text = "Unless otherwise specified, all material names are licensed, registered trademark" & _
            "s of Taltario Corporation"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(17, 130)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(196, 13)
        Me.Label90.TabIndex = 128
        Me.Label90.Text = "Copper properties based on H3 laminate"
        '
        'cbocomposite3
        '
        Me.cbocomposite3.FormattingEnabled = True
        Me.cbocomposite3.Location = New System.Drawing.Point(32, 104)
        Me.cbocomposite3.Name = "cbocomposite3"
        Me.cbocomposite3.Size = New System.Drawing.Size(119, 21)
        Me.cbocomposite3.TabIndex = 127
        Me.cbocomposite3.Text = "RO4350"
        '
        'cbocomposite2
        '
        Me.cbocomposite2.FormattingEnabled = True
        Me.cbocomposite2.Items.AddRange(New Object() {"RO4450B 4.0mil", "RO4450B 3.6mil", "RO4460", "RO4450F", "FEP", "3001", "Speedboard C", "FR4 prepreg", "RO3003", "RO3006", "RO3010", "LCP 3908", "Theta"})
        Me.cbocomposite2.Location = New System.Drawing.Point(32, 70)
        Me.cbocomposite2.Name = "cbocomposite2"
        Me.cbocomposite2.Size = New System.Drawing.Size(119, 21)
        Me.cbocomposite2.TabIndex = 126
        Me.cbocomposite2.Text = "RO4450B 4.0mil"
        '
        'cbocomposite1
        '
        Me.cbocomposite1.FormattingEnabled = True
        Me.cbocomposite1.Location = New System.Drawing.Point(32, 36)
        Me.cbocomposite1.Name = "cbocomposite1"
        Me.cbocomposite1.Size = New System.Drawing.Size(119, 21)
        Me.cbocomposite1.TabIndex = 125
        Me.cbocomposite1.Text = "RO4350"
        '
        'txtcompositedf3
        '
        Me.txtcompositedf3.Location = New System.Drawing.Point(316, 105)
        Me.txtcompositedf3.Name = "txtcompositedf3"
        Me.txtcompositedf3.Size = New System.Drawing.Size(41, 20)
        Me.txtcompositedf3.TabIndex = 86
        Me.txtcompositedf3.Text = "0.0037"
        '
        'txtcompositedk3
        '
        Me.txtcompositedk3.Location = New System.Drawing.Point(274, 105)
        Me.txtcompositedk3.Name = "txtcompositedk3"
        Me.txtcompositedk3.Size = New System.Drawing.Size(36, 20)
        Me.txtcompositedk3.TabIndex = 85
        Me.txtcompositedk3.Text = "3.66"
        '
        'lblunitinmm8
        '
        Me.lblunitinmm8.AutoSize = True
        Me.lblunitinmm8.Location = New System.Drawing.Point(238, 112)
        Me.lblunitinmm8.Name = "lblunitinmm8"
        Me.lblunitinmm8.Size = New System.Drawing.Size(18, 13)
        Me.lblunitinmm8.TabIndex = 84
        Me.lblunitinmm8.Text = "in."
        '
        'cbocompositethk3
        '
        Me.cbocompositethk3.FormattingEnabled = True
        Me.cbocompositethk3.Items.AddRange(New Object() {"0.004", "0.0066", "0.010", "0.0133", "0.0166", "0.020", "0.030", "0.060"})
        Me.cbocompositethk3.Location = New System.Drawing.Point(169, 104)
        Me.cbocompositethk3.Name = "cbocompositethk3"
        Me.cbocompositethk3.Size = New System.Drawing.Size(68, 21)
        Me.cbocompositethk3.TabIndex = 83
        Me.cbocompositethk3.Text = "0.030"
        '
        'txtcompositedf2
        '
        Me.txtcompositedf2.Location = New System.Drawing.Point(316, 73)
        Me.txtcompositedf2.Name = "txtcompositedf2"
        Me.txtcompositedf2.Size = New System.Drawing.Size(41, 20)
        Me.txtcompositedf2.TabIndex = 81
        Me.txtcompositedf2.Text = "0.004"
        '
        'txtcompositedk2
        '
        Me.txtcompositedk2.Location = New System.Drawing.Point(274, 73)
        Me.txtcompositedk2.Name = "txtcompositedk2"
        Me.txtcompositedk2.Size = New System.Drawing.Size(36, 20)
        Me.txtcompositedk2.TabIndex = 80
        Me.txtcompositedk2.Text = "3.90"
        '
        'lblunitinmm7
        '
        Me.lblunitinmm7.AutoSize = True
        Me.lblunitinmm7.Location = New System.Drawing.Point(238, 80)
        Me.lblunitinmm7.Name = "lblunitinmm7"
        Me.lblunitinmm7.Size = New System.Drawing.Size(18, 13)
        Me.lblunitinmm7.TabIndex = 79
        Me.lblunitinmm7.Text = "in."
        '
        'cbocompositethk2
        '
        Me.cbocompositethk2.FormattingEnabled = True
        Me.cbocompositethk2.Items.AddRange(New Object() {"0.0030", "0.0036", "0.0040", "0.0076", "0.0080"})
        Me.cbocompositethk2.Location = New System.Drawing.Point(169, 72)
        Me.cbocompositethk2.Name = "cbocompositethk2"
        Me.cbocompositethk2.Size = New System.Drawing.Size(68, 21)
        Me.cbocompositethk2.TabIndex = 78
        Me.cbocompositethk2.Text = "0.0030"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(271, 25)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(62, 13)
        Me.Label74.TabIndex = 76
        Me.Label74.Text = " Dk         Df"
        '
        'txtcompositedf1
        '
        Me.txtcompositedf1.Location = New System.Drawing.Point(316, 41)
        Me.txtcompositedf1.Name = "txtcompositedf1"
        Me.txtcompositedf1.Size = New System.Drawing.Size(41, 20)
        Me.txtcompositedf1.TabIndex = 75
        Me.txtcompositedf1.Text = "0.0037"
        '
        'txtcompositedk1
        '
        Me.txtcompositedk1.Location = New System.Drawing.Point(274, 41)
        Me.txtcompositedk1.Name = "txtcompositedk1"
        Me.txtcompositedk1.Size = New System.Drawing.Size(36, 20)
        Me.txtcompositedk1.TabIndex = 74
        Me.txtcompositedk1.Text = "3.66"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(32, 23)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(44, 13)
        Me.Label71.TabIndex = 73
        Me.Label71.Text = "Material"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(166, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(56, 13)
        Me.Label72.TabIndex = 72
        Me.Label72.Text = "Thickness"
        '
        'lblunitinmm6
        '
        Me.lblunitinmm6.AutoSize = True
        Me.lblunitinmm6.Location = New System.Drawing.Point(238, 48)
        Me.lblunitinmm6.Name = "lblunitinmm6"
        Me.lblunitinmm6.Size = New System.Drawing.Size(18, 13)
        Me.lblunitinmm6.TabIndex = 71
        Me.lblunitinmm6.Text = "in."
        '
        'cbocompositethk1
        '
        Me.cbocompositethk1.FormattingEnabled = True
        Me.cbocompositethk1.Items.AddRange(New Object() {"0.004", "0.0066", "0.010", "0.0133", "0.0166", "0.020", "0.030", "0.060"})
        Me.cbocompositethk1.Location = New System.Drawing.Point(169, 40)
        Me.cbocompositethk1.Name = "cbocompositethk1"
        Me.cbocompositethk1.Size = New System.Drawing.Size(68, 21)
        Me.cbocompositethk1.TabIndex = 70
        Me.cbocompositethk1.Text = "0.030"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(5, 109)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(21, 13)
        Me.Label70.TabIndex = 5
        Me.Label70.Text = "H3"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(5, 76)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(21, 13)
        Me.Label69.TabIndex = 4
        Me.Label69.Text = "H2"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(5, 44)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(21, 13)
        Me.Label68.TabIndex = 3
        Me.Label68.Text = "H1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(94, 20)
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(448, 29)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(364, 13)
        Me.Label86.TabIndex = 101
        Me.Label86.Text = "All material names are licensed, registered trademarks of Taltario Corporation"
        '
        'grplicense
        '
        Me.grplicense.Controls.Add(Me.grpregistration)
        Me.grplicense.Controls.Add(Me.cmdlicenseok)
        Me.grplicense.Controls.Add(Me.optdonotagree)
        Me.grplicense.Controls.Add(Me.grpgraphics)
        Me.grplicense.Controls.Add(Me.optagree)
        Me.grplicense.Controls.Add(Me.txtlicense)
        Me.grplicense.Location = New System.Drawing.Point(4, 27)
        Me.grplicense.Name = "grplicense"
        Me.grplicense.Size = New System.Drawing.Size(1014, 546)
        Me.grplicense.TabIndex = 102
        Me.grplicense.TabStop = False
        Me.grplicense.Text = " License Agreement "
        '
        'grpregistration
        '
        Me.grpregistration.Controls.Add(Me.cmdregistrationok)
        Me.grpregistration.Controls.Add(Me.Label1)
        Me.grpregistration.Controls.Add(Me.txttitle)
        Me.grpregistration.Controls.Add(Me.Label15)
        Me.grpregistration.Controls.Add(Me.Label87)
        Me.grpregistration.Controls.Add(Me.Label88)
        Me.grpregistration.Controls.Add(Me.txtcompanyname)
        Me.grpregistration.Controls.Add(Me.txtlastname)
        Me.grpregistration.Controls.Add(Me.txtfirstname)
        Me.grpregistration.Location = New System.Drawing.Point(163, 88)
        Me.grpregistration.Name = "grpregistration"
        Me.grpregistration.Size = New System.Drawing.Size(329, 215)
        Me.grpregistration.TabIndex = 9
        Me.grpregistration.TabStop = False
        Me.grpregistration.Text = " Register "
        '
        'cmdregistrationok
        '
        Me.cmdregistrationok.Location = New System.Drawing.Point(86, 173)
        Me.cmdregistrationok.Name = "cmdregistrationok"
        Me.cmdregistrationok.Size = New System.Drawing.Size(45, 28)
        Me.cmdregistrationok.TabIndex = 8
        Me.cmdregistrationok.Text = "OK"
        Me.cmdregistrationok.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(202, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Company Title (optional)"
        '
        'txttitle
        '
        Me.txttitle.Location = New System.Drawing.Point(16, 142)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(178, 20)
        Me.txttitle.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(202, 111)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Company Name"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(201, 74)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(58, 13)
        Me.Label87.TabIndex = 4
        Me.Label87.Text = "Last Name"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(201, 35)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(57, 13)
        Me.Label88.TabIndex = 3
        Me.Label88.Text = "First Name"
        '
        'txtcompanyname
        '
        Me.txtcompanyname.Location = New System.Drawing.Point(16, 104)
        Me.txtcompanyname.Name = "txtcompanyname"
        Me.txtcompanyname.Size = New System.Drawing.Size(178, 20)
        Me.txtcompanyname.TabIndex = 2
        '
        'txtlastname
        '
        Me.txtlastname.Location = New System.Drawing.Point(16, 67)
        Me.txtlastname.Name = "txtlastname"
        Me.txtlastname.Size = New System.Drawing.Size(178, 20)
        Me.txtlastname.TabIndex = 1
        '
        'txtfirstname
        '
        Me.txtfirstname.Location = New System.Drawing.Point(16, 32)
        Me.txtfirstname.Name = "txtfirstname"
        Me.txtfirstname.Size = New System.Drawing.Size(178, 20)
        Me.txtfirstname.TabIndex = 0
        '
        'cmdlicenseok
        '
        Me.cmdlicenseok.Location = New System.Drawing.Point(488, 507)
        Me.cmdlicenseok.Name = "cmdlicenseok"
        Me.cmdlicenseok.Size = New System.Drawing.Size(50, 26)
        Me.cmdlicenseok.TabIndex = 8
        Me.cmdlicenseok.Text = "OK"
        Me.cmdlicenseok.UseVisualStyleBackColor = True
        '
        'optdonotagree
        '
        Me.optdonotagree.AutoSize = True
        Me.optdonotagree.Location = New System.Drawing.Point(223, 514)
        Me.optdonotagree.Name = "optdonotagree"
        Me.optdonotagree.Size = New System.Drawing.Size(213, 17)
        Me.optdonotagree.TabIndex = 7
        Me.optdonotagree.TabStop = True
        Me.optdonotagree.Text = "I Do NOT Agree with license agreement"
        Me.optdonotagree.UseVisualStyleBackColor = True
        '
        'grpgraphics
        '
        Me.grpgraphics.Controls.Add(Me.picgraphs)
        Me.grpgraphics.Controls.Add(Me.PictureBox8)
        Me.grpgraphics.Controls.Add(Me.PictureBox7)
        Me.grpgraphics.Controls.Add(Me.cmdcopy2clipboard)
        Me.grpgraphics.Controls.Add(Me.cmdclosegraphics)
        Me.grpgraphics.Location = New System.Drawing.Point(6, 12)
        Me.grpgraphics.Name = "grpgraphics"
        Me.grpgraphics.Size = New System.Drawing.Size(191, 145)
        Me.grpgraphics.TabIndex = 108
        Me.grpgraphics.TabStop = False
        Me.grpgraphics.Text = " Graph "
        '
        'picgraphs
        '
        Me.picgraphs.Location = New System.Drawing.Point(41, 18)
        Me.picgraphs.Name = "picgraphs"
        Me.picgraphs.Size = New System.Drawing.Size(798, 419)
        Me.picgraphs.TabIndex = 7
        Me.picgraphs.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.frequency
        Me.PictureBox8.Location = New System.Drawing.Point(361, 455)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(135, 32)
        Me.PictureBox8.TabIndex = 6
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.losses
        Me.PictureBox7.Location = New System.Drawing.Point(7, 179)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(28, 124)
        Me.PictureBox7.TabIndex = 5
        Me.PictureBox7.TabStop = False
        '
        'cmdcopy2clipboard
        '
        Me.cmdcopy2clipboard.Location = New System.Drawing.Point(639, 463)
        Me.cmdcopy2clipboard.Name = "cmdcopy2clipboard"
        Me.cmdcopy2clipboard.Size = New System.Drawing.Size(100, 31)
        Me.cmdcopy2clipboard.TabIndex = 2
        Me.cmdcopy2clipboard.Text = "Copy to Clipboard"
        Me.cmdcopy2clipboard.UseVisualStyleBackColor = True
        '
        'cmdclosegraphics
        '
        Me.cmdclosegraphics.Location = New System.Drawing.Point(754, 465)
        Me.cmdclosegraphics.Name = "cmdclosegraphics"
        Me.cmdclosegraphics.Size = New System.Drawing.Size(85, 31)
        Me.cmdclosegraphics.TabIndex = 1
        Me.cmdclosegraphics.Text = "Close Graph"
        Me.cmdclosegraphics.UseVisualStyleBackColor = True
        '
        'optagree
        '
        Me.optagree.AutoSize = True
        Me.optagree.Location = New System.Drawing.Point(30, 512)
        Me.optagree.Name = "optagree"
        Me.optagree.Size = New System.Drawing.Size(170, 17)
        Me.optagree.TabIndex = 6
        Me.optagree.TabStop = True
        Me.optagree.Text = "I Agree with license agreement"
        Me.optagree.UseVisualStyleBackColor = True
        '
        'txtlicense
        '
        Me.txtlicense.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtlicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlicense.Location = New System.Drawing.Point(12, 22)
        Me.txtlicense.Multiline = True
        Me.txtlicense.Name = "txtlicense"
        Me.txtlicense.ReadOnly = True
        Me.txtlicense.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtlicense.Size = New System.Drawing.Size(969, 471)
        Me.txtlicense.TabIndex = 5
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label89.Location = New System.Drawing.Point(860, 140)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(133, 16)
        Me.Label89.TabIndex = 104
        Me.Label89.Text = "www.laminates.example"
        '
        'lblcoplanar
        '
        Me.lblcoplanar.AutoSize = True
        Me.lblcoplanar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcoplanar.Location = New System.Drawing.Point(66, 182)
        Me.lblcoplanar.Name = "lblcoplanar"
        Me.lblcoplanar.Size = New System.Drawing.Size(291, 20)
        Me.lblcoplanar.TabIndex = 106
        Me.lblcoplanar.Text = "This model assumes ideal via placement"
        '
        'chksummary
        '
        Me.chksummary.AutoSize = True
        Me.chksummary.Checked = True
        Me.chksummary.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chksummary.Location = New System.Drawing.Point(22, 543)
        Me.chksummary.Name = "chksummary"
        Me.chksummary.Size = New System.Drawing.Size(202, 17)
        Me.chksummary.TabIndex = 109
        Me.chksummary.Text = "Display results of only one calculation"
        Me.chksummary.UseVisualStyleBackColor = True
        '
        'cmdoptions
        '
        Me.cmdoptions.Location = New System.Drawing.Point(305, 543)
        Me.cmdoptions.Name = "cmdoptions"
        Me.cmdoptions.Size = New System.Drawing.Size(52, 25)
        Me.cmdoptions.TabIndex = 112
        Me.cmdoptions.Text = "Options"
        Me.cmdoptions.UseVisualStyleBackColor = True
        '
        'grpoptions
        '
        Me.grpoptions.Controls.Add(Me.chkcompetitivematerials)
        Me.grpoptions.Controls.Add(Me.cmdoptionscancel)
        Me.grpoptions.Controls.Add(Me.cmdoptionsok)
        Me.grpoptions.Controls.Add(Me.chkextendedmodelingpalette)
        Me.grpoptions.Controls.Add(Me.chkradiationloss)
        Me.grpoptions.Controls.Add(Me.Label76)
        Me.grpoptions.Controls.Add(Me.cboconductortype)
        Me.grpoptions.Controls.Add(Me.chkadjustdk)
        Me.grpoptions.Location = New System.Drawing.Point(88, 274)
        Me.grpoptions.Name = "grpoptions"
        Me.grpoptions.Size = New System.Drawing.Size(281, 181)
        Me.grpoptions.TabIndex = 113
        Me.grpoptions.TabStop = False
        Me.grpoptions.Text = " Options "
        '
        'chkcompetitivematerials
        '
        Me.chkcompetitivematerials.AutoSize = True
        Me.chkcompetitivematerials.Enabled = False
        Me.chkcompetitivematerials.Location = New System.Drawing.Point(15, 99)
        Me.chkcompetitivematerials.Name = "chkcompetitivematerials"
        Me.chkcompetitivematerials.Size = New System.Drawing.Size(211, 17)
        Me.chkcompetitivematerials.TabIndex = 119
        Me.chkcompetitivematerials.Text = "Add Non-Taltario Materials for Modeling"
        Me.chkcompetitivematerials.UseVisualStyleBackColor = True
        '
        'cmdoptionscancel
        '
        Me.cmdoptionscancel.Location = New System.Drawing.Point(184, 137)
        Me.cmdoptionscancel.Name = "cmdoptionscancel"
        Me.cmdoptionscancel.Size = New System.Drawing.Size(59, 31)
        Me.cmdoptionscancel.TabIndex = 118
        Me.cmdoptionscancel.Text = "Cancel"
        Me.cmdoptionscancel.UseVisualStyleBackColor = True
        '
        'cmdoptionsok
        '
        Me.cmdoptionsok.Location = New System.Drawing.Point(127, 137)
        Me.cmdoptionsok.Name = "cmdoptionsok"
        Me.cmdoptionsok.Size = New System.Drawing.Size(42, 31)
        Me.cmdoptionsok.TabIndex = 117
        Me.cmdoptionsok.Text = "OK"
        Me.cmdoptionsok.UseVisualStyleBackColor = True
        '
        'chkextendedmodelingpalette
        '
        Me.chkextendedmodelingpalette.AutoSize = True
        Me.chkextendedmodelingpalette.Location = New System.Drawing.Point(15, 76)
        Me.chkextendedmodelingpalette.Name = "chkextendedmodelingpalette"
        Me.chkextendedmodelingpalette.Size = New System.Drawing.Size(183, 17)
        Me.chkextendedmodelingpalette.TabIndex = 116
        Me.chkextendedmodelingpalette.Text = "Show Extended Modeling Palette"
        Me.chkextendedmodelingpalette.UseVisualStyleBackColor = True
        '
        'chkradiationloss
        '
        Me.chkradiationloss.AutoSize = True
        Me.chkradiationloss.Location = New System.Drawing.Point(15, 50)
        Me.chkradiationloss.Name = "chkradiationloss"
        Me.chkradiationloss.Size = New System.Drawing.Size(191, 17)
        Me.chkradiationloss.TabIndex = 115
        Me.chkradiationloss.Text = "Include Radition Loss for Microstrip"
        Me.chkradiationloss.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(12, 131)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(96, 13)
        Me.Label76.TabIndex = 114
        Me.Label76.Text = "Conductor Type"
        '
        'cboconductortype
        '
        Me.cboconductortype.FormattingEnabled = True
        Me.cboconductortype.Items.AddRange(New Object() {"Copper", "Silver", "Gold", "Nickel", "Aluminum", "Brass", "Solder", "Tin"})
        Me.cboconductortype.Location = New System.Drawing.Point(15, 147)
        Me.cboconductortype.Name = "cboconductortype"
        Me.cboconductortype.Size = New System.Drawing.Size(87, 21)
        Me.cboconductortype.TabIndex = 113
        Me.cboconductortype.Text = "Copper"
        '
        'chkadjustdk
        '
        Me.chkadjustdk.AutoSize = True
        Me.chkadjustdk.Location = New System.Drawing.Point(15, 25)
        Me.chkadjustdk.Name = "chkadjustdk"
        Me.chkadjustdk.Size = New System.Drawing.Size(245, 17)
        Me.chkadjustdk.TabIndex = 112
        Me.chkadjustdk.Text = "Adjust dk for thickness (Taltario Materials Only)"
        Me.chkadjustdk.UseVisualStyleBackColor = True
        '
        'grpapplication
        '
        Me.grpapplication.Controls.Add(Me.txtfreq)
        Me.grpapplication.Controls.Add(Me.Label174)
        Me.grpapplication.Controls.Add(Me.Label175)
        Me.grpapplication.Controls.Add(Me.txtrfpower)
        Me.grpapplication.Controls.Add(Me.Label172)
        Me.grpapplication.Controls.Add(Me.Label173)
        Me.grpapplication.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpapplication.Location = New System.Drawing.Point(847, 182)
        Me.grpapplication.Name = "grpapplication"
        Me.grpapplication.Size = New System.Drawing.Size(166, 72)
        Me.grpapplication.TabIndex = 114
        Me.grpapplication.TabStop = False
        Me.grpapplication.Text = " Application Specific "
        '
        'txtfreq
        '
        Me.txtfreq.Location = New System.Drawing.Point(11, 43)
        Me.txtfreq.Name = "txtfreq"
        Me.txtfreq.Size = New System.Drawing.Size(32, 20)
        Me.txtfreq.TabIndex = 107
        Me.txtfreq.Text = "2"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(131, 48)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(30, 13)
        Me.Label174.TabIndex = 106
        Me.Label174.Text = "Watt"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(99, 25)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(54, 13)
        Me.Label175.TabIndex = 105
        Me.Label175.Text = "RF Power"
        '
        'txtrfpower
        '
        Me.txtrfpower.Location = New System.Drawing.Point(102, 41)
        Me.txtrfpower.Name = "txtrfpower"
        Me.txtrfpower.Size = New System.Drawing.Size(32, 20)
        Me.txtrfpower.TabIndex = 104
        Me.txtrfpower.Text = "1"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(46, 48)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(28, 13)
        Me.Label172.TabIndex = 80
        Me.Label172.Text = "GHz"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(8, 25)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(57, 13)
        Me.Label173.TabIndex = 79
        Me.Label173.Text = "Frequency"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label66)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txtthermal)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.txtmaterial)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.lblunitinmm3)
        Me.GroupBox5.Controls.Add(Me.cbosubstratethickness)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtdf)
        Me.GroupBox5.Controls.Add(Me.txtdk)
        Me.GroupBox5.Location = New System.Drawing.Point(444, 297)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(220, 161)
        Me.GroupBox5.TabIndex = 115
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " Material Properties "
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(166, 120)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(42, 13)
        Me.Label66.TabIndex = 121
        Me.Label66.Text = "W/K*m"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(122, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 13)
        Me.Label14.TabIndex = 120
        Me.Label14.Text = "Thermal Cond."
        '
        'txtthermal
        '
        Me.txtthermal.Location = New System.Drawing.Point(125, 114)
        Me.txtthermal.Name = "txtthermal"
        Me.txtthermal.Size = New System.Drawing.Size(41, 20)
        Me.txtthermal.TabIndex = 119
        Me.txtthermal.Text = "0.62"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 118
        Me.Label7.Text = "Material"
        '
        'txtmaterial
        '
        Me.txtmaterial.BackColor = System.Drawing.SystemColors.Window
        Me.txtmaterial.Location = New System.Drawing.Point(6, 43)
        Me.txtmaterial.Name = "txtmaterial"
        Me.txtmaterial.ReadOnly = True
        Me.txtmaterial.Size = New System.Drawing.Size(113, 20)
        Me.txtmaterial.TabIndex = 111
        Me.txtmaterial.Text = "RO4350"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(123, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "Thickness (H)"
        '
        'lblunitinmm3
        '
        Me.lblunitinmm3.AutoSize = True
        Me.lblunitinmm3.Location = New System.Drawing.Point(192, 50)
        Me.lblunitinmm3.Name = "lblunitinmm3"
        Me.lblunitinmm3.Size = New System.Drawing.Size(18, 13)
        Me.lblunitinmm3.TabIndex = 116
        Me.lblunitinmm3.Text = "in."
        '
        'cbosubstratethickness
        '
        Me.cbosubstratethickness.FormattingEnabled = True
        Me.cbosubstratethickness.Items.AddRange(New Object() {"0.004", "0.0066", "0.010", "0.0133", "0.0166", "0.020", "0.030", "0.060"})
        Me.cbosubstratethickness.Location = New System.Drawing.Point(125, 44)
        Me.cbosubstratethickness.Name = "cbosubstratethickness"
        Me.cbosubstratethickness.Size = New System.Drawing.Size(68, 21)
        Me.cbosubstratethickness.TabIndex = 112
        Me.cbosubstratethickness.Text = "0.030"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = " Dk         Df"
        '
        'txtdf
        '
        Me.txtdf.Location = New System.Drawing.Point(48, 114)
        Me.txtdf.Name = "txtdf"
        Me.txtdf.Size = New System.Drawing.Size(41, 20)
        Me.txtdf.TabIndex = 114
        Me.txtdf.Text = "0.0037"
        '
        'txtdk
        '
        Me.txtdk.Location = New System.Drawing.Point(6, 114)
        Me.txtdk.Name = "txtdk"
        Me.txtdk.Size = New System.Drawing.Size(36, 20)
        Me.txtdk.TabIndex = 113
        Me.txtdk.Text = "3.66"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label147)
        Me.GroupBox6.Controls.Add(Me.lblcopper3)
        Me.GroupBox6.Controls.Add(Me.lblcopper2)
        Me.GroupBox6.Controls.Add(Me.lblcopper1)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.GroupBox6.Controls.Add(Me.txtconductivitymain)
        Me.GroupBox6.Controls.Add(Me.txtcopper)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.lblunitrougness1)
        Me.GroupBox6.Controls.Add(Me.lblunitcopper)
        Me.GroupBox6.Controls.Add(Me.txtroughness)
        Me.GroupBox6.Controls.Add(Me.cbocopper)
        Me.GroupBox6.Controls.Add(Me.lblunitinmm4)
        Me.GroupBox6.Controls.Add(Me.Label67)
        Me.GroupBox6.Controls.Add(Me.txtlength)
        Me.GroupBox6.Controls.Add(Me.Label176)
        Me.GroupBox6.Controls.Add(Me.lblunitinmm2)
        Me.GroupBox6.Controls.Add(Me.txtspace)
        Me.GroupBox6.Controls.Add(Me.lblunitinmm1)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.txtwidth)
        Me.GroupBox6.Location = New System.Drawing.Point(671, 296)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(332, 162)
        Me.GroupBox6.TabIndex = 116
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " Circuit Parameters "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Thickness (T)"
        '
        'Label147
        '
        Me.Label147.Location = New System.Drawing.Point(36, 142)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(242, 17)
        Me.Label147.TabIndex = 105
        Me.Label147.Text = "Conductor conductivity is considered a bulk value"
        '
        'lblcopper3
        '
        Me.lblcopper3.AutoSize = True
        Me.lblcopper3.Location = New System.Drawing.Point(237, 83)
        Me.lblcopper3.Name = "lblcopper3"
        Me.lblcopper3.Size = New System.Drawing.Size(41, 13)
        Me.lblcopper3.TabIndex = 111
        Me.lblcopper3.Text = "Copper"
        '
        'lblcopper2
        '
        Me.lblcopper2.AutoSize = True
        Me.lblcopper2.Location = New System.Drawing.Point(119, 85)
        Me.lblcopper2.Name = "lblcopper2"
        Me.lblcopper2.Size = New System.Drawing.Size(41, 13)
        Me.lblcopper2.TabIndex = 110
        Me.lblcopper2.Text = "Copper"
        '
        'lblcopper1
        '
        Me.lblcopper1.AutoSize = True
        Me.lblcopper1.Location = New System.Drawing.Point(15, 81)
        Me.lblcopper1.Name = "lblcopper1"
        Me.lblcopper1.Size = New System.Drawing.Size(41, 13)
        Me.lblcopper1.TabIndex = 109
        Me.lblcopper1.Text = "Copper"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(221, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Conductivity"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(265, 116)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(64, 13)
        Me.Label75.TabIndex = 107
        Me.Label75.Text = "X 10^7 S/m"
        '
        'txtconductivitymain
        '
        Me.txtconductivitymain.Location = New System.Drawing.Point(229, 112)
        Me.txtconductivitymain.Name = "txtconductivitymain"
        Me.txtconductivitymain.Size = New System.Drawing.Size(36, 20)
        Me.txtconductivitymain.TabIndex = 106
        Me.txtconductivitymain.Text = "5.813"
        '
        'txtcopper
        '
        Me.txtcopper.Location = New System.Drawing.Point(11, 112)
        Me.txtcopper.Name = "txtcopper"
        Me.txtcopper.Size = New System.Drawing.Size(55, 20)
        Me.txtcopper.TabIndex = 104
        Me.txtcopper.Text = "0.0006"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(108, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 14)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Roughness RMS"
        '
        'lblunitrougness1
        '
        Me.lblunitrougness1.AutoSize = True
        Me.lblunitrougness1.Location = New System.Drawing.Point(166, 119)
        Me.lblunitrougness1.Name = "lblunitrougness1"
        Me.lblunitrougness1.Size = New System.Drawing.Size(43, 13)
        Me.lblunitrougness1.TabIndex = 102
        Me.lblunitrougness1.Text = "microns"
        '
        'lblunitcopper
        '
        Me.lblunitcopper.AutoSize = True
        Me.lblunitcopper.Location = New System.Drawing.Point(83, 117)
        Me.lblunitcopper.Name = "lblunitcopper"
        Me.lblunitcopper.Size = New System.Drawing.Size(18, 13)
        Me.lblunitcopper.TabIndex = 101
        Me.lblunitcopper.Text = "in."
        '
        'txtroughness
        '
        Me.txtroughness.Location = New System.Drawing.Point(122, 113)
        Me.txtroughness.Name = "txtroughness"
        Me.txtroughness.Size = New System.Drawing.Size(44, 20)
        Me.txtroughness.TabIndex = 99
        Me.txtroughness.Text = "2.8"
        '
        'cbocopper
        '
        Me.cbocopper.FormattingEnabled = True
        Me.cbocopper.Items.AddRange(New Object() {"1/2oz ED", "1oz ED", "2oz ED"})
        Me.cbocopper.Location = New System.Drawing.Point(11, 110)
        Me.cbocopper.Name = "cbocopper"
        Me.cbocopper.Size = New System.Drawing.Size(70, 21)
        Me.cbocopper.TabIndex = 98
    End Sub
End Class
