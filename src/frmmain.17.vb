' Shows reference and help text for the main form and computes a dispersive microstrip impedance
' for a trial width. The References handler picks its text by the shared designtype string, builds
' it in the shared summary field with lfcr breaks, and writes it to txtoutput; Help builds fixed
' text the same way. About and the datasheet item show a version box or ask the operating system
' to open a web page. microstripmwijavasynthesiscalc parses the input boxes into shared fields,
' normalises thickness and width to the substrate, and combines Z01java, Eejava and
' KandJmodelPjava into a value it leaves in z.
Imports System.Math
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form


#Region "Menu-about"
    Private Sub ReferencesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReferencesToolStripMenuItem.Click
        Try

            lbloutputdesc.Text = "References"

            ' designtype is compared against each literal below in turn; the first equal string
            ' wins and the rest are skipped.
            Select Case designtype
                Case "cbcpw"

                    ' Each case clears the output first and hides the field label and advanced
                    ' button, because those controls belong to other output and would sit beside
                    ' unrelated reference text.
                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False

                    summary = ""
                    ' Pieces ending in lfcr start a new line, and a doubled lfcr leaves a blank
                    ' line between paragraphs.
                    summary = summary & "References for Conductor Backed Coplanar Waveguide Calcuations:" & lfcr & lfcr
                    summary = summary & "The GS notation on the cross-section picture is the Ground " & lfcr
                    summary = summary & "Separation from ground plane-to-Ground plane and is reference only." & lfcr & lfcr
                    summary = summary & "Impedance is calculated by closed form equations derived by" & lfcr
                    summary = summary & "conformal mapping techniques." & lfcr & lfcr
                    summary = summary & "Coplanar structures are very sensitive to geometry variations," & lfcr
                    summary = summary & "so multiple equations are used to derive impedance based on" & lfcr
                    summary = summary & "geometry definitions of the circuit to be modeled." & lfcr & lfcr
                    summary = summary & "There are seven geometry catagories considered for impedance" & lfcr
                    summary = summary & "formula calculations and they are:  0<= s/h < 0.25, " & lfcr
                    summary = summary & "0.25 = s/h < 0.5, s/h >= 0.5, 0<= w/w+2s < 0.33, " & lfcr
                    summary = summary & "0.33 = w/w+2s < 0.4, 0.4 = w/w+2s < 0.5 and w/w+2s >=0.5. " & lfcr
                    summary = summary & "Depending on the geometric catagory, this will determine " & lfcr
                    summary = summary & "which closed form equations will be used for the electrical" & lfcr
                    summary = summary & "calculations." & lfcr & lfcr
                    summary = summary & "A quasi-static TEM mode is assumed to propagate and calcuations" & lfcr
                    summary = summary & "are done to derive:capacaitance, effective dielectric constant," & lfcr
                    summary = summary & "phase velocity and finally impedance.  These equations are " & lfcr
                    summary = summary & "from:  Rainee N. Simons, 'Coplanar Waveguide Circuits, " & lfcr
                    summary = summary & "Components, and Systems', Wiley-Interscience, 2001. " & lfcr & lfcr
                    summary = summary & "This model assumes optimum ground via placement" & lfcr & lfcr
                    ' These four pieces carry no lfcr, so they join into one long paragraph and
                    ' the text box wraps it; each piece ends with a space so the words do not run
                    ' together.
                    summary = summary & "IT IS CRITICAL, that proper via location is made between the bottom ground plane and the top ground planes.  This "
                    summary = summary & "will have a major impact on the real characteristic impedance and losses.  The via's should be placed as close as possble "
                    summary = summary & "to the gap between the signal conductor and the ground planes on the top layer.  Also the spacing between the "
                    summary = summary & "via's should be less than 1/4 wavelength and ideally 1/10 wavelength apart. " & lfcr & lfcr
                    summary = summary & "For more information please refer to a white paper: " & lfcr & lfcr
                    summary = summary & "Southwest Microwave, Inc, 'Optimizing Test Boards for 50 GHz End Launch Connectors:  Grounded Coplanar Launches "
                    summary = summary & "and Through Lines on 30 mil Taltario RO4350 with Comparison to Microstrip', Bill Rosas, 2007" & lfcr & lfcr
                    summary = summary & "For more information please click on Information, Technical Information and Coplanar"
                Case "microcmwi"

                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False


                    summary = ""
                    summary = summary & "References for Microstrip Calcuations:" & lfcr & lfcr
                    summary = summary & "Microstrip transmission line calculations are  from Hammerstad" & lfcr
                    summary = summary & "and Jenson, 1980 IEEE MTT-S International Symposium Digest," & lfcr
                    summary = summary & "May 1980, Washington, D.C., IEEE catalog # 80CH1545-3MTT." & lfcr
                    summary = summary & "This also uses the dispersion model of Kirschning and R.H." & lfcr
                    summary = summary & "Jansen, Electronics Letters, 1982 March 18, Vol. 18, No. 6 " & lfcr
                    summary = summary & "pp 272-273,which was found better than that in H and J by S. " & lfcr
                    summary = summary & "Deibele and J.B. Beyer, IEEE Trans MTT, Vol. MTT-35, No. 5, 1987 " & lfcr
                    summary = summary & "May, pp 535-538.  Single open end fringing length extrension is from" & lfcr
                    summary = summary & "Hammerstad & Bekkadal, 'A Microstrip Handbook', ELAB report," & lfcr
                    summary = summary & "STF 44 A74169, N7034, U/Trondheim-NTH, Norway, 1975 or eq. 5.6" & lfcr
                    summary = summary & "in T. Edwards, 2nd ed., 'Foundations for Microstirp Design'," & lfcr
                    summary = summary & "Wiley, 1992." & lfcr & lfcr
                    summary = summary & "For more information please click on Information, Technical Information and Microstrip"
                Case "stripcmwi"


                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False


                    summary = ""
                    summary = summary & "References for Stripline Calcuations:" & lfcr & lfcr
                    summary = summary & "Stripline  Zo calculation is based on S. B. Cohn, IEEE Trans" & lfcr
                    summary = summary & "MTT, Mar,1955  &  Jul  1954 with narrow line case from " & lfcr
                    summary = summary & "J.F.White, Semiconductor,Control,  Artech  House, 1977," & lfcr
                    summary = summary & "pp 521-2. Single open  end  fringing  length, extension" & lfcr
                    summary = summary & "is from IPC 2.5.5.5 [3] based on H.M.Altschuler & A.A.Oliner," & lfcr
                    summary = summary & "IRE(), Trans MTT-8, May 1960,p 328." & lfcr & lfcr
                    summary = summary & "The  offset stripline calculations are based on formulas in" & lfcr
                    summary = summary & "'Stripline, Circuit Design, Harlan Howe, Jr., Artech House, Inc," & lfcr
                    summary = summary & "1982: Printing, pages, 36-41." & lfcr & lfcr
                    summary = summary & "For more information please click on Information, Technical Information and Stripline"
                Case "stripcomp"
                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False

                    summary = ""
                    summary = summary & "References for Stripline Calcuations:" & lfcr & lfcr
                    summary = summary & "Stripline  Zo calculation is based on S. B. Cohn, IEEE Trans" & lfcr
                    summary = summary & "MTT, Mar,1955  &  Jul  1954 with narrow line case from " & lfcr
                    summary = summary & "J.F.White, Semiconductor,Control,  Artech  House, 1977," & lfcr
                    summary = summary & "pp 521-2. Single open  end  fringing  length, extension" & lfcr
                    summary = summary & "is from IPC 2.5.5.5 [3] based on H.M.Altschuler & A.A.Oliner," & lfcr
                    summary = summary & "IRE(), Trans MTT-8, May 1960,p 328." & lfcr & lfcr
                    summary = summary & "The  offset stripline calculations are based on formulas in" & lfcr
                    summary = summary & "'Stripline, Circuit Design', Harlan Howe, Jr., Artech House, Inc," & lfcr
                    summary = summary & "1982: Printing, pages, 36-41." & lfcr
                    summary = summary & "The composite dielectric constant and dissipation factor is" & lfcr
                    summary = summary & "assuming a layered parallel plate material capacitance and is" & lfcr
                    summary = summary & "from 'Transmission Line Design Handbook', Brian C. Wadell," & lfcr
                    summary = summary & "Artech, House, Inc, 1991, pages " & lfcr & lfcr
                    summary = summary & "For more information please click on Information, Technical Information and Stripline"
                Case "stripoffset"

                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False

                    summary = ""
                    summary = summary & "References for Offset Stripline Calcuations:" & lfcr & lfcr
                    summary = summary & "The  offset stripline calculations are based on formulas in" & lfcr
                    summary = summary & "'Stripline, Circuit Design, Harlan Howe, Jr., Artech House, Inc," & lfcr
                    summary = summary & "1982: Printing, pages, 36-41." & lfcr
                    summary = summary & "The composite dielectric constant and dissipation factor is" & lfcr
                    summary = summary & "assuming a layered parallel plate material capacitance and is" & lfcr
                    summary = summary & "from 'Transmission Line Design Handbook', Brian C. Wadell," & lfcr
                    summary = summary & "Artech, House, Inc, 1991, pages " & lfcr & lfcr
                    summary = summary & "For more information please click on Information, Technical Information and Stripline"
                Case "cpw"

                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False

                    summary = ""
                    summary = summary & "References for Coplanar Calcuations:" & lfcr & lfcr
                    summary = summary & "The GS notation on the cross-section picture is the Ground " & lfcr
                    summary = summary & "Separation from ground plane-to-Ground plane and is reference only." & lfcr & lfcr
                    summary = summary & "This uses closed form equations from:  Rainee N. Simons," & lfcr
                    summary = summary & "'Coplanar Waveguide Circuits, Components, and Systems'," & lfcr
                    summary = summary & "Wiley-Interscience, 2001. pp 12-17."
                ' This case stops after the via guidance with no closing pointer to the
                ' Information menu, unlike the other grounded coplanar case above.
                Case "eccbcpw"

                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False


                    summary = ""
                    summary = summary & "References for Edge Coupled Coplanar Calcuations:" & lfcr & lfcr
                    summary = summary & "This uses closed form equations from:  Rainee N. Simons," & lfcr
                    summary = summary & "'Coplanar Waveguide Circuits, Components, and Systems'," & lfcr
                    summary = summary & "Wiley-Interscience, 2001, pages 190 - 193" & lfcr & lfcr
                    summary = summary & "This model assumes optimum ground via placement" & lfcr & lfcr
                    summary = summary & "IT IS CRITICAL, that proper via location is made between the bottom ground plane and the top ground planes.  This "
                    summary = summary & "will have a major impact on the real characteristic impedance and losses.  The via's should be placed as close as possble "
                    summary = summary & "to the gap between the signal conductor and the ground planes on the top layer.  Also the spacing between the "
                    summary = summary & "via's should be less than 1/4 wavelength and ideally 1/10 wavelength apart. " & lfcr & lfcr
                    summary = summary & "For more information please refer to a white paper: " & lfcr & lfcr
                    summary = summary & "Southwest Microwave, Inc, 'Optimizing Test Boards for 50 GHz End Launch Connectors:  Grounded Coplanar Launches "
                    summary = summary & "and Through Lines on 30 mil Taltario RO4350 with Comparison to Microstrip', Bill Rosas, 2007" & lfcr & lfcr

                Case "stripedge"
                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False
                    summary = ""
                    summary = summary & "References for Edge Coupled Stripline" & lfcr & lfcr

                    summary = summary & "S.B.Cohn, Shielded Coupled-Strip Transmission Line, IRE" & lfcr
                    summary = summary & "Trans. MTT Oct 1955, pg 29-38. G. L. Matthaei, L. Young" & lfcr
                    summary = summary & " and e. M. T. Jones, Microwave Filters, Impedance-Matching" & lfcr
                    summary = summary & "Networks and Coupling Structures, pp174 and also TR1422" & lfcr & lfcr
                    summary = summary & "For more information please click on Information, Technical Information and Stripline"
                Case "microedge"
                    txtoutput.Text = ""
                    lblfield.Visible = False
                    cmdfieldadvanced.Visible = False
                    summary = ""
                    summary = summary & "References for Edge Coupled Microstrip" & lfcr & lfcr
                    summary = summary & "Brian C. Wadell, Transmission Line Design Handbook," & lfcr
                    summary = summary & "1991 Artech House Inc, pg 199-207 and Kirschning, Manford" & lfcr
                    summary = summary & "and Rolf H. Jansen, Accurate Wide-Range Design Equations" & lfcr
                    summary = summary & "for the Frequency-Dependent Characteristic Parallel" & lfcr
                    summary = summary & "Coupled Microstrip Lines-I: IEEE Transactions on Microwave" & lfcr
                    summary = summary & "Theory and Techniques, Vol. MTT-32, No.1, January 1984," & lfcr
                    summary = summary & "pp83-90." & lfcr
                ' Unlike the earlier cases, this one and stripbroad leave lblfield and
                ' cmdfieldadvanced as they were, so they stay visible if a previous calculation
                ' showed them.
                Case "microcmwicovered"
                    txtoutput.Text = ""
                    summary = ""
                    summary = summary & "References for Covered, Buried Microstrip" & lfcr & lfcr
                    summary = summary & "Brian C. Wadell, 'Transmission Line Design Handbook'," & lfcr
                    summary = summary & "1991 Artech House Inc, pg 113-117 and Itoh, Tatso, and" & lfcr
                    summary = summary & "Raj Mittra, 'A Technique for Computing Dispersion " & lfcr
                    summary = summary & "Characteristics of Shielded Microstrip Lines', IEEE " & lfcr
                    summary = summary & "Transactions on Microwave Theory and Techniques, Vol." & lfcr
                    summary = summary & "MTT-22, No. 10, October 1974, pp 896-898." & lfcr

                Case "stripbroad"
                    txtoutput.Text = ""
                    summary = ""
                    summary = summary & "References for Broadside Coupled Stripline" & lfcr & lfcr
                    summary = summary & "S.B. Cohn, Characteristic Impedance for Broadside-Coupled Strip Transmission Line, IRE Trans. MTT, Vol MTT-8, Nov. 1960, pp 633-637" & lfcr & lfcr
                    summary = summary & "S.B. Cohn, Shielded Coupled-Strip Transmission Line, IRE Trans. MTT, Oct. 1955, pp 29-38" & lfcr & lfcr
                    summary = summary & "For more information please click on Information, Technical Information and Broadside Stripline"
            End Select
            ' The single write to the output box for every case, so the text appears in one
            ' assignment rather than growing piece by piece.
            txtoutput.Text = summary


        Catch ex As Exception
            ' Any exception raised while building or showing the text lands here; the message is
            ' shown and the output box keeps whatever it held.
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the general usage text, which does not depend on designtype, and shows it in the
    ''' output box. Most pieces begin with two spaces instead of ending with one, so sentences stay
    ''' separated when the pieces are joined.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Try
            lbloutputdesc.Text = "Help"
            ' Cleared first so no earlier reference text is prefixed to the help.
            summary = ""

            summary = summary & "The cross-section view of the circuit is shown in the main drawing."
            summary = summary & "  The type of circuit is labeled beneath the drawing.  A different "
            summary = summary & "type of circuit can be selected from the Design Type menu option." & lfcr & lfcr
            summary = summary & "The details of the circuit should be entered in the appropriate text windows."
            summary = summary & "  The circuit details would be the conductor width, substrate thickness, etc. "
            summary = summary & "  Then the type of circuit materials should be selected from the material list window."
            summary = summary & "  If the cursor is floated over a material in the list, more information will be shown."
            summary = summary & "  Once the material is selected, then the choice of substrate thickness that can be found "
            summary = summary & "in the thickness dropdown window will be the standard offerings for that particular material.  A"
            summary = summary & " different substrate thickness can be typed into the substrate thickness window, if desired."
            summary = summary & "  The same is true for the available types of copper thickness for the specific type of  "
            summary = summary & "material that is chosen.  When the copper thickness is chosen, the copper surface roughness "
            summary = summary & " that is associated with that type of material will be loaded into the copper roughness window."
            summary = summary & "  The copper thickness and roughness can also be manually typed into the text windows. "
            summary = summary & "  When a copper thickness is selected, such as 1/2oz copper, the real life copper thickness "
            summary = summary & "will be shown in the copper thickness window.  In the case of 1/2oz copper, the nominal thickness "
            summary = summary & "is 0.7mils, however due to printed circuit board fabrication a more realistic number of 0.6mil "
            summary = summary & "will be used." & lfcr & lfcr
            summary = summary & "Once the desired material is selected, then the dielectric constant (dk) of that material "
            summary = summary & "is loaded into the dk text window.  The same is true for the dissipation factor (df) and the "
            summary = summary & "thermal conductivity of the substrate material.  Any of these numbers can be changed by the user.  " & lfcr & lfcr
            summary = summary & "The frequency of operation can then be entered in the text box for frequency, as well as the "
            summary = summary & "physical length of the circuit in the length window.  With all of the circuit information entered, then "
            summary = summary & "the user can press the Calculate button to generate transmission line information for that particular "
            summary = summary & "circuit model.  " & lfcr & lfcr
            ' The pieces from here to the next lfcr pair form one paragraph; no line breaks are
            ' inserted inside it, and the text box wraps it.
            summary = summary & "The circuit calculation default is Analytical, which means that the program will generate the impedance "
            summary = summary & "and other electrical information based on the circuit paramters that were inputted.  There are options "
            summary = summary & "to calculate using Synthesis and that will use the desired impedance input and some circuit details to "
            summary = summary & "generate the desired circuit geometry.  An example would be to use Synthesis Width to find the conductor"
            summary = summary & " width for a microstrip circuit, where the substrate thickness, copper thickness, dk and df are given.  "
            summary = summary & "Some types of circuits will have the ability to perform the synthesis calculations and some will not.  "
            summary = summary & "In general, the user will receive more information from the analytical models than the synthesis models."
            summary = summary & "  So the user may want to use the synthesis models to get the correct circuit geometry and then use that "
            summary = summary & "geometry in the analytical mode to get more information on the circuit.  "
            summary = summary & " Also the synthesis routines can be unstable for some contructions and the analytical procedures are "
            summary = summary & "safer for a more accurate model." & lfcr & lfcr
            summary = summary & "Some circuit models have the ability to generate a table of information of Losses vs. Frequency.  This can"
            summary = summary & " only be done in the Analytical mode.  Under the label of Generate Table there is a dropdown box where the "
            summary = summary & " option to model over a frequency range is given.  Just below the dropdown box are two windows where the user"
            summary = summary & " can input the range of frequencies to evaluate.  The resulting information will be shown in the main window and "
            summary = summary & " under the rest of the model information.  The information that is displayed in the main window can be cut & paste "
            summary = summary & "from this program and into many other windows based software." & lfcr & lfcr
            summary = summary & "If the user is interested in how the model information is generated, there are references given under the "
            summary = summary & "Information menu.  Click on the Information menu and then References.  The references will be shown in the "
            summary = summary & "main window for the particular circuit Design Type that is currently selected.  Also under the Information "
            summary = summary & "menu is the Material Datasheets option.  If this is chosen, the user will have their web browser "
            summary = summary & "automatically go to the Taltario Webpage that has the datasheets and most current information for the Taltario "
            summary = summary & " high frequency materials.  " & lfcr & lfcr
            summary = summary & "Every time this program starts, it will automatically check a server to see if there is an update to this "
            summary = summary & "program. If an update is found then the user will be notified that an update is available and they will have the "
            summary = summary & "option to download the latest version.  The user can also force a check for updates by going to the File "
            summary = summary & "menu and clicking on Check for Updates.  Once a new update has been downloaded, then a brief explaination "
            summary = summary & "of the new version will be given.  If there is no internet connection when a update check is attempted "
            summary = summary & "then an error notice may be shown, however the program should run correctly" & lfcr & lfcr
            summary = summary & "The dielectric constant values shown for the Taltario materials are accurate to the datasheets.  Due to a "
            summary = summary & "multitude of different test methods and their variations these numbers could vary when tested with a different "
            summary = summary & "test method.  Taltario Corporation tests our high frequency materials per IPC-TM-650.2.5.5.5.  "
            summary = summary & " Also with some circuit constructions and / or "
            summary = summary & "applications, the dielectric constant value may be slightly different than shown in this program.  In the case "
            summary = summary & "of the 4003, 4350 and 4450 materials, the dielectric constant values reported here are the 'Design' value.  These "
            summary = summary & "values should be used for a circuit design and there is a paper from Taltario Corporation that discusses these "
            summary = summary & "different dielectric constant values.  That paper is TR6006 and can be obtained upon request." & lfcr & lfcr
            summary = summary & "It is the intention of Taltario Corporation to add capabilities to this software "
            summary = summary & "and those capabilities will be implemented when the program recieves an update.  Also the update function "
            summary = summary & "allows Taltario Corporation to add new materials to the materials database as we bring them to the market." & lfcr & lfcr

            ' As with References, the whole text is assigned at once after it is fully built.
            txtoutput.Text = summary

        Catch ex As Exception
            ' Only string joining and one property set happen in the Try, so this path is reached
            ' only by a failure in those steps.
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Str gives a non-negative number a leading space, so the version appears after the colon with
    ''' two spaces. No Try wraps this handler, so an exception in it is not caught here.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MessageBox.Show("Taltario Corporation, MWI-2010 Transmission Line Modeling Software" & lfcr & lfcr & "Software revision: " & Str(fAppVersion), "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Process.Start with a web address hands it to the system's default handler, normally a
    ''' browser. If no handler exists or the start fails, the exception is caught and its message
    ''' shown instead of ending the program.
    ''' </summary>
    Private Sub MaterialDatasheetsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaterialDatasheetsToolStripMenuItem.Click
        Dim processDatasheet As System.Diagnostics.Process
        Try
            processDatasheet = System.Diagnostics.Process.Start("http://www.laminate-vendor.example/producttypes/2/High-Frequency-Laminates.aspx")
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

#End Region


#Region "Subroutines"

    ''' <summary>
    ''' Computes the microstrip impedance for one trial width, so a synthesis search can call it
    ''' repeatedly with different guesses. widthguess is taken in the same units as the width box
    ''' for the selected unit option. The input boxes are parsed again on every call, so a change
    ''' made between calls affects later guesses.
    ''' </summary>
    Public Function microstripmwijavasynthesiscalc(ByVal widthguess As Double) As Double
        Try
            ' All locals start at zero; the ones set only inside a branch keep a defined value
            ' whichever branch runs.
            Dim w, er, h, c, f, Kx As Double
            Dim zw, Zo, t_u As Double
            Dim w_eff, fn, T_eff As Double
            Dim enr, Z1, w1, deltal, dkdelec, fdisp As Double
            ' h holds the copper thickness, not the substrate thickness; the substrate thickness
            ' goes into d. Double.Parse throws on empty or non-numeric text, and the catch below
            ' passes that on unchanged.
            h = Double.Parse(txtcopper.Text)
            ' d, dk, freq and df are not locals, so every call overwrites shared state that other
            ' routines can read after this one returns.
            d = Double.Parse(cbosubstratethickness.Text)
            dk = Double.Parse(txtdk.Text)
            freq = Double.Parse(txtfreq.Text)
            df = Double.Parse(txtdf.Text)
            f = freq
            er = dk

            ' w1 keeps the un-normalised width, because the end-length formula below needs an
            ' absolute width as well as the ratio w.
            w1 = widthguess

            'normalise copper thickness and width to the dielectric thickness
            If optenglish.Checked = True Then
                ' With the English option the entered values are divided by d directly, so copper
                ' thickness and width become fractions of the substrate thickness. For d = 20,
                ' copper 0.6 and width 44: h = 0.03 and w = 2.2.
                h = h / d 'Convert copper thickness to relative thickness
                w = w1 / d 'Convert width to relative width
                ' c is 25.4 times the substrate thickness; for d = 20 it is 508. Only the product
                ' f * c reaches the dispersion model, and c = 0 selects the static branch below.
                c = 25.4 * d
            Else
                ' The metric branch scales copper by 39.37/1000000 and substrate and width by
                ' 39.37/1000 before normalising. The shared field d is overwritten with the scaled
                ' value, so after a metric call it no longer matches the text in the thickness
                ' box.
                h = h * 39.37 / 1000000 'Convert copper thickness to mils
                d = d * 39.37 / 1000 'Convert dielectric thickness to mils
                w1 = w1 * 39.37 / 1000 'Convert width to mils
                h = h / d
                w = w1 / d
                c = d * 25.4
            End If

            ' Zero or negative copper thickness skips the thickness correction. This also keeps h
            ' out of the divisor in the formula below, which would otherwise be zero.
            If h <= 0 Then 'No copper thickness
                t_u = w
            Else
                ' Widens the strip to account for copper thickness; the log term is positive for
                ' positive h, so t_u exceeds w. Tanh(...)^2 squares the tanh result. For h = 0.03
                ' and w = 2.2: sqrt(14.34) = 3.79, tanh squared is about 1, 10.873/0.03 * 1 =
                ' 362.4, Log(363.4) = 5.90, times 0.03/PI = 0.0563, so t_u = 2.256.
                t_u = w + (h / PI) * Log(1 + ((10.87312731383618 / h) * Tanh(Sqrt(6.517 * w)) ^ 2))
            End If

            'calculate effective width:
            w_eff = w + (1 + (1 / Cosh(Sqrt(er - 1)))) * (t_u - w) / 2

            'calculate impedance:
            zw = Z01java(w_eff)
            'Efffecitive Permitivity
            enr = Eejava(w_eff, er)
            'Zo=Zl/sqrt(Eer)
            Zo = zw / Sqrt(enr)

            ' For er of 1 or more, the sech factor in the width step above is at most 1, so w_eff
            ' lies between w and t_u. At er = 1 it equals t_u, which makes Z1 equal zw.
            Z1 = Z01java(t_u)    'Impedance of line with the thickness-corrected width
            ' fn rescales the effective permittivity from Eejava by the squared ratio of the two
            ' impedances. It is the static value that the dispersion step below starts from.
            fn = enr * (Z1 / zw) ^ 2

            ' Zero frequency, or a zero substrate thickness that makes c zero, gives the static
            ' case: permittivity fn and impedance Zo, with no call to the dispersion model. Any
            ' nonzero frequency, including a negative one, goes to the dispersive branch.
            If f = 0 Or c = 0 Then
                dkdelec = fn
                Kx = Zo
            Else
                ' The value from KandJmodelPjava only enters through 1 + fdisp. When fdisp is 0,
                ' dkdelec equals fn, and as fdisp grows dkdelec moves toward er. For er = 3.66, fn
                ' = 2.8 and fdisp = 0.5: 3.66 - 0.86/1.5 = 3.087.
                fdisp = KandJmodelPjava(f * c, w, er, 1, 1)
                dkdelec = er - ((er - fn) / (1 + fdisp))
                ' Scales the static impedance by the change in permittivity. With Zo = 50, fn =
                ' 2.8 and dkdelec = 3.087: sqrt(0.907) = 0.952, 2.087/1.8 = 1.159, so Kx = 55.2.
                ' If fn equals 1, the divisor is zero and Kx becomes infinite or NaN instead of
                ' raising an error.
                Kx = Zo * Sqrt(fn / dkdelec) * (dkdelec - 1) / (fn - 1)
            End If

            ' Called as a statement, so any result it produces must be passed through shared state
            ' rather than back to this function.
            attenuationmwijava(dkdelec)

            ' The guard keeps a zero frequency out of the divisor; a negative frequency also falls
            ' to the zero branch.
            If f > 0 Then
                ' For f = 10 and dkdelec = 3.087: sqrt gives 1.757, so T_eff = 0.299792/17.57 =
                ' 0.0171.
                T_eff = 0.299792 / (f * Sqrt(dkdelec))
            Else
                T_eff = 0.0
            End If

            ' Open-end extension from both the absolute width w1 and the ratio w. w appears in the
            ' divisor, so a zero width gives a zero divisor. For w1 = 44, w = 2.2 and fn = 2.8:
            ' 0.412*44*3.1*2.462 = 138.4 over 3.013*2.542*2.2 = 16.85, giving about 8.2.
            deltal = 0.412 * w1 * (fn + 0.3) * (w + 0.262) / ((w + 0.813) * (fn - 0.258) * w)
            ' The computed impedance reaches the caller through z, which is not a local, so the
            ' caller reads z after each call to compare it with the target impedance.
            z = Kx

        Catch ex As Exception
            ' Any parse or math exception ends here; fields after the failing step are not
            ' updated. The synthesis that calls this shows the message once and stops its search.
            Throw
        End Try

    End Function


#End Region

End Class
