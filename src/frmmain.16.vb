' Computes loss, Q factors, propagation figures and RF temperature rise for a stripline between
' two ground planes, and builds a text report of them. The form's text boxes are parsed first,
' converted to inches in metric mode, and for the composite designs the layer values are merged
' into one dk and one df. A conductor loss chosen by the width-to-spacing ratio then feeds the
' loss, Q and RFheating steps. Results go to shared form fields, the output text box and, for the
' File choices, a comma-separated text file. The optional table loop reuses the same loss steps
' once per integer value in a user-given range.
Imports System.IO

Partial Public Class frmmain
    Inherits Form

#Region "Temperature Rise For Stripline with Top and Bottom Planes (Java)"
    Public Function stripcmwijava(ByVal mwicalc As Double) As Double

        Dim m As Double = 0
        Dim newfreq As Double = 0
        Dim Epsr As Double = 0
        Dim s2 As Double = 0
        ' With frequency in GHz this value makes the loss and Q expressions per metre, which is
        ' why the losses are later divided by 39.37 to get per-inch figures.
        Dim lightspeed As Double = 0.299792
        Dim b As Double = 0
        Dim wratio As Double = 0
        Dim Wm As Double = 0
        Dim Tandel As Double = 0
        ' Both attenuation terms are multiplied by this factor before they are reported in dB.
        Dim Ad As Double = 8.685889638
        Dim Lamdag As Double = 0
        Dim Dp1 As Double = 0
        Dim x As Double = 0
        Dim compositedk As Double = 0
        Dim u As Double = 0
        Dim surf_conductivity As Double
        Dim regtrans As String
        ' sumgraphhalf is the table loop index. It is read as a frequency in GHz for the loss
        ' tables and as a power in watts for the temperature tables.
        Dim sumtblmin, sumtblmax, sumgraphhalf As Integer
        Dim txtwriter As System.IO.TextWriter

        Try
            'stripline parameters
            t = Double.Parse(txtcopper.Text)
            d = Double.Parse(cbosubstratethickness.Text)
            Wm = Double.Parse(txtwidth.Text)
            dk = Double.Parse(txtdk.Text)
            freq = Double.Parse(txtfreq.Text)
            df = Double.Parse(txtdf.Text)

            ' Metric entries are turned into inches using 39.37 inches per metre. Copper is taken
            ' in micrometres and the other two in millimetres, so 35 becomes 0.00137795 in and 1
            ' mm becomes 0.03937 in.
            If Not optenglish.Checked Then
                t = t * 39.37 / 1000000
                d = d * 39.37 / 1000
                Wm = Wm * 39.37 / 1000
            End If

            newfreq = freq
            Epsr = dk
            Tandel = df

            'depends if stripline composite or single dielectric
            If designtype = "stripcomp" Then
                'epsilon effective is not accurate for this case, but it's the best I can come up with right now 21 March 2010
                x = Double.Parse(cbocompositethk1.Text) + Double.Parse(cbocompositethk2.Text) + Double.Parse(cbocompositethk3.Text)
                ' The composite dk is a thickness-weighted harmonic mean. For layers 5, 5 and 10
                ' thick with dk 3, 3 and 6, x is 20 and the sum is 5/60 + 5/60 + 10/120 = 0.25, so
                ' dk is 4.
                compositedk = Double.Parse(cbocompositethk1.Text) / (x * Double.Parse(txtcompositedk1.Text))
                compositedk = compositedk + Double.Parse(cbocompositethk2.Text) / (x * Double.Parse(txtcompositedk2.Text))
                compositedk = compositedk + Double.Parse(cbocompositethk3.Text) / (x * Double.Parse(txtcompositedk3.Text))
                compositedk = 1 / compositedk
                Epsr = compositedk
                dk = compositedk

                ' Df is merged the same way as dk. Three layers that each have df 0.002 give
                ' 0.002.
                u = Double.Parse(cbocompositethk1.Text) / (x * Double.Parse(txtcompositedf1.Text))
                u = u + Double.Parse(cbocompositethk2.Text) / (x * Double.Parse(txtcompositedf2.Text))
                u = u + Double.Parse(cbocompositethk3.Text) / (x * Double.Parse(txtcompositedf3.Text))
                u = 1 / u
                Tandel = u
                df = u

                ' The conductor sits mid-stack, so each side gets half the total layer thickness,
                ' and this replaces the substrate thickness parsed earlier. x is still raw text
                ' units, so metric mode converts it again: 0.5 mm total gives 0.25 mm, which is
                ' 0.0098425 in.
                d = (x / 2)
                If Not optenglish.Checked Then
                    d = (x / 2)
                    d = d * 39.37 / 1000
                End If
            End If

            ' The two-layer composite uses only layers 2 and 3, with the same weighting and
            ' halving as the three-layer case.
            If designtype = "stripcomp2" Then
                'epsilon effective is not accurate for this case, but it's the best I can come up with right now 21 March 2010
                x = Double.Parse(cbocompositethk2.Text) + Double.Parse(cbocompositethk3.Text)
                compositedk = Double.Parse(cbocompositethk2.Text / (x * Double.Parse(txtcompositedk2.Text)))
                compositedk = compositedk + Double.Parse(cbocompositethk3.Text) / (x * Double.Parse(txtcompositedk3.Text))
                compositedk = 1 / compositedk
                Epsr = compositedk
                dk = compositedk

                u = Double.Parse(cbocompositethk2.Text) / (x * Double.Parse(txtcompositedf2.Text))
                u = u + Double.Parse(cbocompositethk3.Text) / (x * Double.Parse(txtcompositedf3.Text))
                u = 1 / u
                Tandel = u
                df = u

                d = (x / 2)
                If Not optenglish.Checked Then
                    d = (x / 2)
                    d = d * 39.37 / 1000
                End If
            End If

            ' b is the plane spacing: dielectric d on each side plus the conductor thickness t.
            ' Then wratio = Wm / (2d). Example: d = 0.01 and t = 0.0014 give b = 0.0214, and Wm =
            ' 0.008 gives wratio 0.4.
            b = 2 * d + t
            wratio = Wm / (b - t)

            rms = Double.Parse(txtroughness.Text)

            ' At zero frequency rs is not recomputed, so it keeps whatever value the shared field
            ' already holds. Above zero, roughness rms raises it through the arctangent term, by
            ' at most a factor of 2.
            If newfreq > 0 Then
                rs = 0.00825 * Math.Sqrt(newfreq) * (1 + (2 / Math.PI) * Math.Atan(1.4 * (rms / (2.1 * Math.Sqrt(1 / newfreq))) ^ 2))
            End If

            If cboconductortype.Text <> "Copper" Then
                ' The expression reduces to 1/sqrt(sigma); sigma = 4, for example, gives 0.5
                ' before the scaling. Copper skips this and uses a factor of 1.
                surf_conductivity = 1 / (sigma * Math.Sqrt(1 / sigma))
                surf_conductivity = surf_conductivity / 0.000131159526008167
            Else
                surf_conductivity = 1
            End If

            rs = rs * surf_conductivity

            ' Above 0.4 the wide formula is used and below 0.3 the narrow one. In between, the two
            ' are blended linearly. The ratio 0.4 from the earlier example is not above 0.4, so it
            ' falls into the blend with weights 0 and 1.
            If wratio > 0.4 Then
                s2 = Wide(1, b, rs)
                alphac = acw
            ElseIf wratio < 0.3 Then
                s2 = Narrow(1, b, rs)
                alphac = acn
            Else
                ' At wratio 0.35 both weights are 10 × 0.05 = 0.5, giving the average of the
                ' narrow and wide results.
                s2 = Narrow(1, b, rs) * 10 * (0.4 - wratio) + Wide(1, b, rs) * 10 * (wratio - 0.3)
                alphac = acn * 10 * (0.4 - wratio) + acw * 10 * (wratio - 0.3)
            End If

            ' If alphac is not positive, the Q values, losses and RFdToverkW keep their prior
            ' shared values.
            If alphac > 0 Then
                Qc = (Math.PI * Math.Sqrt(Epsr) * newfreq) / (alphac * lightspeed)
                Qd = 1 / Tandel
                ' The total Q combines the two in parallel. With tandel 0.002, Qd is 500; with Qc
                ' 250, Q0 = 500×250/750 ≈ 166.7.
                Q0 = Qd * Qc / (Qd + Qc)

                alphad = Math.PI * Math.Sqrt(Epsr) * Tandel * newfreq / lightspeed
                alphac = Ad * alphac
                alphad = Ad * alphad
                alpha = alphac + alphad
                thermalcond = Double.Parse(txtthermal.Text)
                ' RFheating gets d and Wm in millimetres (25.4 per inch) and alpha while it is
                ' still per metre. It must run before the divisions by 39.37 below.
                RFdToverkW = RFheating(d * 25.4, alpha, Wm * 25.4, thermalcond)
                WattsRF = 100000 / RFdToverkW
                alphad = alphad / 39.37
                alphac = alphac / 39.37
                alpha = alpha / 39.37
            End If

            If newfreq > 0 Then
                ' Lamdag is reported in inches and set to 0 at zero frequency, which later makes
                ' the phase delay infinite.
                Lamdag = 11.80285 / (newfreq * Math.Sqrt(Epsr))
            Else
                Lamdag = 0
            End If

            m = (b * Math.Log(2)) / Math.PI
            ' Dp1 is the fringing figure reported in inches. For b = 0.0214 and Wm = 0.008, m ≈
            ' 0.004722 and Dp1 ≈ 0.0000978/0.03489 ≈ 0.0028 in.
            Dp1 = (m ^ 2 + 2 * m * Wm) / (4 * m + 2 * Wm)

            'skin depth
            delta = Math.Sqrt(1 / (Math.PI * freq * mu * sigma * 10 ^ 9))  'in meter

            'make summary
            Select Case designtype
                Case "stripcmwi"
                    ' A checked box starts a fresh report. Otherwise the new results are appended
                    ' under a separator, so the report grows across runs.
                    If chksummary.Checked = True Then
                        summary = ""
                    Else
                        summary = summary + "__________________________________________________________" + lfcr
                    End If

                    summary = summary + " Conventional Stripline " + lfcr

                    ' Each "Using" line reads tradename right after a propertradename call on the
                    ' matching material box, so that order must be kept.
                    propertradename(txtmaterial.Text)

                    If optenglish.Checked Then
                        summary = summary + "Using " + cbosubstratethickness.Text + " inch " + tradename + " circuit materials." + lfcr
                        summary = summary + "Conductor width = " + txtwidth.Text + " in." + lfcr + lfcr
                    Else
                        summary = summary + "Using " + cbosubstratethickness.Text + " mm " + tradename + " circuit materials." + lfcr
                        summary = summary + "Conductor width = " + txtwidth.Text + " mm" + lfcr + lfcr
                    End If

                    ' The plain stripline mentions the table only for the two loss choices. The
                    ' composite cases mention it for any choice other than "None".
                    If cbographs.Text = "File, Loss vs. Freq" Or cbographs.Text = "Table, Loss vs. Freq" Then
                        summary = summary + "The immediate following information is at " + txtfreq.Text + " GHz and the" + lfcr
                        summary = summary + "Losses vs. Frequency table is given further below, where noted." + lfcr + lfcr
                    End If

                    summary = summary + " Impedance = " + displaystring(s2, 5) + " ohms" + lfcr + lfcr

                    summarycommatxt = summary  'This is specifically set up for temperature rise
                    summarycommatxt = "Conventional Stripline" + lfcr
                Case "stripcomp"
                    If chksummary.Checked = True Then
                        summary = ""
                    Else
                        summary = summary + "__________________________________________________________" + lfcr
                    End If

                    If optenglish.Checked Then

                        summary = summary + " Composite Stripline, 3 Dielectric Layers" + lfcr

                        propertradename(cbocomposite1.Text)
                        summary = summary + "Using " + cbocompositethk1.Text + " inch " + tradename + " circuit materials." + lfcr

                        propertradename(cbocomposite2.Text)
                        summary = summary + "Using " + cbocompositethk2.Text + " inch " + tradename + " circuit materials." + lfcr

                        propertradename(cbocomposite3.Text)
                        summary = summary + "Using " + cbocompositethk3.Text + " inch " + tradename + " circuit materials." + lfcr

                        summary = summary + "Conductor width = " + txtwidth.Text + " in." + lfcr + lfcr
                    Else
                        summary = summary + " Composite Stripline, 3 Dielectric Layers" + lfcr

                        propertradename(cbocomposite1.Text)
                        summary = summary + "Using " + cbocompositethk1.Text + " mm " + tradename + " circuit materials." + lfcr

                        propertradename(cbocomposite2.Text)
                        summary = summary + "Using " + cbocompositethk2.Text + " mm " + tradename + " circuit materials." + lfcr

                        propertradename(cbocomposite3.Text)
                        summary = summary + "Using " + cbocompositethk3.Text + " mm " + tradename + " circuit materials." + lfcr

                        summary = summary + "Conductor width = " + txtwidth.Text + " mm" + lfcr + lfcr
                    End If

                    If cbographs.Text <> "None" Then
                        summary = summary + "The immediate following information is at " + txtfreq.Text + " GHz and the" + lfcr
                        summary = summary + "Losses vs. Frequency is given further below, where noted." + lfcr + lfcr
                    End If

                    summary = summary + " Impedance = " + displaystring(s2, 5) + " ohms" + lfcr
                    summary = summary + " composite dk = " + displaystring(compositedk, 5) + lfcr
                    summary = summary + " Composite df = " + displaystring(u, 6) + lfcr + lfcr

                    summarycommatxt = summary  'This is specifically set up for temperature rise
                Case "stripcomp2"
                    If chksummary.Checked = True Then
                        summary = ""
                    Else
                        summary = summary + "__________________________________________________________" + lfcr
                    End If

                    If optenglish.Checked Then
                        summary = summary + " Composite Stripline, 2 Dielectric Layers" + lfcr
                        propertradename(cbocomposite2.Text)
                        summary = summary + "Using " + cbocompositethk2.Text + " inch " + tradename + " circuit materials." + lfcr

                        propertradename(cbocomposite3.Text)
                        summary = summary + "Using " + cbocompositethk3.Text + " inch " + tradename + " circuit materials." + lfcr

                        summary = summary + "Conductor width = " + txtwidth.Text + " in." + lfcr + lfcr
                    Else
                        summary = summary + " Composite Stripline, 2 Dielectric Layers" + lfcr
                        propertradename(cbocomposite2.Text)
                        summary = summary + "Using " + cbocompositethk2.Text + " mm " + tradename + " circuit materials." + lfcr

                        propertradename(cbocomposite3.Text)
                        summary = summary + "Using " + cbocompositethk3.Text + " mm " + tradename + " circuit materials." + lfcr

                        summary = summary + "Conductor width = " + txtwidth.Text + " mm" + lfcr + lfcr
                    End If

                    If cbographs.Text <> "None" Then
                        summary = summary + "The immediate following information is at " + txtfreq.Text + " GHz and the" + lfcr
                        summary = summary + "Losses vs. Frequency is given further below, where noted." + lfcr + lfcr
                    End If

                    summary = summary + " Impedance = " + displaystring(s2, 5) + " ohms" + lfcr
                    summary = summary + " composite dk = " + displaystring(compositedk, 5) + lfcr
                    summary = summary + " Composite df = " + displaystring(u, 6) + lfcr + lfcr

                    summarycommatxt = summary  'This is specifically set up for temperature rise
            End Select

            ' The losses are held per inch at this point, so metric mode multiplies by 39.37 to
            ' show dB/m.
            If optenglish.Checked Then
                summary = summary + " Dielectric Loss is = " + displaystring(alphad, 6) + " dB/in" + lfcr
                summary = summary + " Conductor loss is = " + displaystring(alphac, 6) + " dB/in" + lfcr
                calc1 = alphac + alphad
                summary = summary + " Total loss is = " + displaystring(calc1, 6) + " dB/in" + lfcr + lfcr
            Else
                summary = summary + " Dielectric Loss is = " + displaystring(alphad * 39.37, 6) + " dB/m" + lfcr
                summary = summary + " Conductor loss is = " + displaystring(alphac * 39.37, 6) + " dB/m" + lfcr
                calc1 = alphac * 39.37 + alphad * 39.37
                summary = summary + " Total loss is = " + displaystring(calc1, 6) + " dB/m" + lfcr + lfcr
            End If

            summary = summary + " Delectric Q Factor is " + displaystring(Qd, 5) + lfcr
            summary = summary + " Conductor Q Factor is " + displaystring(Qc, 5) + lfcr
            summary = summary + " Total Q Factor for transmission line is " + displaystring(Q0, 5) + lfcr + lfcr

            If optenglish.Checked Then

                summary = summary + " Open Single End Fringing = " + displaystring((Dp1), 6) + " inches" + lfcr

                ' vp is c divided by the square root of the effective dk, printed in m/s and also
                ' in in/s.
                vp = c / (Math.Sqrt(Epsr))
                summary = summary + " Phase Velocity = " + vp.ToString("e3") + " meters/sec." + lfcr

                calc1 = vp * 39.37
                summary = summary + "       or " + calc1.ToString("e3") + " in/sec." + lfcr

                summary = summary + " Skin Depth is " + (delta * 39.37).ToString("e3") + " inches" + lfcr
                summary = summary + " Wavelength in transmission line = " + displaystring((Lamdag), 5) + " inches" + lfcr + lfcr

            Else

                ' Dp1 in inches is converted to mm; 0.0028 in gives about 0.0711 mm.
                summary = summary + " Open Single End Fringing = " + displaystring((Dp1 / 39.37 * 1000), 6) + " mm" + lfcr

                vp = c / (Math.Sqrt(Epsr))
                summary = summary + " Phase Velocity = " + vp.ToString("e3") + " meters/sec." + lfcr

                calc1 = vp * 39.37
                summary = summary + "       or " + calc1.ToString("e3") + " in/sec." + lfcr

                ' The skin depth formula takes frequency in GHz times 10^9, so delta is in metres.
                ' At zero frequency it becomes infinite.
                summary = summary + " Skin Depth is " + delta.ToString("e3") + " meters" + lfcr
                summary = summary + " Wavelength in transmission line = " + displaystring((Lamdag / 39.37), 5) + " meters" + lfcr + lfcr

            End If

            'begin temperature rise printing
            summary = summary + " RF Power: " + lfcr

            ' RFdToverkW is scaled here and then printed as C/W. The power rows of the table also
            ' use this scaled value.
            RFdToverkW = RFdToverkW / 1000

            'this is Transmission line temperature rise
            summary = summary + "     Temperature rise per RF Power is " + displaystring(RFdToverkW, 6) + " C/W" + lfcr
            ' The rise is power times C/W; 100 W at 0.05 C/W gives 5 C. A non-numeric power entry
            ' raises an error that the Catch reports.
            summary = summary + "Temperature rise above ambient for RF Power of " + txtrfpower.Text + " Watts is " + displaystring(Double.Parse(txtrfpower.Text) * RFdToverkW, 5) + " C " + lfcr + lfcr

            condlength = Double.Parse(txtlength.Text)
            ' Metric length is taken in mm and divided by 25.4 so that condlength is in inches.
            If Not optenglish.Checked Then condlength = condlength / 25.4

            ' Delay is length over vp in in/s, times 10^12 for ps. One inch at vp = 1.5e8 m/s is
            ' 1e12/5.9055e9 ≈ 169.3 ps.
            calc1 = (10 ^ 12 * condlength) / (vp * 39.37)
            summary = summary + " Time Delay = " + displaystring(calc1, 6) + " ps" + lfcr

            'phase delay in degrees
            phasedelay = 360 * condlength * 39.37 / (Lamdag * 39.37)

            ' This reduces the phase to at most 360 degrees, and an exact 360 stays 360. At zero
            ' frequency Lamdag is 0 and the phase is infinite, which no subtraction reduces.
            Do While phasedelay > 360 AndAlso Not Double.IsInfinity(phasedelay)
                ' The phase is 360 × length/Lamdag, both in inches. A length of 2.0833 wavelengths
                ' gives 750, and two passes leave 30.
                phasedelay = phasedelay - 360
            Loop

            summary = summary + " Phase Delay = " + displaystring(phasedelay, 6) + " degrees" + lfcr + lfcr + lfcr

            If cbocomposite2.Text = "Speedboard C" And designtype = "stripcomp" Then
                summary = summary + "SPEEDBOARD" + Chr(174) + "C is a trademark of W.L. Gore & Associates, Inc." + Chr(169) + lfcr + lfcr
            End If

            ' Everything from here to the end of the loop only runs when a table or file choice is
            ' made.
            If cbographs.Text <> "None" Then

                'special statement for user input just to take care of silly user messages
                If cbographs.Text <> "Table, Loss vs. Freq" And cbographs.Text <> "File, Loss vs. Freq" And cbographs.Text <> "Table, Temp vs. Freq" And cbographs.Text <> "Table, Temp vs Power" And cbographs.Text <> "File, Temp vs Power" Then
                    MessageBox.Show("You can not enter other text in the drop down box for the Generate Loss vs. Frequency." + lfcr + "Please click on the drop down arrow and only use the items that are already there.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function
                End If

                'special statement for user input just to take care of silly user messages

                If cbographs.Text = "Graph" Then
                    MessageBox.Show("This option is not available yet." + lfcr + "Please select another choice.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function
                End If

                ' Integer.Parse rejects decimals, and that error lands in the Catch. If the lower
                ' bound exceeds the upper, the loop never runs and only the headings are added.
                sumtblmin = Integer.Parse(txtlowerfreq.Text)
                sumtblmax = Integer.Parse(txtupperfreq.Text)

                If designtype = "stripcomp" Then
                    regtrans = ""

                    regtrans = " Composite Stripline Transmission Line, using "

                    propertradename(cbocomposite1.Text)
                    regtrans = regtrans + tradename + ", "
                    propertradename(cbocomposite2.Text)
                    regtrans = regtrans + tradename + ", "
                    propertradename(cbocomposite3.Text)
                    regtrans = regtrans + tradename + ", Losses vs. Frequency"

                End If

                summarycommatxt = ""

                ' The file text starts as a copy of the whole readable report, so the file holds
                ' the report followed by the comma-separated rows.
                summarycommatxt = summary
                'headings for the desired losses
                If cbographs.Text = "Table, Temp vs Power" Or cbographs.Text = "File, Temp vs Power" Then
                    summarycommatxt = summarycommatxt + "RF Power,Temperature Rise (C)" + lfcr
                    summary = summary + "RF Power (Watts)         Temperature Rise (C)" + lfcr
                Else
                    If optenglish.Checked Then
                        summarycommatxt = summarycommatxt + "Loss (dB/in) vs. Frequency" + lfcr
                        summarycommatxt = summarycommatxt + "Freq,Diel Loss,Cond Loss,Total Loss" + lfcr
                        summary = summary + "Loss (dB/in) vs. Frequency" + lfcr
                        summary = summary + "Freq        Dielectric Loss        Conductor Loss        Total Loss" + lfcr
                    Else
                        summarycommatxt = summarycommatxt + "Loss (dB/m) vs. Frequency" + lfcr
                        summarycommatxt = summarycommatxt + "Freq,Diel Loss,Cond Loss,Total Loss" + lfcr
                        summary = summary + "Loss (dB/m) vs. Frequency" + lfcr
                        summary = summary + "Freq        Dielectric Loss        Conductor Loss        Total Loss" + lfcr
                    End If
                End If

                For sumgraphhalf = sumtblmin To sumtblmax

                    ' Each row recomputes rs, alphac and the losses for this integer frequency.
                    ' The plate dimensions and wratio stay as computed above.
                    newfreq = sumgraphhalf
                    'Below is copied and modified from earlier
                    If newfreq > 0 Then
                        rs = 0.00825 * Math.Sqrt(newfreq) * (1 + (2 / Math.PI) * Math.Atan(1.4 * (rms / (2.1 * Math.Sqrt(1 / newfreq))) ^ 2))
                    End If

                    surf_conductivity = 1 / (sigma * Math.Sqrt(1 / sigma))
                    surf_conductivity = surf_conductivity / 0.000131159526008167

                    rs = rs * surf_conductivity

                    If wratio > 0.4 Then
                        s2 = Wide(1, b, rs)
                        alphac = acw
                    ElseIf wratio < 0.3 Then
                        s2 = Narrow(1, b, rs)
                        alphac = acn
                    Else
                        s2 = Narrow(1, b, rs) * 10 * (0.4 - wratio) + Wide(1, b, rs) * 10 * (wratio - 0.3)
                        alphac = acn * 10 * (0.4 - wratio) + acw * 10 * (wratio - 0.3)
                    End If

                    ' RFheating is not called inside the loop, so the temperature rows all scale
                    ' the single C/W figure from the entered frequency.
                    If alphac > 0 Then
                        Qc = (Math.PI * Math.Sqrt(Epsr) * newfreq) / (alphac * lightspeed)
                        Qd = 1 / Tandel
                        Q0 = Qd * Qc / (Qd + Qc)

                        alphad = Math.PI * Math.Sqrt(Epsr) * Tandel * newfreq / lightspeed
                        alphac = Ad * alphac
                        alphad = Ad * alphad
                        alpha = alphac + alphad
                        thermalcond = Double.Parse(txtthermal.Text)

                        alphad = alphad / 39.37
                        alphac = alphac / 39.37
                        alpha = alpha / 39.37
                    End If

                    If cbographs.Text = "Table, Temp vs Power" Or cbographs.Text = "File, Temp vs Power" Then

                        ' The spacing depends on the digit count so the columns line up. Str adds
                        ' a leading space for positive values.
                        If sumgraphhalf < 10 Then
                            summary = summary + "      " + Str(sumgraphhalf) + "                                         " + displaystring((sumgraphhalf * RFdToverkW), 5) + lfcr
                            summarycommatxt = summarycommatxt + Str(sumgraphhalf) + "," + displaystring((sumgraphhalf * RFdToverkW), 5) + lfcr

                        ElseIf sumgraphhalf > 99 Then
                            summary = summary + "      " + Str(sumgraphhalf) + "                                    " + displaystring((sumgraphhalf * RFdToverkW), 5) + lfcr
                            summarycommatxt = summarycommatxt + Str(sumgraphhalf) + "," + displaystring((sumgraphhalf * RFdToverkW), 5) + lfcr
                        Else
                            summary = summary + "      " + Str(sumgraphhalf) + "                                       " + displaystring((sumgraphhalf * RFdToverkW), 5) + lfcr
                            summarycommatxt = summarycommatxt + Str(sumgraphhalf) + "," + displaystring((sumgraphhalf * RFdToverkW), 5) + lfcr

                        End If

                    Else
                        If optenglish.Checked Then

                            If sumgraphhalf < 10 Then
                                summary = summary + "  " + Str(sumgraphhalf) + "                  " + displaystring(alphad, 6) + "                         " + displaystring(alphac, 6) + "                       " + displaystring(alpha, 6) + lfcr
                            Else
                                summary = summary + Str(sumgraphhalf) + "                  " + displaystring(alphad, 6) + "                         " + displaystring(alphac, 6) + "                       " + displaystring(alpha, 6) + lfcr
                            End If
                            ' The file columns hold the losses negated, so they appear as negative
                            ' dB values.
                            summarycommatxt = summarycommatxt + Str(sumgraphhalf) + "," + displaystring((alphad * -1), 6) + "," + displaystring((alphac * -1), 6) + "," + displaystring((alpha * -1), 6) + lfcr

                        Else
                            If sumgraphhalf < 10 Then
                                summary = summary + "  " + Str(sumgraphhalf) + "                  " + displaystring((alphad * 39.37), 6) + "                         " + displaystring((alphac * 39.37), 6) + "                       " + displaystring((alpha * 39.37), 6) + lfcr
                            Else
                                summary = summary + Str(sumgraphhalf) + "                  " + displaystring((alphad * 39.37), 6) + "                         " + displaystring((alphac * 39.37), 6) + "                       " + displaystring((alpha * 39.37), 6) + lfcr
                            End If
                            ' Multiplying by -39.37 converts to dB/m and negates in one step.
                            summarycommatxt = summarycommatxt + Str(sumgraphhalf) + "," + displaystring((alphad * -39.37), 6) + "," + displaystring((alphac * -39.37), 6) + "," + displaystring((alpha * -39.37), 6) + lfcr
                        End If
                    End If

                Next
            End If

            txtoutput.Text = summary

            'added as a propogate-garbage-check for special graph that is not developed yet
            If cbographs.Text = "Graph" Then
                grpgraphics.Visible = True
            End If

            If cbographs.Text = "File, Loss vs. Freq" Or cbographs.Text = "File, Temp vs Power" Then

                ' The relative path resolves against the process's current directory. This
                ' StreamWriter constructor replaces any existing file of that name.
                txtwriter = New StreamWriter("./mwi2010.txt")
                txtwriter.WriteLine(summarycommatxt)
                txtwriter.Close()

                MessageBox.Show("A temperary file has been created in the same directory as MWI-2010, named mwi2010.txt." + lfcr + "This file can be opened in Excel, as a comma delimited file and data separated into cells." + lfcr + lfcr + "In Excel, Open File, change file type to *.txt, click on mwi2010.txt and follow" + lfcr + "the prompts with delimited option to 'comma'.  Please save the new Excel file" + lfcr + "as a different name with an Excel .xls extension immediately, to avoid conflict if you need to " + lfcr + "generate another delimited text file", "File Created")

            End If

        Catch ex As Exception
            ' A parse failure anywhere above ends the run here. The output box then keeps its
            ' previous text and no file is written.
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " + ex.Message)
        End Try

    End Function
#End Region

End Class
