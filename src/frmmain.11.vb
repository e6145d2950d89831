' Handles the Calculate button on the main form. In analysis mode it checks the entered geometry,
' material and frequency values, stores them in form-level fields, and then picks a model routine
' by the designtype string. In synthesis mode it checks only that an impedance was entered, then
' calls the width or spacing synthesis routine for that option and design type. Only the conductor
' backed coplanar waveguide case builds its report here: cbcpw gives the impedance, cbcpwloss
' gives losses at one frequency, and an optional whole-GHz sweep adds a table and a
' comma-separated file. Routines share results through fields such as z, dkeff, alpha and summary,
' so inputs must be assigned before each model call.
Imports System.Math
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form


    Private Sub cmdcalculate_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcalculate.Click

        ' Every branch runs inside this Try, so any exception lands in the single Catch message at
        ' the end. Text that cannot be converted to a number is the most likely cause.
        Try
            lbloutputdesc.Text = "Transmission Line Information"
            Dim g As New graphicscircle

            Dim MyItem As graphicsitem

            Dim temp As Double

            g.setpoint(10, 10, -1, Color.Black, True)


            MyItem = g
            ' In analysis mode each check below stops at the first failing field and returns
            ' without computing anything. Each comparison converts the box text to a number
            ' implicitly.
            If optanalytical.Checked = True Then
                If txtwidth.Text = "" Or txtwidth.Text <= 0 Then
                    MsgBox("You need to enter a conductor width that is greater than 0")
                    Exit Sub
                End If
                ' This validates only the lower sweep frequency. The upper one is read later
                ' without a check of its own.
                If txtlowerfreq.Text = "" Or txtlowerfreq.Text <= 0 Then
                    MsgBox("You need to enter a frequency greater than 0 and as an integer ")
                    Exit Sub
                End If
                If txtfreq.Text = "" Or txtfreq.Text <= 0 Then
                    MsgBox("You need to enter a frequency greater than 0 ")
                    Exit Sub
                End If
                If txtspace.Text = "" Or txtspace.Text <= 0 Then
                    MsgBox("You need to enter a conductor spacing that is greater than 0")
                    Exit Sub
                End If
                If txtcopper.Text = "" Or txtcopper.Text <= 0 Then
                    MsgBox("You need to enter copper thickness that is greater than 0")
                    Exit Sub
                End If
                ' The dielectric constant must be strictly greater than 1, not just positive.
                If txtdk.Text = "" Or txtdk.Text <= 1 Then
                    MsgBox("You need to enter a dielectric constant that is greater than 1")
                    Exit Sub
                End If
                If txtdf.Text = "" Or txtdf.Text <= 0 Then
                    MsgBox("You need to enter a dissipation factor that is greater than 0")
                    Exit Sub
                End If
                If cbosubstratethickness.Text = "" Or cbosubstratethickness.Text <= 0 Then
                    MsgBox("You need to enter a substrate thickness that is greater than 0")
                    Exit Sub
                End If
                ' Roughness is the only value here allowed to be zero. It is tested in two steps,
                ' first for an empty box and then for a negative number.
                If txtroughness.Text = "" Then
                    MsgBox("You need to enter a copper roughness number that is 0 or greater")
                    Exit Sub
                End If
                If txtroughness.Text < 0 Then
                    MsgBox("You need to enter a copper roughness number that is 0 or greater")
                    Exit Sub
                End If
                ' When the material is "Unknown", the roughness comes from the typed value.
                ' Otherwise it is looked up in the selected material's roughness list at the index
                ' chosen in the copper combo box, and the typed value is ignored.
                If txtmaterial.Text = "Unknown" Then
                    rms = txtroughness.Text
                Else
                    rms = materiallist(materialindex).roughness(cbocopper.SelectedIndex)
                End If
                If txtlength.Text = "" Or txtlength.Text <= 0 Then
                    MsgBox("You need to enter a circuit length number that is greater than 0")
                    Exit Sub
                End If
                If txtconductivitymain.Text = "" Or txtconductivitymain.Text <= 0 Then
                    MsgBox("You need to enter a conductivity number that is greater than 0")
                    Exit Sub
                End If
                ' The entered conductivity is scaled by 10^7, so an entry of 5.8 gives sigma =
                ' 5.8e7.
                sigma = txtconductivitymain.Text * 10 ^ 7

                ' Only the "cbcpw" case formats its own results in this method. The other cases
                ' hand off to a model function, keeping its return value in tempt, or call a
                ' routine with no return value.
                Select Case designtype

                    Case "cbcpw"
                        If optanalytical.Checked = True Then
                            ' These fields are shared with cbcpw and cbcpwloss, so they must be
                            ' set from the boxes before either call.
                            condwidth = txtwidth.Text
                            space = txtspace.Text
                            d = cbosubstratethickness.Text
                            t = txtcopper.Text
                            dk = txtdk.Text
                            cbcpw(condwidth, space, d, t, dk)
                            ' Whatever cbcpw left in z is copied into zideal, and zideal is the
                            ' value printed as the impedance.
                            zideal = z


                            ' The box holds GHz, so 2.5 becomes 2.5e9 on the next line before the
                            ' loss routine runs.
                            freq = txtfreq.Text
                            freq = freq * 10 ^ 9
                            ' After this call, the report below reads dkeff, alphad, alphac,
                            ' alpha, lamda, delta and q.
                            cbcpwloss(1)


                            ' Ticking chksummary starts a fresh report. Otherwise a separator line
                            ' is added and the new result is appended after earlier ones.
                            If chksummary.Checked = True Then
                                summary = ""
                            Else
                                summary = summary & "__________________________________________________________" & lfcr
                            End If

                            summary = summary & "Conductor Backed Coplanar Waveguide" & lfcr
                            ' This sets tradename, which the next lines print.
                            propertradename(txtmaterial.Text)

                            ' The English option changes only the unit labels. Width, space and
                            ' thickness are echoed exactly as typed, with no conversion.
                            If optenglish.Checked = True Then
                                summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                                summary = summary & "Conductor width = " & txtwidth.Text & " in., Space = " & txtspace.Text & " in." & lfcr & lfcr
                            Else
                                summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                                summary = summary & "Conductor width = " & txtwidth.Text & " mm, Space = " & txtspace.Text & " mm" & lfcr & lfcr
                            End If
                            If cbographs.Text <> "None" Then
                                summary = summary & "The immediate following information is at " & txtfreq.Text & " GHz and the" & lfcr
                                summary = summary & "Losses vs. Frequency is given further below, where noted." & lfcr & lfcr
                            End If
                            summary = summary & " Impedance = " & displaystring(zideal, 5) & " ohms" & lfcr
                            summary = summary & " Effective Dielectric Constant = " & displaystring(dkeff, 5) & lfcr & lfcr
                            If optenglish.Checked = True Then
                                summary = summary & " Dielectric Loss = " & displaystring(alphad, 6) & " dB/in" & lfcr
                                summary = summary & " Conductor Loss = " & displaystring(alphac, 6) & " dB/in" & lfcr
                                summary = summary & " Total Loss = " & displaystring(alpha, 6) & " dB/in" & lfcr & lfcr
                                ' lamda is in metres, and 39.37 converts it to inches, so 0.05 m
                                ' is shown as about 1.9685 inches.
                                temp = lamda * 39.37
                                summary = summary & " Wavelength = " & displaystring(temp, 6) & " inches" & lfcr
                                ' The "e3" format prints scientific notation with three decimals,
                                ' for example 2.150e-006.
                                summary = summary & " Skin Depth = " & (delta * 39.37).ToString("e3") & " inches" & lfcr

                            Else
                                summary = summary & " Dielectric Loss = " & displaystring(alphad, 6) & " dB/m" & lfcr
                                summary = summary & " Conductor Loss = " & displaystring(alphac, 6) & " dB/m" & lfcr
                                summary = summary & " Total Loss = " & displaystring(alpha, 6) & " dB/m" & lfcr & lfcr
                                summary = summary & " Wavelength = " & displaystring(lamda, 6) & " meters" & lfcr
                                summary = summary & " Skin Depth = " & delta.ToString("e3") & " meters" & lfcr
                            End If

                            ' The filling factor q is printed the same way in both unit systems.
                            summary = summary & " Filling Factor = " & displaystring(q, 6) & lfcr & lfcr
                            ' vp is c divided by the square root of dkeff, so dkeff = 4 halves c.
                            vp = c / Sqrt(dkeff)
                            summary = summary & " Phase Velocity = " & vp.ToString("e3") & " meters/sec." & lfcr
                            temp = vp * 39.37
                            summary = summary & "       or " & temp.ToString("e3") & " in/sec." & lfcr
                            ' The time and phase delays below need the length in inches. A metric
                            ' entry in millimetres is divided by 25.4, so 254 mm becomes 10 in.
                            condlength = txtlength.Text
                            If Not optenglish.Checked Then condlength = condlength / 25.4
                            ' Inches divided by the velocity in inches per second gives seconds,
                            ' and 10^12 turns that into picoseconds. For example, 10 in at 5.9e9
                            ' in/s is about 1695 ps.
                            temp = 10 ^ 12 * condlength / (vp * 39.37)
                            summary = summary & " Time Delay = " & displaystring(temp, 6) & " ps" & lfcr
                            ' Length in inches over the wavelength, lamda taken from metres to inches.
                            phasedelay = 360 * condlength / (lamda * 39.37)
                            ' This reduces the phase into the range above 0 up to 360. For
                            ' example, 800 becomes 440 and then 80, while an exact 720 stops at
                            ' 360 rather than 0.
                            Do While phasedelay > 360
                                phasedelay = phasedelay - 360
                            Loop
                            summary = summary & " Phase Delay = " & displaystring(phasedelay, 6) & " degrees" & lfcr & lfcr
                            ' With a table option selected, a frequency sweep is added under the
                            ' single-frequency report.
                            If cbographs.Text <> "None" Then
                                ' Only these four entries are accepted. Any other typed text exits
                                ' before txtoutput is updated, so a half-built summary is not
                                ' shown.
                                If cbographs.Text <> "Table, Loss vs. Freq" And cbographs.Text <> "File, Loss vs. Freq" And cbographs.Text <> "Table, Temp vs. Freq" And cbographs.Text <> "File, Temp vs. Freq" Then
                                    MessageBox.Show("You can not enter other text in the drop down box for the Generate Loss vs. Frequency." & lfcr & "Please click on the drop down arrow and only use the items that are already there.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Exit Sub
                                End If
                                If cbographs.Text = "Graph" Then
                                    MessageBox.Show("This option is not available yet." & lfcr & "Please select another choice.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Exit Sub
                                End If
                                ' The sweep limits are converted to Integer, so the sweep steps in
                                ' whole GHz. If lower is greater than upper, the loop never runs
                                ' and only the headers are written.
                                Dim lower As Integer = txtlowerfreq.Text
                                Dim upper As Integer = txtupperfreq.Text
                                summarycommatxt = ""
                                ' summarycommatxt starts as a copy of the report so far. From here
                                ' on, the comma-separated version gets its own column header and
                                ' rows.
                                summarycommatxt = summary
                                If optenglish.Checked = True Then
                                    summarycommatxt = summarycommatxt & "Loss (dB/in) vs. Frequency (GHz)" & lfcr
                                    summary = summary & "Loss (dB/in) vs. Frequency (GHz)" & lfcr
                                Else
                                    summarycommatxt = summarycommatxt & "Loss (dB/m) vs. Frequency (GHz)" & lfcr
                                    summary = summary & "Loss (dB/m) vs. Frequency (GHz)" & lfcr
                                End If
                                summarycommatxt = summarycommatxt & "Freq,Diel Loss,Cond Loss,Total Loss" & lfcr
                                summary = summary & "Freq        Dielectric Loss        Conductor Loss        Total Loss" & lfcr
                                ' Each pass computes one row. A sweep from 1 to 3 gives three
                                ' rows, at 1, 2 and 3 GHz.
                                For c1 As Integer = lower To upper
                                    ' The three loss totals are cleared before each call, so every
                                    ' row starts from zero.
                                    alpha = 0
                                    alphac = 0
                                    alphad = 0
                                    ' Each pass creates a new item holding the frequency and the
                                    ' total loss.
                                    listinfo = New ListViewItem

                                    ' The geometry fields are reassigned from the boxes on each
                                    ' pass, so every cbcpwloss call sees the entered values. Only
                                    ' freq changes between rows.
                                    condwidth = txtwidth.Text
                                    space = txtspace.Text
                                    d = cbosubstratethickness.Text
                                    t = txtcopper.Text
                                    dk = txtdk.Text
                                    freq = c1 * 10 ^ 9
                                    cbcpwloss(1)
                                    ' Str puts a leading space before a non-negative number, so 5
                                    ' becomes " 5".
                                    listinfo.Text = Str(c1)
                                    listinfo.SubItems.Add(displaystring(alpha, 6))
                                    ' Frequencies below 10 get two extra spaces so that one-digit
                                    ' and two-digit rows line up in columns.
                                    If c1 < 10 Then
                                        summary = summary & "  " & Str(c1) & "                  " & displaystring(alphad, 6) & "                         " & displaystring(alphac, 6) & "                       " & displaystring(alpha, 6) & lfcr
                                    Else
                                        summary = summary & Str(c1) & "                  " & displaystring(alphad, 6) & "                         " & displaystring(alphac, 6) & "                       " & displaystring(alpha, 6) & lfcr
                                    End If

                                    ' The comma-separated rows write each loss with its sign
                                    ' flipped, so a total of 0.05 is written as -0.05.
                                    summarycommatxt = summarycommatxt & Str(c1) & "," & displaystring(alphad * -1, 6) & "," & displaystring(alphac * -1, 6) & "," & displaystring(alpha * -1, 6) & lfcr

                                Next
                            End If
                            ' The text box always shows the report, whether or not a sweep was
                            ' added.
                            txtoutput.Text = summary
                            If cbographs.Text = "Graph" Then
                                grpgraphics.Visible = True
                            End If

                            ' The file path is relative to the current working directory.
                            ' StreamWriter replaces any existing file of that name on every run.
                            If cbographs.Text = "File, Loss vs. Freq" Then
                                Dim objWriter As System.IO.TextWriter = New System.IO.StreamWriter("./mwi2010.txt")
                                objWriter.WriteLine(summarycommatxt)
                                ' Closing the writer flushes the text to disk before the message
                                ' is shown.
                                objWriter.Close()
                                MessageBox.Show("A temperary file has been created in the same directory as MWI-2010, named mwi2010.txt." & lfcr & "This file can be opened in Excel, as a comma delimited file and data separated into cells." & lfcr & lfcr & "In Excel, Open File, change file type to *.txt, click on mwi2010.txt and follow" & lfcr & "the prompts with delimited option to 'comma'.  Please save the new Excel file" & lfcr & "as a different name with an Excel .xls extension immediately, to avoid conflict if you need to " & lfcr & "generate another delimited text file", "File Created")


                            End If
                        End If

                    ' In each of these cases the model function is called with 1 and its result is
                    ' kept in tempt. Any report for these models comes from the called routine,
                    ' not from this method.
                    Case "cpw"
                        If optanalytical.Checked = True Then
                            tempt = cpw(1)
                        End If

                    Case "eccbcpw"
                        If optanalytical.Checked = True Then
                            tempt = eccbcpw(1)
                        End If

                    Case "microckj"
                        If optanalytical.Checked = True Then
                            tempt = microstripkandj(1)
                        End If

                    Case "microcpozar"
                        If optanalytical.Checked = True Then
                            tempt = microstrippozar(1)
                        End If

                    Case "microcfield"
                        If optanalytical.Checked = True Then
                            tempt = microstripfield(1)
                        End If

                    Case "microcmwi"
                        If optanalytical.Checked = True Then
                            tempt = microstripmwijava(1)
                        End If

                    Case "microcmwicovered"
                        If optanalytical.Checked = True Then
                            tempt = microstripmwijava(1)
                        End If

                    Case "stripcmwi"
                        If optanalytical.Checked = True Then
                            tempt = stripcmwijava(1)
                        End If

                    Case "stripedge"
                        If optanalytical.Checked = True Then
                            tempt = stripedgecoupled(1)
                        End If

                    Case "microedge"
                        If optanalytical.Checked = True Then
                            tempt = microedgecoupled()
                        End If

                    ' The top layer plus the bonding film must be within 10% of the bottom layer.
                    ' For example, 10 + 2 over 12 gives 1.0 and is accepted, while 10 + 4 over 12
                    ' gives about 1.167 and is rejected.
                    Case "stripcomp"
                        If optanalytical.Checked = True Then
                            calc1 = cbocompositethk1.Text
                            calc2 = cbocompositethk2.Text
                            calc3 = cbocompositethk3.Text
                            ' A bottom thickness of zero makes this division fail, and the Catch
                            ' block reports it.
                            If (calc1 + calc2) / calc3 < 0.9 Or (calc1 + calc2) / calc3 > 1.1 Then
                                MessageBox.Show("When the thickness of the top dielectric plus the middle bonding film are" & lfcr & "more than 10% different than the bottom dielectric layer,then you" & lfcr & "should use the Offset Stripline Model", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub

                            End If
                            tempt = stripcmwijava(1)
                        End If

                    ' This variant compares only the second and third thicknesses, using the same
                    ' 0.9 to 1.1 band.
                    Case "stripcomp2"
                        If optanalytical.Checked = True Then
                            calc2 = cbocompositethk2.Text
                            calc3 = cbocompositethk3.Text
                            If calc2 / calc3 < 0.9 Or calc2 / calc3 > 1.1 Then
                                MessageBox.Show("When the thickness of the top dielectric is more than 10% different than" & lfcr & "the bottom dielectric layer,then you should use the Offset Stripline Model", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub

                            End If
                            tempt = stripcmwijava(1)
                        End If

                    ' Both offset stripline variants call the same routine, with no argument and
                    ' no result kept.
                    Case "stripoffset"
                        If optanalytical.Checked = True Then
                            OffsetSLZ0()
                        End If

                    Case "stripoffset2"
                        If optanalytical.Checked = True Then
                            OffsetSLZ0()
                        End If

                    Case "stripbroad"
                        If optanalytical.Checked = True Then
                            stripbroadsidemwi()
                        End If


                    ' The "none" design type only shows a prompt, and nothing is calculated.
                    Case "none"
                        MsgBox("There is no Design Type selected.  Please select a Design Type to Model")

                End Select

            Else
                ' In synthesis mode the chosen option (width or spacing) and the design type
                ' together pick the routine. Only the impedance box is checked for emptiness
                ' first; other inputs are read by the synthesis routines.
                If optsynthesiswidth.Checked = True And designtype = "microcmwi" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    microstripmwijavasynthesis(1)
                ElseIf optsynthesiswidth.Checked = True And designtype = "stripcmwi" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    striplinemwijavasynthesis(1)
                ElseIf optsynthesiswidth.Checked = True And designtype = "stripedge" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    stripedgecoupledsynwidth(1)
                ElseIf optsynthesiswidth.Checked = True And designtype = "stripcomp" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    ' The composite stripline width synthesis uses the same layer-ratio rule as
                    ' its analysis case, and rejects a ratio outside 0.9 to 1.1.
                    calc1 = cbocompositethk1.Text
                    calc2 = cbocompositethk2.Text
                    calc3 = cbocompositethk3.Text
                    If (calc1 + calc2) / calc3 < 0.9 Or (calc1 + calc2) / calc3 > 1.1 Then
                        MessageBox.Show("When the thickness of the top dielectric plus the middle bonding film are" & lfcr & "more than 10% different than the bottom dielectric layer,then you" & lfcr & "should use the Offset Stripline Model", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    striplinemwijavasynthesis(1)
                ElseIf optsynthesiswidth.Checked = True And designtype = "stripoffset" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    offsetSLZ0synthesis()
                ElseIf optsynthesiswidth.Checked = True And designtype = "cbcpw" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    cbcpwsynwidth(1)
                ElseIf optsynthesiswidth.Checked = True And designtype = "eccbcpw" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    eccbcpwsynwidth(1)
                ElseIf optsynthesisspace.Checked = True And designtype = "eccbcpw" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    eccbcpwsynspace(1)
                ElseIf optsynthesisspace.Checked = True And designtype = "cbcpw" Then
                    If txtimpedance.Text = "" Then
                        MessageBox.Show("You must enter a realistic value for characteristic impedance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    cbcpwsynspace(1)
                Else
                    MessageBox.Show("This type of synthesis calcuation is not yet available", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Catch ex As Exception
            ' The exception text is added to the message, so conversion errors and file-writing
            ' errors both reach the user.
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Sub


End Class
