Option Strict Off
Option Explicit On
Partial Public Class frmmain
	Inherits System.Windows.Forms.Form

#Region "MicrostripMou"
    ''' <summary>
    ''' Builds the microstrip report in the summary field. When a table option is picked, it repeats
    ''' the impedance and loss steps once for each integer step from txtlowerfreq to txtupperfreq.
    ''' Any exception goes to the Catch at the end. That leaves txtoutput unchanged, while summary
    ''' keeps whatever had already been appended.
    ''' </summary>
    Function microstripmwijava(ByVal mwicalc As Double) As Double
        'This performes the Mou Coplanar Function

        Dim i As Integer 'loop variables

        Dim lvi As System.Windows.Forms.ListViewItem
        Dim Z0 As Double
        Dim effectivepermittivity As Double
        Dim topmodel As Double

        Dim m As Double
        Dim u As Double
        Dim a As Double
        Dim lamdaline As Double
        Dim W1 As Double
        Dim W3 As Double
        Dim common As Double
        Dim ro2 As Double
        Dim change As Double

        Dim t As Double
        Dim w As Double
        Dim twidth As Double
        Dim er As Double
        Dim f As Double
        Dim trueimpedance As Double
        Dim p As Double
        Dim q As Double
        Dim u3 As Double
        Dim topdk As Double
        Dim topdf As Double
        Dim toporientation As Double
        Dim txtwriter As System.IO.TextWriter

        Try

            lvi = Nothing

            t = Double.Parse(txtcopper.Text) 'conductor thickness, either in um or mils
            d = Double.Parse(cbosubstratethickness.Text)
            twidth = Double.Parse(txtwidth.Text)

            'Mid model formulas for infinite dielectric height and no conductor thickness
            dk = Double.Parse(txtdk.Text)
            freq = Double.Parse(txtfreq.Text) 'this is in GHz
            df = Double.Parse(txtdf.Text)
            topdk = Double.Parse(txtcompositedk2.Text)
            topdf = Double.Parse(txtcompositedf2.Text)
            toporientation = Double.Parse(cbocompositethk2.Text)


            ' Must come after the base parse and before the unit conversion. The covered design
            ' replaces d, dk and df with the layer-3 entries, and every later step uses the
            ' replaced values.
            If designtype = "microcmwicovered" Then
                d = Double.Parse(cbocompositethk3.Text)
                dk = Double.Parse(txtcompositedk3.Text)
                df = Double.Parse(txtcompositedf3.Text)
            End If

            f = freq
            er = dk

            ' After this block t and w are ratios to d, d and twidth are in inches, and a is the
            ' substrate height in mm. Metric example: 0.508 mm gives d = 0.508 * 39.37 / 1000 =
            ' 0.02 in and a = 0.508 mm. 35 um copper gives t = 0.001378 in, a ratio of 0.0689.
            If optenglish.Checked Then
                t = t / d 'copper thickness
                w = (twidth / d)
                a = (25.4 * d) 'substrate thickness in mm
            Else
                t = (t * 39.37) / (1000000) 'changing copper thickness in microns to meter
                d = (d * 39.37) / (1000) 'changing thickness of substrate to meters
                twidth = (twidth * 39.37) / (1000) 'changing width to meters
                t = t / (d) 'converting copper thickness amount to ratio with s.
                w = (twidth) / (d)
                a = (d * 25.4)
            End If

            ' Zero or negative copper thickness skips the thickness correction, which would
            ' otherwise divide by t in 4e/t.
            If t <= 0 Then
                Z0 = w
            Else
                Z0 = w + (t / Math.PI) * Math.Log(1 + (4 * Math.E / t) * (Math.Tanh(Math.Sqrt(6.517 * w))) ^ 2)
            End If
            ' For er = 1 the Cosh term is 1, so W3 takes the full Z0 - w widening; larger er
            ' shrinks the widening toward half. An er below 1 makes the square root NaN.
            W3 = w + ((1 + (1 / Math.Cosh(Math.Sqrt(er - (1))))) * (Z0 - w) / 2)


            ro2 = Z01java(W3)
            change = Eejava(W3, er)

            common = ro2 / Math.Sqrt(change) 'z01/sqrt(e2)
            z = common
            effectivepermittivity = change * ((Z01java(Z0) / ro2) ^ 2)

            ' Zero frequency or zero height keeps the static values and skips the dispersion
            ' model. Throughout, dk and the effective permittivity must exceed 1. The terms dk - 1
            ' and effectivepermittivity - 1 appear as divisors or under square roots, and Double
            ' arithmetic then shows NaN or Infinity in the report instead of throwing.
            If ((f = 0) Or (a = 0)) Then
                u = effectivepermittivity
                trueimpedance = common
            Else
                ' The model takes f * a, the frequency in GHz times the substrate height in mm.
                topmodel = KandJmodelPjava((f * a), w, er, 1, 1)

                'calculating the freqeuncy dependent permittivity and impedance

                ' (er-e1) / (1+K)=er-e2
                u = er - ((er - effectivepermittivity) / (1.0# + topmodel))

                'sqrt(e2/e1)=R2/Rinf
                trueimpedance = common * Math.Sqrt(effectivepermittivity / u) * (u - 1) / (effectivepermittivity - 1)
            End If

            'Find Line Loss
            attenuationmwijava(u)

            If f > 0 Then
                ' Wavelength in inches with f in GHz; 11.80285 is about 0.2998 m expressed in
                ' inches. Example: 10 GHz with u = 4 gives 11.80285 / (10 * 2) = 0.590 in. Zero
                ' frequency gives 0 rather than dividing by zero.
                lamdaline = 11.80285 / (f * Math.Sqrt(u))
            Else
                lamdaline = 0
            End If

            'Fringing effects of the top conducting strip that radiates RF and limits the
            'Size of antenna arrays with increasing frequncy, because the cutoff frequency
            'And coupling between the antenna array elements
            m = (0.412 * twidth) * (effectivepermittivity + (0.3)) * (w + (0.262)) / ((w + (0.813)) * (effectivepermittivity - (0.258)) * w)

            'Reference for below subroutine, the equivalent max mode equency, can be dound
            'in Reference 2 and 7 and 19, page 112, 116 and 119 resepectively.

            'Thickness of substrate for 1st fst order parallel plate mode for differnt
            'frequency range (not covered in empirical formula in reference 7)
            mode = c / (4 * (d / 39.37) * Math.Sqrt(dk - 1))
            ' Converts mode to GHz for the line reported further below.
            mode = mode / (1000000000.0#)


            ' freq is in GHz, hence the 10^9 to reach Hz. A zero frequency makes the quotient
            ' Infinity rather than throwing.
            delta = Math.Sqrt(1 / (Math.PI * freq * (10 ^ 9) * mu * sigma))

            'Wavelength in vacuum for calculation of below parameter
            lamda0 = c / (freq * (10 ^ 9))

            'Modify English measured units to inches
            lamda0 = lamda0 * 39.37


            'Calculate line radiation loss
            calc1 = ((u - 1) ^ 2) / (2 * u ^ (1.5))
            ' Needs u > 1. At u = 1 the argument divides by zero and the log becomes Infinity.
            calc2 = Math.Log10((Math.Sqrt(u) + 1) / (Math.Sqrt(u) - 1))

            'Kprime
            p = ((u + 1) / (u)) - calc1 * calc2

            'Qprime
            q = 1 - (((u - 1) / (2 * Math.Sqrt(u))) * calc2)


            'Radiation loss of unterminated open line
            alpharopen = (60 * ((2 * Math.PI * d) / lamda0) ^ 2 * p)
            alpharopen = Math.Abs(alpharopen)


            'Radiation loss of terminated matched line
            alpharmatched = (60 * ((2 * Math.PI * d) / lamda0) ^ 2 * q)
            alpharmatched = Math.Abs(alpharmatched) / (7 + u)

            If designtype = "microcmwicovered" Then
                ' This branch never clears summary, even when chksummary is checked, so a covered
                ' run always appends to the previous report.
                summary = summary & " Conventional Microstrip, Covered " & lfcr
                ' for a covered conventional microstrip line, Gao shows u (last subscript defines metal) eff  =sqrt[(e2 * (h2-t2))/h2 + ( (e1 - e2) * (h1-t1) )/ h1]
                'For ATI cladad HT8605, the thickness is 0 but this formula would still work for any thickness (just mutiply the height of the cladding by the difference in dielectric permittives
                'Now assuming the above only works for these formulas at very small cladding thickness (like this one) or at microwave freqs in general
                u3 = u * Math.Exp((((-2) * toporientation) / a)) + (topdk * (1.0 - Math.Exp((((-2) * toporientation) / a))))
                ' tradename is read right after each propertradename call, so each call must stay
                ' directly before its own line of text.
                propertradename(cbocomposite2.Text)
                summary = summary & "Using " & tradename & " circuit materials." & lfcr
                propertradename(cbocomposite3.Text)
                summary = summary & "Using " & tradename & " circuit materials." & lfcr & lfcr
            Else
                If chksummary.Checked Then summary = "" Else summary = summary & "__________________________________________________________" & lfcr
                summary = summary & "Conventional Microstrip" & lfcr
                propertradename(txtmaterial.Text)
                If optenglish.Checked Then
                    summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                    summary = summary & "Conductor width = " & txtwidth.Text & " in." & lfcr & lfcr
                Else
                    summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                    summary = summary & "Conductor width = " & txtwidth.Text & " mm" & lfcr & lfcr
                End If

            End If

            If cbographs.Text = "File, Loss vs. Freq" Or cbographs.Text = "Table, Loss vs. Freq" Then
                summary = summary & "The immediate following information is at " & txtfreq.Text & " GHz and the" & lfcr
                summary = summary & "Losses vs. Frequency table is given further below, where noted." & lfcr & lfcr
            End If

            ' The impedance scaling uses u before u is replaced by u3; swapping the order would
            ' make the ratio 1. alphad is then blended with the same exp(-2 * toporientation / a)
            ' weight as u3.
            If designtype = "microcmwicovered" Then
                'Lead Geometry impedance change to take into account the differenet width of lead line and change in ztrue to Zo as follows
                trueimpedance = trueimpedance * ((u ^ 0.5) / (u3 ^ 0.5))
                summary = summary & " Impedance = " & displaystring(trueimpedance, 5) & " ohms" & lfcr
                'Replace er with effective dk for summary
                u = u3
                'for alpha0 for conventional microstrip, covered with Speedboard C, the effective dielectric losses are calculated the same way but for only one layer of dielectric and one loss thickness height partially covered with one material and uncovered with a missing layer of dielectric.
                alphad = alphad * Math.Exp((((-2) * toporientation) / a)) + (topdf * (1.0 - Math.Exp((((-2) * toporientation) / a))))

                summary = summary & " Effective dk = " & displaystring(u, 6) & lfcr & lfcr
            Else
                summary = summary & " Impedance = " & displaystring(trueimpedance, 5) & " ohms" & lfcr
                summary = summary & " Effective dk = " & displaystring(u, 6) & lfcr & lfcr
            End If

            ' Losses are held per inch. The metric branch multiplies by 39.37 for dB/m, so 0.01
            ' dB/in shows as 0.3937 dB/m. In that branch alpha itself is left in dB/m.
            If optenglish.Checked Then
                summary = summary & " Dielectric Loss is = " & displaystring(alphad, 6) & " dB/in" & lfcr
                summary = summary & " Conductor loss is = " & displaystring(alphac, 6) & " dB/in" & lfcr
                If radiationloss Then
                    summary = summary & " Radiation losses of a matched line = " & displaystring(alpharmatched, 6) & " dB/in " & lfcr
                    alpha = alphad + alphac + alpharmatched
                    summary = summary & " Total loss is = " & displaystring(alpha, 6) & " dB/in" & lfcr & lfcr
                Else

                    alpha = alphad + alphac
                    summary = summary & " Total loss is = " & displaystring(alpha, 6) & " dB/in" & lfcr & lfcr
                End If
            Else
                summary = summary & " Dielectric Loss is = " & displaystring((alphad * 39.37), 7) & " dB/m" & lfcr
                summary = summary & " Conductor loss is = " & displaystring((alphac * 39.37), 7) & " dB/m" & lfcr

                If radiationloss Then
                    summary = summary & " Radiation losses of a matched line = " & displaystring((alpharmatched * 39.37), 6) & " dB/m " & lfcr
                    alpha = (alphad * 39.37) + (alphac * 39.37) + (alpharmatched * 39.37)
                    summary = summary & " Total loss is = " & displaystring((alpha), 6) & " dB/m" & lfcr & lfcr
                Else
                    alpha = (alphad * 39.37) + (alphac * 39.37)
                    summary = summary & " Total loss is = " & displaystring((alpha), 7) & " dB/m" & lfcr & lfcr
                End If
            End If

            summary = summary & " Dielectric Q Factor is " & displaystring(Qd, 5) & lfcr
            summary = summary & " Conductor Q Factor is " & displaystring(Qc, 5) & lfcr
            summary = summary & " Total Q Factor for transmission line is " & displaystring(Q0, 5) & lfcr & lfcr

            ' ro2 now holds the phase velocity c / sqrt(effective dk), which feeds the time delay
            ' further below, so this must stay before it.
            ro2 = c / Math.Sqrt(u)
            summary = summary & " Phase Velocity = " & ro2.ToString("e3") & " meters/sec." & lfcr 'This formated number is needed for the below calculation
            'Used only the first elements of the returned formated phase velocity string to get the rounded value without the larger number of digits
            calc1 = CDbl((ro2 * 39.37).ToString.Substring(0, 12))
            summary = summary & "       or " & calc1.ToString("e3") & " in/sec." & lfcr

            If optenglish.Checked Then
                summary = summary & " Open Single End Fringing = " & displaystring(m, 6) & " inches" & lfcr
                summary = summary & " Wavelength in transmission line = " & displaystring(lamdaline, 5) & " in." & lfcr
                summary = summary & "Skin depth is = " & (delta * 39.37).ToString("e3") & " inches" & lfcr & lfcr
            Else
                ' m is in inches in both unit modes because twidth was already converted to
                ' inches, so dividing by 39.37 and multiplying by 1000 gives mm.
                summary = summary & " Open Single End Fringing = " & displaystring((m / 39.37) * 1000, 6) & " mm" & lfcr
                summary = summary & " Wavelength in transmission line = " & displaystring((lamdaline / (39.37)), 5) & " meters" & lfcr
                summary = summary & "Skin depth is = " & delta.ToString("e3") & " meters" & lfcr & lfcr
            End If

            summary = summary & " Lowest Hybrid TE1 mode frequency: " & displaystring(mode, 5) & " GHz" & lfcr & lfcr

            'The below calculation has been adjusted by the factor of 100 compared to the reference to work for mm instead of meters
            W1 = 0.3 * (Math.Sqrt(trueimpedance / ((a / 10) * Math.Sqrt(dk - 1))))

            summary = summary & " At " & displaystring(W1, 5) & " GHz or less, dispersion effects can be neglected" & lfcr & lfcr

            'The bleow calculation is not adjusted by the factor of 100 since it is not wavelength times height like
            'the one above at lamda*height
            W3 = 150 / (Math.PI * a) * Math.Atan(dk) * Math.Sqrt(2 / (dk - 1))

            summary = summary & " At " & displaystring(W3, 5) & " GHz or greater is where surface spurious modes become significant." & lfcr & lfcr

            ' This divides the shared field in place. The temperature-per-power rows in the table
            ' below use the divided value.
            RFdToverkW = (RFdToverkW) / 1000 'drop from w/meter to w/mm
            summary = summary & "Temperature rise per RF Power is " & displaystring(RFdToverkW, 6) & " C/W" & lfcr
            summary = summary & "Temperature rise above ambient for RF Power of " & txtrfpower.Text & " Watts is " & displaystring(Double.Parse(txtrfpower.Text) * RFdToverkW, 5) & " C " & lfcr & lfcr

            condlength = Double.Parse(txtlength.Text)
            If Not optenglish.Checked Then condlength = condlength / 25.4


            'This calc is showing the difference between the relative velocity at the permittivity value versus the speed of light.
            'Which could be considrred the excess velocity of the current piggy-backing on much faster EM wave in the dielectic.
            'The delta plus the phase velocity estimates the phase velocity between ref 19 and 35 if one makes Lambda from u on the graph
            'in the middle of tne parallel line dielectic and the microstrip line from frequency.

            calc1 = (10 ^ 12) * condlength / (ro2 * 39.37)

            ' The delay is 10^12 * condlength / (ro2 * 39.37) in ps, with ro2 the phase velocity.
            summary = summary & " Time Delay = " & displaystring(calc1, 6) & " ps" & lfcr
            ' The 39.37 factors cancel, so this is 360 * condlength / lamdaline with both in
            ' inches. Example: 1 in against a 0.590 in wavelength gives 610 degrees, reduced below
            ' to 250. At zero frequency lamdaline is 0, giving Infinity or NaN, and both the
            ' Infinity guard and the NaN comparison stop the reduction. An exact 360 stays 360.
            phasedelay = ((360 * condlength) * 39.37) / (lamdaline * 39.37)
            While phasedelay > 360 AndAlso Not Double.IsInfinity(phasedelay)
                phasedelay = phasedelay - 360
            End While
            summary = summary & " Phase Delay = " & displaystring(phasedelay, 6) & " degrees" & lfcr & lfcr

            If designtype = "microcmwicovered" And cbocomposite2.Text = "Speedboard C" Then
                summary = summary & "SPEEDBOARD" & Chr(174) & "C is a trademark of W.L. Gore & Associates, Inc." & Chr(169) & lfcr & lfcr
            End If

            ' This check runs after the report text is built but before txtoutput is set. Exit
            ' Function therefore leaves the previous output on screen while summary already holds
            ' the new text.
            If cbographs.Text <> "None" Then
                If cbographs.Text <> "Table, Loss vs. Freq" And cbographs.Text <> "File, Loss vs. Freq" _
                    And cbographs.Text <> "Table, Temp vs. Freq" And cbographs.Text <> "Table, Temp vs Power" _
                    And cbographs.Text <> "File, Temp vs Power" Then
                    MessageBox.Show("You can not enter other text in the drop down box for the Generate Loss vs. Frequency." & lfcr & "Please click on the drop down arrow and only use the items that are already there.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function
                End If
                'Now doing for the Temp vs Power portion since we are hijacking the check box for that now
                Dim loweredge As Integer
                Dim upperedge As Integer

                ' In the temperature tables the loop value is the RF power in watts; in the loss
                ' tables it is the frequency in GHz. Text that is not an integer throws here.
                loweredge = Integer.Parse(txtlowerfreq.Text)
                upperedge = Integer.Parse(txtupperfreq.Text)

                ' summarycommatxt starts as a copy of the whole report, so the file holds the
                ' report text followed by the comma rows.
                summarycommatxt = ""  'need to empty it so it doe not keep adding each time the sub is called
                summarycommatxt = summary

                If cbographs.Text = "Table, Temp vs Power" Or cbographs.Text = "File, Temp vs Power" Then
                    summarycommatxt = summarycommatxt & "RF Power,Temperature Rise (C)" & lfcr
                    summary = summary & "RF Power (Watts)         Temperature Rise (C)" & lfcr
                Else
                    If optenglish.Checked Then
                        summarycommatxt = summarycommatxt & "Loss (dB/in) vs. Frequency (GHz)" & lfcr
                        summary = summary & "Loss (dB/in) vs. Frequency (GHz)" & lfcr
                    Else
                        summarycommatxt = summarycommatxt & "Loss (dB/m) vs. Frequency (GHz)" & lfcr
                        summary = summary & "Loss (dB/m) vs. Frequency (GHz)" & lfcr
                    End If

                    If radiationloss Then
                        summarycommatxt = summarycommatxt & "Freq,Diel Loss,Cond Loss,Rad Loss,Total Loss" & lfcr
                        summary = summary & "Freq   Dielectric Loss     Conductor Loss     Radition Loss    Total Loss" & lfcr
                    Else
                        summarycommatxt = summarycommatxt & "Freq,Diel Loss,Cond Loss,Total Loss" & lfcr
                        summary = summary & "Freq   Dielectric Loss     Conductor Loss     Total Loss" & lfcr
                    End If
                End If

                ReDim grapharray(upperedge - loweredge)

                For i = loweredge To upperedge

                    'Need to define these variables everytime in case the line length is show
                    t = Double.Parse(txtcopper.Text) 'conductor thickness, either in um or mils
                    d = Double.Parse(cbosubstratethickness.Text)
                    twidth = Double.Parse(txtwidth.Text) 'conductor width, either in um or mils


                    'berBoth variables are here to load the most commone default variable, substrate permittivity constant
                    dk = Double.Parse(txtdk.Text)
                    freq = Double.Parse(txtfreq.Text) 'this is in GHz
                    df = Double.Parse(txtdf.Text)
                    ' As above, the covered design computes on the layer-3 entries.
                    If designtype = "microcmwicovered" Then
                        d = Double.Parse(cbocompositethk3.Text)
                        dk = Double.Parse(txtcompositedk3.Text)
                        df = Double.Parse(txtcompositedf3.Text)
                    End If
                    '******************
                    'Microstrip Circuit Calculations
                    '*********************
                    f = i
                    freq = f
                    er = dk

                    If optenglish.Checked Then
                        t = t / d 'copper thickness
                        w = (twidth / d) 'conductor width
                        a = 25.4 * d
                    Else
                        t = (t * 39.37) / (1000000)
                        d = (d * 39.37) / (1000)
                        twidth = (twidth * 39.37) / (1000)
                        t = t / (d)
                        w = (twidth) / (d)
                        a = d * 25.4
                    End If

                    If t <= 0 Then
                        Z0 = w
                    Else
                        Z0 = w + (t / Math.PI) * Math.Log(1 + (4 * Math.E / t) * (Math.Tanh(Math.Sqrt(6.517 * w))) ^ 2)
                    End If


                    W3 = w + ((1 + (1 / Math.Cosh(Math.Sqrt(er - 1)))) * (Z0 - w) / 2)
                    ro2 = Z01java(W3)
                    change = Eejava(W3, er)

                    common = ro2 / Math.Sqrt(change) 'z01/sqrt(e2)
                    effectivepermittivity = change * ((Z01java(Z0) / ro2) ^ 2)

                    If ((f = 0) Or (a = 0)) Then
                        u = effectivepermittivity
                        trueimpedance = common
                    Else
                        topmodel = KandJmodelPjava(f * a, w, er, 1, 1)
                        u = er - ((er - effectivepermittivity) / (1.0# + topmodel))
                        trueimpedance = common * Math.Sqrt(effectivepermittivity / u) * (u - 1) / (effectivepermittivity - 1)
                    End If

                    lamda0 = c / (freq * (10 ^ 9))

                    lamda0 = lamda0 * 39.37

                    calc1 = ((u - 1) ^ 2) / (2 * u ^ (1.5))
                    calc2 = Math.Log10((Math.Sqrt(u) + 1) / (Math.Sqrt(u) - 1))
                    p = ((u + 1) / (u)) - calc1 * calc2
                    q = 1 - (((u - 1) / (2 * Math.Sqrt(u))) * calc2)

                    alpharopen = (60 * ((2 * Math.PI * d) / lamda0) ^ 2 * p)
                    alpharopen = Math.Abs(alpharopen)

                    alpharmatched = (60 * ((2 * Math.PI * d) / lamda0) ^ 2 * q)
                    alpharmatched = Math.Abs(alpharmatched) / (7 + u)


                    If f > 0 Then
                        ' In the loop this wavelength uses 0.299792, so it comes out in meters,
                        ' not inches.
                        lamdaline = 0.299792 / (f * Math.Sqrt(u))

                    Else
                        lamdaline = 0
                    End If

                    'Fringing effects of the top conducting strip that radiates RF and limits the
                    'Size of antenna arrays with increasing frequncy, because the cutoff frequency
                    'And coupling between the antenna array elements
                    m = (0.412 * twidth) * (effectivepermittivity + (0.3)) * (w + (0.262)) / ((w + (0.813)) * (effectivepermittivity - (0.258)) * w)

                    If cbographs.Text = "Table, Temp vs Power" Or cbographs.Text = "File, Temp vs Power" Then 'Need to handle this differently

                        ' Str leaves a leading space for non-negative numbers. The padding shrinks
                        ' with the digit count (one, two or three digits) to keep the second
                        ' column aligned.
                        If i < 10 Then
                            summary = summary & "      " & Str(i) & "                                         " & displaystring((i * RFdToverkW), 5) & lfcr
                            summarycommatxt = summarycommatxt & Str(i) & "," & displaystring((i * RFdToverkW), 5) & lfcr
                        Else
                            If i > 99 Then
                                summary = summary & "      " & Str(i) & "                                    " & displaystring((i * RFdToverkW), 5) & lfcr
                                summarycommatxt = summarycommatxt & Str(i) & "," & displaystring((i * RFdToverkW), 5) & lfcr
                            Else
                                summary = summary & "      " & Str(i) & "                                       " & displaystring((i * RFdToverkW), 5) & lfcr
                                summarycommatxt = summarycommatxt & Str(i) & "," & displaystring((i * RFdToverkW), 5) & lfcr
                            End If

                        End If

                    Else

                        ' Called with this step's frequency-dependent u, before the row reads
                        ' alphad, alphac and alpha.
                        attenuationmwijava(u)

                        If optenglish.Checked Then
                            If i < 10 Then
                                If radiationloss Then
                                    summary = summary & "  " & Str(i) & "           " & displaystring(alphad, 6) & "                       " & displaystring(alphac, 6) & "                         " & displaystring(alpharmatched, 6) & "                " & displaystring((alpha + alpharmatched), 6) & lfcr
                                Else
                                    summary = summary & "  " & Str(i) & "           " & displaystring(alphad, 6) & "                       " & displaystring(alphac, 6) & "                         " & displaystring((alpha), 6) & lfcr
                                End If
                            Else
                                If radiationloss Then
                                    summary = summary & Str(i) & "           " & displaystring(alphad, 6) & "                       " & displaystring(alphac, 6) & "                         " & displaystring(alpharmatched, 6) & "                " & displaystring((alpha + alpharmatched), 6) & lfcr
                                Else
                                    summary = summary & Str(i) & "           " & displaystring(alphad, 6) & "                       " & displaystring(alphac, 6) & "                         " & displaystring((alpha), 6) & lfcr
                                End If

                            End If

                            If radiationloss Then
                                ' The file rows hold the losses negated, so 0.05 dB/in is written
                                ' as -0.05, while the on-screen table shows positive values. The
                                ' total column is alpha plus alpharmatched.
                                summarycommatxt = summarycommatxt & Str(i) & "," & displaystring(alphad * -1, 6) & "," & displaystring(alphac * -1, 6) & "," & displaystring(alpharmatched * -1, 6) & "," & displaystring((alpha + alpharmatched) * -1, 6) & lfcr
                            Else
                                summarycommatxt = summarycommatxt & Str(i) & "," & displaystring(alphad * -1, 6) & "," & displaystring(alphac * -1, 6) & "," & displaystring((alpha) * -1, 6) & lfcr
                            End If

                        Else

                            If i < 10 Then
                                If radiationloss Then
                                    summary = summary & "  " & Str(i) & "           " & displaystring(alphad * 39.37, 6) & "                       " & displaystring(alphac * 39.37, 6) & "                         " & displaystring(alpharmatched * 39.37, 6) & "                " & displaystring((alpha + alpharmatched) * 39.37, 6) & lfcr
                                Else
                                    summary = summary & "  " & Str(i) & "           " & displaystring(alphad * 39.37, 6) & "                       " & displaystring(alphac * 39.37, 6) & "                         " & displaystring(alpha * 39.37, 6) & lfcr
                                End If
                            Else
                                If radiationloss Then
                                    summary = summary & Str(i) & "           " & displaystring(alphad * 39.37, 6) & "                       " & displaystring(alphac * 39.37, 6) & "                         " & displaystring(alpharmatched * 39.37, 6) & "                " & displaystring((alpha + alpharmatched) * 39.37, 6) & lfcr
                                Else
                                    summary = summary & Str(i) & "           " & displaystring(alphad * 39.37, 6) & "                       " & displaystring(alphac * 39.37, 6) & "                         " & displaystring((alpha) * 39.37, 6) & lfcr
                                End If

                            End If

                            If radiationloss Then
                                summarycommatxt = summarycommatxt & Str(i) & "," & displaystring(alphad * -39.37, 6) & "," & displaystring(alphac * -39.37, 6) & "," & displaystring(alpharmatched * -39.37, 6) & "," & displaystring((alpha + alpharmatched) * -39.37, 6) & lfcr
                            Else
                                summarycommatxt = summarycommatxt & Str(i) & "," & displaystring(alphad * -39.37, 6) & "," & displaystring(alphac * -39.37, 6) & "," & displaystring((alpha) * -39.37, 6) & lfcr
                            End If

                        End If

                    End If

                Next
            End If

            If cbographs.Text = "Graph" Then
                grpgraphics.Visible = True
            End If

            'Replace text in summary with summary
            txtoutput.Text = summary

            'Saving the string to a text file if that option has been selected
            If cbographs.Text = "File, Loss vs. Freq" Or cbographs.Text = "File, Temp vs Power" Then
                ' The relative path resolves against the current working directory, and each run
                ' replaces the file's contents.
                txtwriter = New System.IO.StreamWriter("./mwi2010.txt")
                txtwriter.WriteLine(summarycommatxt)
                txtwriter.Close()
                MessageBox.Show("A temperary file has been created in the same directory as MWI-2010, named mwi2010.txt." & lfcr & "This file can be opened in Excel, as a comma delimited file and data separated into cells." & lfcr & lfcr & "In Excel, Open File, change file type to *.txt, click on mwi2010.txt and follow" & lfcr & "the prompts with delimited option to 'comma'.  Please save the new Excel file" & lfcr & "as a different name with an Excel .xls extension immediately, to avoid conflict if you need to " & lfcr & "generate another delimited text file", "File Created")
            End If

        Catch errcause As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & errcause.Message)
        End Try


    End Function


#End Region
End Class
