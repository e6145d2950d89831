Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.cbocopper.Text = "1/2oz ED"
        Me.lblunitinmm4.AutoSize = True
        Me.lblunitinmm4.Location = New System.Drawing.Point(283, 50)
        Me.lblunitinmm4.Name = "lblunitinmm4"
        Me.lblunitinmm4.Size = New System.Drawing.Size(18, 13)
        Me.lblunitinmm4.TabIndex = 97
        Me.lblunitinmm4.Text = "in."
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(246, 27)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(40, 13)
        Me.Label67.TabIndex = 96
        Me.Label67.Text = "Length"
        Me.txtlength.Location = New System.Drawing.Point(249, 43)
        Me.txtlength.Name = "txtlength"
        Me.txtlength.Size = New System.Drawing.Size(32, 20)
        Me.txtlength.TabIndex = 95
        Me.txtlength.Text = "1"
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(129, 24)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(54, 13)
        Me.Label176.TabIndex = 79
        Me.Label176.Text = "Space (S)"
        Me.lblunitinmm2.AutoSize = True
        Me.lblunitinmm2.Location = New System.Drawing.Point(183, 50)
        Me.lblunitinmm2.Name = "lblunitinmm2"
        Me.lblunitinmm2.Size = New System.Drawing.Size(18, 13)
        Me.lblunitinmm2.TabIndex = 78
        Me.lblunitinmm2.Text = "in."
        Me.txtspace.Location = New System.Drawing.Point(136, 43)
        Me.txtspace.Name = "txtspace"
        Me.txtspace.Size = New System.Drawing.Size(45, 20)
        Me.txtspace.TabIndex = 77
        Me.txtspace.Text = "0.009"
        Me.lblunitinmm1.AutoSize = True
        Me.lblunitinmm1.Location = New System.Drawing.Point(66, 50)
        Me.lblunitinmm1.Name = "lblunitinmm1"
        Me.lblunitinmm1.Size = New System.Drawing.Size(18, 13)
        Me.lblunitinmm1.TabIndex = 76
        Me.lblunitinmm1.Text = "in."
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 13)
        Me.Label8.TabIndex = 75
        Me.Label8.Text = "Conductor Width (W)"
        Me.txtwidth.Location = New System.Drawing.Point(18, 43)
        Me.txtwidth.Name = "txtwidth"
        Me.txtwidth.Size = New System.Drawing.Size(48, 20)
        Me.txtwidth.TabIndex = 74
        Me.txtwidth.Text = "0.045"
        Me.picoffsetstripline2.Image = My.Resources.Resources.stripoffset2
        Me.picoffsetstripline2.Location = New System.Drawing.Point(9, 42)
        Me.picoffsetstripline2.Name = "picoffsetstripline2"
        Me.picoffsetstripline2.Size = New System.Drawing.Size(433, 144)
        Me.picoffsetstripline2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picoffsetstripline2.TabIndex = 118
        Me.picoffsetstripline2.TabStop = False
        Me.picstriplinecomposite2.Image = My.Resources.Resources.stripcomposite2
        Me.picstriplinecomposite2.Location = New System.Drawing.Point(8, 44)
        Me.picstriplinecomposite2.Name = "picstriplinecomposite2"
        Me.picstriplinecomposite2.Size = New System.Drawing.Size(433, 144)
        Me.picstriplinecomposite2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picstriplinecomposite2.TabIndex = 117
        Me.picstriplinecomposite2.TabStop = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(843, 45)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(173, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 89
        Me.PictureBox1.TabStop = False
        Me.picmicroedgecoupled.Image = My.Resources.Resources.microedgejpeg
        Me.picmicroedgecoupled.Location = New System.Drawing.Point(9, 44)
        Me.picmicroedgecoupled.Name = "picmicroedgecoupled"
        Me.picmicroedgecoupled.Size = New System.Drawing.Size(433, 144)
        Me.picmicroedgecoupled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picmicroedgecoupled.TabIndex = 99
        Me.picmicroedgecoupled.TabStop = False
        Me.picstripcomp.Image = My.Resources.Resources.stripcomposite1
        Me.picstripcomp.Location = New System.Drawing.Point(8, 44)
        Me.picstripcomp.Name = "picstripcomp"
        Me.picstripcomp.Size = New System.Drawing.Size(434, 143)
        Me.picstripcomp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picstripcomp.TabIndex = 95
        Me.picstripcomp.TabStop = False
        Me.picstripc.Image = My.Resources.Resources.stripline
        Me.picstripc.Location = New System.Drawing.Point(8, 43)
        Me.picstripc.Name = "picstripc"
        Me.picstripc.Size = New System.Drawing.Size(434, 143)
        Me.picstripc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picstripc.TabIndex = 90
        Me.picstripc.TabStop = False
        Me.picmicrocovered.Image = My.Resources.Resources.microcovered
        Me.picmicrocovered.Location = New System.Drawing.Point(9, 43)
        Me.picmicrocovered.Name = "picmicrocovered"
        Me.picmicrocovered.Size = New System.Drawing.Size(434, 143)
        Me.picmicrocovered.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picmicrocovered.TabIndex = 103
        Me.picmicrocovered.TabStop = False
        Me.picstripbroadside.Image = My.Resources.Resources.stripbroadside
        Me.picstripbroadside.Location = New System.Drawing.Point(8, 45)
        Me.picstripbroadside.Name = "picstripbroadside"
        Me.picstripbroadside.Size = New System.Drawing.Size(434, 143)
        Me.picstripbroadside.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picstripbroadside.TabIndex = 105
        Me.picstripbroadside.TabStop = False
        Me.picmicroc.Image = My.Resources.Resources.micro
        Me.picmicroc.Location = New System.Drawing.Point(8, 44)
        Me.picmicroc.Name = "picmicroc"
        Me.picmicroc.Size = New System.Drawing.Size(434, 143)
        Me.picmicroc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picmicroc.TabIndex = 83
        Me.picmicroc.TabStop = False
        Me.piceccbcpw.Image = My.Resources.Resources.eccbcpw1
        Me.piceccbcpw.Location = New System.Drawing.Point(8, 43)
        Me.piceccbcpw.Name = "piceccbcpw"
        Me.piceccbcpw.Size = New System.Drawing.Size(434, 132)
        Me.piceccbcpw.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.piceccbcpw.TabIndex = 80
        Me.piceccbcpw.TabStop = False
        Me.piccpw.Image = My.Resources.Resources.cpw12
        Me.piccpw.Location = New System.Drawing.Point(8, 43)
        Me.piccpw.Name = "piccpw"
        Me.piccpw.Size = New System.Drawing.Size(434, 132)
        Me.piccpw.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.piccpw.TabIndex = 79
        Me.piccpw.TabStop = False
        Me.piccbcpw.Image = My.Resources.Resources.cbcpw2
        Me.piccbcpw.Location = New System.Drawing.Point(8, 43)
        Me.piccbcpw.Name = "piccbcpw"
        Me.piccbcpw.Size = New System.Drawing.Size(434, 143)
        Me.piccbcpw.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.piccbcpw.TabIndex = 50
        Me.piccbcpw.TabStop = False
        Me.picstripoffset.Image = My.Resources.Resources.stripoffset
        Me.picstripoffset.Location = New System.Drawing.Point(8, 44)
        Me.picstripoffset.Name = "picstripoffset"
        Me.picstripoffset.Size = New System.Drawing.Size(434, 143)
        Me.picstripoffset.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picstripoffset.TabIndex = 97
        Me.picstripoffset.TabStop = False
        Me.picstripedge.Image = My.Resources.Resources.stripcoupled
        Me.picstripedge.Location = New System.Drawing.Point(9, 44)
        Me.picstripedge.Name = "picstripedge"
        Me.picstripedge.Size = New System.Drawing.Size(433, 143)
        Me.picstripedge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picstripedge.TabIndex = 98
        Me.picstripedge.TabStop = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 594)
        Me.Controls.Add(Me.grplicense)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.grpoptions)
        Me.Controls.Add(Me.txtoutput)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.grpapplication)
        Me.Controls.Add(Me.chksummary)
        Me.Controls.Add(Me.grpcomposite)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdfieldadvanced)
        Me.Controls.Add(Me.lblfield)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbloutputdesc)
        Me.Controls.Add(Me.lsvmaterial)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.lblcoplanar)
        Me.Controls.Add(Me.picmicroedgecoupled)
        Me.Controls.Add(Me.picstripcomp)
        Me.Controls.Add(Me.picstripc)
        Me.Controls.Add(Me.picmicrocovered)
        Me.Controls.Add(Me.picstripbroadside)
        Me.Controls.Add(Me.picmicroc)
        Me.Controls.Add(Me.piceccbcpw)
        Me.Controls.Add(Me.piccpw)
        Me.Controls.Add(Me.piccbcpw)
        Me.Controls.Add(Me.picstripoffset)
        Me.Controls.Add(Me.picstripedge)
        Me.Controls.Add(Me.cmdoptions)
        Me.Controls.Add(Me.picoffsetstripline2)
        Me.Controls.Add(Me.picstriplinecomposite2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmmain"
        Me.Text = " Taltario Corporation, MWI-2010"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpunits.ResumeLayout(False)
        Me.grpunits.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabpagematerial.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tabstub.ResumeLayout(False)
        Me.tabstub.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabradome.ResumeLayout(False)
        Me.tabradome.PerformLayout()
        Me.tabvswr.ResumeLayout(False)
        Me.tabvswr.PerformLayout()
        Me.tab2dlaplace.ResumeLayout(False)
        Me.tab2dlaplace.PerformLayout()
        CType(Me.picmicroaltmethod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabtlinedis.ResumeLayout(False)
        Me.tabtlinedis.PerformLayout()
        Me.tabparallel.ResumeLayout(False)
        Me.tabparallel.PerformLayout()
        Me.tabwaveguide.ResumeLayout(False)
        Me.tabwaveguide.PerformLayout()
        Me.tabcoveredmicro.ResumeLayout(False)
        Me.tabcoveredmicro.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpaired.ResumeLayout(False)
        Me.tabpaired.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.taboffsetcoupledstrip.ResumeLayout(False)
        Me.taboffsetcoupledstrip.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabbroadcoplanar.ResumeLayout(False)
        Me.tabbroadcoplanar.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabmicrophaselength.ResumeLayout(False)
        Me.Tabmicrophaselength.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabstriplinephase.ResumeLayout(False)
        Me.Tabstriplinephase.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpcomposite.ResumeLayout(False)
        Me.grpcomposite.PerformLayout()
        Me.grplicense.ResumeLayout(False)
        Me.grplicense.PerformLayout()
        Me.grpregistration.ResumeLayout(False)
        Me.grpregistration.PerformLayout()
        Me.grpgraphics.ResumeLayout(False)
        CType(Me.picgraphs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpoptions.ResumeLayout(False)
        Me.grpoptions.PerformLayout()
        Me.grpapplication.ResumeLayout(False)
        Me.grpapplication.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.picoffsetstripline2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picstriplinecomposite2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picmicroedgecoupled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picstripcomp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picstripc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picmicrocovered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picstripbroadside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picmicroc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piceccbcpw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piccpw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piccbcpw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picstripoffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picstripedge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region


End Class
