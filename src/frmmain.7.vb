' Handles the form's startup: it checks a license file, shows the license text for acceptance when
' the file cannot be read, and otherwise starts the program. The Load handler reads the first line
' of ./license.txt and compares it with licensepasscode. A match leads to StartProgram, which
' loads the materials through readarrayfile, fills the material list and composite combo boxes
' from main.materiallist, and sets the default design and English-unit state. writearrayfile goes
' the other way and writes main.materiallist back to ./materials.txt as pipe-delimited lines. The
' shared pieces are the module-level main.materiallist array and form fields such as listinfo,
' tempstring, rms and materialindex.
Option Strict Off
Option Explicit On
Partial Public Class frmmain
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs before the form is first shown. The license group, registration group and tab control
	''' start hidden, and the menus stay disabled until a valid license file is found. Any exception
	''' inside the Try lands in the Catch. The Catch only acts when license.txt is absent, so other
	''' failures leave the form in whatever state the Try reached.
	''' </summary>
	Private Sub frmmain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'This is for the license form.  Read the license txt file to display in the text box
		Dim lic As String
		
		' The StreamReader constructor throws when license.txt is missing. That sends control
		' straight to the Catch before the license text is built here.
		Try
			' Opened on the license file only to read its first line, which holds the passcode.
			' The license wording itself is built in code below.
			Dim sr As System.IO.TextReader
			
			' These options controls stay hidden until StartProgram makes chksummary and Label66
			' visible. grpoptions and cmdoptions remain hidden there as well.
			cmdoptions.Visible = False
			chksummary.Visible = False
			Label66.Visible = False
			grpoptions.Visible = False
			
			'tooltip set so user can see text if they leave the mouse hovering
			tipofbutton.SetToolTip(optanalytical, "This method calculates Impedance, given circuit geometry")
			' The tooltip texts are set once at load and are not changed anywhere else in this
			' file.
			tipofbutton.SetToolTip(optsynthesiswidth, "This method calculates conductor width, given desired impedance")
			tipofbutton.SetToolTip(optsynthesisspace, "This method calculates conductor space, given desired impedance")
			tipofbutton.SetToolTip(chkadjustdk, "Linear approximation of different dk values vs. thickness")
			tipofbutton.SetToolTip(chkradiationloss, "Radiation losses appear on Output window, in Table as well as saved to a File")
			tipofbutton.SetToolTip(chkcompetitivematerials, "This loads competitive materials into the Materials List window")
			tipofbutton.SetToolTip(chkextendedmodelingpalette, "This opens the palette with many more electromagnetic modeling capabilities")
			tipofbutton.SetToolTip(cboconductortype, "This will make all conductive planes the value of conductivity of the metal choosen")
			tipofbutton.SetToolTip(chksummary, "When this is unchecked, all models will be shown in the output window; need to scroll down after each calcuation")
			tipofbutton.SetToolTip(lblcoplanar, "PTH via location can vary impedance and / or loss.  Please refer click on 'Information', 'Technical Information', 'Coplanar'")
			' Cleared at startup so that no material edit counts as pending when the program
			' begins.
			materialchanged = False
			
			grpgraphics.Visible = False 'false so a Warning box about graphics does not pop up
			
			' The "./" path resolves against the process's current working directory, which is not
			' necessarily the executable's folder.
			sr = New System.IO.StreamReader("./license.txt")
			
			' Hidden first so that nothing license-related shows until the file check below
			' decides which path to take.
			grplicense.Visible = False
			grpregistration.Visible = False
			TabControl1.Visible = False
			
			' The same text is built again in the Catch. Any change to the wording has to be made
			' in both places to keep them identical. Paragraphs are joined with lfcr, and some
			' clauses run on without it so they wrap in the text box as one paragraph.
			lic = "Software License" & lfcr & lfcr
			lic = lic & "This license governs use of the accompanying software. If you use the software, you accept this license. If you do not accept the license, do not use the" & lfcr
			lic = lic & "software." & lfcr & lfcr
			lic = lic & "NOTICE TO USER: PLEASE READ THIS CONTRACT CAREFULLY. BY USING ALL OR ANY PORTION OF THE MWI-2010 SOFTWARE" & lfcr
			lic = lic & "(""SOFTWARE"") YOU ACCEPT ALL THE TERMS AND CONDITIONS OF THIS AGREEMENT, INCLUDING, IN PARTICULAR THE LIMITATIONS" & lfcr
			lic = lic & "ON: USE CONTAINED IN SECTION 2; TRANSFERABILITY IN SECTION 4; WARRANTY IN SECTION 6; AND LIABILITY IN SECTION 7. YOU " & lfcr
			lic = lic & "AGREE THAT THIS AGREEMENT IS ENFORCEABLE LIKE ANY WRITTEN NEGOTIATED AGREEMENT SIGNED BY YOU. " & lfcr & lfcr
			lic = lic & "MWI-2010 is designed and programmed by Taltario Corporation. Taltario Corporation owns all intellectual property in the Software. Taltario Corporation permits you to Use the Software only in accordance with the terms of this Agreement. " & lfcr & lfcr
			lic = lic & "1. Definitions" & lfcr
			lic = lic & """Software"" means (a) all of the contents of the files or other media with which this Agreement is provided, including but not limited to (i) Taltario Corporation or third party computer information or software; (ii) related explanatory written materials or files ("
			lic = lic & """Documentation""); and (iii) fonts; and (b) upgrades, modified versions, updates, additions, and copies of the Software, if any, licensed to you by Taltario Corporation (collectively, "
			lic = lic & """Updates""). ""Use"" or ""Using"" means to access, install, download, copy or otherwise benefit from using the functionality of the Software in accordance with the Purpose and Documentation. "
			lic = lic & """Computer"" means an electronic device that accepts information in digital or similar form and manipulates it for a specific result based on a sequence of instructions. "
			lic = lic & """Taltario"" means Taltario Corporation, 100 Example Road, Sampleville, Connecticut, 00000." & lfcr & lfcr
			lic = lic & "2. Software License" & lfcr
			lic = lic & "As long as you comply with the terms of this Software License Agreement (this "
			lic = lic & """Agreement""), Taltario grants to you a non-exclusive license to Use the Software for the purposes described herein." & lfcr
			lic = lic & "2.1 Use and Purpose. USE: You may install and Use a copy of the Software on your compatible computer.  PURPOSE: The Software is licensed and distributed for the purpose of selecting a Taltario product for particular applications." & lfcr
			lic = lic & "2.2 No Modification. You may not alter, disassemble, decompile reverse-engineer or modify the Software or any portion thereof, or create a new installer for the Software. You are not authorized to integrate or use the Software with any other software, plug-in or enhancement." & lfcr & lfcr
			lic = lic & "3. Intellectual Property Ownership, Copyright Protection" & lfcr
			lic = lic & "The Software and any authorized copies that you make are the intellectual property of and are owned by Taltario. The Software is protected by law, including without limitation the copyright laws of the United States and other countries, and by international treaty provisions. Except as expressly stated herein, this Agreement does not grant you any intellectual property rights in the Software and all rights not expressly granted are reserved by Taltario.  This license does not grant you any rights to use Taltario’s name, logo, or trademarks." & lfcr & lfcr
			lic = lic & "4. Restrictions" & lfcr
			lic = lic & "4.1 Notices. You shall not copy the Software. New installation is required for any device you would like to use the Software on." & lfcr
			lic = lic & "4.2 No Modifications. You shall not modify, adapt or translate the Software. You shall not reverse engineer, decompile, disassemble or otherwise attempt to discover the source code of the Software." & lfcr & lfcr
			lic = lic & "5. Updates" & lfcr
			lic = lic & "If the Software is an Update to a previous version of the Software, you must possess a valid license to such previous version in order to use such Update. All Updates are provided to you on a license exchange basis. You agree that by Using an Update you voluntarily terminate your right to use any previous version of the Software. As an exception, you may continue to Use previous versions of the Software on your Computer after you Use the Update only to assist you in the transition to the Update, provided that: (a) the Update and the previous versions are installed on the same computer; (b) the previous versions or copies thereof are not transferred to another party or Computer unless all copies of the Update are also transferred to such party or Computer; and (c) you acknowledge that any obligation Taltario may have to support the previous versions of the Software may be ended upon availability of the Update." & lfcr & lfcr
			lic = lic & "6. No Warranty" & lfcr
			lic = lic & "The Software is being delivered to you ""AS IS"""
			lic = lic & " and Taltario makes no warranty as to its use or performance. TALTARIO DOES NOT AND CANNOT WARRANT THE PERFORMANCE OR RESULTS YOU MAY OBTAIN BY USING THE SOFTWARE, INCLUDING ANY TESTING VERSIONS. EXCEPT FOR ANY WARRANTY, CONDITION, REPRESENTATION OR TERM TO THE EXTENT TO WHICH THE SAME CANNOT OR MAY NOT BE EXCLUDED OR LIMITED BY LAW APPLICABLE TO YOU IN YOUR JURISDICTION, TALTARIO MAKES NO WARRANTIES, CONDITIONS, REPRESENTATIONS, OR TERMS (EXPRESS OR IMPLIED WHETHER BY STATUTE, COMMON LAW, CUSTOM, USAGE OR OTHERWISE) AS TO ANY MATTER INCLUDING WITHOUT LIMITATION NONINFRINGEMENT OF THIRD PARTY RIGHTS, MERCHANTABILITY, INTEGRATION, SATISFACTORY QUALITY, OR FITNESS FOR ANY PARTICULAR PURPOSE. IN NO EVENT SHALL TALTARIO BE LIABLE TO THE USER FOR ANY DAMAGES ARISING FROM USE OF OR INABILITY TO USE THE FILES, INCLUDING ANY DAMAGES AS A RESULT OF VIRUS INFECTION OR OTHER CONTAMINATION, INCLUDING ANY LOST PROFITS, LOST SAVINGS, OR OTHER INCIDENTAL OR CONSEQUENTIAL DAMAGES, EVEN IF TALTARIO HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGES, OR FOR ANY CLAIM BY ANOTHER PARTY.  The provisions of Section 6 and Section 7 shall survive the termination of this Agreement, howsoever caused, but this shall not imply or create any continued right to Use the Software after termination of this Agreement." & lfcr & lfcr
			lic = lic & "7. Limitation of Liability" & lfcr
			lic = lic & "IN NO EVENT WILL TALTARIO BE LIABLE TO YOU FOR ANY DAMAGES, CLAIMS OR COSTS WHATSOEVER OR ANY CONSEQUENTIAL, INDIRECT, INCIDENTAL DAMAGES, OR ANY LOST PROFITS OR LOST SAVINGS, EVEN IF A TALTARIO REPRESENTATIVE HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH LOSS, DAMAGES, CLAIMS OR COSTS OR FOR ANY CLAIM BY ANY THIRD PARTY. THE FOREGOING LIMITATIONS AND EXCLUSIONS APPLY TO THE EXTENT PERMITTED BY APPLICABLE LAW IN YOUR JURISDICTION. TALTARIO'S AGGREGATE LIABILITY UNDER OR IN CONNECTION WITH THIS AGREEMENT SHALL BE LIMITED TO THE AMOUNT PAID FOR THE SOFTWARE, IF ANY. " & lfcr & lfcr
			lic = lic & "8. Governing Law" & lfcr
			lic = lic & "This Agreement and any operating rules for the MWI-2010 established by Taltario constitute the entire agreement between us with respect to the subject matter hereof, and supersede all previous written or oral agreements between us with respect to such subject matter. This Agreement shall be construed in accordance with the laws of the State of Connecticut without regard to its conflict of laws rules. The Parties hereby irrevocably submit to the exclusive jurisdiction of the federal courts of the United States located in Connecticut and the state courts of Connecticut with regard to any action, suit, proceeding, claim or counterclaim initiated under this Agreement. No waiver by either party of any breach or default hereunder shall be deemed to be a waiver of any preceding or subsequent breach or default. This Agreement will not be governed by the conflict of law rules of any jurisdiction or the United Nations Convention on Contracts for the International Sale of Goods, the application of which is expressly excluded." & lfcr & lfcr
			lic = lic & "9. General Provisions" & lfcr
			lic = lic & "If any part of this Agreement is found void and unenforceable, it will not affect the validity of the balance of this Agreement, which shall remain valid and enforceable according to its terms. This Agreement shall not prejudice the statutory rights of any party dealing as a consumer. This Agreement may only be modified by a writing signed by an authorized officer of Taltario. Updates may be licensed to you by Taltario with additional or different terms. This is the entire agreement between Taltario and you relating to the Software and it supersedes any prior representations, discussions, undertakings, communications or advertising relating to the Software" & lfcr & lfcr
			lic = lic & "Either Taltario or you may terminate this Agreement at any time. At the time of termination you must uninstall the Software from any device it was installed on by you or any authorized individual and/or organization whom you authorized to do so. " & lfcr & lfcr
			lic = lic & "If you have any questions regarding this Agreement or if you wish to request any information from Taltario please use the address and contact information included with this product to contact the Taltario office." & lfcr
			
			' The whole agreement goes into one text box. Only its value is set here, so the user
			' has to scroll it.
			txtlicense.Text = lic
			' Gives focus to the license OK button. On the agree path that button is enabled
			' below; on the not-agreed path it stays disabled until a choice is made elsewhere.
			cmdlicenseok.Select()
			
			' Checked again here because the reader was already opened. The branch lays out the
			' same "not yet agreed" screen that the Catch shows: both radio buttons cleared and
			' the menus and OK button disabled.
			If Not System.IO.File.Exists("./license.txt") Then
				grplicense.Visible = True
				grpregistration.Visible = False
				cmdregistrationok.Enabled = False
				optagree.Enabled = True
				optdonotagree.Enabled = True
				optagree.Checked = False
				optdonotagree.Checked = False
				' All three menus are disabled so that no design or information screen can be
				' reached before agreement.
				ProgramToolStripMenuItem.Enabled = False
				DesignTypeToolStripMenuItem.Enabled = False
				InformationToolStripMenuItem.Enabled = False
				cmdlicenseok.Enabled = False
				cmdoptions.Visible = False
				chksummary.Visible = False
				Label66.Visible = False
				grpoptions.Visible = False
			Else
				'The license file exists in the program directory, so check it and start the program
				Dim licenseidentity As String
				' Only the first line of the file is read. Any further lines are ignored.
				licenseidentity = sr.ReadLine
				' A mismatch shows a warning and then End terminates the whole application at
				' once. StartProgram is never reached and the rest of this block does not run.
				If licenseidentity <> licensepasscode Then
					MessageBox.Show("Your license code is NOT correct.  Please notify Taltario Corporation.", "Taltario Corporation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					End
				End If
				' With a matching passcode, agreement is recorded as already given. Both radio
				' buttons are locked so the choice cannot be undone on this screen.
				optagree.Checked = True
				optagree.Enabled = False
				optdonotagree.Enabled = False
				cmdlicenseok.Enabled = True
				' Re-enables the menus that the Designer may leave disabled, so the full program
				' is usable once the passcode matches.
				ProgramToolStripMenuItem.Enabled = True
				DesignTypeToolStripMenuItem.Enabled = True
				InformationToolStripMenuItem.Enabled = True
				
				' Runs while the license reader is still open. sr is closed only after
				' StartProgram returns, including its modal notice. An exception thrown inside
				' StartProgram skips the Close and goes to the Catch.
				Call StartProgram()
				
			End If
			' Reached only on the passcode path or the unlikely "file vanished after opening"
			' path. In both cases the reader is released here.
			sr.Close()
			
		Catch x As Exception 'This is for license txt file not being found in program directory
			
			' This is the normal first-run path. A missing file made the StreamReader throw, so
			' the user has to read the license and choose agree or disagree. When the file does
			' exist, the exception is ignored.
			If Not System.IO.File.Exists("./license.txt") Then
				' The options controls are hidden again because the Try may have failed after
				' changing them.
				grplicense.Visible = False
				grpregistration.Visible = False
				TabControl1.Visible = False
				cmdoptions.Visible = False
				chksummary.Visible = False
				Label66.Visible = False
				grpoptions.Visible = False
				lic = "Software License" & lfcr & lfcr
				lic = lic & "This license governs use of the accompanying software. If you use the software, you accept this license. If you do not accept the license, do not use the" & lfcr
				lic = lic & "software." & lfcr & lfcr
				lic = lic & "NOTICE TO USER: PLEASE READ THIS CONTRACT CAREFULLY. BY USING ALL OR ANY PORTION OF THE MWI-2010 SOFTWARE" & lfcr
				lic = lic & "(""SOFTWARE"") YOU ACCEPT ALL THE TERMS AND CONDITIONS OF THIS AGREEMENT, INCLUDING, IN PARTICULAR THE LIMITATIONS" & lfcr
				lic = lic & "ON: USE CONTAINED IN SECTION 2; TRANSFERABILITY IN SECTION 4; WARRANTY IN SECTION 6; AND LIABILITY IN SECTION 7. YOU " & lfcr
				lic = lic & "AGREE THAT THIS AGREEMENT IS ENFORCEABLE LIKE ANY WRITTEN NEGOTIATED AGREEMENT SIGNED BY YOU. " & lfcr & lfcr
				lic = lic & "MWI-2010 is designed and programmed by Taltario Corporation. Taltario Corporation owns all intellectual property in the Software. Taltario Corporation permits you to Use the Software only in accordance with the terms of this Agreement. " & lfcr & lfcr
				lic = lic & "1. Definitions" & lfcr
				lic = lic & """Software"" means (a) all of the contents of the files or other media with which this Agreement is provided, including but not limited to (i) Taltario Corporation or third party computer information or software; (ii) related explanatory written materials or files ("
				lic = lic & """Documentation""); and (iii) fonts; and (b) upgrades, modified versions, updates, additions, and copies of the Software, if any, licensed to you by Taltario Corporation (collectively, "
				lic = lic & """Updates""). ""Use"" or ""Using"" means to access, install, download, copy or otherwise benefit from using the functionality of the Software in accordance with the Purpose and Documentation. "
				lic = lic & """Computer"" means an electronic device that accepts information in digital or similar form and manipulates it for a specific result based on a sequence of instructions. "
				lic = lic & """Taltario"" means Taltario Corporation, 100 Example Road, Sampleville, Connecticut, 00000." & lfcr & lfcr
				lic = lic & "2. Software License" & lfcr
				lic = lic & "As long as you comply with the terms of this Software License Agreement (this "
				lic = lic & """Agreement""), Taltario grants to you a non-exclusive license to Use the Software for the purposes described herein." & lfcr
				lic = lic & "2.1 Use and Purpose. USE: You may install and Use a copy of the Software on your compatible computer.  PURPOSE: The Software is licensed and distributed for the purpose of selecting a Taltario product for particular applications." & lfcr
				lic = lic & "2.2 No Modification. You may not alter, disassemble, decompile reverse-engineer or modify the Software or any portion thereof, or create a new installer for the Software. You are not authorized to integrate or use the Software with any other software, plug-in or enhancement." & lfcr & lfcr
				lic = lic & "3. Intellectual Property Ownership, Copyright Protection" & lfcr
				lic = lic & "The Software and any authorized copies that you make are the intellectual property of and are owned by Taltario. The Software is protected by law, including without limitation the copyright laws of the United States and other countries, and by international treaty provisions. Except as expressly stated herein, this Agreement does not grant you any intellectual property rights in the Software and all rights not expressly granted are reserved by Taltario.  This license does not grant you any rights to use Taltario’s name, logo, or trademarks." & lfcr & lfcr
				lic = lic & "4. Restrictions" & lfcr
				lic = lic & "4.1 Notices. You shall not copy the Software. New installation is required for any device you would like to use the Software on." & lfcr
				lic = lic & "4.2 No Modifications. You shall not modify, adapt or translate the Software. You shall not reverse engineer, decompile, disassemble or otherwise attempt to discover the source code of the Software." & lfcr & lfcr
				lic = lic & "5. Updates" & lfcr
				lic = lic & "If the Software is an Update to a previous version of the Software, you must possess a valid license to such previous version in order to use such Update. All Updates are provided to you on a license exchange basis. You agree that by Using an Update you voluntarily terminate your right to use any previous version of the Software. As an exception, you may continue to Use previous versions of the Software on your Computer after you Use the Update only to assist you in the transition to the Update, provided that: (a) the Update and the previous versions are installed on the same computer; (b) the previous versions or copies thereof are not transferred to another party or Computer unless all copies of the Update are also transferred to such party or Computer; and (c) you acknowledge that any obligation Taltario may have to support the previous versions of the Software may be ended upon availability of the Update." & lfcr & lfcr
				lic = lic & "6. No Warranty" & lfcr
				lic = lic & "The Software is being delivered to you ""AS IS"""
				lic = lic & " and Taltario makes no warranty as to its use or performance. TALTARIO DOES NOT AND CANNOT WARRANT THE PERFORMANCE OR RESULTS YOU MAY OBTAIN BY USING THE SOFTWARE, INCLUDING ANY TESTING VERSIONS. EXCEPT FOR ANY WARRANTY, CONDITION, REPRESENTATION OR TERM TO THE EXTENT TO WHICH THE SAME CANNOT OR MAY NOT BE EXCLUDED OR LIMITED BY LAW APPLICABLE TO YOU IN YOUR JURISDICTION, TALTARIO MAKES NO WARRANTIES, CONDITIONS, REPRESENTATIONS, OR TERMS (EXPRESS OR IMPLIED WHETHER BY STATUTE, COMMON LAW, CUSTOM, USAGE OR OTHERWISE) AS TO ANY MATTER INCLUDING WITHOUT LIMITATION NONINFRINGEMENT OF THIRD PARTY RIGHTS, MERCHANTABILITY, INTEGRATION, SATISFACTORY QUALITY, OR FITNESS FOR ANY PARTICULAR PURPOSE. IN NO EVENT SHALL TALTARIO BE LIABLE TO THE USER FOR ANY DAMAGES ARISING FROM USE OF OR INABILITY TO USE THE FILES, INCLUDING ANY DAMAGES AS A RESULT OF VIRUS INFECTION OR OTHER CONTAMINATION, INCLUDING ANY LOST PROFITS, LOST SAVINGS, OR OTHER INCIDENTAL OR CONSEQUENTIAL DAMAGES, EVEN IF TALTARIO HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGES, OR FOR ANY CLAIM BY ANOTHER PARTY.  The provisions of Section 6 and Section 7 shall survive the termination of this Agreement, howsoever caused, but this shall not imply or create any continued right to Use the Software after termination of this Agreement." & lfcr & lfcr
				lic = lic & "7. Limitation of Liability" & lfcr
				lic = lic & "IN NO EVENT WILL TALTARIO BE LIABLE TO YOU FOR ANY DAMAGES, CLAIMS OR COSTS WHATSOEVER OR ANY CONSEQUENTIAL, INDIRECT, INCIDENTAL DAMAGES, OR ANY LOST PROFITS OR LOST SAVINGS, EVEN IF A TALTARIO REPRESENTATIVE HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH LOSS, DAMAGES, CLAIMS OR COSTS OR FOR ANY CLAIM BY ANY THIRD PARTY. THE FOREGOING LIMITATIONS AND EXCLUSIONS APPLY TO THE EXTENT PERMITTED BY APPLICABLE LAW IN YOUR JURISDICTION. TALTARIO'S AGGREGATE LIABILITY UNDER OR IN CONNECTION WITH THIS AGREEMENT SHALL BE LIMITED TO THE AMOUNT PAID FOR THE SOFTWARE, IF ANY. " & lfcr & lfcr
				lic = lic & "8. Governing Law" & lfcr
				lic = lic & "This Agreement and any operating rules for the MWI-2010 established by Taltario constitute the entire agreement between us with respect to the subject matter hereof, and supersede all previous written or oral agreements between us with respect to such subject matter. This Agreement shall be construed in accordance with the laws of the State of Connecticut without regard to its conflict of laws rules. The Parties hereby irrevocably submit to the exclusive jurisdiction of the federal courts of the United States located in Connecticut and the state courts of Connecticut with regard to any action, suit, proceeding, claim or counterclaim initiated under this Agreement. No waiver by either party of any breach or default hereunder shall be deemed to be a waiver of any preceding or subsequent breach or default. This Agreement will not be governed by the conflict of law rules of any jurisdiction or the United Nations Convention on Contracts for the International Sale of Goods, the application of which is expressly excluded." & lfcr & lfcr
				lic = lic & "9. General Provisions" & lfcr
				lic = lic & "If any part of this Agreement is found void and unenforceable, it will not affect the validity of the balance of this Agreement, which shall remain valid and enforceable according to its terms. This Agreement shall not prejudice the statutory rights of any party dealing as a consumer. This Agreement may only be modified by a writing signed by an authorized officer of Taltario. Updates may be licensed to you by Taltario with additional or different terms. This is the entire agreement between Taltario and you relating to the Software and it supersedes any prior representations, discussions, undertakings, communications or advertising relating to the Software" & lfcr & lfcr
				lic = lic & "Either Taltario or you may terminate this Agreement at any time. At the time of termination you must uninstall the Software from any device it was installed on by you or any authorized individual and/or organization whom you authorized to do so. " & lfcr & lfcr
				lic = lic & "If you have any questions regarding this Agreement or if you wish to request any information from Taltario please use the address and contact information included with this product to contact the Taltario office." & lfcr
				' The screen state matches the not-agreed branch of the Try. The license group is
				' shown, registration is hidden and disabled, the radio buttons are enabled and
				' unchecked, and the menus and OK button are disabled.
				txtlicense.Text = lic
				cmdlicenseok.Select()
				grplicense.Visible = True
				grpregistration.Visible = False
				cmdregistrationok.Enabled = False
				optagree.Enabled = True
				optdonotagree.Enabled = True
				optagree.Checked = False
				optdonotagree.Checked = False
				ProgramToolStripMenuItem.Enabled = False
				DesignTypeToolStripMenuItem.Enabled = False
				InformationToolStripMenuItem.Enabled = False
				' The OK button stays disabled here. It is enabled only by code that responds to
				' the agree and disagree choices, which is not part of this method.
				cmdlicenseok.Enabled = False
			End If
		End Try
	End Sub
	
	''' <summary>
	''' Shows the notice, loads the materials and sets the default design state.
	''' </summary>
	Public Sub StartProgram()
		
		'Will start the program after license is accepted
		Dim i As Integer
		' Modal, so it blocks before the form is shown and before the materials load. Str puts a
		' leading space before a non-negative number, so the version is preceded by an extra space
		' after "Revision".
		MessageBox.Show("MWI-2010 Software, Revision " & Str(fAppVersion) & lfcr & lfcr & "The information in this software is intended to assist you in designing with Taltario' circuit materials." & lfcr & "It is not intended to and does not create any warranties expressed or implied, including any warranty of" & lfcr & "merchantability or fitness for a particular application.  The user should determine the suitability of" & lfcr & "Taltario ' circuit materials for each application.", "Taltario Corporation", MessageBoxButtons.OK, MessageBoxIcon.Information)
		
		' Shows the main form once the notice is closed. The material loading and default setup
		' that follow then run while the form is already visible.
		Me.Show()
		
		'make sure tooltip is false
		tooltip = False
		
		' Fills main.materiallist from the materials file. Everything below that builds the list
		' views depends on this having run first.
		Call readarrayfile() 'This sub on the "Array" module sub will read the material file
		' The tab control stays hidden after startup. The field-related label and button are
		' hidden here too.
		TabControl1.Visible = False
		lblfield.Visible = False
		cmdfieldadvanced.Visible = False
		
		' Guards against readarrayfile leaving the array unset. In that case the list view and the
		' composite combo boxes simply stay empty.
		If main.materiallist Is Nothing = False Then
			' Walks every slot in the array. Empty slots are skipped, so the array can be larger
			' than the number of materials.
			For i = 0 To main.materiallist.Length - 1
				If main.materiallist(i) Is Nothing = False Then
					' listinfo and tempstring are form-level fields that are reused for each
					' entry. Each pass creates a new ListViewItem before it is added, so items are
					' not shared.
					listinfo = New System.Windows.Forms.ListViewItem
					listinfo.Text = main.materiallist(i).name
					' The sub-items follow the column order of lsvmaterial: name, dk, df, tcdk,
					' thermal conductivity. Adding a column or reordering these calls changes what
					' each header shows.
					listinfo.SubItems.Add(CStr(main.materiallist(i).dk))
					listinfo.SubItems.Add(CStr(main.materiallist(i).df))
					listinfo.SubItems.Add(CStr(main.materiallist(i).tcdk))
					listinfo.SubItems.Add(CStr(main.materiallist(i).thermalcond))
					' The hover text combines the description with moisture, CTE and UL rating on
					' separate lines. Str adds a leading space before non-negative numbers, so
					' each value shows with one extra space after the equals sign.
					tempstring = main.materiallist(i).desc & lfcr
					tempstring = tempstring & "Moisture absorption = " & Str(main.materiallist(i).moisture) & " %" & lfcr
					tempstring = tempstring & "Coefficient of Thermal Expansion = " & Str(main.materiallist(i).cte) & " ppm/C in Z-axiz" & lfcr
					tempstring = tempstring & "UL Flame rating  = " & main.materiallist(i).ul
					listinfo.ToolTipText = tempstring
					' Each material goes into the list view and into both cbocomposite1 and
					' cbocomposite3, all in the same order. Position i of main.materiallist lines
					' up with the same position in each control only when no slots were skipped.
					lsvmaterial.Items.Add(listinfo)
					cbocomposite1.Items.Add(main.materiallist(i).name)
					cbocomposite3.Items.Add(main.materiallist(i).name)
					
				End If
			Next i
		End If
		'This line tells the program that when it starts it has a start point
		designtype = "microcmwi"
		
		' The default copper choice is set as text, not as a selected index.
		cbocopper.Text = "1/2oz ED"
		
		' Starts in the analytical-or-width-synthesis state. Space synthesis is disabled, and the
		' impedance and space inputs are disabled to match.
		optanalytical.Enabled = True
		optsynthesiswidth.Enabled = True
		optsynthesisspace.Enabled = False
		piccpw.Visible = False
		piccbcpw.Visible = False
		piceccbcpw.Visible = False
		txtimpedance.Enabled = False
		txtspace.Enabled = False
		picoffsetstripline2.Visible = False
		picstriplinecomposite2.Visible = False
		
		' picmicroc is the only diagram made visible among those set here, which matches the
		' starting designtype.
		picmicroc.Visible = True
		picstripc.Visible = False
		picstripcomp.Visible = False
		' The frequency range inputs start disabled. Graphs start off, but cbographs stays enabled
		' so the user can turn them on.
		txtlowerfreq.Enabled = False
		txtupperfreq.Enabled = False
		picstripoffset.Visible = False
		picstripedge.Visible = False
		grpcomposite.Visible = False
		picmicroedgecoupled.Visible = False
		graphs = False
		cbographs.Enabled = True
		picmicrocovered.Visible = False
		picstripbroadside.Visible = False
		lblcoplanar.Visible = False
		grpgraphics.Visible = False
		' Options stay hidden after startup, while the summary checkbox and its label are made
		' visible below.
		grpoptions.Visible = False
		cmdoptions.Visible = False
		
		rms = 2.8 'this sets the default value for the surface roughness.  rms = 2.8 is standard for electro deposited copper
		' This is a position in the material order read by readarrayfile, so reordering the
		' materials file changes which material is the default.
		materialindex = 24 'this sets the Default material
		chksummary.Visible = True
		Label66.Visible = True
		' The flag, the option button and every unit label are set together to English units. A
		' unit switch elsewhere has to update the same eight labels to stay consistent.
		unitenglish = True
		optenglish.Checked = True
		lblunitinmm1.Text = "in."
		lblunitinmm2.Text = "in."
		lblunitinmm3.Text = "in."
		lblunitinmm4.Text = "in."
		lblunitcopper.Text = "in."
		lblunitinmm6.Text = "in."
		lblunitinmm7.Text = "in."
		lblunitinmm8.Text = "in."
		
	End Sub
	
	''' <summary>
	''' Writes main.materiallist back to ./materials.txt. It overwrites the file and produces one
	''' line per non-empty slot.
	''' </summary>
	Public Sub writearrayfile()
		Dim sw As System.IO.TextWriter
		Dim i As Integer
		Dim j As Integer
		Dim k As Integer
		Dim l As Integer
		
		' Created outside the Try, so a failure to open the file propagates to the caller and
		' shows no message. The "./" path resolves against the current working directory.
		sw = New System.IO.StreamWriter("./materials.txt")
		
		' If main.materiallist is Nothing, or any per-material array is Nothing, an exception is
		' thrown. The Catch then closes the writer, leaving the lines already written in the file,
		' and shows the error text.
		Try
			For i = 0 To main.materiallist.Length - 1
				If main.materiallist(i) Is Nothing = False Then
					' Each line begins with nine fields, each followed by "|": name, dk, df, desc,
					' thermalcond, cte, ul, moisture, tcdk. This order differs from the list-view
					' column order in StartProgram. Numbers use ToString with the current culture.
					sw.Write(main.materiallist(i).name & "|" & main.materiallist(i).dk.ToString & "|" & main.materiallist(i).df.ToString & "|" & main.materiallist(i).desc & "|" & main.materiallist(i).thermalcond.ToString & "|" & main.materiallist(i).cte.ToString & "|" & main.materiallist(i).ul & "|" & main.materiallist(i).moisture.ToString() & "|" & main.materiallist(i).tcdk.ToString & "|")
					' Thickness values are written with a trailing ":" each. For two thicknesses
					' 0.005 and 0.01 this gives "0.005:0.01:". An empty array writes nothing
					' between the pipes.
					For j = 0 To main.materiallist(i).thickness.Length - 1
						sw.Write(main.materiallist(i).thickness(j).ToString & ":")
						
					Next
					' Closes the thickness group. The copper thickness and roughness groups follow
					' the same colon-list form, and each group is closed by its own "|".
					sw.Write("|")
					For k = 0 To main.materiallist(i).copperthickness.Length - 1
						' Copper thickness entries that are Nothing are skipped, so their
						' positions are not kept in the file. A gap in the middle shifts the later
						' values left when the line is read back.
						If main.materiallist(i).copperthickness(k) Is Nothing = False Then
							sw.Write(main.materiallist(i).copperthickness(k).ToString & ":")
						End If
					Next
					sw.Write("|")
					' Roughness values are written in full, without a Nothing check.
					For l = 0 To main.materiallist(i).roughness.Length - 1
						sw.Write(main.materiallist(i).roughness(l).ToString & ":")
					Next
					' The final "|" closes the roughness group, so each line has twelve "|"
					' separators in total, followed by lfcr as the line break.
					sw.Write("|" & lfcr)
				End If
			Next i
			' Closing flushes the buffered text to disk. Without it, the file could be left empty
			' or cut short.
			sw.Close() 'close file
			
		Catch ex As Exception
			' Closed here as well so that the partial file is flushed and released before the
			' error message appears.
			sw.Close()
			MessageBox.Show("An Error occured while writting data to material file. " & ex.Message)
		End Try
		
	End Sub
End Class
