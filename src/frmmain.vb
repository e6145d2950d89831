' Declares the main window as a Windows Forms form whose controls (a menu strip and its items, a
' ListView with column headers, text boxes, labels, picture boxes, radio buttons, buttons, combo
' boxes, tree views, group boxes and tab pages) are held in Friend WithEvents fields, so methods
' of the class can bind to their events with Handles clauses. The DesignerGenerated attribute
' marks the class as laid out by the Windows Forms designer. After the controls come Public
' per-instance fields, mostly Doubles plus two Strings, two Booleans, a ListViewItem and a Vector2
' array, which any code holding a reference to the form can read or overwrite, so they carry state
' from one call to the next. None of these fields has an initializer, so each starts at its type's
' default value until some code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing unless a container is assigned to it, so any code that disposes or adds
    ''' components through it must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field below moves any Handles-bound handlers from the old control to the new
    ''' one whenever it is reassigned, so swapping a control reference at run time keeps its
    ''' handlers attached. Friend access lets other code in the same assembly reach these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoplanarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConventionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConductorBackedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdgeCoupledConductorBackedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MicrostripToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConventionalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdgeCoupledToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StriplineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConventionalToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdgeCoupledToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaterialDatasheetsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ListView only shows the columns in its Columns collection, so the ColumnHeader fields
    ''' declared here and further down take effect only once they are added to that collection.
    ''' </summary>
    Friend WithEvents lsvmaterial As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Each PictureBox shows nothing while its Image is Nothing; sizing and scaling follow its
    ''' SizeMode, not the image file.
    ''' </summary>
    Friend WithEvents piccbcpw As System.Windows.Forms.PictureBox
    Friend WithEvents txtoutput As System.Windows.Forms.TextBox
    Friend WithEvents lbloutputdesc As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With their default AutoCheck setting, RadioButtons that share the same parent container
    ''' check exclusively: checking one clears the others in that container, so only one can be read
    ''' as True at a time.
    ''' </summary>
    Friend WithEvents optanalytical As System.Windows.Forms.RadioButton
    Friend WithEvents cmdcalculate As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtimpedance As System.Windows.Forms.TextBox
    Friend WithEvents optsynthesiswidth As System.Windows.Forms.RadioButton
    Friend WithEvents optsynthesisspace As System.Windows.Forms.RadioButton
    Friend WithEvents piccpw As System.Windows.Forms.PictureBox
    Friend WithEvents piceccbcpw As System.Windows.Forms.PictureBox
    Friend WithEvents picmicroc As System.Windows.Forms.PictureBox
    Friend WithEvents lblfield As System.Windows.Forms.Label
    Friend WithEvents cmdfieldadvanced As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtupperfreq As System.Windows.Forms.TextBox
    Friend WithEvents txtlowerfreq As System.Windows.Forms.TextBox
    Friend WithEvents picstripc As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Controls on a tab page that is not selected keep their values and can still be read or
    ''' written by code while hidden.
    ''' </summary>
    Friend WithEvents tabpagematerial As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdcalcdf As System.Windows.Forms.Button
    Friend WithEvents txtoverall As System.Windows.Forms.TextBox
    Friend WithEvents txtcompositedf As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtfrequency As System.Windows.Forms.TextBox
    Friend WithEvents txtcapaciatance As System.Windows.Forms.TextBox
    Friend WithEvents txtinductance As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents tabwaveguide As System.Windows.Forms.TabPage
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents txtfsrdk As System.Windows.Forms.TextBox
    Friend WithEvents txtfsrwidth As System.Windows.Forms.TextBox
    Friend WithEvents txtfsrlength As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents txtfsrnoden As System.Windows.Forms.TextBox
    Friend WithEvents txtnodem As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents txtfsrfreq As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents txtrectfreq As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents txtrectnoden As System.Windows.Forms.TextBox
    Friend WithEvents txtrectnodem As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtrectdk As System.Windows.Forms.TextBox
    Friend WithEvents txtrectthickness As System.Windows.Forms.TextBox
    Friend WithEvents txtrectwidth As System.Windows.Forms.TextBox
    Friend WithEvents cmdcalcvswr As System.Windows.Forms.Button
    ''' <summary>
    ''' When a ComboBox's DropDownStyle allows typing, its Text can hold a string that matches none
    ''' of its items, so code reading Text must handle values outside the list.
    ''' </summary>
    Friend WithEvents cbovswr As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtvswranswer As System.Windows.Forms.TextBox
    Friend WithEvents tabcoveredmicro As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtcoveredthickness2 As System.Windows.Forms.TextBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents txtcovereddf2 As System.Windows.Forms.TextBox
    Friend WithEvents txtcovereddk2 As System.Windows.Forms.TextBox
    Friend WithEvents txtcoveredfreq As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtcoveredthickness1 As System.Windows.Forms.TextBox
    Friend WithEvents txtcoveredcopper As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents txtcoveredwidth As System.Windows.Forms.TextBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents txtcovereddf1 As System.Windows.Forms.TextBox
    Friend WithEvents txtcovereddk1 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents txtcoveredmicro As System.Windows.Forms.TextBox
    Friend WithEvents tabpaired As System.Windows.Forms.TabPage
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents cmdpaired As System.Windows.Forms.Button
    Friend WithEvents txtpaired As System.Windows.Forms.TextBox
    Friend WithEvents txtpairedthickness As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TreeView starts with an empty Nodes collection, and SelectedNode is Nothing until a node
    ''' is selected, so handlers that read it must allow for that.
    ''' </summary>
    Friend WithEvents TreeView2 As System.Windows.Forms.TreeView
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents cmdconvert As System.Windows.Forms.Button
    Friend WithEvents cmdcloseview As System.Windows.Forms.Button
    Friend WithEvents txtphaselengthoutput As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents txtphaselengthfreq As System.Windows.Forms.TextBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents txtphaselengththk As System.Windows.Forms.TextBox
    Friend WithEvents txtphaselengthcopperthk As System.Windows.Forms.TextBox
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents txtphaselengthcondwidth As System.Windows.Forms.TextBox
    Friend WithEvents txtphaselengthdf As System.Windows.Forms.TextBox
    Friend WithEvents txtphaselengthdk As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents grpapplication As System.Windows.Forms.GroupBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents txtrfpower As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtfreq As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtthermal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtmaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblunitinmm3 As System.Windows.Forms.Label
    Friend WithEvents cbosubstratethickness As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtdf As System.Windows.Forms.TextBox
    Friend WithEvents txtdk As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents lblunitinmm2 As System.Windows.Forms.Label
    Friend WithEvents txtspace As System.Windows.Forms.TextBox
    Friend WithEvents lblunitinmm1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtwidth As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents txtconductivitymain As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents txtcopper As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblunitrougness1 As System.Windows.Forms.Label
    Friend WithEvents lblunitcopper As System.Windows.Forms.Label
    Friend WithEvents txtroughness As System.Windows.Forms.TextBox
    Friend WithEvents cbocopper As System.Windows.Forms.ComboBox
    Friend WithEvents lblunitinmm4 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtlength As System.Windows.Forms.TextBox
    Friend WithEvents lblcopper3 As System.Windows.Forms.Label
    Friend WithEvents lblcopper2 As System.Windows.Forms.Label
    Friend WithEvents lblcopper1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' These four menu items are distinct objects, so a click on any of them reaches only handlers
    ''' bound to that particular field, either one handler per item or one handler that lists all
    ''' four in its Handles clause.
    ''' </summary>
    Friend WithEvents DielectricLayersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DielectricLayersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DielectricLayersToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DielectricLayersToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picstriplinecomposite2 As System.Windows.Forms.PictureBox
    Friend WithEvents picoffsetstripline2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This pair behaves as a single choice only while both RadioButtons share a parent container.
    ''' </summary>
    Friend WithEvents optmicrophasewrappedphase As System.Windows.Forms.RadioButton
    Friend WithEvents optmicrophaseunwrapped As System.Windows.Forms.RadioButton

    'variables that must be persistant
    Public k As Double, k3 As Double, kprime As Double, k3prime As Double, k0 As Double, k1 As Double, k0prime As Double, k1prime As Double, dkeff As Double, dk As Double
    ''' <summary>
    ''' Every Double field from here down, and those on the line above, starts at 0.0. Dividing a
    ''' Double by one of them before it is assigned yields Infinity or NaN instead of raising an
    ''' exception, and those values then spread silently through later arithmetic and into any text
    ''' shown from it.
    ''' </summary>
    Public calc1 As Double
    Public calc2 As Double
    Public calc3 As Double
    ''' <summary>
    ''' Being Public, these fields can be changed by any code holding the form between two steps of
    ''' a calculation, so a method that depends on a value set earlier should read it only after
    ''' that earlier step has run.
    ''' </summary>
    Public condwidth As Double
    Public a As Double
    Public space As Double
    Public b As Double
    Public t As Double
    Public d As Double
    Public rdc As Double
    Public rac As Double
    ''' <summary>
    ''' Starts as Nothing. A ListViewItem can belong to only one ListView at a time, so adding the
    ''' same instance to a ListView again without removing it first throws ArgumentException;
    ''' building each row needs a fresh item.
    ''' </summary>
    Public objListViewItem As ListViewItem
    Public zideal As Double
    ''' <summary>
    ''' The four low and four high values are separate fields, not an array, so code cannot loop
    ''' over them by index and must name each one.
    ''' </summary>
    Public zlow1 As Double
    Public zlow2 As Double
    Public zlow3 As Double
    Public zlow4 As Double
    Public zhigh1 As Double
    Public zhigh2 As Double
    Public zhigh3 As Double
    Public zhigh4 As Double
    Public zodd As Double
    Public zeven As Double
    ''' <summary>
    ''' Holds 0.0 until assigned, like the other Doubles; Math.Log10 of 0.0 returns negative
    ''' infinity, not an error, so a log-based figure built from an unassigned value shows as
    ''' infinity.
    ''' </summary>
    Public db As Double
    Public lamda0 As Double
    Public lamda As Double
    Public atta As Double
    ''' <summary>
    ''' Starts at 0.0; any wavelength or period obtained by dividing by this field before it is set
    ''' becomes Infinity.
    ''' </summary>
    Public freq As Double
    Public vp As Double
    Public q As Double
    Public alphad As Double
    Public alphac As Double
    Public alpharopen As Double
    Public alpharmatched As Double
    Public alpha As Double
    Public rc As Double
    Public rs As Double
    Public rg As Double
    Public delta As Double
    Public df As Double
    Public trapcorrection As Double
    ''' <summary>
    ''' designtype and tradename are Nothing until assigned. The &amp; operator treats Nothing as a
    ''' zero-length string, but calling a String member such as Length on an unassigned one throws
    ''' NullReferenceException.
    ''' </summary>
    Public designtype As String
    Public rms As Double
    ''' <summary>
    ''' Starts False, so whatever this flag enables stays off until code sets it to True.
    ''' </summary>
    Public tooltip As Boolean
    Public Q0 As Double
    Public Qd As Double
    Public Qc As Double
    Public thermalcond As Double
    Public WattsRF As Double
    Public RFdToverkW As Double
    Public phasedelay As Double
    Public condlength As Double
    Public resonantfreq As Double
    Public powerfactor As Double
    Public tradename As String
    ''' <summary>
    ''' materialchanged starts False.
    ''' </summary>
    Public materialchanged As Boolean
    ''' <summary>
    ''' Starts as Nothing, so reading Length or an element before an array is assigned throws
    ''' NullReferenceException. Arrays are reference types, so assigning this field to another
    ''' variable shares the same elements, and a change made through either name shows through both.
    ''' </summary>
    Public grapharray As Vector2()

    'variables for the autoupdate function

End Class
