' Holds three calculations for the main form: a width synthesis for conventional microstrip, a
' width synthesis for conventional or composite stripline, and the menu handler that sets the form
' up for the microstrip design. Each synthesis steps a trial conductor width up or down. It
' compares the shared field z with the impedance typed by the user, first in coarse steps until
' within 10 ohms and then in fine steps until within 0.1 ohm. It then writes the width, losses and
' Q factors into txtwidth and a text summary in txtoutput. The stripline evaluation
' stripcmwijavacalc chooses Narrowsyn, Widesyn or a blend of both by strip width. Those two
' functions, like the evaluation, pass results through shared fields such as z, acn, acw, alphac,
' alphad, Qc, Qd and Q0 rather than through return values.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

#Region " Microstrip Synthesis Calculation "
    'Microstrip Synthesis Calculation
    'Solve for Conventional Microstrip width
    Public Function microstripmwijavasynthesis(ByVal mwicalc As Double) As Double
        ' mwicalc is not read; the width is found only by trial evaluations through
        ' microstripmwijavasynthesiscalc, reading the shared z after each call.
        Dim wguess, targetZ, Zstep As Double
        wguess = 0.0001
        Zstep = 0
        Try
            targetZ = Double.Parse(txtimpedance.Text)
            z = 0
            ' Step size is in the unit the user chose, so 0.001 inch in English units and 0.1 mm
            ' in metric.
            If optenglish.Checked = True Then
                Zstep = 0.001
            Else
                Zstep = 0.1
            End If

            'coarse calcuation
            microstripmwijavasynthesiscalc(wguess)
            ' Each loop allows at most 1001 passes, because the count is tested only after it has
            ' been incremented past 1000.
            loopsafetystop = 0
            Do
                ' A width too wide gives too low an impedance, so the width shrinks while z is
                ' below target and grows otherwise; with target 50 and z 80 each pass adds one
                ' step.
                If z < targetZ Then
                    wguess = wguess - Zstep
                Else
                    wguess = wguess + Zstep
                End If
                microstripmwijavasynthesiscalc(wguess)
                loopsafetystop += 1
            Loop Until (Math.Abs(z - targetZ) < 10 Or loopsafetystop > 1000)

            ' The coarse loop running out leaves no width to report, so nothing is written to
            ' txtwidth or the summary.
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" + lfcr + lfcr + _
                "The requested impedance may not be practical with this" + lfcr + _
                "circuit construction or a calucation error occured, loop 1." + lfcr + lfcr, _
               "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If

            'fine calcuation
            If optenglish.Checked = True Then
                ' Fine steps are coarser on thick substrates; the two thresholds are the same
                ' thickness, 0.02 inch being 0.508 mm.
                If d > 0.02 Then
                    Zstep = 0.0001
                Else
                    Zstep = 0.00003
                End If
            Else
                If d > 0.508 Then
                    Zstep = 0.01
                Else
                    Zstep = 0.003
                End If
            End If
            ' The fine search continues from the width the coarse search reached, so the two loops
            ' must run in this order.
            loopsafetystop = 0
            Do
                If z < targetZ Then
                    wguess = wguess - Zstep
                Else
                    wguess = wguess + Zstep
                End If
                microstripmwijavasynthesiscalc(wguess)
                loopsafetystop += 1
            Loop Until (Math.Abs(z - targetZ) < 0.1 Or loopsafetystop > 1000)

            'nearest loop 1000 results
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" + lfcr + lfcr + _
                "The requested impedance may not be practical with this" + lfcr + _
                "circuit construction or a calucation error occured, loop 2." + lfcr + lfcr + _
                "The nearest accurate results will be displayed", _
                "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' After a failed fine search, z is reported as the target plus half the remaining
                ' error, whichever side it fell; with target 50, both 50.4 and 49.6 become 50.2.
                z = Math.Abs((z - targetZ) / 2) + targetZ
            End If

            ' A width at or below zero is rejected only after both loops, and the function leaves
            ' before touching txtwidth or the summary.
            If wguess <= 0 Then
                MessageBox.Show("The circuit geometry will yield a conductor width that is too small to be feasible", _
                "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            'end loops
            txtwidth.Text = displaystring(wguess, 7)
            ' The loss reads txtwidth, so it is worked out again at the width found.
            microstripmwijavasynthesiscalc(wguess)

            'setup summary
            If chksummary.Checked = True Then
                ' With the summary box checked each run replaces the old text; otherwise a
                ' separator is appended and results pile up in the shared summary string.
                summary = ""
            Else
                summary = summary + ("__________________________________________________________") + lfcr

            End If

            summary = summary + (" Conventional Microstrip ") + lfcr
            summary = summary + (" Solving Synthesis for Conductor Width") + lfcr
            ' tradename, read in the next lines, is the shared field set from the material name.
            propertradename(txtmaterial.Text)
            If optenglish.Checked = True Then
                summary = summary + ("Using " + cbosubstratethickness.Text + " inch " + tradename + " circuit materials.") + lfcr + lfcr
            Else
                summary = summary + ("Using " + cbosubstratethickness.Text + " mm " + tradename + " circuit materials.") + lfcr + lfcr
            End If

            'setup units for strip width
            If optenglish.Checked = True Then
                summary = summary + " Calculated Conductor Width = " + displaystring(wguess, 7) + " inches" + lfcr
            Else
                summary = summary + " Calculated Conductor Width = " + displaystring(wguess, 7) + " mm" + lfcr
            End If


            summary = summary + (" For a Targeted Impedace of = " + displaystring(targetZ, 5) + " ohms") + lfcr
            summary = summary + (" Actual model impedance is = " + displaystring(z, 5) + " ohms") + lfcr + lfcr

            'setup units for loss calculations
            If optenglish.Checked = True Then
                ' Loss fields are per inch, so English units print them as they are.
                summary = summary + (" Dielectric Loss is = " + displaystring(alphad, 6) + " dB/inch") + lfcr
                summary = summary + (" Conductor loss is = " + displaystring(alphac, 6) + "dB/inch") + lfcr
                summary = summary + (" Total loss is = " + displaystring(alphad + alphac, 6) + "dB/inch") + lfcr + lfcr
            Else
                ' Metric output multiplies by 39.37 inches per metre to turn dB/inch into dB/m.
                summary = summary + (" Dielectric Loss is = " + displaystring(alphad * 39.37, 6) + " dB/m") + lfcr
                summary = summary + (" Conductor loss is = " + displaystring(alphac * 39.37, 6) + "dB/m") + lfcr
                summary = summary + (" Total loss is = " + displaystring(alphad * 39.37 + alphac * 39.37, 6) + "dB/m") + lfcr + lfcr
            End If

            summary = summary + (" Delectric Q Factor is " + displaystring(Qd, 5) + lfcr)
            summary = summary + (" Conductor Q Factor is " + displaystring(Qc, 5) + lfcr)
            summary = summary + (" Total Q Factor for transmission line is " + displaystring(Q0, 5) + lfcr + lfcr)
            summary = summary + (" For more detailed information, use the Analytical model") + lfcr
            summary = summary + (" with this conductor width and circuit construction.") + lfcr + lfcr

            'show results
            txtoutput.Text = summary

        Catch ex As Exception
            ' Any parse failure or other exception in the search ends here with one message, and
            ' no output text is changed.
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " + ex.Message)
        End Try
    End Function

#End Region


#Region " Main Form COnventional MWI Item"

    ''' <summary>
    ''' Picks the conventional microstrip design: designtype is set to microcmwi, which other code
    ''' compares against, and picmicroc is the only design picture left visible.
    ''' </summary>
    Private Sub ConventionalToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConventionalToolStripMenuItem1.Click
        designtype = "microcmwi"
        piceccbcpw.Visible = False
        picmicroedgecoupled.Visible = False
        piccbcpw.Visible = False
        piccpw.Visible = False
        picmicroc.Visible = True
        picstripbroadside.Visible = False
        picmicrocovered.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        picstripbroadside.Visible = False
        picstripoffset.Visible = False
        picstripedge.Visible = False

        ' Only width synthesis and analysis are offered for this design, so spacing synthesis and
        ' the spacing box are disabled.
        optsynthesisspace.Enabled = False
        optsynthesiswidth.Enabled = True
        optanalytical.Enabled = True
        cbographs.Enabled = True
        grpcomposite.Visible = False

        lsvmaterial.Enabled = True
        txtmaterial.Enabled = True
        txtdk.Enabled = True
        txtdf.Enabled = True
        cbosubstratethickness.Enabled = True

        txtspace.Enabled = False
        lblcoplanar.Visible = False

        picoffsetstripline2.Visible = False
        picstriplinecomposite2.Visible = False


        ' Relabels the fourth and fifth graph choices, so cbographs must already hold at least
        ' five items.
        cbographs.Items(3) = "Table, Temp vs Power"
        cbographs.Items(4) = "File, Temp vs Power"

    End Sub

#End Region

#Region " Stripline M W I Java Calculation"
    'Purpose: Mwi Java Solution for Conventional Stripline Synthesis
    Public Function stripcmwijavacalc(ByVal widthguess As Double) As Double
        ' Evaluates one trial stripline width and leaves the impedance in z and the losses and Q
        ' factors in shared fields. It reads every input from the form, works internally in
        ' inches, and rethrows any error to its caller.
        Dim eef, bb, sb, aw, aa, qf, omegas, friction As Double
        Dim aef4 As Double = 0
        Dim rsb As Double

        sb = 0
        bb = 0

        Dim wavediv As Double
        Dim Steq2 As Double = 0

        eef = 0.299792         ' speed of light m/s *10e-6
        aa = 0
        aw = 0
        rsb = 0

        qf = 8.685889638 '10/log10(e) dB
        wavediv = 0
        friction = 0

        Try
            'get common stripline properties
            'units in inches
            t = Double.Parse(txtcopper.Text)                  'copper thickness
            d = Double.Parse(cbosubstratethickness.Text)      'substrate thickness
            dk = Double.Parse(txtdk.Text)
            freq = Double.Parse(txtfreq.Text)
            df = Double.Parse(txtdf.Text)

            'units in inches, or meters/39.37
            Dim tmp As Double
            Dim wguess As Double = widthguess
            ' Metric input gives copper in micrometres and substrate in millimetres; 35 um becomes
            ' 35 * 39.37 / 1000000 = 0.00137795 inch, and 1.524 mm becomes 0.06 inch.
            If optenglish.Checked = False Then
                t = t * 39.37 / 1000000
                d = d * 39.37 / 1000
            End If

            'max freq.
            sb = freq
            bb = dk
            'dissipation factor
            rsb = df

            If designtype = "stripcomp" Then


                ' wb is the total composite stack thickness, the sum of the three layer thickness
                ' boxes.
                Dim wb As Double = Double.Parse(cbocompositethk1.Text) + Double.Parse(cbocompositethk2.Text) + Double.Parse(cbocompositethk3.Text)
                'calculate composite permittivity
                tmp = Double.Parse(cbocompositethk1.Text) / (wb * Double.Parse(txtcompositedk1.Text))
                tmp += Double.Parse(cbocompositethk2.Text) / (wb * Double.Parse(txtcompositedk2.Text))
                tmp += Double.Parse(cbocompositethk3.Text) / (wb * Double.Parse(txtcompositedk3.Text))

                tmp = 1 / tmp
                bb = tmp
                dk = tmp

                'calcualte composite loss tangent
                tmp = Double.Parse(cbocompositethk1.Text) / (wb * Double.Parse(txtcompositedf1.Text))
                tmp += Double.Parse(cbocompositethk2.Text) / (wb * Double.Parse(txtcompositedf2.Text))
                tmp += Double.Parse(cbocompositethk3.Text) / (wb * Double.Parse(txtcompositedf3.Text))
                tmp = 1 / tmp
                rsb = tmp
                df = tmp

                ' Half the stack is used as d so that aa below, 2d + t, spans the whole stack plus
                ' the copper.
                d = wb / 2

                ' This d overwrote the value converted earlier, so the metric conversion has to be
                ' applied again here.
                If optenglish.Checked = False Then
                    d = d * 39.37 / 1000
                End If

            End If

            ' aa is the ground-plane spacing passed to Narrowsyn and Widesyn, and aw reduces to w
            ' / 2d.
            aa = (2 * d) + t          ' substrate thickness (a in inches)*10e-3
            aw = wguess / (aa - t)       ' w/(a - t)


            ' for freq = 0 Surface resistance is zero.
            If sb > 0 Then
                ' The roughness factor 1 + (2 / pi) * atan(...) grows from 1 toward 2 as the
                ' shared rms roughness becomes large against the skin-depth term.
                rs = 0.00825 * Math.Sqrt(sb) * (1 + (2 / Math.PI) * Math.Atan(1.4 * ((rms / (2.1 * Math.Sqrt(1 / sb))) ^ 2)))
            Else
                rs = 0
            End If

            ' omegas equals 1 / sqrt(sigma) divided by a fixed reference, so rs scales with the
            ' inverse square root of the shared conductivity sigma.
            omegas = 1 / (sigma * Math.Sqrt((1 / sigma)))                ' unit volume resistance of copper
            omegas = omegas / 0.000131159526008167                           ' volume resistance of copper divided by copper at 1MHZ
            rs = rs * omegas                                              ' surface resistance at particular frequency


            ' Below 0.3 the narrow model is used and above 0.4 the wide one; in between, the
            ' weights 10 * (0.4 - aw) and 10 * (aw - 0.3) add up to 1, so aw = 0.32 gives 0.8
            ' narrow and 0.2 wide.
            If aw > 0.4 Then
                Steq2 = Widesyn(1, aa, rs, wguess)
                alphac = acw
            ElseIf aw < 0.3 Then
                Steq2 = Narrowsyn(1, aa, rs, wguess)
                alphac = acn
            Else
                ' Both models are called here, and each writes z and its own acn or acw; the blend
                ' reads those fields only after both calls.
                Steq2 = Narrowsyn(1, aa, rs, wguess) * 10 * (0.4 - aw) + Widesyn(1, aa, rs, wguess) * 10 * (aw - 0.3)
                alphac = acn * 10 * (0.4 - aw) + acw * 10 * (aw - 0.3)
            End If

            ' When alphac is not positive, the Q factors and dielectric loss keep whatever values
            ' the previous evaluation left.
            If alphac > 0 Then
                Qc = (Math.PI * Math.Sqrt(bb) * sb) / (alphac * eef)
                Qd = 1 / rsb
                ' The line Q combines the dielectric and conductor Q like parallel resistors, so
                ' it is always below the smaller of the two.
                Q0 = (Qd * Qc) / (Qd + Qc)           'Q factor of transmission line

                alphad = (Math.PI * Math.Sqrt(bb) * rsb * sb) / eef

                'convert to dB
                alphac *= qf
                alphad *= qf
                alpha = alphac + alphad

                ' The per-metre losses are divided by 39.37 to give dB per inch, which the
                ' summaries multiply back for dB/m.
                alphad /= 39.37
                alphac /= 39.37
                alpha /= 39.37

            End If

            'wavelength
            If sb > 0 Then
                wavediv = eef / (sb * Math.Sqrt(bb))
            Else
                wavediv = 0
            End If

            aef4 = (aa * Math.Log(2)) / Math.PI
            friction = (Math.Pow(aef4, 2) + (2 * aef4 * wguess)) / ((4 * aef4) + (2 * wguess))
            ' Narrowsyn and Widesyn overwrite z as they run, so it is set again from Steq2 so that
            ' the blended impedance stands.
            z = Steq2       'impedance value

        Catch ex As Exception
            ' The synthesis that calls this shows the message once and stops its search.
            Throw
        End Try
    End Function

    'Purpose: Mwi Java Solution for Conventional Stripline Synthesis
    Public Function striplinemwijavasynthesis(ByVal mwicalc As Double) As Double
        ' Same two-stage search as the microstrip synthesis, but driven by stripcmwijavacalc and
        ' always stepping in inches, 0.001 then 0.0001, since that evaluation works in inches
        ' whatever the units.
        Dim wguess, targetZ, Zstep As Double
        Zstep = 0
        Try
            targetZ = Double.Parse(txtimpedance.Text)
            z = 0
            Zstep = 0.001
            ' z starts at 0 with no evaluation before the loop, so the first pass always narrows
            ' the width from 0.1 to 0.099 inch.
            wguess = 0.1

            'coarse calcuation
            loopsafetystop = 0
            Do
                If z < targetZ Then
                    wguess = wguess - Zstep
                Else
                    wguess = wguess + Zstep
                End If
                stripcmwijavacalc(wguess)
                loopsafetystop += 1
            Loop Until (Math.Abs(z - targetZ) < 10 Or loopsafetystop > 1000)

            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" + lfcr + lfcr + _
                "The requested impedance may not be practical with this" + lfcr + _
                "circuit construction or a calucation error occured, loop 1.", _
               "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If

            'fine calcuation
            Zstep = 0.0001

            loopsafetystop = 0
            Do
                If z < targetZ Then
                    wguess = wguess - Zstep
                Else
                    wguess = wguess + Zstep
                End If
                stripcmwijavacalc(wguess)
                loopsafetystop += 1
            Loop Until (Math.Abs(z - targetZ) < 0.1 Or loopsafetystop > 1000)

            'nearest loop 1000 results
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" + lfcr + lfcr + _
                "The requested impedance may not be practical with this" + lfcr + _
                "circuit construction or a calucation error occured, loop 2." + lfcr + lfcr + _
                "The nearest accurate results will be displayed", _
                "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Same reporting of z as the target plus half the remaining error as in the
                ' microstrip search.
                z = Math.Abs((z - targetZ) / 2) + targetZ
            End If

            If wguess <= 0 Then
                MessageBox.Show("The circuit geometry will yield a conductor width that is too small to be feasible", _
                "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            'end loops

            'setup summary
            If chksummary.Checked = True Then
                summary = ""
            Else
                summary = summary + ("__________________________________________________________") + lfcr

            End If

            Dim unitname As String = " inch "
            If optenglish.Checked = False Then unitname = " mm "
            ' Composite output names all three layers, calling propertradename again before each
            ' line so tradename matches that layer.
            If designtype = "stripcomp" Then
                summary = summary + (" Composite Stripline") + lfcr
                summary = summary + (" Solving for Conductor Width") + lfcr

                propertradename(cbocomposite1.Text)
                summary = summary + ("Using " + cbocompositethk1.Text + unitname + tradename + " circuit materials.") + lfcr
                propertradename(cbocomposite2.Text)
                summary = summary + ("Using " + cbocompositethk2.Text + unitname + tradename + " circuit materials.") + lfcr
                propertradename(cbocomposite3.Text)
                summary = summary + ("Using " + cbocompositethk3.Text + unitname + tradename + " circuit materials.") + lfcr + lfcr


            Else
                summary = summary + (" Conventional Stripline ") + lfcr
                summary = summary + (" Solving Synthesis for Conductor Width") + lfcr
                propertradename(txtmaterial.Text)
                summary = summary + ("Using " + cbosubstratethickness.Text + unitname + tradename + " circuit materials.") + lfcr + lfcr

            End If

            'setup outputs 
            If optenglish.Checked = True Then
                summary = summary + (" Calculated Conductor Width = " + displaystring(wguess, 7) + " inches") + lfcr
                txtwidth.Text = displaystring(wguess, 6)
            Else
                ' The inch width is turned into millimetres for display; 0.05 inch gives 0.05 /
                ' 39.37 * 1000 = 1.27 mm.
                summary = summary + (" Calculated Conductor Width = " + displaystring(wguess / 39.37 * 1000, 7) + " mm") + lfcr
                txtwidth.Text = displaystring(wguess / 39.37 * 1000, 7)
            End If


            summary = summary + (" For a Targeted Impedace of = " + displaystring(targetZ, 5) + " ohms") + lfcr
            summary = summary + (" Actual model impedance is = " + displaystring(z, 5) + " ohms") + lfcr + lfcr

            If optenglish.Checked = True Then
                summary = summary + (" Dielectric Loss is = " + displaystring(alphad, 6) + "dB/in") + lfcr
                summary = summary + (" Conductor loss is = " + displaystring(alphac, 6) + "dB/in") + lfcr
                summary = summary + (" Total loss is = " + displaystring(alphad + alphac, 6) + "dB/in") + lfcr + lfcr
            Else
                summary = summary + (" Dielectric Loss is = " + displaystring(alphad * 39.37, 7) + "dB/m") + lfcr
                summary = summary + (" Conductor loss is = " + displaystring(alphac * 39.37, 7) + "dB/m") + lfcr
                summary = summary + (" Total loss is = " + displaystring(alphad * 39.37 + alphac * 39.37, 7) + "dB/m") + lfcr + lfcr
            End If

            summary = summary + (" Dielectric Q Factor is " + displaystring(Qd, 5) + lfcr)
            summary = summary + (" Conductor Q Factor is " + displaystring(Qc, 5) + lfcr)
            summary = summary + (" Total Q Factor for transmission line is " + displaystring(Q0, 5) + lfcr + lfcr)

            summary = summary + (" For more detailed information, use the Analytical model") + lfcr
            summary = summary + (" with this conductor width and circuit construction") + lfcr + lfcr + lfcr

            ' The trademark notice is added only for a composite design whose second layer box
            ' holds that exact material name.
            If cbocomposite2.Text = "Speedboard C" And designtype = "stripcomp" Then
                summary = summary + ("SPEEDBOARD" + Chr(174) + "C is a trademark of W.L. Gore & Associates, Inc." _
                                     + Chr(169))
            End If

            'show results
            txtoutput.Text = summary

        Catch ex As Exception
            ' Errors rethrown by stripcmwijavacalc arrive here, so a bad entry shows one message
            ' and ends the search.
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " + ex.Message)
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Narrow-strip model: sets z and the conductor loss acn from thickness ratio t / w, spacing Bv
    ''' and surface resistance rs, and returns z. AttenOpt is not read. After an exception it shows
    ''' a message and returns 0.
    ''' </summary>
    Public Function Narrowsyn(ByVal AttenOpt As Integer, ByVal Bv As Double, ByVal rs As Double, ByVal w As Double) As Double
        'Narrow Strip Width Solution
        Dim x, metresperinch, kmnarrow As Double
        x = 0
        kmnarrow = 0
        metresperinch = 0.0254

        Try
            x = t / w
            ' At x = 0 the polynomial would give -10.878 + 11.378 = 0.5, so the zero-thickness
            ' value 0.5 joins it continuously.
            If x > 0 Then
                kmnarrow = -10.878 + (11.378 * Math.Exp(x)) - (10.275 * x) - (7.6386 * (x ^ 2)) + (3.0422 * x * (x ^ 2)) - _
                    (8.2944 * ((x ^ 2) ^ 2)) + (7.5812 * x * ((x ^ 2) ^ 2)) - (4.4012 * ((x * (x ^ 2)) ^ 2)) + _
                    (1.1159 * x * ((x * (x ^ 2)) ^ 2))
            Else
                kmnarrow = 0.5
            End If

            ' A larger kmnarrow, or a wider w, lowers the logarithm and so lowers the impedance.
            z = (60 / Math.Sqrt(dk)) * Math.Log(4 * Bv / (Math.PI * w * kmnarrow))
            acn = rs / (2 * Math.PI * z * metresperinch * Bv) * (1 + (Bv / (kmnarrow * w) * (1 / 2 + (0.669 * x) - _
                (0.255 * (x ^ 2)) + (1 / (2 * Math.PI)) * Math.Log(2 * (2 * Math.PI) / x))))

            Return z

        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Wide-strip model: sets z and the conductor loss acw and returns z. Because stripcmwijavacalc
    ''' passes Bv = 2d + t, taub is above 1 whenever the copper thickness t is positive.
    ''' </summary>
    Public Function Widesyn(ByVal AttenOpt As Integer, ByVal Bv As Double, ByVal rs As Double, ByVal w As Double) As Double
        'Wide Strip Width Solution
        Dim kstrip, taub, ZmaxStrip, r0, eta0, metresperinch As Double
        taub = 0
        ZmaxStrip = 0
        kstrip = 0
        r0 = 1.708E+38
        eta0 = 376.73
        metresperinch = 0.0254
        Try
            ' With t = 0, taub is exactly 1, so the second branch gives kstrip = 2 ln 2 / pi,
            ' about 0.441.
            taub = 1 / (1 - (t / Bv))
            If taub > 1 Then
                kstrip = ((2 * taub * Math.Log(taub + 1)) - ((taub - 1) * Math.Log((taub ^ 2) - 1))) / Math.PI
            Else
                kstrip = (2 * taub * Math.Log(taub + 1)) / Math.PI
            End If
            ' kstrip works as a fringing width added to w / (Bv - t), lowering the impedance as
            ' the strip or its edge capacitance grows.
            z = 94.15 / Math.Sqrt(dk) / ((w / (Bv - t)) + kstrip)
            'add thin wide strip conditions
            If taub > 1 Then
                ' ZmaxStrip needs taub above 1, since log((taub + 1) / (taub - 1)) has no finite
                ' value at taub = 1.
                ZmaxStrip = taub + ((2 * w * (taub ^ 2)) / Bv) + ((1 + (t / Bv)) * (taub ^ 2) / Math.PI * Math.Log((taub + 1) / (taub - 1)))
                acw = (4 * rs * dk * z * ZmaxStrip) / (metresperinch * Bv * (eta0 ^ 2))
            Else
                ' With zero thickness acw is set to r0 / 100, which is 1.708E+36.
                acw = r0 / 100
            End If

            Widesyn = z
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try

    End Function

End Class
