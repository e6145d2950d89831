<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class advfield
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picmicroc = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optanalyticcharge = New System.Windows.Forms.RadioButton()
        Me.optinputcharge = New System.Windows.Forms.RadioButton()
        Me.txtchargedensity = New System.Windows.Forms.TextBox()
        Me.txta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtsumlimit = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdcancel = New System.Windows.Forms.Button()
        Me.cmddone = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.picmicroc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picmicroc
        '
        Me.picmicroc.Image = Global.WindowsApplication1.My.Resources.Resources.microcfield
        Me.picmicroc.Location = New System.Drawing.Point(12, 12)
        Me.picmicroc.Name = "picmicroc"
        Me.picmicroc.Size = New System.Drawing.Size(533, 188)
        Me.picmicroc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picmicroc.TabIndex = 84
        Me.picmicroc.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Circuit Width (A, in.)"
        '
        'optanalyticcharge
        '
        Me.optanalyticcharge.AutoSize = True
        Me.optanalyticcharge.Checked = True
        Me.optanalyticcharge.Location = New System.Drawing.Point(36, 275)
        Me.optanalyticcharge.Name = "optanalyticcharge"
        Me.optanalyticcharge.Size = New System.Drawing.Size(149, 17)
        Me.optanalyticcharge.TabIndex = 86
        Me.optanalyticcharge.TabStop = True
        Me.optanalyticcharge.Text = "Use analytic charge desity"
        Me.optanalyticcharge.UseVisualStyleBackColor = True
        '
        'optinputcharge
        '
        Me.optinputcharge.AutoSize = True
        Me.optinputcharge.Location = New System.Drawing.Point(38, 302)
        Me.optinputcharge.Name = "optinputcharge"
        Me.optinputcharge.Size = New System.Drawing.Size(153, 17)
        Me.optinputcharge.TabIndex = 87
        Me.optinputcharge.TabStop = True
        Me.optinputcharge.Text = "Input Charge Density (C/m)"
        Me.optinputcharge.UseVisualStyleBackColor = True
        '
        'txtchargedensity
        '
        Me.txtchargedensity.Location = New System.Drawing.Point(202, 301)
        Me.txtchargedensity.Name = "txtchargedensity"
        Me.txtchargedensity.Size = New System.Drawing.Size(34, 20)
        Me.txtchargedensity.TabIndex = 88
        '
        'txta
        '
        Me.txta.Location = New System.Drawing.Point(139, 229)
        Me.txta.Name = "txta"
        Me.txta.Size = New System.Drawing.Size(44, 20)
        Me.txta.TabIndex = 89
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(191, 231)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "Defalut is 100H"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(378, 229)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "Summation step limit"
        '
        'txtsumlimit
        '
        Me.txtsumlimit.Location = New System.Drawing.Point(490, 225)
        Me.txtsumlimit.Name = "txtsumlimit"
        Me.txtsumlimit.Size = New System.Drawing.Size(43, 20)
        Me.txtsumlimit.TabIndex = 92
        Me.txtsumlimit.Text = "55"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(490, 265)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(43, 20)
        Me.TextBox1.TabIndex = 94
        Me.TextBox1.Text = "1.0000"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(378, 269)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Correction factor"
        '
        'cmdcancel
        '
        Me.cmdcancel.Location = New System.Drawing.Point(386, 315)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(64, 30)
        Me.cmdcancel.TabIndex = 95
        Me.cmdcancel.Text = "Cancel"
        Me.cmdcancel.UseVisualStyleBackColor = True
        '
        'cmddone
        '
        Me.cmddone.Location = New System.Drawing.Point(472, 315)
        Me.cmddone.Name = "cmddone"
        Me.cmddone.Size = New System.Drawing.Size(64, 30)
        Me.cmddone.TabIndex = 96
        Me.cmddone.Text = "Done"
        Me.cmddone.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(7, 326)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(373, 31)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "This page is not functional yet"
        '
        'advfield
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 366)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmddone)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtsumlimit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txta)
        Me.Controls.Add(Me.txtchargedensity)
        Me.Controls.Add(Me.optinputcharge)
        Me.Controls.Add(Me.optanalyticcharge)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picmicroc)
        Me.Name = "advfield"
        Me.Text = " Advanced Field Solving Parameters"
        CType(Me.picmicroc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picmicroc As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optanalyticcharge As System.Windows.Forms.RadioButton
    Friend WithEvents optinputcharge As System.Windows.Forms.RadioButton
    Friend WithEvents txtchargedensity As System.Windows.Forms.TextBox
    Friend WithEvents txta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtsumlimit As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    Friend WithEvents cmddone As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
