<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmeditmaterial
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
        Me.cmdexit = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtmaterial = New System.Windows.Forms.TextBox()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.txt4 = New System.Windows.Forms.TextBox()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.txt11 = New System.Windows.Forms.TextBox()
        Me.txt10 = New System.Windows.Forms.TextBox()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.txt5 = New System.Windows.Forms.TextBox()
        Me.txt15 = New System.Windows.Forms.TextBox()
        Me.txt14 = New System.Windows.Forms.TextBox()
        Me.txt13 = New System.Windows.Forms.TextBox()
        Me.txt12 = New System.Windows.Forms.TextBox()
        Me.txt9 = New System.Windows.Forms.TextBox()
        Me.txt8 = New System.Windows.Forms.TextBox()
        Me.txt7 = New System.Windows.Forms.TextBox()
        Me.txt16 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk14ozedcopper = New System.Windows.Forms.CheckBox()
        Me.chk12ozedcopper = New System.Windows.Forms.CheckBox()
        Me.chk1ozedcopper = New System.Windows.Forms.CheckBox()
        Me.chk1ozrldcopper = New System.Windows.Forms.CheckBox()
        Me.chk12ozrldcopper = New System.Windows.Forms.CheckBox()
        Me.chk2ozedcopper = New System.Windows.Forms.CheckBox()
        Me.chk2ozrldcopper = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtthermal = New System.Windows.Forms.TextBox()
        Me.txttcdk = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtul = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtmoisture = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtcte = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtdesc = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AddNewMaterialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNewMaterialToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMaterialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdcancel = New System.Windows.Forms.Button()
        Me.cbomaterial = New System.Windows.Forms.ComboBox()
        Me.txt0 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtdf50 = New System.Windows.Forms.TextBox()
        Me.txtdk50 = New System.Windows.Forms.TextBox()
        Me.txtdf40 = New System.Windows.Forms.TextBox()
        Me.txtdk40 = New System.Windows.Forms.TextBox()
        Me.txtdf30 = New System.Windows.Forms.TextBox()
        Me.txtdk30 = New System.Windows.Forms.TextBox()
        Me.txtdf20 = New System.Windows.Forms.TextBox()
        Me.txtdk20 = New System.Windows.Forms.TextBox()
        Me.txtdf15 = New System.Windows.Forms.TextBox()
        Me.txtdk15 = New System.Windows.Forms.TextBox()
        Me.txtdf10 = New System.Windows.Forms.TextBox()
        Me.txtdk10 = New System.Windows.Forms.TextBox()
        Me.txtdf5 = New System.Windows.Forms.TextBox()
        Me.txtdk5 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtdf1 = New System.Windows.Forms.TextBox()
        Me.txtdk1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtdf = New System.Windows.Forms.TextBox()
        Me.txtdk = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtipcdk = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdexit
        '
        Me.cmdexit.Location = New System.Drawing.Point(519, 224)
        Me.cmdexit.Name = "cmdexit"
        Me.cmdexit.Size = New System.Drawing.Size(60, 28)
        Me.cmdexit.TabIndex = 75
        Me.cmdexit.Text = "E&xit"
        Me.cmdexit.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "Material Name"
        '
        'txtmaterial
        '
        Me.txtmaterial.Location = New System.Drawing.Point(12, 56)
        Me.txtmaterial.Name = "txtmaterial"
        Me.txtmaterial.Size = New System.Drawing.Size(97, 20)
        Me.txtmaterial.TabIndex = 69
        '
        'txt1
        '
        Me.txt1.Location = New System.Drawing.Point(35, 143)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(41, 20)
        Me.txt1.TabIndex = 84
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Thickness' Available (inches)"
        '
        'txt2
        '
        Me.txt2.Location = New System.Drawing.Point(35, 165)
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(41, 20)
        Me.txt2.TabIndex = 86
        '
        'txt4
        '
        Me.txt4.Location = New System.Drawing.Point(35, 209)
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(41, 20)
        Me.txt4.TabIndex = 88
        '
        'txt3
        '
        Me.txt3.Location = New System.Drawing.Point(35, 187)
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(41, 20)
        Me.txt3.TabIndex = 87
        '
        'txt11
        '
        Me.txt11.Location = New System.Drawing.Point(82, 190)
        Me.txt11.Name = "txt11"
        Me.txt11.Size = New System.Drawing.Size(41, 20)
        Me.txt11.TabIndex = 92
        '
        'txt10
        '
        Me.txt10.Location = New System.Drawing.Point(82, 168)
        Me.txt10.Name = "txt10"
        Me.txt10.Size = New System.Drawing.Size(41, 20)
        Me.txt10.TabIndex = 91
        '
        'txt6
        '
        Me.txt6.Location = New System.Drawing.Point(35, 250)
        Me.txt6.Name = "txt6"
        Me.txt6.Size = New System.Drawing.Size(41, 20)
        Me.txt6.TabIndex = 90
        '
        'txt5
        '
        Me.txt5.Location = New System.Drawing.Point(35, 228)
        Me.txt5.Name = "txt5"
        Me.txt5.Size = New System.Drawing.Size(41, 20)
        Me.txt5.TabIndex = 89
        '
        'txt15
        '
        Me.txt15.Location = New System.Drawing.Point(82, 272)
        Me.txt15.Name = "txt15"
        Me.txt15.Size = New System.Drawing.Size(41, 20)
        Me.txt15.TabIndex = 96
        '
        'txt14
        '
        Me.txt14.Location = New System.Drawing.Point(82, 250)
        Me.txt14.Name = "txt14"
        Me.txt14.Size = New System.Drawing.Size(41, 20)
        Me.txt14.TabIndex = 95
        '
        'txt13
        '
        Me.txt13.Location = New System.Drawing.Point(82, 228)
        Me.txt13.Name = "txt13"
        Me.txt13.Size = New System.Drawing.Size(41, 20)
        Me.txt13.TabIndex = 94
        '
        'txt12
        '
        Me.txt12.Location = New System.Drawing.Point(82, 206)
        Me.txt12.Name = "txt12"
        Me.txt12.Size = New System.Drawing.Size(41, 20)
        Me.txt12.TabIndex = 93
        '
        'txt9
        '
        Me.txt9.Location = New System.Drawing.Point(82, 145)
        Me.txt9.Name = "txt9"
        Me.txt9.Size = New System.Drawing.Size(41, 20)
        Me.txt9.TabIndex = 100
        '
        'txt8
        '
        Me.txt8.Location = New System.Drawing.Point(35, 295)
        Me.txt8.Name = "txt8"
        Me.txt8.Size = New System.Drawing.Size(41, 20)
        Me.txt8.TabIndex = 99
        '
        'txt7
        '
        Me.txt7.Location = New System.Drawing.Point(35, 273)
        Me.txt7.Name = "txt7"
        Me.txt7.Size = New System.Drawing.Size(41, 20)
        Me.txt7.TabIndex = 98
        '
        'txt16
        '
        Me.txt16.Location = New System.Drawing.Point(82, 292)
        Me.txt16.Name = "txt16"
        Me.txt16.Size = New System.Drawing.Size(41, 20)
        Me.txt16.TabIndex = 97
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(171, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 13)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Copper Type Thickness' Available "
        '
        'chk14ozedcopper
        '
        Me.chk14ozedcopper.AutoSize = True
        Me.chk14ozedcopper.Location = New System.Drawing.Point(201, 122)
        Me.chk14ozedcopper.Name = "chk14ozedcopper"
        Me.chk14ozedcopper.Size = New System.Drawing.Size(72, 17)
        Me.chk14ozedcopper.TabIndex = 103
        Me.chk14ozedcopper.Text = "1/4oz ED"
        Me.chk14ozedcopper.UseVisualStyleBackColor = True
        '
        'chk12ozedcopper
        '
        Me.chk12ozedcopper.AutoSize = True
        Me.chk12ozedcopper.Location = New System.Drawing.Point(201, 140)
        Me.chk12ozedcopper.Name = "chk12ozedcopper"
        Me.chk12ozedcopper.Size = New System.Drawing.Size(72, 17)
        Me.chk12ozedcopper.TabIndex = 104
        Me.chk12ozedcopper.Text = "1/2oz ED"
        Me.chk12ozedcopper.UseVisualStyleBackColor = True
        '
        'chk1ozedcopper
        '
        Me.chk1ozedcopper.AutoSize = True
        Me.chk1ozedcopper.Location = New System.Drawing.Point(201, 158)
        Me.chk1ozedcopper.Name = "chk1ozedcopper"
        Me.chk1ozedcopper.Size = New System.Drawing.Size(61, 17)
        Me.chk1ozedcopper.TabIndex = 105
        Me.chk1ozedcopper.Text = "1oz ED"
        Me.chk1ozedcopper.UseVisualStyleBackColor = True
        '
        'chk1ozrldcopper
        '
        Me.chk1ozrldcopper.AutoSize = True
        Me.chk1ozrldcopper.Location = New System.Drawing.Point(201, 212)
        Me.chk1ozrldcopper.Name = "chk1ozrldcopper"
        Me.chk1ozrldcopper.Size = New System.Drawing.Size(68, 17)
        Me.chk1ozrldcopper.TabIndex = 108
        Me.chk1ozrldcopper.Text = "1oz RLD"
        Me.chk1ozrldcopper.UseVisualStyleBackColor = True
        '
        'chk12ozrldcopper
        '
        Me.chk12ozrldcopper.AutoSize = True
        Me.chk12ozrldcopper.Location = New System.Drawing.Point(201, 194)
        Me.chk12ozrldcopper.Name = "chk12ozrldcopper"
        Me.chk12ozrldcopper.Size = New System.Drawing.Size(79, 17)
        Me.chk12ozrldcopper.TabIndex = 107
        Me.chk12ozrldcopper.Text = "1/2oz RLD"
        Me.chk12ozrldcopper.UseVisualStyleBackColor = True
        '
        'chk2ozedcopper
        '
        Me.chk2ozedcopper.AutoSize = True
        Me.chk2ozedcopper.Location = New System.Drawing.Point(201, 176)
        Me.chk2ozedcopper.Name = "chk2ozedcopper"
        Me.chk2ozedcopper.Size = New System.Drawing.Size(61, 17)
        Me.chk2ozedcopper.TabIndex = 106
        Me.chk2ozedcopper.Text = "2oz ED"
        Me.chk2ozedcopper.UseVisualStyleBackColor = True
        '
        'chk2ozrldcopper
        '
        Me.chk2ozrldcopper.AutoSize = True
        Me.chk2ozrldcopper.Location = New System.Drawing.Point(201, 231)
        Me.chk2ozrldcopper.Name = "chk2ozrldcopper"
        Me.chk2ozrldcopper.Size = New System.Drawing.Size(68, 17)
        Me.chk2ozrldcopper.TabIndex = 109
        Me.chk2ozrldcopper.Text = "2oz RLD"
        Me.chk2ozrldcopper.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(516, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = " TCdk"
        '
        'txtthermal
        '
        Me.txtthermal.Location = New System.Drawing.Point(586, 56)
        Me.txtthermal.Name = "txtthermal"
        Me.txtthermal.Size = New System.Drawing.Size(41, 20)
        Me.txtthermal.TabIndex = 111
        '
        'txttcdk
        '
        Me.txttcdk.Location = New System.Drawing.Point(519, 56)
        Me.txttcdk.Name = "txttcdk"
        Me.txttcdk.Size = New System.Drawing.Size(36, 20)
        Me.txttcdk.TabIndex = 110
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(571, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(153, 13)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = " Thermal Conductivity (W/m*C)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(516, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "UL Flame"
        '
        'txtul
        '
        Me.txtul.Location = New System.Drawing.Point(519, 123)
        Me.txtul.Name = "txtul"
        Me.txtul.Size = New System.Drawing.Size(49, 20)
        Me.txtul.TabIndex = 114
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(583, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(117, 13)
        Me.Label9.TabIndex = 117
        Me.Label9.Text = "Moisture Absorption (%)"
        '
        'txtmoisture
        '
        Me.txtmoisture.Location = New System.Drawing.Point(586, 121)
        Me.txtmoisture.Name = "txtmoisture"
        Me.txtmoisture.Size = New System.Drawing.Size(49, 20)
        Me.txtmoisture.TabIndex = 116
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(527, 167)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 13)
        Me.Label10.TabIndex = 119
        Me.Label10.Text = "CTE , z-axis (ppm/C)"
        '
        'txtcte
        '
        Me.txtcte.Location = New System.Drawing.Point(530, 183)
        Me.txtcte.Name = "txtcte"
        Me.txtcte.Size = New System.Drawing.Size(49, 20)
        Me.txtcte.TabIndex = 118
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(115, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "Material Description"
        '
        'txtdesc
        '
        Me.txtdesc.Location = New System.Drawing.Point(115, 56)
        Me.txtdesc.Name = "txtdesc"
        Me.txtdesc.Size = New System.Drawing.Size(215, 20)
        Me.txtdesc.TabIndex = 120
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewMaterialToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(736, 24)
        Me.MenuStrip1.TabIndex = 122
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AddNewMaterialToolStripMenuItem
        '
        Me.AddNewMaterialToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewMaterialToolStripMenuItem1, Me.EditMaterialToolStripMenuItem})
        Me.AddNewMaterialToolStripMenuItem.Name = "AddNewMaterialToolStripMenuItem"
        Me.AddNewMaterialToolStripMenuItem.Size = New System.Drawing.Size(157, 20)
        Me.AddNewMaterialToolStripMenuItem.Text = "Change Material Database"
        '
        'AddNewMaterialToolStripMenuItem1
        '
        Me.AddNewMaterialToolStripMenuItem1.Name = "AddNewMaterialToolStripMenuItem1"
        Me.AddNewMaterialToolStripMenuItem1.Size = New System.Drawing.Size(183, 22)
        Me.AddNewMaterialToolStripMenuItem1.Text = "Add New Material"
        '
        'EditMaterialToolStripMenuItem
        '
        Me.EditMaterialToolStripMenuItem.Name = "EditMaterialToolStripMenuItem"
        Me.EditMaterialToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.EditMaterialToolStripMenuItem.Text = "Edit Existing Material"
        '
        'cmdcancel
        '
        Me.cmdcancel.Location = New System.Drawing.Point(593, 224)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.Size = New System.Drawing.Size(60, 28)
        Me.cmdcancel.TabIndex = 123
        Me.cmdcancel.Text = "Cancel"
        Me.cmdcancel.UseVisualStyleBackColor = True
        '
        'cbomaterial
        '
        Me.cbomaterial.FormattingEnabled = True
        Me.cbomaterial.Location = New System.Drawing.Point(12, 58)
        Me.cbomaterial.Name = "cbomaterial"
        Me.cbomaterial.Size = New System.Drawing.Size(97, 21)
        Me.cbomaterial.TabIndex = 124
        '
        'txt0
        '
        Me.txt0.Location = New System.Drawing.Point(35, 122)
        Me.txt0.Name = "txt0"
        Me.txt0.Size = New System.Drawing.Size(41, 20)
        Me.txt0.TabIndex = 125
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(79, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 126
        Me.Label11.Text = "< --Thinnest"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(129, 302)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 127
        Me.Label12.Text = "< --Thickest"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(12, 380)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(415, 29)
        Me.Label13.TabIndex = 128
        Me.Label13.Text = "Changes can't be saved yet, view only"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtipcdk)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtdf50)
        Me.GroupBox1.Controls.Add(Me.txtdk50)
        Me.GroupBox1.Controls.Add(Me.txtdf40)
        Me.GroupBox1.Controls.Add(Me.txtdk40)
        Me.GroupBox1.Controls.Add(Me.txtdf30)
        Me.GroupBox1.Controls.Add(Me.txtdk30)
        Me.GroupBox1.Controls.Add(Me.txtdf20)
        Me.GroupBox1.Controls.Add(Me.txtdk20)
        Me.GroupBox1.Controls.Add(Me.txtdf15)
        Me.GroupBox1.Controls.Add(Me.txtdk15)
        Me.GroupBox1.Controls.Add(Me.txtdf10)
        Me.GroupBox1.Controls.Add(Me.txtdk10)
        Me.GroupBox1.Controls.Add(Me.txtdf5)
        Me.GroupBox1.Controls.Add(Me.txtdk5)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtdf1)
        Me.GroupBox1.Controls.Add(Me.txtdk1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtdf)
        Me.GroupBox1.Controls.Add(Me.txtdk)
        Me.GroupBox1.Location = New System.Drawing.Point(345, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 338)
        Me.GroupBox1.TabIndex = 129
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " dk and df"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(113, 320)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(19, 13)
        Me.Label21.TabIndex = 115
        Me.Label21.Text = "50"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(114, 300)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 13)
        Me.Label22.TabIndex = 114
        Me.Label22.Text = "40"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(113, 279)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(19, 13)
        Me.Label23.TabIndex = 113
        Me.Label23.Text = "30"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(114, 259)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(19, 13)
        Me.Label24.TabIndex = 112
        Me.Label24.Text = "20"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(112, 239)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 13)
        Me.Label19.TabIndex = 111
        Me.Label19.Text = "15"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(112, 219)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 110
        Me.Label20.Text = "10"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(115, 198)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 109
        Me.Label18.Text = "5"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(112, 178)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 108
        Me.Label17.Text = "1"
        '
        'txtdf50
        '
        Me.txtdf50.Location = New System.Drawing.Point(61, 313)
        Me.txtdf50.Name = "txtdf50"
        Me.txtdf50.Size = New System.Drawing.Size(41, 20)
        Me.txtdf50.TabIndex = 107
        '
        'txtdk50
        '
        Me.txtdk50.Location = New System.Drawing.Point(19, 313)
        Me.txtdk50.Name = "txtdk50"
        Me.txtdk50.Size = New System.Drawing.Size(36, 20)
        Me.txtdk50.TabIndex = 106
        '
        'txtdf40
        '
        Me.txtdf40.Location = New System.Drawing.Point(61, 294)
        Me.txtdf40.Name = "txtdf40"
        Me.txtdf40.Size = New System.Drawing.Size(41, 20)
        Me.txtdf40.TabIndex = 104
        '
        'txtdk40
        '
        Me.txtdk40.Location = New System.Drawing.Point(19, 294)
        Me.txtdk40.Name = "txtdk40"
        Me.txtdk40.Size = New System.Drawing.Size(36, 20)
        Me.txtdk40.TabIndex = 103
        '
        'txtdf30
        '
        Me.txtdf30.Location = New System.Drawing.Point(61, 272)
        Me.txtdf30.Name = "txtdf30"
        Me.txtdf30.Size = New System.Drawing.Size(41, 20)
        Me.txtdf30.TabIndex = 101
        '
        'txtdk30
        '
        Me.txtdk30.Location = New System.Drawing.Point(19, 272)
        Me.txtdk30.Name = "txtdk30"
        Me.txtdk30.Size = New System.Drawing.Size(36, 20)
        Me.txtdk30.TabIndex = 100
        '
        'txtdf20
        '
        Me.txtdf20.Location = New System.Drawing.Point(61, 253)
        Me.txtdf20.Name = "txtdf20"
        Me.txtdf20.Size = New System.Drawing.Size(41, 20)
        Me.txtdf20.TabIndex = 98
        '
        'txtdk20
        '
        Me.txtdk20.Location = New System.Drawing.Point(19, 253)
        Me.txtdk20.Name = "txtdk20"
        Me.txtdk20.Size = New System.Drawing.Size(36, 20)
        Me.txtdk20.TabIndex = 97
        '
        'txtdf15
        '
        Me.txtdf15.Location = New System.Drawing.Point(61, 232)
        Me.txtdf15.Name = "txtdf15"
        Me.txtdf15.Size = New System.Drawing.Size(41, 20)
        Me.txtdf15.TabIndex = 95
        '
        'txtdk15
        '
        Me.txtdk15.Location = New System.Drawing.Point(19, 232)
        Me.txtdk15.Name = "txtdk15"
        Me.txtdk15.Size = New System.Drawing.Size(36, 20)
        Me.txtdk15.TabIndex = 94
        '
        'txtdf10
        '
        Me.txtdf10.Location = New System.Drawing.Point(61, 213)
        Me.txtdf10.Name = "txtdf10"
        Me.txtdf10.Size = New System.Drawing.Size(41, 20)
        Me.txtdf10.TabIndex = 92
        '
        'txtdk10
        '
        Me.txtdk10.Location = New System.Drawing.Point(19, 213)
        Me.txtdk10.Name = "txtdk10"
        Me.txtdk10.Size = New System.Drawing.Size(36, 20)
        Me.txtdk10.TabIndex = 91
        '
        'txtdf5
        '
        Me.txtdf5.Location = New System.Drawing.Point(61, 191)
        Me.txtdf5.Name = "txtdf5"
        Me.txtdf5.Size = New System.Drawing.Size(41, 20)
        Me.txtdf5.TabIndex = 89
        '
        'txtdk5
        '
        Me.txtdk5.Location = New System.Drawing.Point(19, 191)
        Me.txtdk5.Name = "txtdk5"
        Me.txtdk5.Size = New System.Drawing.Size(36, 20)
        Me.txtdk5.TabIndex = 88
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(105, 156)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 87
        Me.Label16.Text = "Freq. (GHz)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 156)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 13)
        Me.Label15.TabIndex = 85
        Me.Label15.Text = " Dk         Df"
        '
        'txtdf1
        '
        Me.txtdf1.Location = New System.Drawing.Point(61, 172)
        Me.txtdf1.Name = "txtdf1"
        Me.txtdf1.Size = New System.Drawing.Size(41, 20)
        Me.txtdf1.TabIndex = 84
        '
        'txtdk1
        '
        Me.txtdk1.Location = New System.Drawing.Point(19, 172)
        Me.txtdk1.Name = "txtdk1"
        Me.txtdk1.Size = New System.Drawing.Size(36, 20)
        Me.txtdk1.TabIndex = 83
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(37, 131)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 13)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Dependant dk and df"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(19, 113)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox1.TabIndex = 81
        Me.CheckBox1.Text = "Use Frequency"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = " Dk         Df"
        '
        'txtdf
        '
        Me.txtdf.Location = New System.Drawing.Point(61, 41)
        Me.txtdf.Name = "txtdf"
        Me.txtdf.Size = New System.Drawing.Size(41, 20)
        Me.txtdf.TabIndex = 79
        '
        'txtdk
        '
        Me.txtdk.Location = New System.Drawing.Point(19, 41)
        Me.txtdk.Name = "txtdk"
        Me.txtdk.Size = New System.Drawing.Size(36, 20)
        Me.txtdk.TabIndex = 78
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(16, 64)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 13)
        Me.Label25.TabIndex = 117
        Me.Label25.Text = "IPC / Datasheet dk value"
        '
        'txtipcdk
        '
        Me.txtipcdk.Location = New System.Drawing.Point(19, 80)
        Me.txtipcdk.Name = "txtipcdk"
        Me.txtipcdk.Size = New System.Drawing.Size(36, 20)
        Me.txtipcdk.TabIndex = 116
        '
        'frmeditmaterial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 418)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt0)
        Me.Controls.Add(Me.cbomaterial)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtdesc)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtcte)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtmoisture)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtul)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtthermal)
        Me.Controls.Add(Me.txttcdk)
        Me.Controls.Add(Me.chk2ozrldcopper)
        Me.Controls.Add(Me.chk1ozrldcopper)
        Me.Controls.Add(Me.chk12ozrldcopper)
        Me.Controls.Add(Me.chk2ozedcopper)
        Me.Controls.Add(Me.chk1ozedcopper)
        Me.Controls.Add(Me.chk12ozedcopper)
        Me.Controls.Add(Me.chk14ozedcopper)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt9)
        Me.Controls.Add(Me.txt8)
        Me.Controls.Add(Me.txt7)
        Me.Controls.Add(Me.txt16)
        Me.Controls.Add(Me.txt15)
        Me.Controls.Add(Me.txt14)
        Me.Controls.Add(Me.txt13)
        Me.Controls.Add(Me.txt12)
        Me.Controls.Add(Me.txt11)
        Me.Controls.Add(Me.txt10)
        Me.Controls.Add(Me.txt6)
        Me.Controls.Add(Me.txt5)
        Me.Controls.Add(Me.txt4)
        Me.Controls.Add(Me.txt3)
        Me.Controls.Add(Me.txt2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.cmdexit)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtmaterial)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmeditmaterial"
        Me.Text = " Edit Materials"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdexit As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtmaterial As System.Windows.Forms.TextBox
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents txt11 As System.Windows.Forms.TextBox
    Friend WithEvents txt10 As System.Windows.Forms.TextBox
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents txt15 As System.Windows.Forms.TextBox
    Friend WithEvents txt14 As System.Windows.Forms.TextBox
    Friend WithEvents txt13 As System.Windows.Forms.TextBox
    Friend WithEvents txt12 As System.Windows.Forms.TextBox
    Friend WithEvents txt9 As System.Windows.Forms.TextBox
    Friend WithEvents txt8 As System.Windows.Forms.TextBox
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    Friend WithEvents txt16 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk14ozedcopper As System.Windows.Forms.CheckBox
    Friend WithEvents chk12ozedcopper As System.Windows.Forms.CheckBox
    Friend WithEvents chk1ozedcopper As System.Windows.Forms.CheckBox
    Friend WithEvents chk1ozrldcopper As System.Windows.Forms.CheckBox
    Friend WithEvents chk12ozrldcopper As System.Windows.Forms.CheckBox
    Friend WithEvents chk2ozedcopper As System.Windows.Forms.CheckBox
    Friend WithEvents chk2ozrldcopper As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtthermal As System.Windows.Forms.TextBox
    Friend WithEvents txttcdk As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtul As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtmoisture As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtcte As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtdesc As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AddNewMaterialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNewMaterialToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMaterialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    Friend WithEvents cbomaterial As System.Windows.Forms.ComboBox
    Friend WithEvents txt0 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtdf As System.Windows.Forms.TextBox
    Friend WithEvents txtdk As System.Windows.Forms.TextBox
    Friend WithEvents txtdf50 As System.Windows.Forms.TextBox
    Friend WithEvents txtdk50 As System.Windows.Forms.TextBox
    Friend WithEvents txtdf40 As System.Windows.Forms.TextBox
    Friend WithEvents txtdk40 As System.Windows.Forms.TextBox
    Friend WithEvents txtdf30 As System.Windows.Forms.TextBox
    Friend WithEvents txtdk30 As System.Windows.Forms.TextBox
    Friend WithEvents txtdf20 As System.Windows.Forms.TextBox
    Friend WithEvents txtdk20 As System.Windows.Forms.TextBox
    Friend WithEvents txtdf15 As System.Windows.Forms.TextBox
    Friend WithEvents txtdk15 As System.Windows.Forms.TextBox
    Friend WithEvents txtdf10 As System.Windows.Forms.TextBox
    Friend WithEvents txtdk10 As System.Windows.Forms.TextBox
    Friend WithEvents txtdf5 As System.Windows.Forms.TextBox
    Friend WithEvents txtdk5 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtdf1 As System.Windows.Forms.TextBox
    Friend WithEvents txtdk1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtipcdk As System.Windows.Forms.TextBox
End Class
