' Shows the software license and, on first run, collects registration details before the main form
' opens. Load builds the license text into txtlicense and checks for ./license.txt, which serves
' only as a marker: if it exists, the agreement counts as already accepted and the choice controls
' are locked. On first run the user must check an option to enable OK, and OK then reveals the
' registration group, whose button the three name-field handlers enable. The registration button
' writes the marker file, hides this form and shows a new frmmain, so later loads skip
' registration.
Imports System.Windows.Forms
Imports System.IO

Public Class frmlicense
    ''' <summary>
    ''' Carriage return plus line feed, the pair a multi-line Windows Forms TextBox needs to start a
    ''' new line.
    ''' </summary>
    Public lfcr As String = Chr(13) & Chr(10)
    ''' <summary>
    ''' Holds the full license text once Load has run; it is public, so other code can read the
    ''' assembled agreement.
    ''' </summary>
    Public licenseagree As String

    Private Sub frmlicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim isxbusy As Boolean = False
            Dim isxshowbmp As Integer = 0
            ' This is a plain assignment rather than an append, so each Load starts the text
            ' afresh. A double lfcr ends a section with a blank line, and a single lfcr breaks a
            ' line inside a section.
            licenseagree = "Software License" & lfcr & lfcr
            licenseagree = licenseagree & "This license governs use of the accompanying software. If you use the software, you accept this license. If you do not accept the license, do not use the" & lfcr
            licenseagree = licenseagree & "software." & lfcr & lfcr
            licenseagree = licenseagree & "NOTICE TO USER: PLEASE READ THIS CONTRACT CAREFULLY. BY USING ALL OR ANY PORTION OF THE ____________ SOFTWARE" & lfcr
            licenseagree = licenseagree & "(""SOFTWARE"") YOU ACCEPT ALL THE TERMS AND CONDITIONS OF THIS AGREEMENT, INCLUDING, IN PARTICULAR THE LIMITATIONS" & lfcr
            licenseagree = licenseagree & "ON: USE CONTAINED IN SECTION 2; TRANSFERABILITY IN SECTION 4; WARRANTY IN SECTION 6; AND LIABILITY IN SECTION 7. YOU AGREE" & lfcr
            licenseagree = licenseagree & "AGREE THAT THIS AGREEMENT IS ENFORCEABLE LIKE ANY WRITTEN NEGOTIATED AGREEMENT SIGNED BY YOU. " & lfcr & lfcr
            licenseagree = licenseagree & "______________ is designed and programmed by Taltario Corporation. Taltario Corporation owns all intellectual property in the Software. Taltario Corporation permits you to Use the Software only in accordance with the terms of this Agreement. " & lfcr & lfcr

            licenseagree = licenseagree & "1. Definitions" & lfcr
            ' The definition pieces from here onward end without lfcr, so they run together as one
            ' paragraph until the double lfcr that closes the section.
            licenseagree = licenseagree & """Software"" means (a) all of the contents of the files or other media with which this Agreement is provided, including but not limited to (i) Taltario Corporation or third party computer information or software; (ii) related explanatory written materials or files ("
            licenseagree = licenseagree & """Documentation""); and (iii) fonts; and (b) upgrades, modified versions, updates, additions, and copies of the Software, if any, licensed to you by Taltario Corporation (collectively, "
            licenseagree = licenseagree & """Updates""). ""Use"" or ""Using"" means to access, install, download, copy or otherwise benefit from using the functionality of the Software in accordance with the Purpose and Documentation. "
            licenseagree = licenseagree & """Computer"" means an electronic device that accepts information in digital or similar form and manipulates it for a specific result based on a sequence of instructions. "
            licenseagree = licenseagree & """Taltario"" means Taltario Corporation, 100 Example Road, Anytown, Connecticut, 00000." & lfcr & lfcr

            licenseagree = licenseagree & "2. Software License" & lfcr
            licenseagree = licenseagree & "As long as you comply with the terms of this Software License Agreement (this "
            licenseagree = licenseagree & """Agreement""), Taltario grants to you a non-exclusive license to Use the Software for the purposes described herein." & lfcr

            licenseagree = licenseagree & "2.1 Use and Purpose. USE: You may install and Use a copy of the Software on your compatible computer.  PURPOSE: The Software is licensed and distributed for the purpose of selecting a Taltario product for particular applications." & lfcr
            licenseagree = licenseagree & "2.2 No Modification. You may not alter, disassemble, decompile reverse-engineer or modify the Software or any portion thereof, or create a new installer for the Software. You are not authorized to integrate or use the Software with any other software, plug-in or enhancement." & lfcr & lfcr

            licenseagree = licenseagree & "3. Intellectual Property Ownership, Copyright Protection" & lfcr
            licenseagree = licenseagree & "The Software and any authorized copies that you make are the intellectual property of and are owned by Taltario. The Software is protected by law, including without limitation the copyright laws of the United States and other countries, and by international treaty provisions. Except as expressly stated herein, this Agreement does not grant you any intellectual property rights in the Software and all rights not expressly granted are reserved by Taltario.  This license does not grant you any rights to use Taltario’s name, logo, or trademarks." & lfcr & lfcr

            licenseagree = licenseagree & "4. Restrictions" & lfcr
            licenseagree = licenseagree & "4.1 Notices. You shall not copy the Software. New installation is required for any device you would like to use the Software on." & lfcr
            licenseagree = licenseagree & "4.2 No Modifications. You shall not modify, adapt or translate the Software. You shall not reverse engineer, decompile, disassemble or otherwise attempt to discover the source code of the Software." & lfcr & lfcr

            licenseagree = licenseagree & "5. Updates" & lfcr
            licenseagree = licenseagree & "If the Software is an Update to a previous version of the Software, you must possess a valid license to such previous version in order to use such Update. All Updates are provided to you on a license exchange basis. You agree that by Using an Update you voluntarily terminate your right to use any previous version of the Software. As an exception, you may continue to Use previous versions of the Software on your Computer after you Use the Update only to assist you in the transition to the Update, provided that: (a) the Update and the previous versions are installed on the same computer; (b) the previous versions or copies thereof are not transferred to another party or Computer unless all copies of the Update are also transferred to such party or Computer; and (c) you acknowledge that any obligation Taltario may have to support the previous versions of the Software may be ended upon availability of the Update." & lfcr & lfcr

            licenseagree = licenseagree & "6. No Warranty" & lfcr
            ' This piece ends with the quoted AS IS and no line break, so the next piece continues
            ' the same sentence.
            licenseagree = licenseagree & "The Software is being delivered to you ""AS IS"""
            licenseagree = licenseagree & " and Taltario makes no warranty as to its use or performance. TALTARIO DOES NOT AND CANNOT WARRANT THE PERFORMANCE OR RESULTS YOU MAY OBTAIN BY USING THE SOFTWARE, INCLUDING ANY TESTING VERSIONS. EXCEPT FOR ANY WARRANTY, CONDITION, REPRESENTATION OR TERM TO THE EXTENT TO WHICH THE SAME CANNOT OR MAY NOT BE EXCLUDED OR LIMITED BY LAW APPLICABLE TO YOU IN YOUR JURISDICTION, TALTARIO MAKES NO WARRANTIES, CONDITIONS, REPRESENTATIONS, OR TERMS (EXPRESS OR IMPLIED WHETHER BY STATUTE, COMMON LAW, CUSTOM, USAGE OR OTHERWISE) AS TO ANY MATTER INCLUDING WITHOUT LIMITATION NONINFRINGEMENT OF THIRD PARTY RIGHTS, MERCHANTABILITY, INTEGRATION, SATISFACTORY QUALITY, OR FITNESS FOR ANY PARTICULAR PURPOSE. IN NO EVENT SHALL TALTARIO BE LIABLE TO THE USER FOR ANY DAMAGES ARISING FROM USE OF OR INABILITY TO USE THE FILES, INCLUDING ANY DAMAGES AS A RESULT OF VIRUS INFECTION OR OTHER CONTAMINATION, INCLUDING ANY LOST PROFITS, LOST SAVINGS, OR OTHER INCIDENTAL OR CONSEQUENTIAL DAMAGES, EVEN IF TALTARIO HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGES, OR FOR ANY CLAIM BY ANOTHER PARTY.  The provisions of Section 6 and Section 7 shall survive the termination of this Agreement, howsoever caused, but this shall not imply or create any continued right to Use the Software after termination of this Agreement." & lfcr & lfcr

            licenseagree = licenseagree & "7. Limitation of Liability" & lfcr
            licenseagree = licenseagree & "IN NO EVENT WILL TALTARIO BE LIABLE TO YOU FOR ANY DAMAGES, CLAIMS OR COSTS WHATSOEVER OR ANY CONSEQUENTIAL, INDIRECT, INCIDENTAL DAMAGES, OR ANY LOST PROFITS OR LOST SAVINGS, EVEN IF A TALTARIO REPRESENTATIVE HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH LOSS, DAMAGES, CLAIMS OR COSTS OR FOR ANY CLAIM BY ANY THIRD PARTY. THE FOREGOING LIMITATIONS AND EXCLUSIONS APPLY TO THE EXTENT PERMITTED BY APPLICABLE LAW IN YOUR JURISDICTION. TALTARIO'S AGGREGATE LIABILITY UNDER OR IN CONNECTION WITH THIS AGREEMENT SHALL BE LIMITED TO THE AMOUNT PAID FOR THE SOFTWARE, IF ANY. " & lfcr & lfcr

            licenseagree = licenseagree & "8. Governing Law" & lfcr
            licenseagree = licenseagree & "This Agreement and any operating rules for the _____________ established by Taltario constitute the entire agreement between us with respect to the subject matter hereof, and supersede all previous written or oral agreements between us with respect to such subject matter. This Agreement shall be construed in accordance with the laws of the State of Connecticut without regard to its conflict of laws rules. The Parties hereby irrevocably submit to the exclusive jurisdiction of the federal courts of the United States located in Connecticut and the state courts of Connecticut with regard to any action, suit, proceeding, claim or counterclaim initiated under this Agreement. No waiver by either party of any breach or default hereunder shall be deemed to be a waiver of any preceding or subsequent breach or default. This Agreement will not be governed by the conflict of law rules of any jurisdiction or the United Nations Convention on Contracts for the International Sale of Goods, the application of which is expressly excluded." & lfcr & lfcr

            licenseagree = licenseagree & "9. General Provisions" & lfcr
            licenseagree = licenseagree & "If any part of this Agreement is found void and unenforceable, it will not affect the validity of the balance of this Agreement, which shall remain valid and enforceable according to its terms. This Agreement shall not prejudice the statutory rights of any party dealing as a consumer. This Agreement may only be modified by a writing signed by an authorized officer of Taltario. Updates may be licensed to you by Taltario with additional or different terms. This is the entire agreement between Taltario and you relating to the Software and it supersedes any prior representations, discussions, undertakings, communications or advertising relating to the Software" & lfcr & lfcr

            licenseagree = licenseagree & "Either Taltario or you may terminate this Agreement at any time. At the time of termination you must uninstall the Software from any device it was installed on by you or any authorized individual and/or organization whom you authorized to do so. " & lfcr & lfcr
            licenseagree = licenseagree & "If you have any questions regarding this Agreement or if you wish to request any information from Taltario please use the address and contact information included with this product to contact the Taltario office." & lfcr

            ' The text is assigned once, after it is fully built, so the box redraws a single time
            ' instead of once per appended piece.
            txtlicense.Text = licenseagree

            ' Focus goes to OK before the branch below may disable it on first run.
            cmdlicenseok.Select()

            ' The relative path resolves against the process's current directory, not the
            ' executable's folder. Starting the program from another directory therefore shows the
            ' first-run state again.
            If Not IO.File.Exists("./license.txt") Then
                ' First run: OK stays disabled until an agree option's CheckedChanged handler
                ' enables it, and registration stays hidden until OK is clicked.
                cmdlicenseok.Enabled = False
                grpregistration.Visible = False
                cmdregistrationok.Enabled = False
            Else
                ' Returning user: registration is never shown, and both options are locked so the
                ' recorded acceptance can't be changed.
                grpregistration.Visible = False
                optagree.Enabled = False
                ' Setting Checked here also raises optagree_CheckedChanged, which enables OK as
                ' well, before the next line sets it directly.
                optagree.Checked = True
                optdonotagree.Enabled = False
                cmdlicenseok.Enabled = True
            End If

        Catch ex As Exception
            ' Any exception while building the text or setting controls is reported, and the form
            ' is hidden rather than left half set up.
            MessageBox.Show("An Error occured while writting data to material file. " & ex.Message)
            Me.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' OK's enabled state follows this option: checking it enables the button, and unchecking it
    ''' disables the button.
    ''' </summary>
    Private Sub optagree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optagree.CheckedChanged
        If optagree.Checked Then
            cmdlicenseok.Enabled = True
        Else
            cmdlicenseok.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' OK follows this option's state in the same way, so either option being checked enables OK.
    ''' </summary>
    Private Sub optdonotagree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optdonotagree.CheckedChanged
        If optdonotagree.Checked Then
            cmdlicenseok.Enabled = True
        Else
            cmdlicenseok.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter fires when focus moves into the group. The button is disabled even if all three fields
    ''' already hold text, and it stays disabled until the next text change re-runs the checks
    ''' below.
    ''' </summary>
    Private Sub grpregistration_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpregistration.Enter
        cmdregistrationok.Enabled = False
    End Sub
    ''' <summary>
    ''' The button is enabled only when first, last and company names are all non-empty. If company
    ''' is empty while the other two are filled, it is disabled. If first or last is empty, nothing
    ''' changes, so the button keeps whatever state it had. For example, filling all three and then
    ''' clearing the first name leaves it enabled.
    ''' </summary>
    Private Sub txtfirstname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfirstname.TextChanged
        If txtfirstname.Text <> "" Then
            If txtlastname.Text <> "" Then
                If txtcompanyname.Text <> "" Then
                    cmdregistrationok.Enabled = True
                Else
                    cmdregistrationok.Enabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same three-field check as the first-name handler, run when the last name changes, with the
    ''' same gap: an empty first or last name leaves the button's state unchanged.
    ''' </summary>
    Private Sub txtlastname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtlastname.TextChanged
        If txtfirstname.Text <> "" Then
            If txtlastname.Text <> "" Then
                If txtcompanyname.Text <> "" Then
                    cmdregistrationok.Enabled = True
                Else
                    cmdregistrationok.Enabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same three-field check, run when the company name changes, so clearing the company name
    ''' while both names are filled disables the button.
    ''' </summary>
    Private Sub txtcompanyname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcompanyname.TextChanged
        If txtfirstname.Text <> "" Then
            If txtlastname.Text <> "" Then
                If txtcompanyname.Text <> "" Then
                    cmdregistrationok.Enabled = True
                Else
                    cmdregistrationok.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub cmdregistrationok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdregistrationok.Click
        ' StreamWriter creates the file or overwrites an existing one. It is opened before Try, so
        ' the Catch below covers only the write, the close and the form switch.
        Dim file As IO.TextWriter = New IO.StreamWriter("./license.txt")
        Try
            ' Only the file's existence is checked elsewhere, so its content, a single line break,
            ' carries no meaning.
            file.WriteLine("")
            ' Closing flushes and releases the file before the main form opens, so later
            ' File.Exists checks see it on disk.
            file.Close()
            Me.Hide()
            ' A fresh frmmain is created and shown each time, and this form stays hidden but is
            ' not closed.
            Dim frmmainobj As New frmmain
            frmmainobj.Show()

        Catch ex As Exception
            MessageBox.Show("An Error occured while writting data to material file. " & ex.Message)
            Me.Hide()
        End Try
        ' Hide runs here again after the Try or Catch has already hidden the form, and hiding an
        ' already hidden form changes nothing.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' On first run, OK moves the user on to registration. Once the marker file exists, OK simply
    ''' hides this form.
    ''' </summary>
    Private Sub cmdlicenseok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdlicenseok.Click
        Dim frmmainobj As New frmmain
        If Not IO.File.Exists("./license.txt") Then
            ' Revealing the group starts the registration step, and the button stays disabled
            ' until the name-field handlers find all three fields filled.
            grpregistration.Visible = True
            cmdregistrationok.Enabled = False
        Else
            ' The form is only hidden here, and nothing in this handler shows another form.
            Me.Hide()
        End If
    End Sub
End Class
