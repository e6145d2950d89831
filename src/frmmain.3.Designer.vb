Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'Label149
        Me.Label149.Text = "Conductor"

        'Label143
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(645, 212)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(136, 13)
        Me.Label143.TabIndex = 107
        Me.Label143.Text = "Non-Frequency Dependent"
        '
        'cmdwheeler
        '
        Me.cmdwheeler.Location = New System.Drawing.Point(522, 200)
        Me.cmdwheeler.Name = "cmdwheeler"
        Me.cmdwheeler.Size = New System.Drawing.Size(113, 36)
        Me.cmdwheeler.TabIndex = 106
        Me.cmdwheeler.Text = "Wheeler & Schneider effective dk"
        Me.cmdwheeler.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(641, 127)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(158, 59)
        Me.Label85.TabIndex = 105
        Me.Label85.Text = "Frequency dependent, w/h must be >1,generalized charge density assumption, some ge" & _
            "ometries can blow up"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(645, 89)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(136, 13)
        Me.Label84.TabIndex = 104
        Me.Label84.Text = "Non-Frequency Dependent"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(645, 37)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(136, 13)
        Me.Label83.TabIndex = 103
        Me.Label83.Text = "Non-Frequency Dependent"
        '
        'txtfreqaltmethod
        '
        Me.txtfreqaltmethod.Location = New System.Drawing.Point(516, 407)
        Me.txtfreqaltmethod.Name = "txtfreqaltmethod"
        Me.txtfreqaltmethod.Size = New System.Drawing.Size(48, 20)
        Me.txtfreqaltmethod.TabIndex = 101
        Me.txtfreqaltmethod.Text = "2"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(519, 387)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(107, 18)
        Me.Label82.TabIndex = 100
        Me.Label82.Text = "Frequency (GHz)"
        '
        'txthaltmethod
        '
        Me.txthaltmethod.Location = New System.Drawing.Point(629, 281)
        Me.txthaltmethod.Name = "txthaltmethod"
        Me.txthaltmethod.Size = New System.Drawing.Size(48, 20)
        Me.txthaltmethod.TabIndex = 99
        Me.txthaltmethod.Text = "0.030"
        '
        'txtcopperaltmethod
        '
        Me.txtcopperaltmethod.Location = New System.Drawing.Point(629, 339)
        Me.txtcopperaltmethod.Name = "txtcopperaltmethod"
        Me.txtcopperaltmethod.Size = New System.Drawing.Size(48, 20)
        Me.txtcopperaltmethod.TabIndex = 98
        Me.txtcopperaltmethod.Text = "0.0006"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(626, 270)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(71, 13)
        Me.Label78.TabIndex = 97
        Me.Label78.Text = "Thickness (h)"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(632, 319)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(107, 18)
        Me.Label77.TabIndex = 96
        Me.Label77.Text = "Copper (t)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(568, 342)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(18, 13)
        Me.Label79.TabIndex = 95
        Me.Label79.Text = "in."
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(519, 319)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(107, 13)
        Me.Label80.TabIndex = 94
        Me.Label80.Text = "Conductor Width (W)"
        '
        'txtconductoraltmethod
        '
        Me.txtconductoraltmethod.Location = New System.Drawing.Point(518, 335)
        Me.txtconductoraltmethod.Name = "txtconductoraltmethod"
        Me.txtconductoraltmethod.Size = New System.Drawing.Size(48, 20)
        Me.txtconductoraltmethod.TabIndex = 91
        Me.txtconductoraltmethod.Text = "0.045"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(516, 267)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(62, 13)
        Me.Label81.TabIndex = 93
        Me.Label81.Text = " Dk         Df"
        '
        'txtdfaltmethod
        '
        Me.txtdfaltmethod.Location = New System.Drawing.Point(561, 283)
        Me.txtdfaltmethod.Name = "txtdfaltmethod"
        Me.txtdfaltmethod.Size = New System.Drawing.Size(41, 20)
        Me.txtdfaltmethod.TabIndex = 90
        Me.txtdfaltmethod.Text = "0.0037"
        '
        'txtdkaltmethod
        '
        Me.txtdkaltmethod.Location = New System.Drawing.Point(519, 283)
        Me.txtdkaltmethod.Name = "txtdkaltmethod"
        Me.txtdkaltmethod.Size = New System.Drawing.Size(36, 20)
        Me.txtdkaltmethod.TabIndex = 89
        Me.txtdkaltmethod.Text = "3.66"
        '
        'cmdfield
        '
        Me.cmdfield.Location = New System.Drawing.Point(519, 129)
        Me.cmdfield.Name = "cmdfield"
        Me.cmdfield.Size = New System.Drawing.Size(113, 36)
        Me.cmdfield.TabIndex = 55
        Me.cmdfield.Text = "2D Field Solving"
        Me.cmdfield.UseVisualStyleBackColor = True
        '
        'cmdkandj
        '
        Me.cmdkandj.Location = New System.Drawing.Point(519, 79)
        Me.cmdkandj.Name = "cmdkandj"
        Me.cmdkandj.Size = New System.Drawing.Size(113, 36)
        Me.cmdkandj.TabIndex = 54
        Me.cmdkandj.Text = "Kirschning and Jansen Method"
        Me.cmdkandj.UseVisualStyleBackColor = True
        '
        'cmdpozar
        '
        Me.cmdpozar.Location = New System.Drawing.Point(519, 26)
        Me.cmdpozar.Name = "cmdpozar"
        Me.cmdpozar.Size = New System.Drawing.Size(113, 36)
        Me.cmdpozar.TabIndex = 53
        Me.cmdpozar.Text = "Pozar method"
        Me.cmdpozar.UseVisualStyleBackColor = True
        '
        'txtoutputaltmethod
        '
        Me.txtoutputaltmethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtoutputaltmethod.Location = New System.Drawing.Point(27, 185)
        Me.txtoutputaltmethod.Multiline = True
        Me.txtoutputaltmethod.Name = "txtoutputaltmethod"
        Me.txtoutputaltmethod.ReadOnly = True
        Me.txtoutputaltmethod.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtoutputaltmethod.Size = New System.Drawing.Size(434, 203)
        Me.txtoutputaltmethod.TabIndex = 52
        '
        'picmicroaltmethod
        '
        Me.picmicroaltmethod.Image = My.Resources.Resources.microc
        Me.picmicroaltmethod.Location = New System.Drawing.Point(33, 25)
        Me.picmicroaltmethod.Name = "picmicroaltmethod"
        Me.picmicroaltmethod.Size = New System.Drawing.Size(413, 133)
        Me.picmicroaltmethod.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picmicroaltmethod.TabIndex = 102
        Me.picmicroaltmethod.TabStop = False
        '
        'tabtlinedis
        '
        Me.tabtlinedis.Controls.Add(Me.Label94)
        Me.tabtlinedis.Controls.Add(Me.Button6)
        Me.tabtlinedis.Controls.Add(Me.Button7)
        Me.tabtlinedis.Controls.Add(Me.Label65)
        Me.tabtlinedis.Controls.Add(Me.Label91)
        Me.tabtlinedis.Controls.Add(Me.Label93)
        Me.tabtlinedis.Controls.Add(Me.txtfrequency)
        Me.tabtlinedis.Controls.Add(Me.txtcapaciatance)
        Me.tabtlinedis.Controls.Add(Me.txtinductance)
        Me.tabtlinedis.Location = New System.Drawing.Point(4, 22)
        Me.tabtlinedis.Name = "tabtlinedis"
        Me.tabtlinedis.Size = New System.Drawing.Size(1006, 512)
        Me.tabtlinedis.TabIndex = 5
        Me.tabtlinedis.Text = "Resonance Calc"
        Me.tabtlinedis.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(66, 149)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(322, 13)
        Me.Label94.TabIndex = 63
        Me.Label94.Text = "Enter a value for Inductance and Capacitance and press Calculate"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(340, 92)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(163, 33)
        Me.Button6.TabIndex = 62
        Me.Button6.Text = "Close this View"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(222, 105)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(76, 23)
        Me.Button7.TabIndex = 61
        Me.Button7.Text = "Calculate"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(345, 21)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(96, 13)
        Me.Label65.TabIndex = 26
        Me.Label65.Text = "Frequency (F) GHz"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(209, 21)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(98, 13)
        Me.Label91.TabIndex = 25
        Me.Label91.Text = "Capacitance (C) pF"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(76, 21)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(93, 13)
        Me.Label93.TabIndex = 24
        Me.Label93.Text = "Inductance (L) nH"
        '
        'txtfrequency
        '
        Me.txtfrequency.Location = New System.Drawing.Point(340, 37)
        Me.txtfrequency.Name = "txtfrequency"
        Me.txtfrequency.Size = New System.Drawing.Size(93, 20)
        Me.txtfrequency.TabIndex = 2
        '
        'txtcapaciatance
        '
        Me.txtcapaciatance.Location = New System.Drawing.Point(212, 37)
        Me.txtcapaciatance.Name = "txtcapaciatance"
        Me.txtcapaciatance.Size = New System.Drawing.Size(93, 20)
        Me.txtcapaciatance.TabIndex = 1
        Me.txtcapaciatance.Text = "1"
        '
        'txtinductance
        '
        Me.txtinductance.Location = New System.Drawing.Point(79, 37)
        Me.txtinductance.Name = "txtinductance"
        Me.txtinductance.Size = New System.Drawing.Size(93, 20)
        Me.txtinductance.TabIndex = 0
        Me.txtinductance.Text = "1"
        '
        'tabparallel
        '
        Me.tabparallel.Controls.Add(Me.Button5)
        Me.tabparallel.Controls.Add(Me.cmdcalc)
        Me.tabparallel.Controls.Add(Me.Label52)
        Me.tabparallel.Controls.Add(Me.Label53)
        Me.tabparallel.Controls.Add(Me.txtdistance)
        Me.tabparallel.Controls.Add(Me.txtparallelwidth)
        Me.tabparallel.Controls.Add(Me.Label54)
        Me.tabparallel.Controls.Add(Me.Label55)
        Me.tabparallel.Controls.Add(Me.txtn)
        Me.tabparallel.Controls.Add(Me.txtdkparallel)
        Me.tabparallel.Controls.Add(Me.Label56)
        Me.tabparallel.Controls.Add(Me.txtsummary)
        Me.tabparallel.Location = New System.Drawing.Point(4, 22)
        Me.tabparallel.Name = "tabparallel"
        Me.tabparallel.Size = New System.Drawing.Size(1006, 512)
        Me.tabparallel.TabIndex = 6
        Me.tabparallel.Text = "Parallel Plate"
        Me.tabparallel.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(27, 326)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(163, 33)
        Me.Button5.TabIndex = 49
        Me.Button5.Text = "Close this View"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'cmdcalc
        '
        Me.cmdcalc.Location = New System.Drawing.Point(63, 268)
        Me.cmdcalc.Name = "cmdcalc"
        Me.cmdcalc.Size = New System.Drawing.Size(61, 30)
        Me.cmdcalc.TabIndex = 33
        Me.cmdcalc.Text = "calculate"
        Me.cmdcalc.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(27, 171)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(69, 43)
        Me.Label52.TabIndex = 32
        Me.Label52.Text = "distance between plates (cm)"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(114, 182)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 32)
        Me.Label53.TabIndex = 31
        Me.Label53.Text = "length of plates (cm)"
        '
        'txtdistance
        '
        Me.txtdistance.Location = New System.Drawing.Point(114, 214)
        Me.txtdistance.Name = "txtdistance"
        Me.txtdistance.Size = New System.Drawing.Size(54, 20)
        Me.txtdistance.TabIndex = 30
        Me.txtdistance.Text = "1"
        '
        'txtparallelwidth
        '
        Me.txtparallelwidth.Location = New System.Drawing.Point(30, 214)
        Me.txtparallelwidth.Name = "txtparallelwidth"
        Me.txtparallelwidth.Size = New System.Drawing.Size(54, 20)
        Me.txtparallelwidth.TabIndex = 29
        Me.txtparallelwidth.Text = "1"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(27, 98)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(69, 26)
        Me.Label54.TabIndex = 28
        Me.Label54.Text = "dk between plates"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(111, 108)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(69, 13)
        Me.Label55.TabIndex = 27
        Me.Label55.Text = "N (segments)"
        '
        'txtn
        '
        Me.txtn.Location = New System.Drawing.Point(114, 124)
        Me.txtn.Name = "txtn"
        Me.txtn.Size = New System.Drawing.Size(54, 20)
        Me.txtn.TabIndex = 26
        Me.txtn.Text = "10"
        '
        'txtdkparallel
        '
        Me.txtdkparallel.Location = New System.Drawing.Point(30, 124)
        Me.txtdkparallel.Name = "txtdkparallel"
        Me.txtdkparallel.Size = New System.Drawing.Size(54, 20)
        Me.txtdkparallel.TabIndex = 25
        Me.txtdkparallel.Text = "1"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(27, 28)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(227, 53)
        Me.Label56.TabIndex = 24
        Me.Label56.Text = "Calculator for parellel plate charge density, capacitance and characteristic impe" & _
            "dance using method of moments.  N is the number of seqments to model and the max" & _
            "imum is 20."
        '
        'txtsummary
        '
        Me.txtsummary.Enabled = False
        Me.txtsummary.Location = New System.Drawing.Point(260, 25)
        Me.txtsummary.Multiline = True
        Me.txtsummary.Name = "txtsummary"
        Me.txtsummary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtsummary.Size = New System.Drawing.Size(295, 362)
        Me.txtsummary.TabIndex = 23
        '
        'tabwaveguide
        '
        Me.tabwaveguide.Controls.Add(Me.optcalcdkfromfreq)
        Me.tabwaveguide.Controls.Add(Me.optcalcfreqfromnode)
        Me.tabwaveguide.Controls.Add(Me.Label110)
        Me.tabwaveguide.Controls.Add(Me.Label95)
        Me.tabwaveguide.Controls.Add(Me.txtrectfreq)
        Me.tabwaveguide.Controls.Add(Me.Label104)
        Me.tabwaveguide.Controls.Add(Me.Label105)
        Me.tabwaveguide.Controls.Add(Me.Label106)
        Me.tabwaveguide.Controls.Add(Me.txtrectnoden)
        Me.tabwaveguide.Controls.Add(Me.txtrectnodem)
        Me.tabwaveguide.Controls.Add(Me.Button10)
        Me.tabwaveguide.Controls.Add(Me.Label107)
        Me.tabwaveguide.Controls.Add(Me.Label108)
        Me.tabwaveguide.Controls.Add(Me.Label109)
        Me.tabwaveguide.Controls.Add(Me.txtrectdk)
        Me.tabwaveguide.Controls.Add(Me.txtrectthickness)
        Me.tabwaveguide.Controls.Add(Me.txtrectwidth)
        Me.tabwaveguide.Controls.Add(Me.Label103)
        Me.tabwaveguide.Controls.Add(Me.txtfsrfreq)
        Me.tabwaveguide.Controls.Add(Me.Label102)
        Me.tabwaveguide.Controls.Add(Me.Label101)
        Me.tabwaveguide.Controls.Add(Me.Label99)
        Me.tabwaveguide.Controls.Add(Me.Label100)
        Me.tabwaveguide.Controls.Add(Me.txtfsrnoden)
        Me.tabwaveguide.Controls.Add(Me.txtnodem)
        Me.tabwaveguide.Controls.Add(Me.Button8)
        Me.tabwaveguide.Controls.Add(Me.Button9)
        Me.tabwaveguide.Controls.Add(Me.Label96)
        Me.tabwaveguide.Controls.Add(Me.Label97)
        Me.tabwaveguide.Controls.Add(Me.Label98)
        Me.tabwaveguide.Controls.Add(Me.txtfsrdk)
        Me.tabwaveguide.Controls.Add(Me.txtfsrwidth)
        Me.tabwaveguide.Controls.Add(Me.txtfsrlength)
        Me.tabwaveguide.Location = New System.Drawing.Point(4, 22)
        Me.tabwaveguide.Name = "tabwaveguide"
        Me.tabwaveguide.Size = New System.Drawing.Size(1006, 512)
        Me.tabwaveguide.TabIndex = 7
        Me.tabwaveguide.Text = "Waveguide Nodes"
        Me.tabwaveguide.UseVisualStyleBackColor = True
        '
        'optcalcdkfromfreq
        '
        Me.optcalcdkfromfreq.AutoSize = True
        Me.optcalcdkfromfreq.Location = New System.Drawing.Point(572, 155)
        Me.optcalcdkfromfreq.Name = "optcalcdkfromfreq"
        Me.optcalcdkfromfreq.Size = New System.Drawing.Size(194, 17)
        Me.optcalcdkfromfreq.TabIndex = 97
        Me.optcalcdkfromfreq.Text = "Calculate dk given other information"
        Me.optcalcdkfromfreq.UseVisualStyleBackColor = True
        '
        'optcalcfreqfromnode
        '
        Me.optcalcfreqfromnode.AutoSize = True
        Me.optcalcfreqfromnode.Checked = True
        Me.optcalcfreqfromnode.Location = New System.Drawing.Point(571, 137)
        Me.optcalcfreqfromnode.Name = "optcalcfreqfromnode"
        Me.optcalcfreqfromnode.Size = New System.Drawing.Size(206, 17)
        Me.optcalcfreqfromnode.TabIndex = 96
        Me.optcalcfreqfromnode.TabStop = True
        Me.optcalcfreqfromnode.Text = "Calculate Frequency given Information"
        Me.optcalcfreqfromnode.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(25, 273)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(167, 13)
        Me.Label110.TabIndex = 95
        Me.Label110.Text = "Rectangular Waveguide (air filled)"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(567, 317)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(87, 13)
        Me.Label95.TabIndex = 94
        Me.Label95.Text = "Frequency (GHz)"
        '
        'txtrectfreq
        '
        Me.txtrectfreq.Location = New System.Drawing.Point(570, 333)
        Me.txtrectfreq.Name = "txtrectfreq"
        Me.txtrectfreq.Size = New System.Drawing.Size(99, 20)
        Me.txtrectfreq.TabIndex = 93
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(390, 304)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(137, 13)
        Me.Label104.TabIndex = 92
        Me.Label104.Text = "Cut-off Frequency or Nodes"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(461, 317)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(42, 13)
        Me.Label105.TabIndex = 91
        Me.Label105.Text = "Node n"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(404, 317)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(44, 13)
        Me.Label106.TabIndex = 90
        Me.Label106.Text = "Node m"
        '
        'txtrectnoden
        '
        Me.txtrectnoden.Location = New System.Drawing.Point(464, 333)
        Me.txtrectnoden.Name = "txtrectnoden"
        Me.txtrectnoden.Size = New System.Drawing.Size(27, 20)
        Me.txtrectnoden.TabIndex = 89
        Me.txtrectnoden.Text = "0"
        '
        'txtrectnodem
        '
        Me.txtrectnodem.Location = New System.Drawing.Point(407, 333)
        Me.txtrectnodem.Name = "txtrectnodem"
        Me.txtrectnodem.Size = New System.Drawing.Size(26, 20)
        Me.txtrectnodem.TabIndex = 88
        Me.txtrectnodem.Text = "1"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(673, 334)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(76, 23)
        Me.Button10.TabIndex = 87
        Me.Button10.Text = "Calculate"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(314, 317)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(19, 13)
        Me.Label107.TabIndex = 86
        Me.Label107.Text = "dk"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(179, 317)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(96, 13)
        Me.Label108.TabIndex = 85
        Me.Label108.Text = "Thickness (inches)"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(68, 317)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(75, 13)
        Me.Label109.TabIndex = 84
        Me.Label109.Text = "Width (inches)"
        '
        'txtrectdk
        '
        Me.txtrectdk.Location = New System.Drawing.Point(305, 333)
        Me.txtrectdk.Name = "txtrectdk"
        Me.txtrectdk.Size = New System.Drawing.Size(39, 20)
        Me.txtrectdk.TabIndex = 83
        Me.txtrectdk.Text = "2.2"
        '
        'txtrectthickness
        '
        Me.txtrectthickness.Location = New System.Drawing.Point(182, 333)
        Me.txtrectthickness.Name = "txtrectthickness"
        Me.txtrectthickness.Size = New System.Drawing.Size(66, 20)
        Me.txtrectthickness.TabIndex = 82
        Me.txtrectthickness.Text = "0.061"
        '
        'txtrectwidth
        '
        Me.txtrectwidth.Location = New System.Drawing.Point(71, 333)
        Me.txtrectwidth.Name = "txtrectwidth"
        Me.txtrectwidth.Size = New System.Drawing.Size(58, 20)
        Me.txtrectwidth.TabIndex = 81
        Me.txtrectwidth.Text = "0.122"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(567, 91)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(87, 13)
        Me.Label103.TabIndex = 80
        Me.Label103.Text = "Frequency (GHz)"
        '
        'txtfsrfreq
        '
        Me.txtfsrfreq.Location = New System.Drawing.Point(570, 107)
        Me.txtfsrfreq.Name = "txtfsrfreq"
        Me.txtfsrfreq.Size = New System.Drawing.Size(99, 20)
        Me.txtfsrfreq.TabIndex = 79
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(16, 55)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(414, 13)
        Me.Label102.TabIndex = 78
        Me.Label102.Text = "Parallel Plate Waveguide, like FSR (Full Sheet Resonator) test per IPC-TM-650 2.5." & _
            "5.6"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(390, 78)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(137, 13)
        Me.Label101.TabIndex = 77
        Me.Label101.Text = "Cut-off Frequency or Nodes"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(461, 91)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(42, 13)
        Me.Label99.TabIndex = 76
        Me.Label99.Text = "Node n"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(404, 91)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(44, 13)
        Me.Label100.TabIndex = 75
        Me.Label100.Text = "Node m"
        '
        'txtfsrnoden
        '
        Me.txtfsrnoden.Location = New System.Drawing.Point(464, 107)
        Me.txtfsrnoden.Name = "txtfsrnoden"
        Me.txtfsrnoden.Size = New System.Drawing.Size(27, 20)
        Me.txtfsrnoden.TabIndex = 74
        Me.txtfsrnoden.Text = "0"
        '
        'txtnodem
        '
        Me.txtnodem.Location = New System.Drawing.Point(407, 107)
        Me.txtnodem.Name = "txtnodem"
        Me.txtnodem.Size = New System.Drawing.Size(26, 20)
        Me.txtnodem.TabIndex = 73
        Me.txtnodem.Text = "1"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(422, 406)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(163, 33)
        Me.Button8.TabIndex = 71
        Me.Button8.Text = "Close this View"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(673, 108)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(76, 23)
        Me.Button9.TabIndex = 70
        Me.Button9.Text = "Calculate"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(314, 91)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(19, 13)
        Me.Label96.TabIndex = 69
        Me.Label96.Text = "dk"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(179, 91)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(84, 13)
        Me.Label97.TabIndex = 68
        Me.Label97.Text = "Width (b,inches)"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(68, 91)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(92, 13)
        Me.Label98.TabIndex = 67
        Me.Label98.Text = "Length (a, inches)"
        '
        'txtfsrdk
        '
        Me.txtfsrdk.Location = New System.Drawing.Point(305, 107)
        Me.txtfsrdk.Name = "txtfsrdk"
        Me.txtfsrdk.Size = New System.Drawing.Size(53, 20)
        Me.txtfsrdk.TabIndex = 66
        Me.txtfsrdk.Text = "2.2"
        '
        'txtfsrwidth
        '
        Me.txtfsrwidth.Location = New System.Drawing.Point(182, 107)
        Me.txtfsrwidth.Name = "txtfsrwidth"
        Me.txtfsrwidth.Size = New System.Drawing.Size(66, 20)
        Me.txtfsrwidth.TabIndex = 65
        Me.txtfsrwidth.Text = "12"
        '
        'txtfsrlength
        '
        Me.txtfsrlength.Location = New System.Drawing.Point(71, 107)
        Me.txtfsrlength.Name = "txtfsrlength"
        Me.txtfsrlength.Size = New System.Drawing.Size(58, 20)
        Me.txtfsrlength.TabIndex = 64
        Me.txtfsrlength.Text = "18"
        '
        'tabcoveredmicro
        '
        Me.tabcoveredmicro.Controls.Add(Me.Label209)
        Me.tabcoveredmicro.Controls.Add(Me.Button11)
        Me.tabcoveredmicro.Controls.Add(Me.Button12)
        Me.tabcoveredmicro.Controls.Add(Me.txtcoveredmicro)
        Me.tabcoveredmicro.Controls.Add(Me.txtcoveredthickness2)
        Me.tabcoveredmicro.Controls.Add(Me.Label115)
        Me.tabcoveredmicro.Controls.Add(Me.Label116)
        Me.tabcoveredmicro.Controls.Add(Me.txtcovereddf2)
        Me.tabcoveredmicro.Controls.Add(Me.txtcovereddk2)
        Me.tabcoveredmicro.Controls.Add(Me.txtcoveredfreq)
        Me.tabcoveredmicro.Controls.Add(Me.Label47)
        Me.tabcoveredmicro.Controls.Add(Me.txtcoveredthickness1)
        Me.tabcoveredmicro.Controls.Add(Me.txtcoveredcopper)
        Me.tabcoveredmicro.Controls.Add(Me.Label64)
        Me.tabcoveredmicro.Controls.Add(Me.Label111)
        Me.tabcoveredmicro.Controls.Add(Me.Label112)
        Me.tabcoveredmicro.Controls.Add(Me.Label113)
        Me.tabcoveredmicro.Controls.Add(Me.txtcoveredwidth)
        Me.tabcoveredmicro.Controls.Add(Me.Label114)
        Me.tabcoveredmicro.Controls.Add(Me.txtcovereddf1)
        Me.tabcoveredmicro.Controls.Add(Me.txtcovereddk1)
        Me.tabcoveredmicro.Controls.Add(Me.PictureBox3)
        Me.tabcoveredmicro.Location = New System.Drawing.Point(4, 22)
        Me.tabcoveredmicro.Name = "tabcoveredmicro"
        Me.tabcoveredmicro.Size = New System.Drawing.Size(1006, 512)
        Me.tabcoveredmicro.TabIndex = 8
        Me.tabcoveredmicro.Text = "Covered Microstrip"
        Me.tabcoveredmicro.UseVisualStyleBackColor = True
        '
        'Label209
        '
        Me.Label209.Location = New System.Drawing.Point(519, 437)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(221, 26)
        Me.Label209.TabIndex = 147
        Me.Label209.Text = "Accuracy is debatable.  Thinner substrates appear to be more accurate."
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(554, 381)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(163, 33)
        Me.Button11.TabIndex = 121
        Me.Button11.Text = "Close this View"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(630, 319)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(70, 30)
        Me.Button12.TabIndex = 120
        Me.Button12.Text = "Calculate"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'txtcoveredmicro
        '
        Me.txtcoveredmicro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcoveredmicro.Location = New System.Drawing.Point(49, 211)
        Me.txtcoveredmicro.Multiline = True
        Me.txtcoveredmicro.Name = "txtcoveredmicro"
        Me.txtcoveredmicro.ReadOnly = True
        Me.txtcoveredmicro.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtcoveredmicro.Size = New System.Drawing.Size(434, 203)
        Me.txtcoveredmicro.TabIndex = 119
        '
        'txtcoveredthickness2
        '
        Me.txtcoveredthickness2.Location = New System.Drawing.Point(654, 110)
        Me.txtcoveredthickness2.Name = "txtcoveredthickness2"
        Me.txtcoveredthickness2.Size = New System.Drawing.Size(48, 20)
        Me.txtcoveredthickness2.TabIndex = 118
        Me.txtcoveredthickness2.Text = "0.030"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(651, 99)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(71, 13)
        Me.Label115.TabIndex = 117
        Me.Label115.Text = "Thickness (h)"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(541, 96)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(62, 13)
        Me.Label116.TabIndex = 116
        Me.Label116.Text = " Dk         Df"
        '
        'txtcovereddf2
        '
        Me.txtcovereddf2.Location = New System.Drawing.Point(586, 112)
        Me.txtcovereddf2.Name = "txtcovereddf2"
        Me.txtcovereddf2.Size = New System.Drawing.Size(41, 20)
        Me.txtcovereddf2.TabIndex = 115
        Me.txtcovereddf2.Text = "0.0037"
        '
        'txtcovereddk2
        '
        Me.txtcovereddk2.Location = New System.Drawing.Point(544, 112)
        Me.txtcovereddk2.Name = "txtcovereddk2"
        Me.txtcovereddk2.Size = New System.Drawing.Size(36, 20)
        Me.txtcovereddk2.TabIndex = 114
        Me.txtcovereddk2.Text = "3.66"
        '
        'txtcoveredfreq
        '
        Me.txtcoveredfreq.Location = New System.Drawing.Point(549, 279)
        Me.txtcoveredfreq.Name = "txtcoveredfreq"
        Me.txtcoveredfreq.Size = New System.Drawing.Size(48, 20)
        Me.txtcoveredfreq.TabIndex = 113
        Me.txtcoveredfreq.Text = "2"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(552, 259)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(107, 18)
        Me.Label47.TabIndex = 112
        Me.Label47.Text = "Frequency (GHz)"
        '
        'txtcoveredthickness1
        '
        Me.txtcoveredthickness1.Location = New System.Drawing.Point(657, 61)
        Me.txtcoveredthickness1.Name = "txtcoveredthickness1"
        Me.txtcoveredthickness1.Size = New System.Drawing.Size(48, 20)
        Me.txtcoveredthickness1.TabIndex = 111
        Me.txtcoveredthickness1.Text = "0.004"
        '
        'txtcoveredcopper
        '
        Me.txtcoveredcopper.Location = New System.Drawing.Point(662, 211)
        Me.txtcoveredcopper.Name = "txtcoveredcopper"
        Me.txtcoveredcopper.Size = New System.Drawing.Size(48, 20)
        Me.txtcoveredcopper.TabIndex = 110
        Me.txtcoveredcopper.Text = "0.0006"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(654, 50)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(71, 13)
        Me.Label64.TabIndex = 109
        Me.Label64.Text = "Thickness (h)"
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(652, 191)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(73, 18)
        Me.Label111.TabIndex = 108
        Me.Label111.Text = "Copper (t)"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(601, 214)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(18, 13)
        Me.Label112.TabIndex = 107
        Me.Label112.Text = "in."
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(526, 191)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(107, 13)
        Me.Label113.TabIndex = 106
        Me.Label113.Text = "Conductor Width (W)"
        '
        'txtcoveredwidth
        '
        Me.txtcoveredwidth.Location = New System.Drawing.Point(551, 207)
        Me.txtcoveredwidth.Name = "txtcoveredwidth"
        Me.txtcoveredwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtcoveredwidth.TabIndex = 104
        Me.txtcoveredwidth.Text = "0.045"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(544, 47)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(62, 13)
        Me.Label114.TabIndex = 105
        Me.Label114.Text = " Dk         Df"
        '
        'txtcovereddf1
        '
        Me.txtcovereddf1.Location = New System.Drawing.Point(589, 63)
        Me.txtcovereddf1.Name = "txtcovereddf1"
        Me.txtcovereddf1.Size = New System.Drawing.Size(41, 20)
        Me.txtcovereddf1.TabIndex = 103
        Me.txtcovereddf1.Text = "0.004"
        '
        'txtcovereddk1
        '
        Me.txtcovereddk1.Location = New System.Drawing.Point(547, 63)
        Me.txtcovereddk1.Name = "txtcovereddk1"
        Me.txtcovereddk1.Size = New System.Drawing.Size(36, 20)
        Me.txtcovereddk1.TabIndex = 102
        Me.txtcovereddk1.Text = "3.90"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.microcovered1
        Me.PictureBox3.Location = New System.Drawing.Point(23, 34)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(491, 147)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'tabpaired
        '
        Me.tabpaired.Controls.Add(Me.Label208)
        Me.tabpaired.Controls.Add(Me.Label120)
        Me.tabpaired.Controls.Add(Me.Button13)
        Me.tabpaired.Controls.Add(Me.cmdpaired)
        Me.tabpaired.Controls.Add(Me.txtpaired)
        Me.tabpaired.Controls.Add(Me.txtpairedthickness)
        Me.tabpaired.Controls.Add(Me.Label117)
        Me.tabpaired.Controls.Add(Me.Label118)
        Me.tabpaired.Controls.Add(Me.txtpaireddf)
        Me.tabpaired.Controls.Add(Me.txtpaireddk)
        Me.tabpaired.Controls.Add(Me.txtpairedfreq)
        Me.tabpaired.Controls.Add(Me.Label119)
        Me.tabpaired.Controls.Add(Me.txtpairedcopper)
        Me.tabpaired.Controls.Add(Me.Label121)
        Me.tabpaired.Controls.Add(Me.Label122)
        Me.tabpaired.Controls.Add(Me.Label123)
        Me.tabpaired.Controls.Add(Me.txtpairedwidth)
        Me.tabpaired.Controls.Add(Me.PictureBox4)
        Me.tabpaired.Location = New System.Drawing.Point(4, 22)
        Me.tabpaired.Name = "tabpaired"
        Me.tabpaired.Size = New System.Drawing.Size(1006, 512)
        Me.tabpaired.TabIndex = 9
        Me.tabpaired.Text = "Paired Strips"
        Me.tabpaired.UseVisualStyleBackColor = True
        '
        'Label208
        '
        Me.Label208.Location = New System.Drawing.Point(543, 442)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(221, 26)
        Me.Label208.TabIndex = 147
        Me.Label208.Text = "Appears to be relatively accurate according to reference"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(35, 196)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(268, 13)
        Me.Label120.TabIndex = 142
        Me.Label120.Text = "Valid only when 2*H is much smaller than 2*wavelength"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(574, 383)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(163, 33)
        Me.Button13.TabIndex = 141
        Me.Button13.Text = "Close this View"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'cmdpaired
        '
        Me.cmdpaired.Location = New System.Drawing.Point(645, 324)
        Me.cmdpaired.Name = "cmdpaired"
        Me.cmdpaired.Size = New System.Drawing.Size(70, 30)
        Me.cmdpaired.TabIndex = 140
        Me.cmdpaired.Text = "Calculate"
        Me.cmdpaired.UseVisualStyleBackColor = True
        '
        'txtpaired
        '
        Me.txtpaired.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpaired.Location = New System.Drawing.Point(62, 234)
        Me.txtpaired.Multiline = True
        Me.txtpaired.Name = "txtpaired"
        Me.txtpaired.ReadOnly = True
        Me.txtpaired.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtpaired.Size = New System.Drawing.Size(434, 203)
        Me.txtpaired.TabIndex = 139
        '
        'txtpairedthickness
        '
        Me.txtpairedthickness.Location = New System.Drawing.Point(669, 104)
        Me.txtpairedthickness.Name = "txtpairedthickness"
        Me.txtpairedthickness.Size = New System.Drawing.Size(48, 20)
        Me.txtpairedthickness.TabIndex = 138
        Me.txtpairedthickness.Text = "0.030"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(666, 89)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(71, 13)
        Me.Label117.TabIndex = 137
        Me.Label117.Text = "Thickness (h)"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(556, 86)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(62, 13)
        Me.Label118.TabIndex = 136
        Me.Label118.Text = " Dk         Df"
        '
        'txtpaireddf
        '
        Me.txtpaireddf.Location = New System.Drawing.Point(601, 102)
        Me.txtpaireddf.Name = "txtpaireddf"
        Me.txtpaireddf.Size = New System.Drawing.Size(41, 20)
        Me.txtpaireddf.TabIndex = 135
        Me.txtpaireddf.Text = "0.0037"
        '
        'txtpaireddk
        '
        Me.txtpaireddk.Location = New System.Drawing.Point(559, 102)
        Me.txtpaireddk.Name = "txtpaireddk"
        Me.txtpaireddk.Size = New System.Drawing.Size(36, 20)
        Me.txtpaireddk.TabIndex = 134
        Me.txtpaireddk.Text = "3.66"
        '
        'txtpairedfreq
        '
        Me.txtpairedfreq.Location = New System.Drawing.Point(564, 284)
        Me.txtpairedfreq.Name = "txtpairedfreq"
        Me.txtpairedfreq.Size = New System.Drawing.Size(48, 20)
        Me.txtpairedfreq.TabIndex = 133
        Me.txtpairedfreq.Text = "2"
        '
        'Label119
        '
        Me.Label119.Location = New System.Drawing.Point(567, 264)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(107, 18)
        Me.Label119.TabIndex = 132
        Me.Label119.Text = "Frequency (GHz)"
        '
        'txtpairedcopper
        '
        Me.txtpairedcopper.Location = New System.Drawing.Point(677, 216)
        Me.txtpairedcopper.Name = "txtpairedcopper"
        Me.txtpairedcopper.Size = New System.Drawing.Size(48, 20)
        Me.txtpairedcopper.TabIndex = 130
        Me.txtpairedcopper.Text = "0.0006"
        '
        'Label121
        '
        Me.Label121.Location = New System.Drawing.Point(680, 196)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(68, 18)
        Me.Label121.TabIndex = 128
        Me.Label121.Text = "Copper (t)"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(616, 219)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(18, 13)
        Me.Label122.TabIndex = 127
        Me.Label122.Text = "in."
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(551, 196)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(107, 13)
        Me.Label123.TabIndex = 126
        Me.Label123.Text = "Conductor Width (W)"
        '
        'txtpairedwidth
        '
        Me.txtpairedwidth.Location = New System.Drawing.Point(566, 212)
        Me.txtpairedwidth.Name = "txtpairedwidth"
        Me.txtpairedwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtpairedwidth.TabIndex = 125
        Me.txtpairedwidth.Text = "0.045"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.paired
        Me.PictureBox4.Location = New System.Drawing.Point(38, 39)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(491, 147)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 122
        Me.PictureBox4.TabStop = False
        '
        'taboffsetcoupledstrip
        '
        Me.taboffsetcoupledstrip.Controls.Add(Me.Label127)
        Me.taboffsetcoupledstrip.Controls.Add(Me.Label132)
        Me.taboffsetcoupledstrip.Controls.Add(Me.Button14)
        Me.taboffsetcoupledstrip.Controls.Add(Me.cmdoffsetcalc)
        Me.taboffsetcoupledstrip.Controls.Add(Me.txtoffset)
        Me.taboffsetcoupledstrip.Controls.Add(Me.txtoffseth)
        Me.taboffsetcoupledstrip.Controls.Add(Me.Label124)
        Me.taboffsetcoupledstrip.Controls.Add(Me.Label125)
        Me.taboffsetcoupledstrip.Controls.Add(Me.txtoffsetdf)
        Me.taboffsetcoupledstrip.Controls.Add(Me.txtoffsetdk)
        Me.taboffsetcoupledstrip.Controls.Add(Me.txtoffsetspace)
        Me.taboffsetcoupledstrip.Controls.Add(Me.Label126)
        Me.taboffsetcoupledstrip.Controls.Add(Me.Label129)
        Me.taboffsetcoupledstrip.Controls.Add(Me.Label130)
        Me.taboffsetcoupledstrip.Controls.Add(Me.txtoffsetwidth)
        Me.taboffsetcoupledstrip.Controls.Add(Me.Label131)
        Me.taboffsetcoupledstrip.Controls.Add(Me.txtoffsetwc)
        Me.taboffsetcoupledstrip.Controls.Add(Me.txtoffsetwo)
        Me.taboffsetcoupledstrip.Controls.Add(Me.PictureBox5)
        Me.taboffsetcoupledstrip.Location = New System.Drawing.Point(4, 22)
        Me.taboffsetcoupledstrip.Name = "taboffsetcoupledstrip"
        Me.taboffsetcoupledstrip.Size = New System.Drawing.Size(1006, 512)
        Me.taboffsetcoupledstrip.TabIndex = 10
        Me.taboffsetcoupledstrip.Text = "Offset Coupled Stripline"
        Me.taboffsetcoupledstrip.UseVisualStyleBackColor = True
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(13, 218)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(162, 13)
        Me.Label127.TabIndex = 144
        Me.Label127.Text = "Always ensure that Wc+Wo = W"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(13, 198)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(536, 13)
        Me.Label132.TabIndex = 143
        Me.Label132.Text = "Assumptions:  same dk throughout, copper thickness is not accounted for, not good" & _
            " when less than 10% overlap"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(576, 433)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(163, 33)
        Me.Button14.TabIndex = 142
        Me.Button14.Text = "Close this View"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'cmdoffsetcalc
        '
        Me.cmdoffsetcalc.Location = New System.Drawing.Point(636, 376)
        Me.cmdoffsetcalc.Name = "cmdoffsetcalc"
        Me.cmdoffsetcalc.Size = New System.Drawing.Size(70, 30)
        Me.cmdoffsetcalc.TabIndex = 141
        Me.cmdoffsetcalc.Text = "Calculate"
        Me.cmdoffsetcalc.UseVisualStyleBackColor = True
        '
        'txtoffset
        '
        Me.txtoffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtoffset.Location = New System.Drawing.Point(52, 261)
        Me.txtoffset.Multiline = True
        Me.txtoffset.Name = "txtoffset"
        Me.txtoffset.ReadOnly = True
        Me.txtoffset.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtoffset.Size = New System.Drawing.Size(434, 203)
        Me.txtoffset.TabIndex = 140
        '
        'txtoffseth
        '
        Me.txtoffseth.Location = New System.Drawing.Point(689, 106)
        Me.txtoffseth.Name = "txtoffseth"
        Me.txtoffseth.Size = New System.Drawing.Size(48, 20)
        Me.txtoffseth.TabIndex = 139
        Me.txtoffseth.Text = "0.030"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(686, 90)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(71, 13)
        Me.Label124.TabIndex = 138
        Me.Label124.Text = "Thickness (h)"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(576, 87)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(62, 13)
        Me.Label125.TabIndex = 137
        Me.Label125.Text = " Dk         Df"
        '
        'txtoffsetdf
        '
        Me.txtoffsetdf.Location = New System.Drawing.Point(621, 103)
        Me.txtoffsetdf.Name = "txtoffsetdf"
        Me.txtoffsetdf.Size = New System.Drawing.Size(41, 20)
        Me.txtoffsetdf.TabIndex = 136
        Me.txtoffsetdf.Text = "0.0037"
        '
        'txtoffsetdk
        '
        Me.txtoffsetdk.Location = New System.Drawing.Point(579, 103)
        Me.txtoffsetdk.Name = "txtoffsetdk"
        Me.txtoffsetdk.Size = New System.Drawing.Size(36, 20)
    End Sub
End Class
