' Turns two measured tables, read from text files, into a value per frequency, fits a second value
' to each with a stepwise search, and shows and saves both; the rest of the partial form reacts to
' menu, label, combo and check clicks. The conversion clears and refills shared lists on every
' run, unwraps phases only when the wrapped option is checked, and reads its row range and
' starting guess from text boxes. The dielectric-layer menu handlers set designtype and which
' drawing and inputs are active, and the copper handler reads designtype to choose where the
' material name comes from. The copper handler also resets the copper choice once after
' materialchanged is set, then fills thickness and roughness.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads both .prn files and builds a measured value per row from the difference of the two
    ''' files' second columns. For each row from the start box to the end box it walks lsignal in
    ''' steps of delta until the calculation matches. It then writes a fixed-width summary to the
    ''' output box and a comma version to a text file. Any exception from file access, number
    ''' parsing or an index outside the parsed rows ends the run at the message in the Catch.
    ''' </summary>
    Private Sub cmdconvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdconvert.Click
        Dim ex As Exception
        ' The files and boxes are read inside the Try, so a missing .prn file or a bad number is
        ' reported by the handler at the end.
        Try
        Dim lines2inch As String()
        Dim lines6inch As String()
        Dim foundstartpoint, delta, lsignal As Double
        Dim counter2 As Integer
        Dim reader2inch As IO.TextReader = New IO.StreamReader("./2inchphase.prn")
        Dim dataslength As Integer
        Dim phase0, lengthdiff As Double
        Dim summary, summarycommatxt As String
        Dim calc, c As Double
        Dim counter As Integer
        Dim phaselengthdkcalc As Double
        Dim text2inch, text6inch As String
        ' Each file is closed before the next is opened, so a missing one leaves none open.
        text2inch = reader2inch.ReadToEnd()
        reader2inch.Close()
        Dim reader6inch As IO.TextReader = New IO.StreamReader("./6inchphase.prn")
        text6inch = reader6inch.ReadToEnd()
        reader6inch.Close()
        ' Opening a writer and closing it at once leaves phaselengthdk.txt present and empty.
        Dim wftemp As IO.TextWriter = New IO.StreamWriter("./phaselengthdk.txt")
        wftemp.Close()
        ' The lists hold only this run's rows.
        freqphaselengthdk.Clear()
        phaselengthdk2inch.Clear()
        phaselengthdk6inch.Clear()
        phaselengthdkresults.Clear()
        tempphaselengthdk.Clear()
        Dim wf As IO.TextWriter
        Dim rise, riseongoing As Boolean
        Dim wrapcalc As Double
        Dim alinedatascounter As Integer
        Dim echarray() As String
        Dim alinedatascounter2 As Integer
        Dim echarray6() As String
        Dim counter2a, counter2b, counter2c, counter2d, counter6a, counter6b, counter6c, loopsafetystopphaselengthdk As Integer
        ' CChar keeps only the first character of lfcr, so each file is split on that single
        ' character.
        lines2inch = text2inch.Split(CChar(lfcr))
        lines6inch = text6inch.Split(CChar(lfcr))
        ' Both files are walked with the 2-inch line count, so the 6-inch file must have at least
        ' as many lines, and its rows are paired with the 2-inch frequencies by position.
        dataslength = lines2inch.Length
        summary = ""
        lengthdiff = 0
        c = 299792458.0
        phase0 = 0
        foundstartpoint = 0
        ' Starting guess for the search; it is carried from one row to the next rather than reset.
        lsignal = Double.Parse(txtphaselengthdk.Text)
        delta = 0.001
        phaselengthdkcalc = 0
        ' Start and end are inclusive row indexes into the parsed lists; CInt rounds a fractional
        ' entry to the nearest integer, halves to even, and an index outside the rows ends in the
        ' Catch.
        counter = CInt(Double.Parse(txtphaselengthdkstartpoint.Text))
        counter2 = CInt(Double.Parse(txtphaselengthdkendpoint.Text))
        summarycommatxt = ""
        summary = "Freq (GHz)      Measured Effective Dk       Calculated Dk" & lfcr
        ' The length difference is entered in inches and divided by 39.37 to get metres, so 4 in
        ' becomes about 0.1016 m.
        lengthdiff = Double.Parse(txtphaselengthcondlengthdiff.Text)
        lengthdiff = lengthdiff / 39.37
            ' Pieces 0 and 1 are skipped and the last split piece is left out, so N pieces give
            ' N-3 rows; each kept line needs a frequency in field 0 and a value in field 1. Each
            ' row also gets a zero in the results and scratch lists so all lists match
            ' freqphaselengthdk in length, which the later index writes rely on.
            For alinedatascounter = 2 To dataslength - 2
                echarray = lines2inch(alinedatascounter).Split(","c)
                freqphaselengthdk.Add(Double.Parse(echarray(0)))
                phaselengthdk2inch.Add(Double.Parse(echarray(1)))
                phaselengthdkresults.Add(0)
                tempphaselengthdk.Add(0)
            Next
            For alinedatascounter2 = 2 To dataslength - 2
                echarray6 = lines6inch(alinedatascounter2).Split(","c)
                phaselengthdk6inch.Add(Double.Parse(echarray6(1)))
            Next
            'end of phaselengthdklines to array loading
            '************************************************************************************ LOOP1****************************
            'line-up rotations
            rise = False
            riseongoing = False
            wrapcalc = 0
            ' Only when the wrapped-phase option is checked are both phase lists turned into
            ' continuous phase, in place, with tempphaselengthdk as scratch; otherwise the raw
            ' values go straight to the difference step.
            If optmicrophasewrappedphase.Checked Then
                tempphaselengthdk(0) = phaselengthdk2inch(0)

                ' Before any rise is seen, a falling phase is copied as is; after one, each step
                ' that does not rise adds its difference to the running value, which gives the
                ' same total. An upward step is taken as a wrap: -170 followed by 175 gives
                ' wrapcalc = -((-170+180)+(180-175)) = -15, so the unwrapped phase falls 15
                ' degrees instead of jumping up 345.
                For counter2a = 1 To freqphaselengthdk.Count - 1
                    If phaselengthdk2inch(counter2a) < phaselengthdk2inch(counter2a - 1) And Not rise Then
                        tempphaselengthdk(counter2a) = phaselengthdk2inch(counter2a)
                    ElseIf phaselengthdk2inch(counter2a) > phaselengthdk2inch(counter2a - 1) Then
                        rise = True
                        riseongoing = True
                        wrapcalc = phaselengthdk2inch(counter2a - 1) + 180
                        wrapcalc = wrapcalc + (180 - phaselengthdk2inch(counter2a))
                        wrapcalc = wrapcalc * -1.0
                        tempphaselengthdk(counter2a) = wrapcalc + tempphaselengthdk(counter2a - 1)
                    ElseIf phaselengthdk2inch(counter2a) >= 0 And Not riseongoing Then
                        rise = True
                        tempphaselengthdk(counter2a) = (phaselengthdk2inch(counter2a) - phaselengthdk2inch(counter2a - 1)) _
                         + tempphaselengthdk(counter2a - 1)
                    ElseIf Not riseongoing Then
                        rise = True
                        tempphaselengthdk(counter2a) = (phaselengthdk2inch(counter2a) - phaselengthdk2inch(counter2a - 1)) _
                         + tempphaselengthdk(counter2a - 1)
                    End If
                    ' riseongoing is cleared at the end of every step, so it never carries into
                    ' the next row's tests.
                    riseongoing = False
                Next

                ' Copied back so the difference step reads the unwrapped 2-inch values.
                For counter2b = 0 To freqphaselengthdk.Count - 1
                    phaselengthdk2inch(counter2b) = tempphaselengthdk(counter2b)
                Next

                ' The scratch list is reset to zeros of the same length, and rise is cleared
                ' below, so the 6-inch pass starts fresh.
                tempphaselengthdk.Clear()
                For counter2c = 0 To freqphaselengthdk.Count - 1
                    tempphaselengthdk.Add(0.0)
                Next

                rise = False
                riseongoing = False
                tempphaselengthdk(0) = phaselengthdk6inch(0)
                ' Same unwrapping rules as the 2-inch pass, applied to the 6-inch phases.
                For counter2d = 1 To freqphaselengthdk.Count - 1
                    If phaselengthdk6inch(counter2d) < phaselengthdk6inch(counter2d - 1) And Not rise Then
                        tempphaselengthdk(counter2d) = phaselengthdk6inch(counter2d)
                    ElseIf phaselengthdk6inch(counter2d) > phaselengthdk6inch(counter2d - 1) Then
                        rise = True
                        riseongoing = True
                        wrapcalc = phaselengthdk6inch(counter2d - 1) + 180
                        wrapcalc = wrapcalc + (180 - phaselengthdk6inch(counter2d))
                        wrapcalc = wrapcalc * -1.0
                        tempphaselengthdk(counter2d) = wrapcalc + tempphaselengthdk(counter2d - 1)
                    ElseIf phaselengthdk6inch(counter2d) >= 0 And Not riseongoing Then
                        rise = True
                        tempphaselengthdk(counter2d) = (phaselengthdk6inch(counter2d) - phaselengthdk6inch(counter2d - 1)) + tempphaselengthdk(counter2d - 1)
                    ElseIf Not riseongoing Then
                        rise = True
                        tempphaselengthdk(counter2d) = (phaselengthdk6inch(counter2d) - phaselengthdk6inch(counter2d - 1)) + tempphaselengthdk(counter2d - 1)
                    End If
                    riseongoing = False
                Next

                For counter6a = 0 To freqphaselengthdk.Count - 1
                    phaselengthdk6inch(counter6a) = tempphaselengthdk(counter6a)
                Next
            End If
            'end of wrapped phase option
            If optmicrophasegroupdelay.Checked = False Then
                ' Phase mode: the 6-inch minus 2-inch difference in degrees is turned into radians
                ' and scaled by c over 2π times frequency times length difference, then squared.
                ' Example: 180 degrees at 1e9 Hz over 0.1016 m gives (π·c)/(2π·1e9·0.1016) ≈
                ' 1.475, squared ≈ 2.18. A zero frequency or length difference gives infinity or
                ' NaN, not an exception.
                For counter6b = 0 To freqphaselengthdk.Count - 1
                    phaselengthdkresults(counter6b) = phaselengthdk6inch(counter6b) - phaselengthdk2inch(counter6b)
                    phase0 = phaselengthdkresults(counter6b) * (Math.PI / 180) * c
                    foundstartpoint = 2 * Math.PI * freqphaselengthdk(counter6b) * lengthdiff
                    phaselengthdkresults(counter6b) = (phase0 / foundstartpoint) ^ 2
                Next
            Else
                ' Group-delay mode: the difference is multiplied by c and divided by the length
                ' difference, with no degree or frequency factor, then squared; a difference of
                ' 5e-10 over 0.1016 m gives about 2.18.
                For counter6c = 0 To freqphaselengthdk.Count - 1
                    phaselengthdkresults(counter6c) = phaselengthdk6inch(counter6c) - phaselengthdk2inch(counter6c)
                    phase0 = phaselengthdkresults(counter6c) * c
                    foundstartpoint = lengthdiff
                    phaselengthdkresults(counter6c) = (phase0 / foundstartpoint) ^ 2
                Next
            End If

            ' Each row's first comparison uses the calc left by the step before, here the start
            ' guess at the first frequency, so a row's first nudge can go either way before calc
            ' is recomputed at that row's frequency.
            calc = microstripmwijavasynthesisphaselengthdkcalc(lsignal, _
                                       freqphaselengthdk(0))
            ' Moves lsignal up by 0.001 when calc is below the measured value and down otherwise,
            ' which converges only if calc rises with lsignal. A row stops once calc is within
            ' 0.0005 of the target or after 2001 steps, so one row moves lsignal by at most about
            ' 2.0 from where the previous row left it.
            For loopsafetystopphaselengthdk = counter To counter2
                loopsafetystop = 0
                Do
                    If calc < phaselengthdkresults(loopsafetystopphaselengthdk) Then
                        lsignal = lsignal + delta
                    Else
                        lsignal = lsignal - delta
                    End If
                    calc = microstripmwijavasynthesisphaselengthdkcalc(lsignal, freqphaselengthdk(loopsafetystopphaselengthdk))
                    loopsafetystop = loopsafetystop + 1
                Loop Until Math.Abs((calc - phaselengthdkresults(loopsafetystopphaselengthdk))) < 0.0005 Or loopsafetystop > 2000
                ' Running sum of fitted values, averaged after the loop.
                phaselengthdkcalc = phaselengthdkcalc + lsignal
                ' Each row adds a fixed-width line for the output box and a matching comma line
                ' for the file, with frequency divided by 1e9, the measured value and the fitted
                ' lsignal.
                summary = summary & "          " & displaystring((freqphaselengthdk(loopsafetystopphaselengthdk) / 1.0E+09), 3) & "                        " _
                & displaystring(phaselengthdkresults(loopsafetystopphaselengthdk).ToString, 5) _
                & "                                        " & displaystring(lsignal, 5) & lfcr
                summarycommatxt = summarycommatxt & displaystring((freqphaselengthdk(loopsafetystopphaselengthdk) / 1.0E+09), 3) & "," _
                & displaystring(phaselengthdkresults(loopsafetystopphaselengthdk).ToString, 5) _
                & "," & displaystring(lsignal, 5) & lfcr
            Next
            ' Mean over the inclusive row range: start 5 and end 9 give 5 rows. If end is one
            ' below start, no row is fitted and 0 divided by 0 gives NaN.
            phaselengthdkcalc = phaselengthdkcalc / (counter2 - counter + 1)
            summary = summary & displaystring(phaselengthdkcalc, 5)

            txtphaselengthoutput.Text = summary

            ' The comma text overwrites the file on every run; WriteLine adds one more line end
            ' after the last row's.
            wf = New IO.StreamWriter("./mwi2010phaselengthdk.txt")
            wf.WriteLine(summarycommatxt)
            wf.Close()
            MessageBox.Show("A temperary file has been created in the same directory as MWI-2010, named mwi2010phaselengthdk.txt." & lfcr & _
                            "This file can be opened in Excel, as a comma delimited file and data separated into cells." & lfcr & lfcr & _
                            "In Excel, Open File, change file type to *.txt, click on mwi2010phaselengthdk.txt and follow" & lfcr & _
                            "the prompts with delimited option to 'comma'.  Please save the new Excel file" & lfcr & _
                            "as a different name with an Excel .xls extension immediately, to avoid conflict if you need to " & lfcr & _
                            "generate another delimited text file", "File Created")

        Catch ex
            ' The lists can be left partly filled here; the next run clears them before loading.
            MessageBox.Show("An Error occured while reading data from phase length file. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the options button visible only when the length box holds exactly that text; nothing
    ''' in these handlers hides it again.
    ''' </summary>
    Private Sub Label67_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label67.Click
        If txtlength.Text = "2010" Then
            cmdoptions.Visible = True
            MessageBox.Show("Options button is now Active !" & lfcr & lfcr & _
                   "Some of these supplemental options are not well proven." & lfcr & _
        "User can employ these options at their own discression." & lfcr & lfcr & _
        "Also many of these options are not made user friendly" & lfcr & _
        "and improper input can result in errors or lock-up.", _
        " Options ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Hides the whole tab control; nothing here shows it again.
    ''' </summary>
    Private Sub cmdcloseview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcloseview.Click
        TabControl1.Visible = False
    End Sub

    Private Sub tabwaveguide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabwaveguide.Click

    End Sub

    ''' <summary>
    ''' Picks a default copper option when materialchanged is set, then fills thickness from the
    ''' copper option and the unit choice, and roughness from the material list.
    ''' </summary>
    Private Sub cbocopper_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocopper.SelectedIndexChanged
        Dim localindex As Integer
        Dim stringsub As String
        Dim j As Integer
        Try
            ' Nothing happens until the material list is loaded.
            If materiallist Is Nothing OrElse materiallist.Length = 0 Then Exit Sub
            localindex = 0
            ' For the two composite layouts the material name is read from cbocomposite3; every
            ' other designtype, including stripcomp2 and stripoffset2, reads txtmaterial.
            If designtype = "stripcomp" Or designtype = "stripoffset" Then
                stringsub = cbocomposite3.Text
            Else
                stringsub = txtmaterial.Text
            End If
            ' Runs once per material change: six listed names default to copper item 4 and all
            ' others to item 0, so the combo needs at least five items. The flag is cleared so
            ' later copper choices are left alone.
            If materialchanged = True Then
                If stringsub = "RT/duroid 5870" Or stringsub = "RT/duroid 5880" Or stringsub = "RT/duroid 6002" Or _
                stringsub = "RT/duroid 6006" Or stringsub = "RT/duroid 6010LM" Or stringsub = "RT/duroid 6202" Then
                    cbocopper.Text = cbocopper.Items(4)
                Else
                    cbocopper.Text = cbocopper.Items(0)
                End If
                materialchanged = False
            End If
            For j = 0 To materiallist.Length - 1
                If Not (materiallist(j) Is Nothing) Then
                    If materiallist(j).name = txtmaterial.Text Then
                        localindex = j 'never used nor needed!!
                    End If
                End If
            Next
            ' Cleared first so an option not matched below leaves the box empty.
            txtcopper.Text = ""
            Dim copperoption As String
            copperoption = cbocopper.Text
            Select Case copperoption
                Case "1/4oz ED"
                    ' English units give inches and metric gives micrometres; each metric value is
                    ' the inch value times 25400, e.g. 0.00035 becomes 8.89.
                    If optenglish.Checked = True Then
                        txtcopper.Text = "0.00035"
                    Else
                        txtcopper.Text = "8.89"
                    End If
                Case "3/8oz ED"
                    ' The inch value is written first and replaced when metric units are chosen.
                    txtcopper.Text = "0.000525"
                    If optenglish.Checked <> True Then
                        txtcopper.Text = "13.34"
                    End If
                Case "1/2oz ED"
                    If stringsub = "RO4350" Or stringsub = "RO4003" Then
                        If optenglish.Checked = True Then
                            txtcopper.Text = "0.0006"
                        Else
                            txtcopper.Text = "15.24"
                        End If
                    ElseIf stringsub = "UltraLam 3850" Then
                        If optenglish.Checked = True Then
                            txtcopper.Text = "0.0006"
                        Else
                            txtcopper.Text = "15.24"
                        End If
                    Else
                        If optenglish.Checked = True Then
                            txtcopper.Text = "0.0006"
                        Else
                            txtcopper.Text = "15.24"
                        End If
                    End If
                Case "1oz ED"
                    If stringsub = "RO4350" Or stringsub = "RO4003" Then
                        If optenglish.Checked = True Then
                            txtcopper.Text = "0.0013"
                        Else
                            txtcopper.Text = "33.02"
                        End If
                    Else
                        If optenglish.Checked = True Then
                            txtcopper.Text = "0.0013"
                        Else
                            txtcopper.Text = "33.02"
                        End If
                    End If
                Case "2oz ED"
                    If stringsub = "RO4350" Or stringsub = "RO4003" Then
                        If optenglish.Checked = True Then
                            txtcopper.Text = "0.0026"
                        Else
                            txtcopper.Text = "66.04"
                        End If
                    Else
                        If optenglish.Checked = True Then
                            txtcopper.Text = "0.0026"
                        Else
                            txtcopper.Text = "66.04"
                        End If
                    End If
                Case "1/2oz RLD"
                    If optenglish.Checked = True Then
                        txtcopper.Text = "0.0006"
                    Else
                        txtcopper.Text = "15.24"
                    End If
                Case "1oz RLD"
                    If optenglish.Checked = True Then
                        txtcopper.Text = "0.0013"
                    Else
                        txtcopper.Text = "33.02"
                    End If
                Case "2oz RLD"
                    If optenglish.Checked = True Then
                        txtcopper.Text = "0.0026"
                    Else
                        txtcopper.Text = "66.04"
                    End If
            End Select

            ' Roughness is looked up by materialindex and the combo's position, so each material's
            ' roughness array must follow the combo's item order; no selection gives index -1 and
            ' lands in the Catch.
            rms = materiallist(materialindex).roughness(cbocopper.SelectedIndex)
            ' Str puts a leading space before a non-negative number.
            txtroughness.Text = Str(rms)
            ' For the material named Unknown, rms is read back from the roughness box.
            If txtmaterial.Text = "Unknown" Then
                rms = Double.Parse(txtroughness.Text)
            End If
        Catch ex As Exception
            MessageBox.Show("An Error occured, related to copper selection.  " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the competitive-materials box only when the frequency box holds exactly that text.
    ''' </summary>
    Private Sub Label86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label86.Click
        If txtfreq.Text = "2010" Then
            chkcompetitivematerials.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Composite stripline layout: shows picstripcomp, enables the first layer's inputs and graphs,
    ''' and disables the single-material list and boxes while grpcomposite is shown.
    ''' </summary>
    Private Sub DielectricLayersToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DielectricLayersToolStripMenuItem1.Click
        Try
            designtype = "stripcomp"
            piceccbcpw.Visible = False
            picmicroedgecoupled.Visible = False
            piccbcpw.Visible = False
            piccpw.Visible = False
            picmicroc.Visible = False
            picstripbroadside.Visible = False
            picmicrocovered.Visible = False
            picstripc.Visible = False
            picstripcomp.Visible = True
            grpcomposite.Visible = True
            cbocomposite1.Enabled = True
            cbocompositethk1.Enabled = True
            txtcompositedk1.Enabled = True
            txtcompositedf1.Enabled = True
            picstripbroadside.Visible = False
            optsynthesisspace.Enabled = False
            optsynthesiswidth.Enabled = True
            optanalytical.Enabled = True
            lsvmaterial.Enabled = False
            txtmaterial.Enabled = False
            txtdk.Enabled = False
            txtdf.Enabled = False
            picstripoffset.Visible = False
            cbosubstratethickness.Enabled = False
            picstripedge.Visible = False
            cbographs.Enabled = True
            txtspace.Enabled = False
            lblcoplanar.Visible = False
            picoffsetstripline2.Visible = False
            picstriplinecomposite2.Visible = False
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offset layout: as the composite handler but shows picstripoffset and disables graphs;
    ''' designtype stripoffset also makes the copper handler read cbocomposite3.
    ''' </summary>
    Private Sub DielectricLayersToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DielectricLayersToolStripMenuItem3.Click
        Try
            designtype = "stripoffset"
            piceccbcpw.Visible = False
            picmicroedgecoupled.Visible = False
            piccbcpw.Visible = False
            piccpw.Visible = False
            picmicroc.Visible = False
            picstripbroadside.Visible = False
            picmicrocovered.Visible = False
            picstripc.Visible = False
            picstripcomp.Visible = False
            grpcomposite.Visible = True
            cbocomposite1.Enabled = True
            cbocompositethk1.Enabled = True
            txtcompositedk1.Enabled = True
            txtcompositedf1.Enabled = True
            picstripbroadside.Visible = False
            optsynthesisspace.Enabled = False
            optsynthesiswidth.Enabled = True
            optanalytical.Enabled = True
            lsvmaterial.Enabled = False
            txtmaterial.Enabled = False
            txtdk.Enabled = False
            txtdf.Enabled = False
            picstripoffset.Visible = True
            cbosubstratethickness.Enabled = False
            picstripedge.Visible = False
            cbographs.Enabled = False
            txtspace.Enabled = False
            lblcoplanar.Visible = False
            picoffsetstripline2.Visible = False
            picstriplinecomposite2.Visible = False
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Second composite layout: shows picstriplinecomposite2 and disables the first layer's inputs
    ''' as well as the single-material inputs, while graphs stay enabled; the copper handler reads
    ''' txtmaterial for this designtype.
    ''' </summary>
    Private Sub DielectricLayersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DielectricLayersToolStripMenuItem.Click
        Try
            designtype = "stripcomp2"
            picoffsetstripline2.Visible = False
            picstriplinecomposite2.Visible = True
            piceccbcpw.Visible = False
            picmicroedgecoupled.Visible = False
            piccbcpw.Visible = False
            piccpw.Visible = False
            picmicroc.Visible = False
            picstripbroadside.Visible = False
            picmicrocovered.Visible = False
            picstripc.Visible = False
            picstripcomp.Visible = False
            grpcomposite.Visible = True
            cbocomposite1.Enabled = False
            cbocompositethk1.Enabled = False
            txtcompositedk1.Enabled = False
            txtcompositedf1.Enabled = False
            picstripbroadside.Visible = False
            optsynthesisspace.Enabled = False
            optsynthesiswidth.Enabled = True
            optanalytical.Enabled = True
            lsvmaterial.Enabled = False
            txtmaterial.Enabled = False
            txtdk.Enabled = False
            txtdf.Enabled = False
            picstripoffset.Visible = False
            cbosubstratethickness.Enabled = False
            picstripedge.Visible = False
            cbographs.Enabled = True
            txtspace.Enabled = False
            lblcoplanar.Visible = False

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Second offset layout: as stripcomp2 but shows picoffsetstripline2 and disables graphs.
    ''' </summary>
    Private Sub DielectricLayersToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DielectricLayersToolStripMenuItem2.Click
        Try
            designtype = "stripoffset2"
            picoffsetstripline2.Visible = True
            picstriplinecomposite2.Visible = False
            piceccbcpw.Visible = False
            picmicroedgecoupled.Visible = False
            piccbcpw.Visible = False
            piccpw.Visible = False
            picmicroc.Visible = False
            picstripbroadside.Visible = False
            picmicrocovered.Visible = False
            picstripc.Visible = False
            picstripcomp.Visible = False
            grpcomposite.Visible = True
            cbocomposite1.Enabled = False
            cbocompositethk1.Enabled = False
            txtcompositedk1.Enabled = False
            txtcompositedf1.Enabled = False
            picstripbroadside.Visible = False
            optsynthesisspace.Enabled = False
            optsynthesiswidth.Enabled = True
            optanalytical.Enabled = True
            lsvmaterial.Enabled = False
            txtmaterial.Enabled = False
            txtdk.Enabled = False
            txtdf.Enabled = False
            picstripoffset.Visible = False
            cbosubstratethickness.Enabled = False
            picstripedge.Visible = False
            cbographs.Enabled = False
            txtspace.Enabled = False
            lblcoplanar.Visible = False

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box clears the form-level summary fields and the output box; unchecking does
    ''' nothing. The locals of the same names in cmdconvert_Click hide these fields, so that
    ''' handler's text and its output box are not affected.
    ''' </summary>
    Private Sub chksummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chksummary.CheckedChanged
        Try
            If chksummary.Checked Then
                summary = ""
                summarycommatxt = ""
                txtoutput.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

End Class
