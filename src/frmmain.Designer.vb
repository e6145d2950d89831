Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoplanarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConventionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConductorBackedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdgeCoupledConductorBackedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrostripToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConventionalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdgeCoupledToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StriplineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConventionalToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomogenousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompositeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DielectricLayersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DielectricLayersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OffsetHomogenousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DielectricLayersToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DielectricLayersToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdgeCoupledToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BroadsideCoupledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaterialDatasheetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseAgreementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechnicalInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoplanarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrostripDesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllTaltarioMicrowaveLiteratureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PowerHandlingInStriplineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaltarioProductSelectorGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrowaveEncylocpediaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lsvmaterial = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.txtoutput = New System.Windows.Forms.TextBox()
        Me.lbloutputdesc = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grpunits = New System.Windows.Forms.GroupBox()
        Me.optmetric = New System.Windows.Forms.RadioButton()
        Me.optenglish = New System.Windows.Forms.RadioButton()
        Me.cbographs = New System.Windows.Forms.ComboBox()
        Me.txtlowerfreq = New System.Windows.Forms.TextBox()
        Me.cmdcalculate = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtupperfreq = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.optsynthesisspace = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtimpedance = New System.Windows.Forms.TextBox()
        Me.optsynthesiswidth = New System.Windows.Forms.RadioButton()
        Me.optanalytical = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabpagematerial = New System.Windows.Forms.TabPage()
        Me.cmdclosetab = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.cmdcalcdf = New System.Windows.Forms.Button()
        Me.txtoverall = New System.Windows.Forms.TextBox()
        Me.txtcompositedf = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtdfthk5 = New System.Windows.Forms.TextBox()
        Me.txtdfthk4 = New System.Windows.Forms.TextBox()
        Me.txtdfthk3 = New System.Windows.Forms.TextBox()
        Me.txtdfthk2 = New System.Windows.Forms.TextBox()
        Me.txtdfthk1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtdf5 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtdf4 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtdf3 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtdf2 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtdf1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtskinmils = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.optpcbmetalno = New System.Windows.Forms.RadioButton()
        Me.optpcbmetalyes = New System.Windows.Forms.RadioButton()
        Me.cmdcalcmetal = New System.Windows.Forms.Button()
        Me.txtoverallmetalthk = New System.Windows.Forms.TextBox()
        Me.txtcompositemetal = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cbometal3 = New System.Windows.Forms.ComboBox()
        Me.txtmetalthk3 = New System.Windows.Forms.TextBox()
        Me.cbometal2 = New System.Windows.Forms.ComboBox()
        Me.txtmetalthk2 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cbometal1 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtmetalfreq = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtskin = New System.Windows.Forms.TextBox()
        Me.txtmetalthk1 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.cmdcompositedk = New System.Windows.Forms.Button()
        Me.txtoveralldkthk = New System.Windows.Forms.TextBox()
        Me.txtcompositedk = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtdkthk5 = New System.Windows.Forms.TextBox()
        Me.txtdkthk4 = New System.Windows.Forms.TextBox()
        Me.txtdkthk3 = New System.Windows.Forms.TextBox()
        Me.txtdkthk2 = New System.Windows.Forms.TextBox()
        Me.txtdkthk1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtdk5 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtdk4 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtdk3 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtdk2 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtdk1 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.tabstub = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtd12 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtd1 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtmatchx = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtmatchr = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtmatchz0 = New System.Windows.Forms.TextBox()
        Me.txtmatched = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.tabradome = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmdcalcmaterialprop = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtfreqmaterialprop = New System.Windows.Forms.TextBox()
        Me.txtdkmaterialprop = New System.Windows.Forms.TextBox()
        Me.txtresistivityprop = New System.Windows.Forms.TextBox()
        Me.txtblar = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.tabvswr = New System.Windows.Forms.TabPage()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtvswranswer = New System.Windows.Forms.TextBox()
        Me.cbovswr = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtmismatch = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtreturn = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtreflect = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtvswr = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdcalcvswr = New System.Windows.Forms.Button()
        Me.tab2dlaplace = New System.Windows.Forms.TabPage()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.txtconductivity = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.cmdwheeler = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtfreqaltmethod = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txthaltmethod = New System.Windows.Forms.TextBox()
        Me.txtcopperaltmethod = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtconductoraltmethod = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtdfaltmethod = New System.Windows.Forms.TextBox()
        Me.txtdkaltmethod = New System.Windows.Forms.TextBox()
        Me.cmdfield = New System.Windows.Forms.Button()
        Me.cmdkandj = New System.Windows.Forms.Button()
        Me.cmdpozar = New System.Windows.Forms.Button()
        Me.txtoutputaltmethod = New System.Windows.Forms.TextBox()
        Me.picmicroaltmethod = New System.Windows.Forms.PictureBox()
        Me.tabtlinedis = New System.Windows.Forms.TabPage()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtfrequency = New System.Windows.Forms.TextBox()
        Me.txtcapaciatance = New System.Windows.Forms.TextBox()
        Me.txtinductance = New System.Windows.Forms.TextBox()
        Me.tabparallel = New System.Windows.Forms.TabPage()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.cmdcalc = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtdistance = New System.Windows.Forms.TextBox()
        Me.txtparallelwidth = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtn = New System.Windows.Forms.TextBox()
        Me.txtdkparallel = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtsummary = New System.Windows.Forms.TextBox()
        Me.tabwaveguide = New System.Windows.Forms.TabPage()
        Me.optcalcdkfromfreq = New System.Windows.Forms.RadioButton()
        Me.optcalcfreqfromnode = New System.Windows.Forms.RadioButton()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtrectfreq = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.txtrectnoden = New System.Windows.Forms.TextBox()
        Me.txtrectnodem = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtrectdk = New System.Windows.Forms.TextBox()
        Me.txtrectthickness = New System.Windows.Forms.TextBox()
        Me.txtrectwidth = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtfsrfreq = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.txtfsrnoden = New System.Windows.Forms.TextBox()
        Me.txtnodem = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtfsrdk = New System.Windows.Forms.TextBox()
        Me.txtfsrwidth = New System.Windows.Forms.TextBox()
        Me.txtfsrlength = New System.Windows.Forms.TextBox()
        Me.tabcoveredmicro = New System.Windows.Forms.TabPage()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.txtcoveredmicro = New System.Windows.Forms.TextBox()
        Me.txtcoveredthickness2 = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.txtcovereddf2 = New System.Windows.Forms.TextBox()
        Me.txtcovereddk2 = New System.Windows.Forms.TextBox()
        Me.txtcoveredfreq = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtcoveredthickness1 = New System.Windows.Forms.TextBox()
        Me.txtcoveredcopper = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.txtcoveredwidth = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.txtcovereddf1 = New System.Windows.Forms.TextBox()
        Me.txtcovereddk1 = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.tabpaired = New System.Windows.Forms.TabPage()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.cmdpaired = New System.Windows.Forms.Button()
        Me.txtpaired = New System.Windows.Forms.TextBox()
        Me.txtpairedthickness = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.txtpaireddf = New System.Windows.Forms.TextBox()
        Me.txtpaireddk = New System.Windows.Forms.TextBox()
        Me.txtpairedfreq = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtpairedcopper = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.txtpairedwidth = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.taboffsetcoupledstrip = New System.Windows.Forms.TabPage()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.cmdoffsetcalc = New System.Windows.Forms.Button()
        Me.txtoffset = New System.Windows.Forms.TextBox()
        Me.txtoffseth = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.txtoffsetdf = New System.Windows.Forms.TextBox()
        Me.txtoffsetdk = New System.Windows.Forms.TextBox()
        Me.txtoffsetspace = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.txtoffsetwidth = New System.Windows.Forms.TextBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.txtoffsetwc = New System.Windows.Forms.TextBox()
        Me.txtoffsetwo = New System.Windows.Forms.TextBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.tabbroadcoplanar = New System.Windows.Forms.TabPage()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.cmdcpwbroad = New System.Windows.Forms.Button()
        Me.txtcpwbroad = New System.Windows.Forms.TextBox()
        Me.txtcpwbroadthickness2 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.txtcpwbroaddf2 = New System.Windows.Forms.TextBox()
        Me.txtcpwbroaddk2 = New System.Windows.Forms.TextBox()
        Me.txtcpwbroadfreq = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.txtcpwbroadthickness1 = New System.Windows.Forms.TextBox()
        Me.txtcpwbroadspace = New System.Windows.Forms.TextBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.txtcpwbroadwidth = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.txtcpwbroaddf1 = New System.Windows.Forms.TextBox()
        Me.txtcwpbroaddk1 = New System.Windows.Forms.TextBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.txtresonatorlength = New System.Windows.Forms.TextBox()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.txtresonator = New System.Windows.Forms.TextBox()
        Me.txtresonatorh = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.txtresonatorcopper = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.txtresonatorwidth = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.txtresonatordk = New System.Windows.Forms.TextBox()
        Me.optstriplineresonator = New System.Windows.Forms.RadioButton()
        Me.optmicroresonator = New System.Windows.Forms.RadioButton()
        Me.cmdcalcresonator = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.txtmicroringthickness = New System.Windows.Forms.TextBox()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.txtmicroringcopperthickness = New System.Windows.Forms.TextBox()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.txtmicroringwidth = New System.Windows.Forms.TextBox()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.txtmicroringsummary = New System.Windows.Forms.TextBox()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.cmdmicroring = New System.Windows.Forms.Button()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.txtmicroringradius = New System.Windows.Forms.TextBox()
        Me.txtmicroringdk = New System.Windows.Forms.TextBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Tabmicrophaselength = New System.Windows.Forms.TabPage()
        Me.optmicrophasegroupdelay = New System.Windows.Forms.RadioButton()
        Me.txtphaselengthroughness = New System.Windows.Forms.TextBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.optmicrophasewrappedphase = New System.Windows.Forms.RadioButton()
        Me.optmicrophaseunwrapped = New System.Windows.Forms.RadioButton()
        Me.txtphaselengthdkendpoint = New System.Windows.Forms.TextBox()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.txtphaselengthdkstartpoint = New System.Windows.Forms.TextBox()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.txtphaselengthcondlengthdiff = New System.Windows.Forms.TextBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.TreeView3 = New System.Windows.Forms.TreeView()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.TreeView2 = New System.Windows.Forms.TreeView()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.cmdconvert = New System.Windows.Forms.Button()
        Me.cmdcloseview = New System.Windows.Forms.Button()
        Me.txtphaselengthoutput = New System.Windows.Forms.TextBox()
        Me.txtphaselengthfreq = New System.Windows.Forms.TextBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.txtphaselengththk = New System.Windows.Forms.TextBox()
        Me.txtphaselengthcopperthk = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.txtphaselengthcondwidth = New System.Windows.Forms.TextBox()
        Me.txtphaselengthdf = New System.Windows.Forms.TextBox()
        Me.txtphaselengthdk = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Tabstriplinephase = New System.Windows.Forms.TabPage()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.optstriplinewavelength = New System.Windows.Forms.RadioButton()
        Me.optstriplinephaselength = New System.Windows.Forms.RadioButton()
        Me.txtstripphaseroughness = New System.Windows.Forms.TextBox()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.txtstripphaseend = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtstripphasestart = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.txtstripphaselengthdiff = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.TreeView4 = New System.Windows.Forms.TreeView()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.TreeView5 = New System.Windows.Forms.TreeView()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.TreeView6 = New System.Windows.Forms.TreeView()
        Me.cmdconvertstriplinephase = New System.Windows.Forms.Button()
        Me.cmdclosestripphase = New System.Windows.Forms.Button()
        Me.txtstripphaseoutput = New System.Windows.Forms.TextBox()
        Me.txtstripphaseimpedreference = New System.Windows.Forms.TextBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.txtstripphasethickness = New System.Windows.Forms.TextBox()
        Me.txtstripphasecopper = New System.Windows.Forms.TextBox()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.txtstriphasecondwidth = New System.Windows.Forms.TextBox()
        Me.txtstripphasedf = New System.Windows.Forms.TextBox()
        Me.txtstripphasedk = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.lblfield = New System.Windows.Forms.Label()
        Me.cmdfieldadvanced = New System.Windows.Forms.Button()
        Me.grpcomposite = New System.Windows.Forms.GroupBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.cbocomposite3 = New System.Windows.Forms.ComboBox()
        Me.cbocomposite2 = New System.Windows.Forms.ComboBox()
        Me.cbocomposite1 = New System.Windows.Forms.ComboBox()
        Me.txtcompositedf3 = New System.Windows.Forms.TextBox()
        Me.txtcompositedk3 = New System.Windows.Forms.TextBox()
        Me.lblunitinmm8 = New System.Windows.Forms.Label()
        Me.cbocompositethk3 = New System.Windows.Forms.ComboBox()
        Me.txtcompositedf2 = New System.Windows.Forms.TextBox()
        Me.txtcompositedk2 = New System.Windows.Forms.TextBox()
        Me.lblunitinmm7 = New System.Windows.Forms.Label()
        Me.cbocompositethk2 = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtcompositedf1 = New System.Windows.Forms.TextBox()
        Me.txtcompositedk1 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.lblunitinmm6 = New System.Windows.Forms.Label()
        Me.cbocompositethk1 = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.grplicense = New System.Windows.Forms.GroupBox()
        Me.grpregistration = New System.Windows.Forms.GroupBox()
        Me.cmdregistrationok = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txttitle = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtcompanyname = New System.Windows.Forms.TextBox()
        Me.txtlastname = New System.Windows.Forms.TextBox()
        Me.txtfirstname = New System.Windows.Forms.TextBox()
        Me.cmdlicenseok = New System.Windows.Forms.Button()
        Me.optdonotagree = New System.Windows.Forms.RadioButton()
        Me.grpgraphics = New System.Windows.Forms.GroupBox()
        Me.picgraphs = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.cmdcopy2clipboard = New System.Windows.Forms.Button()
        Me.cmdclosegraphics = New System.Windows.Forms.Button()
        Me.optagree = New System.Windows.Forms.RadioButton()
        Me.txtlicense = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.lblcoplanar = New System.Windows.Forms.Label()
        Me.chksummary = New System.Windows.Forms.CheckBox()
        Me.cmdoptions = New System.Windows.Forms.Button()
        Me.grpoptions = New System.Windows.Forms.GroupBox()
        Me.chkcompetitivematerials = New System.Windows.Forms.CheckBox()
        Me.cmdoptionscancel = New System.Windows.Forms.Button()
        Me.cmdoptionsok = New System.Windows.Forms.Button()
        Me.chkextendedmodelingpalette = New System.Windows.Forms.CheckBox()
        Me.chkradiationloss = New System.Windows.Forms.CheckBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.cboconductortype = New System.Windows.Forms.ComboBox()
        Me.chkadjustdk = New System.Windows.Forms.CheckBox()
        Me.grpapplication = New System.Windows.Forms.GroupBox()
        Me.txtfreq = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.txtrfpower = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtthermal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtmaterial = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblunitinmm3 = New System.Windows.Forms.Label()
        Me.cbosubstratethickness = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtdf = New System.Windows.Forms.TextBox()
        Me.txtdk = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.lblcopper3 = New System.Windows.Forms.Label()
        Me.lblcopper2 = New System.Windows.Forms.Label()
        Me.lblcopper1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtconductivitymain = New System.Windows.Forms.TextBox()
        Me.txtcopper = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblunitrougness1 = New System.Windows.Forms.Label()
        Me.lblunitcopper = New System.Windows.Forms.Label()
        Me.txtroughness = New System.Windows.Forms.TextBox()
        Me.cbocopper = New System.Windows.Forms.ComboBox()
        Me.lblunitinmm4 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtlength = New System.Windows.Forms.TextBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.lblunitinmm2 = New System.Windows.Forms.Label()
        Me.txtspace = New System.Windows.Forms.TextBox()
        Me.lblunitinmm1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtwidth = New System.Windows.Forms.TextBox()
        Me.picoffsetstripline2 = New System.Windows.Forms.PictureBox()
        Me.picstriplinecomposite2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picmicroedgecoupled = New System.Windows.Forms.PictureBox()
        Me.picstripcomp = New System.Windows.Forms.PictureBox()
        Me.picstripc = New System.Windows.Forms.PictureBox()
        Me.picmicrocovered = New System.Windows.Forms.PictureBox()
        Me.picstripbroadside = New System.Windows.Forms.PictureBox()
        Me.picmicroc = New System.Windows.Forms.PictureBox()
        Me.piceccbcpw = New System.Windows.Forms.PictureBox()
        Me.piccpw = New System.Windows.Forms.PictureBox()
        Me.piccbcpw = New System.Windows.Forms.PictureBox()
        Me.picstripoffset = New System.Windows.Forms.PictureBox()
        Me.picstripedge = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpunits.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabpagematerial.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabstub.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabradome.SuspendLayout()
        Me.tabvswr.SuspendLayout()
        Me.tab2dlaplace.SuspendLayout()
        CType(Me.picmicroaltmethod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabtlinedis.SuspendLayout()
        Me.tabparallel.SuspendLayout()
        Me.tabwaveguide.SuspendLayout()
        Me.tabcoveredmicro.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpaired.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.taboffsetcoupledstrip.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabbroadcoplanar.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabmicrophaselength.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabstriplinephase.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpcomposite.SuspendLayout()
        Me.grplicense.SuspendLayout()
        Me.grpregistration.SuspendLayout()
        Me.grpgraphics.SuspendLayout()
        CType(Me.picgraphs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpoptions.SuspendLayout()
        Me.grpapplication.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.picoffsetstripline2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picstriplinecomposite2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picmicroedgecoupled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picstripcomp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picstripc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picmicrocovered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picstripbroadside, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picmicroc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piceccbcpw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piccpw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piccbcpw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picstripoffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picstripedge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramToolStripMenuItem, Me.DesignTypeToolStripMenuItem, Me.InformationToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1018, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "        "
        '
        'ProgramToolStripMenuItem
        '
        Me.ProgramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.ProgramToolStripMenuItem.Name = "ProgramToolStripMenuItem"
        Me.ProgramToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ProgramToolStripMenuItem.Text = "Program"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'DesignTypeToolStripMenuItem
        '
        Me.DesignTypeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CoplanarToolStripMenuItem, Me.MicrostripToolStripMenuItem, Me.StriplineToolStripMenuItem})
        Me.DesignTypeToolStripMenuItem.Name = "DesignTypeToolStripMenuItem"
        Me.DesignTypeToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.DesignTypeToolStripMenuItem.Text = "Design Type"
        '
        'CoplanarToolStripMenuItem
        '
        Me.CoplanarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConventionalToolStripMenuItem, Me.ConductorBackedToolStripMenuItem, Me.EdgeCoupledConductorBackedToolStripMenuItem})
        Me.CoplanarToolStripMenuItem.Name = "CoplanarToolStripMenuItem"
        Me.CoplanarToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CoplanarToolStripMenuItem.Text = "Coplanar"
        '
        'ConventionalToolStripMenuItem
        '
        Me.ConventionalToolStripMenuItem.Name = "ConventionalToolStripMenuItem"
        Me.ConventionalToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ConventionalToolStripMenuItem.Text = "Conventional"
        '
        'ConductorBackedToolStripMenuItem
        '
        Me.ConductorBackedToolStripMenuItem.Name = "ConductorBackedToolStripMenuItem"
        Me.ConductorBackedToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ConductorBackedToolStripMenuItem.Text = "Conductor Backed"
        '
        'EdgeCoupledConductorBackedToolStripMenuItem
        '
        Me.EdgeCoupledConductorBackedToolStripMenuItem.Name = "EdgeCoupledConductorBackedToolStripMenuItem"
        Me.EdgeCoupledConductorBackedToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.EdgeCoupledConductorBackedToolStripMenuItem.Text = "Edge Coupled Conductor Backed"
        '
        'MicrostripToolStripMenuItem
        '
        Me.MicrostripToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConventionalToolStripMenuItem1, Me.EdgeCoupledToolStripMenuItem1})
        Me.MicrostripToolStripMenuItem.Name = "MicrostripToolStripMenuItem"
        Me.MicrostripToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MicrostripToolStripMenuItem.Text = "Microstrip"
        '
        'ConventionalToolStripMenuItem1
        '
        Me.ConventionalToolStripMenuItem1.Name = "ConventionalToolStripMenuItem1"
        Me.ConventionalToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ConventionalToolStripMenuItem1.Text = "Conventional"
        '
        'EdgeCoupledToolStripMenuItem1
        '
        Me.EdgeCoupledToolStripMenuItem1.Name = "EdgeCoupledToolStripMenuItem1"
        Me.EdgeCoupledToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.EdgeCoupledToolStripMenuItem1.Text = "Edge Coupled"
        '
        'StriplineToolStripMenuItem
        '
        Me.StriplineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConventionalToolStripMenuItem2, Me.EdgeCoupledToolStripMenuItem2, Me.BroadsideCoupledToolStripMenuItem})
        Me.StriplineToolStripMenuItem.Name = "StriplineToolStripMenuItem"
        Me.StriplineToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.StriplineToolStripMenuItem.Text = "Stripline"
        '
        'ConventionalToolStripMenuItem2
        '
        Me.ConventionalToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomogenousToolStripMenuItem, Me.CompositeToolStripMenuItem, Me.OffsetHomogenousToolStripMenuItem})
        Me.ConventionalToolStripMenuItem2.Name = "ConventionalToolStripMenuItem2"
        Me.ConventionalToolStripMenuItem2.Size = New System.Drawing.Size(174, 22)
        Me.ConventionalToolStripMenuItem2.Text = "Conventional"
        '
        'HomogenousToolStripMenuItem
        '
        Me.HomogenousToolStripMenuItem.Name = "HomogenousToolStripMenuItem"
        Me.HomogenousToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.HomogenousToolStripMenuItem.Text = "Homogenous, Balanced"
        '
        'CompositeToolStripMenuItem
        '
        Me.CompositeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DielectricLayersToolStripMenuItem, Me.DielectricLayersToolStripMenuItem1})
        Me.CompositeToolStripMenuItem.Name = "CompositeToolStripMenuItem"
        Me.CompositeToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.CompositeToolStripMenuItem.Text = "Composite, Balanced"
        '
        'DielectricLayersToolStripMenuItem
        '
        Me.DielectricLayersToolStripMenuItem.Name = "DielectricLayersToolStripMenuItem"
        Me.DielectricLayersToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DielectricLayersToolStripMenuItem.Text = "Two Dielectric Layers"
        '
        'DielectricLayersToolStripMenuItem1
        '
        Me.DielectricLayersToolStripMenuItem1.Name = "DielectricLayersToolStripMenuItem1"
        Me.DielectricLayersToolStripMenuItem1.Size = New System.Drawing.Size(194, 22)
        Me.DielectricLayersToolStripMenuItem1.Text = "Three Dielectric Layers"
        '
        'OffsetHomogenousToolStripMenuItem
        '
        Me.OffsetHomogenousToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DielectricLayersToolStripMenuItem2, Me.DielectricLayersToolStripMenuItem3})
        Me.OffsetHomogenousToolStripMenuItem.Name = "OffsetHomogenousToolStripMenuItem"
        Me.OffsetHomogenousToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.OffsetHomogenousToolStripMenuItem.Text = "Offset"
        '
        'DielectricLayersToolStripMenuItem2
        '
        Me.DielectricLayersToolStripMenuItem2.Name = "DielectricLayersToolStripMenuItem2"
        Me.DielectricLayersToolStripMenuItem2.Size = New System.Drawing.Size(194, 22)
        Me.DielectricLayersToolStripMenuItem2.Text = "Two Dielectric Layers"
        '
        'DielectricLayersToolStripMenuItem3
        '
        Me.DielectricLayersToolStripMenuItem3.Name = "DielectricLayersToolStripMenuItem3"
        Me.DielectricLayersToolStripMenuItem3.Size = New System.Drawing.Size(194, 22)
        Me.DielectricLayersToolStripMenuItem3.Text = "Three Dielectric Layers"
        '
        'EdgeCoupledToolStripMenuItem2
        '
        Me.EdgeCoupledToolStripMenuItem2.Name = "EdgeCoupledToolStripMenuItem2"
        Me.EdgeCoupledToolStripMenuItem2.Size = New System.Drawing.Size(174, 22)
        Me.EdgeCoupledToolStripMenuItem2.Text = "Edge Coupled "
        '
        'BroadsideCoupledToolStripMenuItem
        '
        Me.BroadsideCoupledToolStripMenuItem.Name = "BroadsideCoupledToolStripMenuItem"
        Me.BroadsideCoupledToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.BroadsideCoupledToolStripMenuItem.Text = "Broadside Coupled"
        '
        'InformationToolStripMenuItem
        '
        Me.InformationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.ReferencesToolStripMenuItem, Me.MaterialDatasheetsToolStripMenuItem, Me.AboutToolStripMenuItem, Me.LicenseAgreementToolStripMenuItem, Me.ContactUsToolStripMenuItem, Me.TechnicalInformationToolStripMenuItem})
        Me.InformationToolStripMenuItem.Name = "InformationToolStripMenuItem"
        Me.InformationToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.InformationToolStripMenuItem.Text = "Information"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ReferencesToolStripMenuItem
        '
        Me.ReferencesToolStripMenuItem.Name = "ReferencesToolStripMenuItem"
        Me.ReferencesToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ReferencesToolStripMenuItem.Text = "References"
        '
        'MaterialDatasheetsToolStripMenuItem
        '
        Me.MaterialDatasheetsToolStripMenuItem.Name = "MaterialDatasheetsToolStripMenuItem"
        Me.MaterialDatasheetsToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.MaterialDatasheetsToolStripMenuItem.Text = "Material Datasheets"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'LicenseAgreementToolStripMenuItem
        '
        Me.LicenseAgreementToolStripMenuItem.Name = "LicenseAgreementToolStripMenuItem"
        Me.LicenseAgreementToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.LicenseAgreementToolStripMenuItem.Text = "License Agreement"
        '
        'ContactUsToolStripMenuItem
        '
        Me.ContactUsToolStripMenuItem.Name = "ContactUsToolStripMenuItem"
        Me.ContactUsToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ContactUsToolStripMenuItem.Text = "Contact Us"
        '
        'TechnicalInformationToolStripMenuItem
        '
        Me.TechnicalInformationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CoplanarToolStripMenuItem1, Me.MicrostripDesignToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.AllTaltarioMicrowaveLiteratureToolStripMenuItem, Me.PowerHandlingInStriplineToolStripMenuItem, Me.TaltarioProductSelectorGuideToolStripMenuItem, Me.MicrowaveEncylocpediaToolStripMenuItem})
        Me.TechnicalInformationToolStripMenuItem.Name = "TechnicalInformationToolStripMenuItem"
        Me.TechnicalInformationToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.TechnicalInformationToolStripMenuItem.Text = "Technical Information"
        '
        'CoplanarToolStripMenuItem1
        '
        Me.CoplanarToolStripMenuItem1.Name = "CoplanarToolStripMenuItem1"
        Me.CoplanarToolStripMenuItem1.Size = New System.Drawing.Size(237, 22)
        Me.CoplanarToolStripMenuItem1.Text = "Coplanar "
        '
        'MicrostripDesignToolStripMenuItem
        '
        Me.MicrostripDesignToolStripMenuItem.Name = "MicrostripDesignToolStripMenuItem"
        Me.MicrostripDesignToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.MicrostripDesignToolStripMenuItem.Text = "Microstrip"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem4.Text = "Stripline"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem3.Text = "Broadside Stripline"
        '
        'AllTaltarioMicrowaveLiteratureToolStripMenuItem
        '
        Me.AllTaltarioMicrowaveLiteratureToolStripMenuItem.Name = "AllTaltarioMicrowaveLiteratureToolStripMenuItem"
        Me.AllTaltarioMicrowaveLiteratureToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.AllTaltarioMicrowaveLiteratureToolStripMenuItem.Text = "All Taltario Microwave Literature"
        '
        'PowerHandlingInStriplineToolStripMenuItem
        '
        Me.PowerHandlingInStriplineToolStripMenuItem.Name = "PowerHandlingInStriplineToolStripMenuItem"
        Me.PowerHandlingInStriplineToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.PowerHandlingInStriplineToolStripMenuItem.Text = "Power Handling in Stripline"
        '
        'TaltarioProductSelectorGuideToolStripMenuItem
        '
        Me.TaltarioProductSelectorGuideToolStripMenuItem.Name = "TaltarioProductSelectorGuideToolStripMenuItem"
        Me.TaltarioProductSelectorGuideToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.TaltarioProductSelectorGuideToolStripMenuItem.Text = "Taltario Product Selector Guide"
        '
        'MicrowaveEncylocpediaToolStripMenuItem
        '
        Me.MicrowaveEncylocpediaToolStripMenuItem.Name = "MicrowaveEncylocpediaToolStripMenuItem"
        Me.MicrowaveEncylocpediaToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.MicrowaveEncylocpediaToolStripMenuItem.Text = "Microwave Encylocpedia"
        '
        'lsvmaterial
        '
        Me.lsvmaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lsvmaterial.FullRowSelect = True
        Me.lsvmaterial.Location = New System.Drawing.Point(448, 45)
        Me.lsvmaterial.MultiSelect = False
        Me.lsvmaterial.Name = "lsvmaterial"
        Me.lsvmaterial.ShowItemToolTips = True
        Me.lsvmaterial.Size = New System.Drawing.Size(393, 241)
        Me.lsvmaterial.TabIndex = 15
        Me.lsvmaterial.UseCompatibleStateImageBehavior = False
        Me.lsvmaterial.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Material Name"
        Me.ColumnHeader1.Width = 135
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "dk"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 50
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "df"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 55
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "TC dk"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 50
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Therm Cond."
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 80
        '
        'txtoutput
        '
        Me.txtoutput.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtoutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtoutput.Location = New System.Drawing.Point(4, 228)
        Me.txtoutput.Multiline = True
        Me.txtoutput.Name = "txtoutput"
        Me.txtoutput.ReadOnly = True
        Me.txtoutput.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtoutput.Size = New System.Drawing.Size(434, 313)
        Me.txtoutput.TabIndex = 51
        '
        'lbloutputdesc
        '
        Me.lbloutputdesc.AutoSize = True
        Me.lbloutputdesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbloutputdesc.Location = New System.Drawing.Point(12, 207)
        Me.lbloutputdesc.Name = "lbloutputdesc"
        Me.lbloutputdesc.Size = New System.Drawing.Size(188, 16)
        Me.lbloutputdesc.TabIndex = 52
        Me.lbloutputdesc.Text = "Transmission Line Information "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grpunits)
        Me.GroupBox1.Controls.Add(Me.cbographs)
        Me.GroupBox1.Controls.Add(Me.txtlowerfreq)
        Me.GroupBox1.Controls.Add(Me.cmdcalculate)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtupperfreq)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.optsynthesisspace)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtimpedance)
        Me.GroupBox1.Controls.Add(Me.optsynthesiswidth)
        Me.GroupBox1.Controls.Add(Me.optanalytical)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Location = New System.Drawing.Point(444, 464)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(558, 103)
        Me.GroupBox1.TabIndex = 78
        Me.GroupBox1.TabStop = False
        '
        'grpunits
        '
        Me.grpunits.Controls.Add(Me.optmetric)
        Me.grpunits.Controls.Add(Me.optenglish)
        Me.grpunits.Location = New System.Drawing.Point(169, 48)
        Me.grpunits.Name = "grpunits"
        Me.grpunits.Size = New System.Drawing.Size(171, 48)
        Me.grpunits.TabIndex = 94
        Me.grpunits.TabStop = False
        Me.grpunits.Text = " Units "
        '
        'optmetric
        '
        Me.optmetric.AutoSize = True
        Me.optmetric.Location = New System.Drawing.Point(92, 20)
        Me.optmetric.Name = "optmetric"
        Me.optmetric.Size = New System.Drawing.Size(54, 17)
        Me.optmetric.TabIndex = 1
        Me.optmetric.Text = "Metric"
        Me.optmetric.UseVisualStyleBackColor = True
        '
        'optenglish
        '
        Me.optenglish.AutoSize = True
        Me.optenglish.Checked = True
        Me.optenglish.Location = New System.Drawing.Point(10, 20)
        Me.optenglish.Name = "optenglish"
        Me.optenglish.Size = New System.Drawing.Size(59, 17)
        Me.optenglish.TabIndex = 0
        Me.optenglish.TabStop = True
        Me.optenglish.Text = "English"
        Me.optenglish.UseVisualStyleBackColor = True
        '
        'cbographs
        '
        Me.cbographs.FormattingEnabled = True
        Me.cbographs.Items.AddRange(New Object() {"None", "Table, Loss vs. Freq", "File, Loss vs. Freq", "Table, Temp vs Power", "File, Temp vs Power"})
        Me.cbographs.Location = New System.Drawing.Point(410, 32)
        Me.cbographs.Name = "cbographs"
        Me.cbographs.Size = New System.Drawing.Size(142, 21)
        Me.cbographs.TabIndex = 93
        Me.cbographs.Text = "None"
        '
        'txtlowerfreq
        '
        Me.txtlowerfreq.Location = New System.Drawing.Point(430, 67)
        Me.txtlowerfreq.Name = "txtlowerfreq"
        Me.txtlowerfreq.Size = New System.Drawing.Size(32, 20)
        Me.txtlowerfreq.TabIndex = 83
        Me.txtlowerfreq.Text = "10"
        '
        'cmdcalculate
        '
        Me.cmdcalculate.Location = New System.Drawing.Point(168, 15)
        Me.cmdcalculate.Name = "cmdcalculate"
        Me.cmdcalculate.Size = New System.Drawing.Size(64, 30)
        Me.cmdcalculate.TabIndex = 10
        Me.cmdcalculate.Text = "Calculate"
        Me.cmdcalculate.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(467, 73)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 13)
        Me.Label16.TabIndex = 86
        Me.Label16.Text = "to"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(524, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 85
        Me.Label11.Text = "GHz"
        '
        'txtupperfreq
        '
        Me.txtupperfreq.Location = New System.Drawing.Point(486, 68)
        Me.txtupperfreq.Name = "txtupperfreq"
        Me.txtupperfreq.Size = New System.Drawing.Size(32, 20)
        Me.txtupperfreq.TabIndex = 84
        Me.txtupperfreq.Text = "30"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(395, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 13)
        Me.Label13.TabIndex = 82
        Me.Label13.Text = "Generate Tables and Files"
        '
        'optsynthesisspace
        '
        Me.optsynthesisspace.AutoSize = True
        Me.optsynthesisspace.Location = New System.Drawing.Point(15, 67)
        Me.optsynthesisspace.Name = "optsynthesisspace"
        Me.optsynthesisspace.Size = New System.Drawing.Size(104, 17)
        Me.optsynthesisspace.TabIndex = 12
        Me.optsynthesisspace.TabStop = True
        Me.optsynthesisspace.Text = "Synthesis Space"
        Me.optsynthesisspace.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(258, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub
End Class
