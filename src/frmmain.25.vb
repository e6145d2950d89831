' Event handlers and helpers of the main form that read geometry and material values from text
' boxes, compute transmission-line results and write them back as text summaries. Most handlers
' parse inputs with Double.Parse, work through locals and shared form-level fields such as
' summary, calc1 to calc3, dkeff, z and alphad, then join one string with lfcr; parse or math
' exceptions fall into each handler's Catch and show a message box. microstrip_wheeler returns an
' impedance and also leaves the effective dk in the form-level dkeff, which the Wheeler, ring and
' linear resonator handlers read right after calling it. The covered microstrip handler chains
' Z01java, Eejava, KandJmodelPjava and attenuationmwijava, then prints loss and Q values from
' form-level fields. The paint handler draws grapharray as a polyline, and several buttons only
' hide TabControl1 or the graphics group.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes a microstrip covered by a second dielectric layer. It first finds the uncovered
    ''' line's impedance, effective dk and dispersion, then blends effective dk and dielectric loss
    ''' toward the cover's values with a weight set by cover thickness over substrate thickness, and
    ''' finally writes the summary into txtcoveredmicro. An exception anywhere leaves that box
    ''' unchanged, because it is only assigned at the end.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim listitemprev As ListViewItem
        Dim Rrsprev, wprev, tdprev, wgprev As Double
        Dim aprev, sprev As Double
        Dim munotldprev As Double
        Dim f, er, fbar, normw, normt, eeff As Double
        Dim z0unloaded As Double
        Dim dkeffnew, z0new As Double
        Dim eeffuperin, eeffprev As Double
        Dim dkunder As Double
        Dim dkuperprev As Double
        Dim z0loadprev As Double
        Dim wavelengthprev As Double
        Dim deltaprev As Double

        Try

            listitemprev = Nothing

            'define variables and get values
            Rrsprev = Double.Parse(Me.txtcoveredcopper.Text)
            ' d, dk, freq and df are shared form-level fields rather than locals, so after this
            ' handler runs they hold the covered-line inputs.
            d = Double.Parse(Me.txtcoveredthickness2.Text)
            wprev = Double.Parse(Me.txtcoveredwidth.Text)
            dk = Double.Parse(Me.txtcovereddk2.Text)
            freq = Double.Parse(Me.txtcoveredfreq.Text)
            df = Double.Parse(Me.txtcovereddf2.Text)
            dkuperprev = Double.Parse(Me.txtcovereddk1.Text)
            deltaprev = Double.Parse(Me.txtcovereddf1.Text)
            ' dkunder holds the cover thickness from txtcoveredthickness1. It only enters as the
            ' ratio dkunder / tdprev in the blending weights further down.
            dkunder = Double.Parse(Me.txtcoveredthickness1.Text)

            'notes:
            'unloaded refers to microstrip with no dk over, covering the transmission line
            'loaded refers to with the dk covering the transmission line

            'define variables with values needed for calculations....
            f = freq
            er = dk
            ' Conductor thickness and width are both normalized by the substrate thickness d.
            normt = Rrsprev / d
            normw = wprev / d 'W/d
            ' tdprev is 25.4 times d. It feeds the dispersion argument f * tdprev and the cover
            ' weights, so a zero d also switches off dispersion below.
            tdprev = 25.4 * d

            'main calculations...

            'effective width of strip (W eff)
            If normt <= 0 Then
                ' Keeps normt out of the divisor 10.87312731383618 / normt; with zero copper
                ' thickness the corrected width equals the bare width.
                wgprev = normw 'avoid log singularity
            Else
                ' For positive normt the logarithm's argument exceeds 1, so the added term is
                ' positive and a thicker strip always reads as wider.
                wgprev = normw + normt / 3.141592653589793 * Math.Log((1 + 10.87312731383618 / normt * (Math.Tanh(Math.Sqrt(6.517 * normw)) ^ 2)))
            End If

            'effective width accounting for fringing
            fbar = normw + (1 + 1 / Math.Cosh(Math.Sqrt(er - 1))) * (wgprev - normw) / 2

            'unloaded impedance
            z0unloaded = Z01java(fbar)

            'effective dk with accounts for fringing
            eeff = Eejava(fbar, er)

            'loaded impedance
            z0new = z0unloaded / Math.Sqrt(eeff)
            ' z keeps the loaded impedance for use outside this handler. fbar lies between normw
            ' and wgprev, weighted by (1 + sech(sqrt(er - 1))) / 2: er = 1 uses the full corrected
            ' width, and a larger er moves toward the midpoint of the two.
            z = z0new


            'effective dk that does not account for fringing
            munotldprev = eeff * ((Z01java(wgprev) / z0unloaded) ^ 2)

            'if dkuper is not to be used...
            If f = 0 Or tdprev = 0 Then
                ' munotldprev rescales eeff by the squared ratio of Z01java at the corrected width
                ' to Z01java at fbar. At zero frequency or zero thickness no dispersion is
                ' applied: the effective dk stays munotldprev and the impedance stays z0new.
                eeffuperin = munotldprev
                z0loadprev = z0new
            Else
                'loaded Q dispersion model with Kirschning and Jansen's modifications

                eeffprev = KandJmodelPjava(f * tdprev, normw, er, 1, 1)

                ' Moves the effective dk from munotldprev toward er as the dispersion term grows.
                ' Example: er 3.5, munotldprev 2.7 and a term of 1 give 3.5 - 0.8 / 2 = 3.1; a
                ' term of 0 leaves 2.7.
                eeffuperin = er - (er - munotldprev) / (1 + eeffprev)

                ' When eeffuperin equals munotldprev both factors are 1, and z0loadprev equals
                ' z0new.
                z0loadprev = z0new * Math.Sqrt(munotldprev / eeffuperin) * (eeffuperin - 1) / (munotldprev - 1) 'loaded impedance using dkuper
            End If

            ' Receives the dispersed effective dk. alphad, alphac, Qd, Qc, Q0, RFdToverkW and
            ' WattsRF, which are printed below, are form-level fields this handler does not
            ' otherwise set before reading them.
            attenuationmwijava(eeffuperin)

            'microstrip wavelength
            If f > 0 Then
                ' Example: 10 GHz with an effective dk of 2.25 gives 11.80285 / 15 = 0.787 in.
                wavelengthprev = 11.80285 / (f * Math.Sqrt(eeffuperin)) 'microstrip wavelength in inches
            Else
                ' A zero or negative frequency stores 0, which makes the phase delay computed
                ' later infinite.
                wavelengthprev = 0
            End If

            'Single-end open-end fringing capacitance
            aprev = 0.412 * wprev * (munotldprev + 0.3) * (normw + 0.262) / ((normw + 0.813) * (munotldprev - 0.258) * normw)

            'lowest order hybrid propagation mode of the transmission line
            mode = c / (4 * (d / 39.37) * Math.Sqrt(dk - 1))
            ' The previous line gives Hz from c over 4 times the thickness in meters times sqrt(dk
            ' - 1). dk = 1 makes the divisor zero, and Double arithmetic then yields Infinity
            ' rather than an exception.
            mode = mode / 10 ^ 9 'convert Hz to GHz

            'skin depth
            delta = Math.Sqrt(1 / (3.141592653589793 * freq * 10 ^ 9 * mu * sigma)) 'rms current distribution

            ' summary is a shared form-level string, rebuilt from empty on each click.
            summary = ""
            summary = summary & " Conventional Microstrip, Covered " & lfcr
            ' The weight w = exp(-2 * cover thickness / tdprev) is the share kept by the uncovered
            ' effective dk, and the cover dk gets 1 - w. Example: a ratio of 0.5 gives w = 0.368,
            ' so 2.5 under a cover of 3.0 becomes 0.920 + 1.896 = 2.816; zero cover thickness
            ' gives w = 1 and no change.
            dkeffnew = eeffuperin * Math.Exp(-2 * dkunder / tdprev) + dkuperprev * (1 - Math.Exp(-2 * dkunder / tdprev)) 'new dk
            ' propertradename sets the form-level tradename from the combo text, so it is called
            ' again before each material line that prints it.
            propertradename(Me.cbocomposite2.Text)
            summary = summary & "Using " & tradename & " circuit materials." & lfcr
            propertradename(Me.cbocomposite3.Text)
            summary = summary & "Using " & tradename & " circuit materials." & lfcr & lfcr

            'output results
            z0loadprev = z0loadprev * Math.Pow(eeffuperin, 0.5) / Math.Pow(dkeffnew, 0.5) 'correction factor

            ' The printed impedance has just been scaled by sqrt(eeffuperin / dkeffnew), so a
            ' cover that raises the effective dk lowers it. That step must run before eeffuperin
            ' is overwritten next.
            summary = summary & " Impedance = " & displaystring(z0loadprev, 5) & " ohms" & lfcr

            ' From here eeffuperin is the covered value; the printed dk, phase velocity and time
            ' delay use it, while the wavelength was already computed from the uncovered value.
            eeffuperin = dkeffnew
            ' Dielectric loss uses the same weight w: the uncovered alphad keeps w, and the value
            ' from txtcovereddf1 gets 1 - w. The form-level alphad is overwritten.
            alphad = alphad * Math.Exp(-2 * dkunder / tdprev) + deltaprev * (1 - Math.Exp(-2 * dkunder / tdprev))

            summary = summary & " Effective dk = " & displaystring(eeffuperin, 6) & lfcr & lfcr
            summary = summary & " Dielectric Loss is = " & displaystring(alphad, 6) & " dB/in" & lfcr
            summary = summary & " Conductor loss is = " & displaystring(alphac, 6) & " dB/in" & lfcr

            ' Total loss adds the blended dielectric loss to alphac, which the cover does not
            ' change.
            alpha = alphad + alphac
            summary = summary & " Total loss is = " & displaystring(alpha, 6) & " dB/in" & lfcr & lfcr
            summary = summary & " Dielectric Q Factor is " & displaystring(Qd, 5) & lfcr
            summary = summary & " Conductor Q Factor is " & displaystring(Qc, 5) & lfcr
            summary = summary & " Total Q Factor for transmission line is " & displaystring(Q0, 5) & lfcr & lfcr
            ' From here z0unloaded holds the phase velocity, c / sqrt(effective dk). The unloaded
            ' impedance is not used again.
            z0unloaded = c / Math.Sqrt(eeffuperin)
            ' Example: an effective dk of 2.25 with c at 3e8 m/s gives 2e8 m/s.
            summary = summary & " Phase Velocity = " & displaystring(z0unloaded, 10) & " meters/sec." & lfcr

            ' Converts to in/sec and keeps the first 12 characters of the default text form before
            ' parsing it back.
            calc1 = CDbl((z0unloaded * 39.37).ToString.Substring(0, 12))
            summary = summary & "       or " & displaystring(calc1, 12) & " in/sec." & lfcr

            summary = summary & " Open Single End Fringing = " & displaystring(aprev, 6) & " inches" & lfcr
            summary = summary & " Wavelength in transmission line = " & displaystring(wavelengthprev, 5) & " in." & lfcr
            ' Printed with Str rather than displaystring; meters times 39.37 gives inches.
            summary = summary & "Skin depth is = " & Str(delta * 39.37) & " inches" & lfcr & lfcr
            summary = summary & " Lowest Hybrid TE1 mode frequency: " & displaystring(mode, 5) & " GHz" & lfcr & lfcr
            ' fbar is reused for the dispersion threshold in GHz, 0.3 * sqrt(Z / (tdprev / 10 *
            ' sqrt(dk - 1))), using the cover-corrected impedance.
            fbar = 0.3 * Math.Sqrt(z0loadprev / (tdprev / 10 * Math.Sqrt(dk - 1)))
            summary = summary & " At " & displaystring(fbar, 5) & " GHz or less, dispersion effects can be neglected" & lfcr & lfcr
            ' Surface-mode onset in GHz. Like the threshold above, it needs dk above 1 for the
            ' square roots to be real.
            sprev = 150 / (3.141592653589793 * tdprev) * Math.Atan(dk) * Math.Sqrt(2.0# / (dk - 1))
            summary = summary & " At " & displaystring(sprev, 5) & " GHz or greater is where surface spurious modes become significant." & lfcr & lfcr

            ' CALC POWER HANDALING OF CONVENTIONAL MICROSTRIP
            summary = summary & " RF Power: " & lfcr
            ' Both power figures are printed as they stand in form-level fields.
            summary = summary & "     Temperature rise per RF Power is " & displaystring(RFdToverkW, 6) & " K/KW" & lfcr
            summary = summary & "     Power for a 100C temperature rise over ambient is " & displaystring(WattsRF, 6) & " W" & lfcr & lfcr


            condlength = Double.Parse(Me.txtlength.Text)
            ' The length is used as inches when optenglish is checked; otherwise it is divided by
            ' 25.4.
            If Not optenglish.Checked Then condlength = condlength / 25.4
            ' Length in inches over velocity in in/sec, times 1e12, gives picoseconds. Example: 1
            ' in at 2e8 m/s (7.874e9 in/s) gives 127 ps.
            calc1 = 10 ^ 12 * condlength / (z0unloaded * 39.37) 'time delay
            summary = summary & " Time Delay = " & displaystring(calc1, 6) & " ps" & lfcr


            ' The two 39.37 factors cancel, leaving 360 * length / wavelength.
            phasedelay = 360 * condlength * 39.37 / (wavelengthprev * 39.37) 'phase delay
            ' At zero frequency the wavelength is 0 and the phase infinite, which no subtraction
            ' reduces.
            Do Until phasedelay <= 360 Or Double.IsInfinity(phasedelay)
                ' Example: a 5 in line with a 2 in wavelength gives 900, then 540, then 180. An
                ' exact multiple of 360 stops at 360 rather than 0.
                phasedelay = phasedelay - 360
            Loop
            summary = summary & " Phase Delay = " & displaystring(phasedelay, 6) & " degrees" & lfcr & lfcr

            Me.txtcoveredmicro.Text = ""
            Me.txtcoveredmicro.Text = summary

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Me.TabControl1.Visible = False
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.TabControl1.Visible = False
    End Sub

    ''' <summary>
    ''' Computes a paired-strip line from width, separation, dk and frequency, choosing a
    ''' narrow-strip or wide-strip impedance formula. Any exception shows a bare message with no
    ''' detail.
    ''' </summary>
    Private Sub cmdpaired_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdpaired.Click
        Dim Rrsprev As Double
        Dim wprev As Double
        Dim tprev As Double
        Dim trssprev As Double
        Dim lambdaprev As Double
        Dim dkprev As Double
        Dim dfprev As Double
        Dim cprev, freqprev As Double
        Dim zoprev As Double
        Try


            wprev = Double.Parse(txtpairedwidth.Text)
            tprev = Double.Parse(txtpairedthickness.Text)
            dkprev = Double.Parse(txtpaireddk.Text)
            dfprev = Double.Parse(txtpaireddf.Text)
            Rrsprev = Double.Parse(txtpairedcopper.Text)
            freqprev = Double.Parse(txtpairedfreq.Text)

            ' Every ratio below uses half the entered thickness.
            trssprev = tprev / 2

            ' A ratio of w to half-spacing below 1 takes the narrow-strip formula; 1 or more takes
            ' the wide-strip one.
            If wprev / trssprev < 1 Then
                'calculate Zo
                calc1 = 377 / (3.141592653589793 * Math.Sqrt(dkprev))
                ' Example: w 0.5 with thickness 2 gives a ratio of 0.5, so ln(8) + 0.125 * 0.25 =
                ' 2.111.
                calc2 = Math.Log(4 * trssprev / wprev) + 0.125 * (wprev / trssprev) ^ 2
                calc3 = (dkprev - 1) / (2 * (dkprev + 1)) * (Math.Log(1.5707963267948966) + Math.Log(1.2732395447351628) / dkprev)
                zoprev = calc1 * (calc2 - calc3)
            Else
                'calculate Zo
                calc1 = wprev / trssprev + 0.3183098861837907 * Math.Log(4)
                calc2 = (dkprev + 1) / (6.283185307179586 * dkprev) * Math.Log(8.539734222673566 * (wprev / trssprev + 0.94) / 2)
                calc3 = (dkprev - 1) / (6.283185307179586 * dkprev ^ 2) * Math.Log(2.718281828459045 * 3.141592653589793 ^ 2 / 16)
                ' The wide-strip impedance is 377 / sqrt(dk) divided by the sum of the three terms
                ' above.
                zoprev = 377 / Math.Sqrt(dkprev) * (calc1 + calc2 + calc3) ^ -1
            End If

            'calculate velocity and wavelength
            cprev = (2.99 * 10 ^ 8) / (Math.Sqrt(dkprev))
            ' The velocity uses 2.99e8 rather than the form-level c, and frequency is in GHz.
            ' Example: dk 4 at 1 GHz gives 1.495e8 m/s and 0.1495 m, printed as 5.886 in; zero
            ' frequency gives Infinity.
            lambdaprev = cprev / (freqprev * 10 ^ 9)

            summary = ""
            summary = "Paired Strips Transmission Line" & lfcr & lfcr
            summary = summary & "Characteristic Impedance = " & displaystring(zoprev, 5) & lfcr
            summary = summary & "Phase Velocity = " & Str(cprev) & "m/s" & lfcr
            lambdaprev = lambdaprev * 39.37 'convert to inches
            summary = summary & "Wavelength = " & Str(lambdaprev) & "inches"

            txtpaired.Text = summary

        Catch
            MessageBox.Show("Error: ")
        End Try

    End Sub

    Private Sub cmdoffsetcalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdoffsetcalc.Click
        stripcoupledoffset()
    End Sub

    ''' <summary>
    ''' Computes even-mode and odd-mode impedance and effective dk for broadside-coupled coplanar
    ''' strips on two dielectric layers, using modulus ratios built from width, gap and the two
    ''' layer thicknesses.
    ''' </summary>
    Private Sub cmdcpwbroad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcpwbroad.Click
        Dim wprev As Double
        Dim sprev As Double
        Dim dk1prev As Double
        Dim df1prev As Double
        Dim t1nprev As Double
        Dim dk2prev As Double
        Dim df2prev As Double
        Dim t2nprev As Double
        Dim k, k_e, k_m, kp, k_p, kp_m As Double
        Dim etatransverse, eprimetransverse As Double
        Dim eelongitudinal, egprimelongitudinal, epprimelongitudinal, eprimelongitudinal As Double
        Dim eprime, etaprime As Double
        Dim kevaluetransverse, kevaluelongitudinal As Double
        Dim zevenc, zoddc As Double
        Try

            wprev = Double.Parse(txtcpwbroadwidth.Text)
            sprev = Double.Parse(txtcpwbroadspace.Text)
            dk1prev = Double.Parse(txtcwpbroaddk1.Text)
            df1prev = Double.Parse(txtcpwbroaddf1.Text)
            t1nprev = Double.Parse(txtcpwbroadthickness1.Text)
            dk2prev = Double.Parse(txtcpwbroaddk2.Text)
            df2prev = Double.Parse(txtcpwbroaddf2.Text)
            t2nprev = Double.Parse(txtcpwbroadthickness2.Text)


            'Eqn Error: #:6.41-2a
            'calculation of k
            calc1 = Math.Sinh(3.141592653589793 * wprev / (4 * t2nprev))


            calc2 = Math.Sinh(3.141592653589793 * (wprev + 2 * sprev) / (4 * t2nprev))
            ' k uses the sinh ratio over layer-2 thickness; k_e and k_m below use tanh ratios over
            ' layer-2 and layer-1 thickness.
            k = calc1 / calc2

            'Eqn Error: #:6.41-2b
            calc1 = Math.Tanh(3.141592653589793 * wprev / (4 * t2nprev))
            calc2 = Math.Tanh(3.141592653589793 * (wprev + 2 * sprev) / (4 * t2nprev))
            k_e = calc1 / calc2

            'Eqn Error: #:6.41-2c
            'calculation of k_m
            calc1 = Math.Tanh(3.141592653589793 * wprev / (4 * t1nprev))
            calc2 = Math.Tanh(3.141592653589793 * (wprev + 2 * sprev) / (4 * t1nprev))
            k_m = calc1 / calc2


            'Eqn Error: #:6.41-3
            ' The complementary moduli k' = sqrt(1 - k^2) of k_e, k and k_m.
            kp = Math.Sqrt((1 - k_e ^ 2))
            k_p = Math.Sqrt(1 - k ^ 2)
            ' kp pairs with k_e, k_p with k and kp_m with k_m. Each ellipticfunction ratio below
            ' divides the value at a modulus by the value at its complement, always with the
            ' second argument 50.
            kp_m = Math.Sqrt(1 - k_m ^ 2)

            'Eqn Error: #:6.41-4a
            'eetransverse
            etatransverse = 2 * dk0 * dk1prev * (ellipticfunction(k_e, 50) / ellipticfunction(kp, 50)) + 2 * dk0 * dk2prev * (ellipticfunction(k, 50) / ellipticfunction(k_p, 50))

            'Eqn Error: #:6.41-4b
            'eprimetransverse
            eprimetransverse = 2 * dk0 * (ellipticfunction(k_e, 50) / ellipticfunction(kp, 50)) + 2 * dk0 * (ellipticfunction(k, 50) / ellipticfunction(k_p, 50))

            'Eqn Error: #:6.41-5a
            'eelongitudinal
            eelongitudinal = 2 * dk0 * dk2prev * (ellipticfunction(k_m, 50) / ellipticfunction(kp_m, 50))


            'Eqn Error: #:6.41-5b
            'egprimelongitudinal
            egprimelongitudinal = 2 * dk0 * (ellipticfunction(k_m, 50) / ellipticfunction(kp_m, 50))

            'Eqn Error: #:6.41-5c
            'epprimelongitudinal
            epprimelongitudinal = 2 * dk0 * dk1prev * (ellipticfunction(k_e, 50) / ellipticfunction(kp, 50))

            ' Every primed, unloaded sum is its loaded sum with the dk factors set to 1.
            eprimelongitudinal = 2 * dk0 * (ellipticfunction(k_e, 50) / ellipticfunction(kp, 50))

            'Eqn Error: #:6.41-6a1
            etaprime = epprimelongitudinal + eelongitudinal

            'Eqn Error: #:6.41-6a2
            eprime = eprimelongitudinal + egprimelongitudinal

            'Eqn Error: #:6.41-6b
            kevaluetransverse = etatransverse / eprimetransverse

            ' Each effective dk is a loaded sum over an unloaded sum. With dk1 = dk2 = er both
            ' reduce exactly to er, because the geometric terms cancel; otherwise each falls
            ' between the two dk values, weighted by those terms.
            kevaluelongitudinal = etaprime / eprime


            'Eqn Error: #:6.41-7
            zevenc = 1 / (3 * 10 ^ 8 * Math.Sqrt(etatransverse * eprimetransverse))

            'Eqn Error: #:6.41-8
            zoddc = 1 / (3 * 10 ^ 8 * Math.Sqrt(etaprime * eprime))

            ' The even mode comes from the transverse sums and the odd mode from the longitudinal
            ' sums. Each impedance is 1 / (3e8 * sqrt(loaded * unloaded)).
            txtcpwbroad.Text = ""

            summary = ""
            summary = "Broadside Coupled Coplanar Stripline" & lfcr & lfcr
            summary = summary & "Even Mode Impedance = " & displaystring(zevenc, 5) & " ohms" & lfcr
            summary = summary & "Odd Mode Impedance = " & displaystring(zoddc, 5) & " Ohms" & lfcr & lfcr
            summary = summary & "Even Mode Effective dk = " & displaystring(kevaluetransverse, 5) & lfcr
            summary = summary & "Odd Mode Effective dk = " & displaystring(kevaluelongitudinal, 5) & lfcr

            txtcpwbroad.Text = summary

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Me.TabControl1.Visible = False
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Me.TabControl1.Visible = False
    End Sub


    Private Sub cmdclosegraphics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grpgraphics.Visible = False
    End Sub

    Private Sub cmdclosegraphics_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclosegraphics.Click
        grpgraphics.Visible = False
    End Sub

    Private Sub cmdcopy2clipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcopy2clipboard.Click

        MessageBox.Show("This will copy several formats into the clipboard of this graph.  In software that will allow you to 'Paste Special', then use the Bitmap option." & lfcr & lfcr & "The labels for the x-axis (Frequency, GHz) and y-axis (Losses, dB/inch) are not shown in the clipboard copy.  You will need to edit and add these features to the picture.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    ''' <summary>
    ''' Clears to blue, scales so 7.1 world units span the form's client height, moves the origin to
    ''' the horizontal centre and 4.4 units down, then joins consecutive grapharray points with aqua
    ''' lines.
    ''' </summary>
    Public Sub graphics_paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picgraphs.Paint
        Dim i As Long

        e.Graphics.Clear(Color.Blue)


        ' Start with the usal assumption that 5000*4000 virtual pixels
        ' and that PageUnit = Pixels. Then compute a factor that will
        ' give this scale when multiplied by the windows scale.
        Dim width_mm As Double = 7.1000000000000005 * ClientSize.Width / ClientSize.Height
        ' Example: a 710 by 355 client area gives 50 pixels per unit, a width of 14.2 units and an
        ' origin 355 pixels across and 220 down.
        Dim scale As Double = ClientSize.Height / 7.1000000000000005

        ' Scale appropriately.
        e.Graphics.ScaleTransform(scale, scale)

        ' Translate the origin.
        e.Graphics.TranslateTransform(width_mm / 2, 4.4)

        'bits of hte array containing points to be graphed

        For i = 0 To grapharray.Length - 2

            ' The loop stops at Length - 2 so that i + 1 stays in range; an empty or single-point
            ' array draws nothing. CType rounds each coordinate to a whole world unit.
            e.Graphics.DrawLine(Pens.Aqua, CType(grapharray(i).xdie, Integer), CType(grapharray(i).ydie, Integer), CType(grapharray(i + 1).xdie, Integer), CType(grapharray(i + 1).ydie, Integer))

        Next

        Dim blackPen As New Pen(Color.Blue, 0)

        blackPen.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the microstrip impedance from dk, copper thickness, substrate height and width. As a
    ''' side effect it stores the effective dk in the form-level dkeff and the constant 376.7 in
    ''' atta, and callers read dkeff right after the call.
    ''' </summary>
    Public Function microstrip_wheeler(ByVal wheelerdk As Double, ByVal wheelert As Double, ByVal wheelerh As Double, ByVal wheelerw As Double) As Double
        Dim deltawprev As Double = 0
        Dim deltawfringeprev As Double = 0
        Dim part1 As Double = 0
        Dim part2 As Double = 0
        Dim part3 As Double = 0
        Dim part4 As Double = 0
        Dim dkeffprev As Double = 0
        Dim wheelereeffective As Double = 0


        'width correction for the conductor thickness
        part1 = (0.3183098861837907 / (wheelerw / wheelert + 1.1)) ^ 2
        ' Width correction for conductor thickness. It grows with thickness and shrinks as the
        ' strip widens through part1.
        deltawprev = wheelert / 3.141592653589793 * Math.Log(10.87312731383618 / Math.Sqrt((wheelert / wheelerh) ^ 2 + part1))

        ' Scales the correction by (1 + 1 / dk) / 2, so it is full in air and halved as dk grows
        ' large.
        deltawfringeprev = deltawprev * ((1 + 1 / wheelerdk) / 2)

        'Eqn Error: #:12.8-8-
        'calculation for F(dk)
        If wheelerw / wheelerh <= 1 Then
            ' Narrow strips (w / h of 1 or less) add 0.04 * (1 - w / h) squared. Example: dk 3
            ' with w = h gives 2 + 13^-0.5 = 2.277.
            part1 = (1 + 12 * wheelerh / wheelerw) ^ -0.5
            part1 = part1 + 0.04 * (1 - wheelerw / wheelerh) ^ 2
            part1 = part1 * ((wheelerdk - 1) / 2)
            dkeffprev = (wheelerdk + 1) / 2 + part1

        Else
            part1 = (1 + 12 * wheelerh / wheelerw) ^ -0.5
            part1 = part1 * ((wheelerdk - 1) / 2)
            dkeffprev = (wheelerdk + 1) / 2 + part1
        End If
        dkeff = dkeffprev

        'impedance calculation

        atta = 376.7 'use to generate same output as Wheeler Paper

        ' All later terms use the fringe-corrected width.
        wheelereeffective = wheelerw + deltawfringeprev
        'Eqn Error: #:12.8-10a
        'part1 calculation for zo
        part1 = (1 + 1 / wheelerdk) / 2 * Math.PI ^ 2

        'Eqn Error: #:12.8-10b1
        'part2b calculation for zo
        part2 = (4 * wheelerh / wheelereeffective) ^ 2

        'Eqn Error: #:12.8-10b2
        'part3b calculation for zo
        part3 = ((14 + 8 / wheelerdk) / 11) ^ 2

        ' part4 is sqrt(k² * (4h/w')² + part1), where k = (14 + 8/dk) / 11.
        part4 = Math.Sqrt(part3 * part2 + part1)

        'Eqn Error: #:12.8-10
        'zo calculation
        part1 = 1 + 4 * wheelerh / wheelereeffective * ((14 + 8 / wheelerdk) / 11 * (4 * wheelerh / wheelereeffective) + part4)
        ' The impedance is atta / (2√2 π √(dk + 1)) times ln(1 + 4h/w' * (k * 4h/w' + part4)).
        microstrip_wheeler = (atta / (2 * Math.Sqrt(2) * 3.141592653589793 * Math.Sqrt(wheelerdk + 1))) * Math.Log(part1)

        Return microstrip_wheeler

    End Function

    Private Sub cmdwheeler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdwheeler.Click
        Dim alternatereturn As Double = 0
        Try
            ' The argument order (dk, copper thickness, height, width) matches
            ' microstrip_wheeler's parameters.
            alternatereturn = microstrip_wheeler(Double.Parse(Me.txtdkaltmethod.Text), Double.Parse(Me.txtcopperaltmethod.Text), Double.Parse(Me.txthaltmethod.Text), Double.Parse(Me.txtconductoraltmethod.Text))
            summary = ""
            summary = summary & " Conventional Microstrip, Solving using Wheeler equations and Schneiders effective dk Method " & lfcr
            summary = summary & " Impedance = " & displaystring(alternatereturn, 5) & " ohms" & lfcr
            ' dkeff was set inside the call above.
            summary = summary & " Effective dk = " & displaystring(dkeff, 5) & lfcr

            txtoutputaltmethod.Text = summary

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Sets sigma in S/m and shows its mantissa over 10^7 in two text boxes. A name that matches no
    ''' case leaves sigma and both boxes unchanged.
    ''' </summary>
    Private Sub cboconductortype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try


            Select Case Me.cboconductortype.Text
                Case "Copper"
                    sigma = 5.813 * 10 ^ 7
                    Me.txtconductivity.Text = "5.813"
                    Me.txtconductivitymain.Text = "5.813"
                Case "Silver"
                    sigma = 6.301 * 10 ^ 7
                    Me.txtconductivity.Text = "6.301"
                    Me.txtconductivitymain.Text = "6.301"
                Case "Gold"
                    sigma = 4.52 * 10 ^ 7
                    Me.txtconductivity.Text = "4.520"
                    Me.txtconductivitymain.Text = "4.52"
                Case "Nickel"
                    sigma = 1.5 * 10 ^ 7
                    Me.txtconductivity.Text = "1.500"
                    Me.txtconductivitymain.Text = "1.500"
                Case "Aluminum"
                    sigma = 3.5 * 10 ^ 7
                    Me.txtconductivity.Text = "3.500"
                    Me.txtconductivitymain.Text = "3.500"
                Case "Brass"
                    sigma = 2.56 * 10 ^ 7
                    Me.txtconductivity.Text = "2.560"
                    Me.txtconductivitymain.Text = "2.560"
                Case "Solder"
                    sigma = 0.7 * 10 ^ 7
                    Me.txtconductivity.Text = "0.700"
                    Me.txtconductivitymain.Text = "0.700"
                Case "Tin"
                    sigma = 0.87 * 10 ^ 7
                    Me.txtconductivity.Text = "0.870"
                    Me.txtconductivitymain.Text = "0.870"
            End Select
        Catch ex As Exception
            MessageBox.Show("An Error occured.  You can not type in your own conductor type name. " & ex.Message)
        End Try
    End Sub

    Private Sub Label150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label150.Click

    End Sub

    ''' <summary>
    ''' Lists the first ten ring resonances, each an integer number of guided wavelengths fitting
    ''' the circumference.
    ''' </summary>
    Private Sub cmdmicroring_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdmicroring.Click
        Dim eeff As Double = 0
        Dim radius As Double = 0
        Dim nodeno As Integer = 0
        Dim resonatormodeii As Double = 0
        Dim resonatoroutput As String = ""

        Try

            'Calculate effective dielectric constant of microstrip 
            eeff = microstrip_wheeler(Double.Parse(Me.txtmicroringdk.Text), Double.Parse(Me.txtmicroringcopperthickness.Text), Double.Parse(Me.txtmicroringthickness.Text), Double.Parse(Me.txtmicroringwidth.Text))
            'circumferance 
            radius = Double.Parse(Me.txtmicroringradius.Text)
            ' The value returned above is an impedance; the loop reads the form-level dkeff that
            ' the call set.
            radius = radius / 39.37 'convert to meters

            resonatoroutput = ""

            For nodeno = 1 To 10
                ' Example: radius 0.5 in (0.0127 m) and dkeff 2.25, with c at 3e8, give 2.506 GHz
                ' for mode 1, and each higher mode is that times its number.
                resonatormodeii = nodeno * c / (2 * Math.PI * radius * Math.Sqrt(dkeff))
                resonatormodeii = resonatormodeii / 10 ^ 9
                resonatoroutput = resonatoroutput & "Node " & Str(nodeno) & ":  " & displaystring(resonatormodeii, 8) & lfcr
            Next

            Me.txtmicroringsummary.Text = resonatoroutput

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Make sure only numbers were entered. " & ex.Message)
        End Try
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TabControl1.Visible = False
    End Sub

    ''' <summary>
    ''' Lists the first ten half-wavelength resonances of a straight microstrip. The two option
    ''' checks are independent, so with neither checked the output box is left as it was.
    ''' </summary>
    Private Sub cmdcalcresonator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcalcresonator.Click


        Dim resonatormodeii As Double = 0
        Dim resonatorwidth As Double = 0
        Dim resonatorlength As Double = 0
        Dim dkresonatorsub As Double = 0
        Dim resonatorcopper As Double = 0
        Dim nodeno As Integer = 0
        Dim eeff As Double = 0
        Dim tresonatorsub As Double = 0
        Dim resonatoroutput As String = ""

        Try
            resonatoroutput = ""


            If Me.optmicroresonator.Checked = True Then 'calculate microstrip resonator frequencies

                resonatorwidth = Double.Parse(Me.txtresonatorwidth.Text)
                resonatorlength = Double.Parse(Me.txtresonatorlength.Text)
                resonatorlength = resonatorlength / 39.37 'convert inches to meters
                dkresonatorsub = Double.Parse(Me.txtresonatordk.Text)
                resonatorcopper = Double.Parse(Me.txtresonatorcopper.Text)
                tresonatorsub = Double.Parse(Me.txtresonatorh.Text)

                'Calculate effective dielectric constant of microstrip 
                eeff = microstrip_wheeler(dkresonatorsub, resonatorcopper, tresonatorsub, resonatorwidth)

                'resonant frequencies for microstrip
                For nodeno = 1 To 10
                    ' Example: a 1 in (0.0254 m) line with dkeff 2.25, taking c as 3e8, gives 3e8
                    ' / 0.0762 = 3.937 GHz for mode 1.
                    resonatormodeii = c * nodeno / (2 * resonatorlength * Math.Sqrt(dkeff))
                    resonatormodeii = resonatormodeii / 10 ^ 9
                    resonatoroutput = resonatoroutput & "Node " & Str(nodeno) & ":  " & displaystring(resonatormodeii, 5) & lfcr
                Next

                Me.txtresonator.Text = resonatoroutput
            End If


            If Me.optstriplineresonator.Checked = True Then 'calculate stripline resonator frequencies
                Me.txtresonator.Text = "Not working yet"


            End If


        Catch ex As Exception
            MessageBox.Show("An Error occured.  Make sure only numbers were entered. " & ex.Message)
        End Try

    End Sub

End Class
