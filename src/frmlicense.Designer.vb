<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlicense
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.optagree = New System.Windows.Forms.RadioButton
        Me.optdonotagree = New System.Windows.Forms.RadioButton
        Me.cmdlicenseok = New System.Windows.Forms.Button
        Me.grpregistration = New System.Windows.Forms.GroupBox
        Me.cmdregistrationok = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txttitle = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtcompanyname = New System.Windows.Forms.TextBox
        Me.txtlastname = New System.Windows.Forms.TextBox
        Me.txtfirstname = New System.Windows.Forms.TextBox
        Me.txtlicense = New System.Windows.Forms.TextBox
        Me.grpregistration.SuspendLayout()
        Me.SuspendLayout()
        '
        'optagree
        '
        Me.optagree.AutoSize = True
        Me.optagree.Location = New System.Drawing.Point(22, 500)
        Me.optagree.Name = "optagree"
        Me.optagree.Size = New System.Drawing.Size(170, 17)
        Me.optagree.TabIndex = 1
        Me.optagree.TabStop = True
        Me.optagree.Text = "I Agree with license agreement"
        Me.optagree.UseVisualStyleBackColor = True
        '
        'optdonotagree
        '
        Me.optdonotagree.AutoSize = True
        Me.optdonotagree.Location = New System.Drawing.Point(231, 500)
        Me.optdonotagree.Name = "optdonotagree"
        Me.optdonotagree.Size = New System.Drawing.Size(213, 17)
        Me.optdonotagree.TabIndex = 2
        Me.optdonotagree.TabStop = True
        Me.optdonotagree.Text = "I Do NOT Agree with license agreement"
        Me.optdonotagree.UseVisualStyleBackColor = True
        '
        'cmdlicenseok
        '
        Me.cmdlicenseok.Location = New System.Drawing.Point(497, 491)
        Me.cmdlicenseok.Name = "cmdlicenseok"
        Me.cmdlicenseok.Size = New System.Drawing.Size(50, 26)
        Me.cmdlicenseok.TabIndex = 3
        Me.cmdlicenseok.Text = "OK"
        Me.cmdlicenseok.UseVisualStyleBackColor = True
        '
        'grpregistration
        '
        Me.grpregistration.Controls.Add(Me.cmdregistrationok)
        Me.grpregistration.Controls.Add(Me.Label4)
        Me.grpregistration.Controls.Add(Me.txttitle)
        Me.grpregistration.Controls.Add(Me.Label3)
        Me.grpregistration.Controls.Add(Me.Label2)
        Me.grpregistration.Controls.Add(Me.Label1)
        Me.grpregistration.Controls.Add(Me.txtcompanyname)
        Me.grpregistration.Controls.Add(Me.txtlastname)
        Me.grpregistration.Controls.Add(Me.txtfirstname)
        Me.grpregistration.Location = New System.Drawing.Point(164, 88)
        Me.grpregistration.Name = "grpregistration"
        Me.grpregistration.Size = New System.Drawing.Size(329, 215)
        Me.grpregistration.TabIndex = 4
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(202, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Company Title (optional)"
        '
        'txttitle
        '
        Me.txttitle.Location = New System.Drawing.Point(16, 142)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(178, 20)
        Me.txttitle.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(202, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Company Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(201, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Last Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(201, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "First Name"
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
        'txtlicense
        '
        Me.txtlicense.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtlicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlicense.Location = New System.Drawing.Point(13, 18)
        Me.txtlicense.Multiline = True
        Me.txtlicense.Name = "txtlicense"
        Me.txtlicense.ReadOnly = True
        Me.txtlicense.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtlicense.Size = New System.Drawing.Size(764, 458)
        Me.txtlicense.TabIndex = 0
        '
        'frmlicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 529)
        Me.Controls.Add(Me.grpregistration)
        Me.Controls.Add(Me.cmdlicenseok)
        Me.Controls.Add(Me.optdonotagree)
        Me.Controls.Add(Me.optagree)
        Me.Controls.Add(Me.txtlicense)
        Me.Name = "frmlicense"
        Me.Text = "Taltario Corporation, MWI2008 Software License Agreement"
        Me.grpregistration.ResumeLayout(False)
        Me.grpregistration.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optagree As System.Windows.Forms.RadioButton
    Friend WithEvents optdonotagree As System.Windows.Forms.RadioButton
    Friend WithEvents cmdlicenseok As System.Windows.Forms.Button
    Friend WithEvents grpregistration As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtcompanyname As System.Windows.Forms.TextBox
    Friend WithEvents txtlastname As System.Windows.Forms.TextBox
    Friend WithEvents txtfirstname As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txttitle As System.Windows.Forms.TextBox
    Friend WithEvents cmdregistrationok As System.Windows.Forms.Button
    Friend WithEvents txtlicense As System.Windows.Forms.TextBox
End Class
