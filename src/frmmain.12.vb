' Computes coupled-line results for an edge-coupled, conductor-backed coplanar waveguide, sets up
' the form for that design, and runs a separate conventional microstrip calculation. The analysis
' function eccbcpw turns width, space, substrate thickness and dk into even- and odd-mode
' impedances and effective dielectric constants through ratios of ellipticfunction results. It
' stores them in the shared zeven and zodd and, for an analysis run, writes a summary. The two
' synthesis functions call eccbcpw many times with a trial width or space and steer the trial
' value by the zodd each call leaves behind. For that, the matching synthesis option must already
' be checked, so eccbcpw uses the trial value and skips its summary. The microstrip function reads
' its own set of text boxes and writes to a separate output box.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears txtoutput only when chksummary is checked, the same condition under which the summary
    ''' routines start a fresh summary instead of appending; the graphics group and tab control are
    ''' hidden either way.
    ''' </summary>
    Private Sub DesignTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesignTypeToolStripMenuItem.Click
        If chksummary.Checked = True Then txtoutput.Text = ""
        grpgraphics.Visible = False
        TabControl1.Visible = False
    End Sub

    ''' <summary>
    ''' The argument replaces the space when optsynthesisspace is checked, or the width when
    ''' optsynthesiswidth is checked, and is otherwise ignored. On success zodd and zeven are always
    ''' updated, but the function returns zeven only in an analysis run; in synthesis, and on a
    ''' caught analysis error, it returns 0.
    ''' </summary>
    Public Function eccbcpw(ByVal cbcpwZo As Double) As Double
'channel   000000000000   channel   000000000000
'          0            0          0            0
'          0            0          0            0
'line      0            0  line    0            0
'width     0    ssp     0  width   0     ssp     0
'          0            0          0 
'          0            0
'h----------------------------------------------h
'            substrate thickness = d
'assume air for 1 of the conductor backing planes, the other is h away 
'from the trace
        Dim w As Double
        Dim dkeff As Double
        Dim o As Double
        Dim dkeffodd As Double
        Dim mp As Double
        Dim ke1 As Double
        Dim mu0 As Double
        Dim kpe1 As Double
        Dim ke As Double
        Dim ssh As Double
        Dim sksh As Double
        Dim m As Double
        Dim cshsq As Double
        Dim sshsq As Double
        Dim sk1shsq As Double
        Dim meven1 As Double
        Dim sk1sha As Double

        Dim sigcond As Double
        Dim t As Double
        Dim d As Double
        Dim sigmainch As Double
        Dim deltainch As Double

        ' Permeability of free space, 4*pi*10^-7, used by the skin depth terms below.
        mu0 = 4 * pi * (10 ^ -7)
        Try
            ' t holds the width text and sigcond the space text. These and d are locals, so the
            ' shared t and d that the synthesis routines set are left unchanged by this call.
            t = Double.Parse(txtwidth.Text)
            sigcond = Double.Parse(txtspace.Text)
            d = Double.Parse(cbosubstratethickness.Text)
            ' The substitution happens before unit conversion, so a synthesis trial value must be
            ' in the same units as the text boxes.
            If optsynthesisspace.Checked = True Then
                sigcond = cbcpwZo
            End If
            If optsynthesiswidth.Checked = True Then
                t = cbcpwZo
            End If
            ' Both branches convert to micrometres: 0.01 inch gives 0.01 / 39.37 * 10^6, about
            ' 254, and 0.5 mm gives 500.
            If optenglish.Checked = True Then
                sigcond = sigcond / 39.37 * 10 ^ 6
                t = t / 39.37 * 10 ^ 6
                d = d / 39.37 * 10 ^ 6
            Else
                sigcond = sigcond * 10 ^ 3
                t = t * 10 ^ 3
                d = d * 10 ^ 3
            End If
            ' w is set from the space, so a space change moves both the w terms and the sigcond
            ' terms below.
            w = sigcond
            dk = Double.Parse(txtdk.Text)
            'note that the 1st variable is for channel width (t) and is done dimensionlessly

            'start model by using current method
            ssh = Math.Cosh((pi / (2 * d)) * ((w / 2) + t + sigcond))
            ' ssh ends as half the squared cosh; sksh and sk1sha are squared sinh terms shifted by
            ' (1 - ssh), and all three feed the modulus m.
            ssh = ssh * ssh
            ssh = 0.5 * ssh
            sksh = Math.Sinh((pi / (2 * d)) * ((w / 2) + t))
            sksh = sksh * sksh
            sksh = sksh - ssh + 1
            sk1sha = Math.Sinh(pi * w / (4 * d))
            sk1sha = sk1sha * sk1sha
            sk1sha = sk1sha - ssh + 1
            ' If ssh^2 is below sksh^2 or sk1sha^2, Math.Sqrt returns NaN rather than throwing, so
            ' the NaN flows into zeven and zodd without reaching the Catch.
            m = (-1 * (Math.Sqrt(ssh ^ 2 - sksh ^ 2))) + Math.Sqrt(ssh ^ 2 - sk1sha ^ 2)
            m = m / ((sk1sha * Math.Sqrt(ssh ^ 2 - sksh ^ 2)) + (sksh * Math.Sqrt(ssh ^ 2 - sk1sha ^ 2)))
            m = m * ssh
            ' mp is the complement sqrt(1 - m^2), so each ellipticfunction ratio below pairs a
            ' modulus with its complement.
            mp = Math.Sqrt(1 - m ^ 2)
            ' With w = 254 and t = 254 (micrometres), o = 254 / 762, about 0.333, and k1 = 762 /
            ' (762 + 508) = 0.6.
            o = w / (w + (2 * t))

            k1 = (w + (2 * t)) / (w + (2 * t) + (2 * sigcond))
            ke = Math.Sqrt((1 - (o ^ 2)) / (1 - ((k1 ^ 2) * (o ^ 2))))
            ke1 = Math.Sqrt(1 - (ke ^ 2))
            kpe1 = Math.Sqrt(1 - ((ke * k1) ^ 2))
            ' dkeff is a weighted mean of dk and 1: with A = the m ratio and B = the ke*k1 ratio,
            ' it is (2*dk*A + B) / (2*A + B). With A = B and dk = 3 it gives 7/3, about 2.33.
            dkeff = (2 * dk * ((ellipticfunction(m, 10)) / (ellipticfunction(mp, 10)))) + (ellipticfunction(ke * k1, 10)) / (ellipticfunction(kpe1, 10))
            dkeff = dkeff / ((2 * ((ellipticfunction(m, 10)) / (ellipticfunction(mp, 10)))) + ((ellipticfunction(ke * k1, 10)) / (ellipticfunction(kpe1, 10))))
            ' zeven takes the same denominator 2*A + B and becomes 120*pi / (sqrt(dkeff) * (2*A +
            ' B)).
            zeven = ((2 * ((ellipticfunction(m, 10)) / (ellipticfunction(mp, 10)))) + (ellipticfunction(ke * k1, 10)) / (ellipticfunction(kpe1, 10)))
            zeven = ((120 * pi) / (Math.Sqrt(dkeff) * zeven))
            'end current model, begin odd mode
            cshsq = Math.Sinh((pi / (2 * d)) * ((w / 2) + t + sigcond))
            cshsq = cshsq * cshsq
            cshsq = 0.5 * cshsq
            sshsq = Math.Sinh((pi / (2 * d)) * ((w / 2) + t))
            sshsq = sshsq * sshsq
            sshsq = sshsq - cshsq
            sk1shsq = Math.Sinh(pi * w / (4 * d))
            sk1shsq = sk1shsq * sk1shsq
            sk1shsq = sk1shsq - cshsq
            meven1 = (-1 * (Math.Sqrt(cshsq ^ 2 - sshsq ^ 2))) + Math.Sqrt(cshsq ^ 2 - sk1shsq ^ 2)
            meven1 = meven1 / ((sk1shsq * Math.Sqrt(cshsq ^ 2 - sshsq ^ 2)) + (sshsq * Math.Sqrt(cshsq ^ 2 - sk1shsq ^ 2)))
            meven1 = meven1 * cshsq
            ' kpe1 is reused here for the odd-mode complement. The even-mode lines above have
            ' already read its earlier value, so moving them below this line would change zeven.
            kpe1 = Math.Sqrt(1 - (meven1 ^ 2))
            ' The odd mode's second ratio uses ke and ke1 where the even mode used ke*k1 and kpe1.
            dkeffodd = (2 * dk * ((ellipticfunction(meven1, 10)) / (ellipticfunction(kpe1, 10)))) + (ellipticfunction(ke, 10)) / (ellipticfunction(ke1, 10))
            dkeffodd = dkeffodd / ((2 * ((ellipticfunction(meven1, 10)) / (ellipticfunction(kpe1, 10)))) + ((ellipticfunction(ke, 10)) / (ellipticfunction(ke1, 10))))
            zodd = ((2 * ((ellipticfunction(meven1, 10)) / (ellipticfunction(kpe1, 10)))) + (ellipticfunction(ke, 10)) / (ellipticfunction(ke1, 10)))
            zodd = ((120 * pi) / (Math.Sqrt(dkeffodd) * zodd))

            ' The frequency box is read in GHz; 2.5 becomes 2.5 * 10^9 Hz.
            freq = Double.Parse(txtfreq.Text)
            freq = freq * 10 ^ 9
            sigmainch = sigma * 39.37 ' for inches as the measurement units for the formula to work
            lamda0 = c / freq
            lamda = c / (freq * Math.Sqrt(dkeff))
            deltainch = Math.Sqrt(2 / ((2 * pi * freq) * (mu0) * (sigmainch)))
            ' Skin depth sqrt(1 / (pi * f * mu0 * sigma)), in metres, taking sigma as a shared
            ' value set elsewhere.
            delta = Math.Sqrt(1 / ((Math.PI * freq * mu0 * sigma)))


            'begin summary if not in accordance with the synthesis setting
            If optsynthesisspace.Checked = False And optsynthesiswidth.Checked = False Then
                ' A checked chksummary starts a new summary; otherwise a separator line is
                ' appended to the earlier text.
                If chksummary.Checked = True Then
                    summary = ""
                Else
                    summary = summary & "__________________________________________________________" & lfcr
                End If
                summary = summary & "Edge Coupled Conductor Backed Coplanar Waveguide" & lfcr
                Call propertradename(Me.txtmaterial.Text)
                If optenglish.Checked = True Then
                    summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr

                    summary = summary & "Conductor width = " & txtwidth.Text & " in., Space = " & txtspace.Text & " in." & lfcr & lfcr

                Else
                    summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr

                    summary = summary & "Conductor width = " & txtwidth.Text & " mm, Space = " & txtspace.Text & " mm" & lfcr & lfcr

                End If
                summary = summary & "Even mode Impedance = " & displaystring(zeven, 5) & " ohms" & lfcr
                summary = summary & " Odd mode Impedance = " & displaystring(zodd, 5) & " ohms" & lfcr
                ' Differential impedance is twice zodd and common mode is half zeven: zodd = 50
                ' gives 100, zeven = 60 gives 30.
                summary = summary & " Differential Pair Impedance = " & displaystring(zodd * 2, 5) & " ohms" & lfcr
                summary = summary & " Common Mode Impedance = " & displaystring(zeven / 2, 5) & " ohms" & lfcr & lfcr

                summary = summary & " Even Mode Effective Dielectric Constant = " & displaystring(dkeff, 6) & lfcr
                summary = summary & " Odd Mode Effective Dielectric Constant = " & displaystring(dkeffodd, 6) & lfcr & lfcr
                ' Phase velocity c / sqrt(dkeff), shown in e3 format in metres per second.
                calc1 = c / Math.Sqrt(dkeff)
                summary = summary & " Phase Velocity = " & calc1.ToString("e3") & " meters/sec." & lfcr
                If optenglish.Checked = True Then
                    ' In English units the metre results are multiplied by 39.37 to show inches.
                    summary = summary & " Wavelength in free space = " & displaystring(lamda0 * 39.37, 6) & " inches " & lfcr
                    summary = summary & " Wavelength on Transmission line = " & displaystring(lamda * 39.37, 6) & " inches " & lfcr
                    summary = summary & " Skin Depth = " & (delta * 39.37).ToString("e3") & " inches" & lfcr & lfcr
                Else

                    summary = summary & " Wavelength in free space = " & displaystring(lamda0, 6) & " meters " & lfcr
                    summary = summary & " Wavelength on Transmission line = " & displaystring(lamda, 6) & " meters " & lfcr
                    summary = summary & " Skin Depth = " & delta.ToString("e3") & " meters" & lfcr & lfcr
                End If

                summary = summary & " Wave Propagation supported:  Quassi-TEM, Hybrid TE, Hybrid TM" & lfcr
                txtoutput.Text = summary

                ' The only place the return value is set; every other path returns 0.
                eccbcpw = zeven
            End If

        Catch ex As Exception
            ' Double.Parse throws on non-numeric text, which lands here. A synthesis gets the error
            ' and shows it once; an analysis shows it here and returns 0.
            If optsynthesisspace.Checked Or optsynthesiswidth.Checked Then Throw
            System.Windows.Forms.MessageBox.Show("And Error occured.  Please check entered information to ensure only numbers are entered. " & ex.Message)
            Exit Function
        End Try


    End Function

    ''' <summary>
    ''' Records the design type as "eccbcpw", shows only this design's picture, and enables both
    ''' synthesis options and the analytical option, the material and substrate inputs and the space
    ''' box, while graphs stay disabled.
    ''' </summary>
    Private Sub EdgeCoupledConductorBackedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EdgeCoupledConductorBackedToolStripMenuItem.Click
        designtype = "eccbcpw"

        piceccbcpw.Visible = True
        picmicroedgecoupled.Visible = False
        piccbcpw.Visible = False
        piccpw.Visible = False
        picmicroc.Visible = False
        picstripbroadside.Visible = False
        picmicrocovered.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        picstripoffset.Visible = False
        picstripedge.Visible = False
        optsynthesisspace.Enabled = True

        optsynthesiswidth.Enabled = True
        picstripbroadside.Visible = False
        optanalytical.Enabled = True
        cbographs.Enabled = False
        grpcomposite.Visible = False

        lsvmaterial.Enabled = True
        txtmaterial.Enabled = True

        txtdk.Enabled = True
        txtdf.Enabled = True
        cbosubstratethickness.Enabled = True

        lblcoplanar.Visible = True
        txtspace.Enabled = True
        picoffsetstripline2.Visible = False
        picstriplinecomposite2.Visible = False

    End Sub
    ''' <summary>
    ''' Finds the conductor width that gives the odd-mode impedance in txtimpedance by stepping a
    ''' trial width through repeated eccbcpw calls, first coarsely and then finely. It writes the
    ''' result back to txtwidth and builds its own summary; the argument is not used, and the return
    ''' value is left at 0.
    ''' </summary>
    Public Function eccbcpwsynwidth(ByVal mwicalc As Double) As Double
'channel   000000000000   channel   000000000000
'          0            0          0            0
'          0            0          0            0
'line      0            0  line    0            0
'width     0    ssp     0  width   0     ssp     0
'          0            0          0 
'          0            0
'h----------------------------------------------h
'            substrate thickness = d
'assume air for 1 of the conductor backing planes, the other is h away 
'from the trace
        Dim zoddtarget As Double
        Dim cbcp As Double
        Dim stepsize As Double = 0

        Try
            ' These go into shared fields. d stays in user units here because eccbcpw converts its
            ' own local copy, and the step-size choice below depends on that.
            zoddtarget = Double.Parse(txtimpedance.Text)
            condwidth = Double.Parse(txtwidth.Text)
            space = Double.Parse(txtspace.Text)
            d = Double.Parse(cbosubstratethickness.Text)
            t = Double.Parse(txtcopper.Text)
            dk = Double.Parse(txtdk.Text)


            ' Starting guess taken from the space: a space of 0.01 starts the width at about
            ' 0.0467.
            cbcp = 4.66666 * space
            ' With zodd at 0 the first pass always sees zodd below target, so the first move is
            ' one step down.
            zodd = 0
            stepsize = 0.001
            loopsafetystop = 0
            Do
                ' Each pass moves the trial width one step: down while zodd is under target, up
                ' otherwise.
                If zodd < zoddtarget Then cbcp = cbcp - stepsize _
                Else cbcp = cbcp + stepsize
                ' The return value is ignored; the routine reads the zodd this call leaves behind.
                Call eccbcpw(cbcp)
                loopsafetystop = loopsafetystop + 1
            Loop Until (Math.Abs(zodd - zoddtarget) < 10) Or (loopsafetystop > 1000)
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & lfcr & "The requested impedance may not be practical with this" & lfcr & "circuit construction or a calucation error occured, loop 1.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Exit Function
            End If
            ' The fine step depends on d in user units: 0.03 gives 0.0001, and 0.01 gives 0.00003.
            If d > 0.02 Then stepsize = 0.0001 Else stepsize = 0.00003
            loopsafetystop = 0
            Do
                If zodd < zoddtarget Then cbcp = cbcp - stepsize _
                Else cbcp = cbcp + stepsize
                Call eccbcpw(cbcp)
                loopsafetystop = loopsafetystop + 1
            Loop Until (Math.Abs(zodd - zoddtarget) < 0.1) Or (loopsafetystop > 1000)
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & lfcr & "The requested impedance may not be practical with this" & lfcr & "circuit construction or a calucation error occured." _
                                           & lfcr & lfcr & "The nearest accurate results will be displayed, loop 2", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' After the fine loop runs out, zodd is set to the target plus half the remaining
                ' gap: zodd 52 against 50 reports 51, and so does zodd 48.
                zodd = (Math.Abs((zodd - zoddtarget) / 2) + zoddtarget)
            End If
            ' The sign check runs only after both loops, so the trial width may have passed
            ' through zero or negative values during the search.
            If cbcp <= 0 Then
                MessageBox.Show("The circuit geometry will yield a conductor width that is too small to be feasible", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' The found width is written to txtwidth, so a later analysis run uses it.
            txtwidth.Text = displaystring(cbcp, 7)
            If chksummary.Checked = True Then
                summary = ""
            Else
                summary = summary & "__________________________________________________________" & lfcr
            End If
            summary = summary & "Edge Coupled Conductor Backed Coplanar Waveguide" & lfcr
            summary = summary & "Solving Synthesis for Conductor Width" & lfcr
            Call propertradename(Me.txtmaterial.Text)
            If optenglish.Checked = True Then
                summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                summary = summary & "Space = " & txtspace.Text & " in." & lfcr & lfcr
            Else
                summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                summary = summary & "Space = " & txtspace.Text & " mm" & lfcr & lfcr
            End If
            If optenglish.Checked = True Then
                summary = summary & " Calculated Conductor Width = " & displaystring(cbcp, 7) & " inches" & lfcr
            Else
                summary = summary & " Calculated Conductor Width = " & displaystring(cbcp, 7) & " mm" & lfcr
            End If
            summary = summary & " For an Odd Mode Targeted Impedace of = " & displaystring(zoddtarget, 5) & " ohms" & lfcr
            summary = summary & " Actual model Odd Mode impedance is = " & displaystring(zodd, 5) & " ohms" & lfcr
            summary = summary & " Actual model Differential Mode impedance is = " & displaystring(zodd * 2, 5) & " ohms" & lfcr & lfcr

            summary = summary & " If more information is needed for this transmission line" & lfcr
            summary = summary & " then use the Analytical model with this conductor width." & lfcr
            txtoutput.Text = summary

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Error: " & ex.Message)
            Exit Function
        End Try


    End Function

    ''' <summary>
    ''' Mirrors eccbcpwsynwidth but searches for the space, writing the result to txtspace; the
    ''' argument is not used, and the return value is left at 0.
    ''' </summary>
    Public Function eccbcpwsynspace(ByVal mwicalc As Double) As Double
'channel   000000000000   channel   000000000000
'          0            0          0            0
'          0            0          0            0
'line      0            0  line    0            0
'width     0    ssp     0  width   0     ssp     0
'          0            0          0 
'          0            0
'h----------------------------------------------h
'            substrate thickness = d
'assume air for 1 of the conductor backing planes, the other is h away 
'from the trace
        Dim zoddtarget As Double
        Dim cbcp As Double
        Dim stepsize As Double = 0

        Try
            zoddtarget = Double.Parse(txtimpedance.Text)
            condwidth = Double.Parse(txtwidth.Text)
            space = Double.Parse(txtspace.Text)
            d = Double.Parse(cbosubstratethickness.Text)
            t = Double.Parse(txtcopper.Text)
            dk = Double.Parse(txtdk.Text)


            ' Starting guess taken from the substrate thickness: d = 0.02 starts the space at
            ' 0.0057.
            cbcp = 0.285 * d
            zodd = 0
            stepsize = 0.001
            loopsafetystop = 0
            Do
                ' The direction is the reverse of the width search: the space grows while zodd is
                ' under target and shrinks otherwise.
                If zodd < zoddtarget Then cbcp = cbcp + stepsize _
                Else cbcp = cbcp - stepsize
                Call eccbcpw(cbcp)
                loopsafetystop = loopsafetystop + 1
            Loop Until (Math.Abs(zodd - zoddtarget) < 10) Or (loopsafetystop > 1000)
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & lfcr & "The requested impedance may not be practical with this" & lfcr & "circuit construction or a calucation error occured, loop 1.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
            ' Same fine step rule as the width search, based on d in user units.
            If d > 0.02 Then stepsize = 0.0001 Else stepsize = 0.00003
            loopsafetystop = 0
            Do
                If zodd < zoddtarget Then cbcp = cbcp + stepsize _
                Else cbcp = cbcp - stepsize
                Call eccbcpw(cbcp)
                loopsafetystop = loopsafetystop + 1
            Loop Until (Math.Abs(zodd - zoddtarget) < 0.1) Or (loopsafetystop > 1000)
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & lfcr & "The requested impedance may not be practical with this" & lfcr & "circuit construction or a calucation error occured, loop 2.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Same fallback as the width search: the target plus half the remaining gap.
                zodd = Math.Abs((zodd - zoddtarget) / 2) + zoddtarget
            End If
            If cbcp <= 0 Then
                MessageBox.Show("The circuit geometry will yield a conductor space that is too small to be feasible", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' The found space is written back to txtspace for a later analysis run.
            txtspace.Text = displaystring(cbcp, 7)
            If chksummary.Checked = True Then
                summary = ""
            Else
                summary = summary & "__________________________________________________________" & lfcr
            End If
            summary = summary & "Edge Coupled Conductor Backed Coplanar Waveguide" & lfcr
            summary = summary & "Solving Synthesis for Conductor Space" & lfcr
            Call propertradename(Me.txtmaterial.Text)
            If optenglish.Checked = True Then
                summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                summary = summary & "Conductor width = " & txtwidth.Text & " in." & lfcr & lfcr
            Else
                summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                summary = summary & "Conductor width = " & txtwidth.Text & " mm " & lfcr & lfcr
            End If
            If optenglish.Checked = True Then
                summary = summary & " Calculated Conductor Spacing = " & displaystring(cbcp, 7) & " inches" & lfcr
            Else
                summary = summary & " Calculated Conductor Spacing = " & displaystring(cbcp, 7) & " mm" & lfcr
            End If
            summary = summary & " For an Odd Mode Targeted Impedace of = " & displaystring(zoddtarget, 5) & " ohms" & lfcr
            summary = summary & " Actual model Odd Mode impedance is = " & displaystring(zodd, 5) & " ohms" & lfcr
            summary = summary & " Actual model Differential Mode impedance is = " & displaystring(zodd * 2, 5) & " ohms" & lfcr & lfcr


            summary = summary & " If more information is needed for this transmission line" & lfcr
            summary = summary & " then use the Analytical model with this conductor space." & lfcr
            txtoutput.Text = summary

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Error: " & ex.Message)
            Exit Function
        End Try


    End Function
    ''' <summary>
    ''' Microstrip impedance and dispersive effective dk from the alternate-method text boxes, with
    ''' Wheeler's width correction and impedance formula and Kirschning and Jansen style dispersion
    ''' terms, as the summary text says. The function never sets its return value, so it returns 0,
    ''' and the argument is not used.
    ''' </summary>
    Public Function microstripkandj(ByVal cbcpwZo As Double) As Double
        Dim weff As Double
        Dim twc As Double
        Dim dke As Double
        ' Local d and condwidth shadow the shared fields, but t, dk and freq are the shared ones,
        ' so this routine overwrites values the other calculations also use.
        Dim d As Double
        Dim condwidth As Double


        Try

            t = Double.Parse(txtcopperaltmethod.Text)
            d = Double.Parse(txthaltmethod.Text)
            condwidth = Double.Parse(txtconductoraltmethod.Text)
            dk = Double.Parse(txtdkaltmethod.Text)
            freq = Double.Parse(txtfreqaltmethod.Text)
            ' Inches become centimetres: 0.02 inch gives 0.02 / 39.37 * 100, about 0.0508.
            t = t / 39.37 * 100
            d = d / 39.37 * 100
            condwidth = condwidth / 39.37 * 100

            ' Wheeler's thickness correction: (t/pi) ln(4e / sqrt((t/d)^2 + ((1/pi) / (w/t + 1.1))^2)).
            twc = (t / Math.PI) * (Math.Log(10.87312731383618 / Math.Sqrt((t / d) ^ 2 + ((1 / Math.PI) / (condwidth / t + 1.1)) ^ 2)))
            ' The thickness correction is scaled by (1 + 1/dk) / 2; for dk = 3 that is about
            ' 0.667.
            twc = twc * ((1 + (1 / dk)) / 2)
            weff = condwidth + twc
            ' The narrow branch, which includes w/d = 1, adds the 0.04*(1 - w/d)^2 term. At w/d =
            ' 1 the term is 0 and (1 + 12)^-0.5 is about 0.277, so dk = 3 gives 2 + 0.277, about
            ' 2.28.
            If condwidth / d <= 1 Then

                dkeff = (1 + (12 * d / condwidth)) ^ (-1 / 2) + 0.04 * (1 - (condwidth / d)) ^ 2


                dkeff = ((dk + 1) / 2) + ((dk - 1) / 2) * (dkeff)
            Else

                dkeff = (1 + (12 * d) / condwidth) ^ (-1 / 2)
                dkeff = ((dk + 1) / 2) + ((dk - 1) / 2) * (dkeff)

            End If
            Dim FBHFcubed As Double
            Dim G2 As Double
            Dim G1 As Double
            Dim FBHF As Double
            Dim dke0 As Double

            ' The dispersion terms use freq as entered together with d in centimetres, through the
            ' product freq * d.
            FBHFcubed = 1 + 2.751 * (1 - ((Math.Exp(-(dk / 15.916) ^ 8))))
            G2 = 0.0363 * Math.Exp(-4.6 * condwidth / d) * (1 - (Math.Exp(-(freq * d / 3.87) ^ 4.97)))
            G1 = 0.33622 * (1 - Math.Exp(-0.03442 * dk))
            FBHF = 0.27488 + ((0.6315 + (0.525 / ((1 + 0.157 * freq * d) ^ 20))) * (condwidth / d)) - (0.065683 * Math.Exp(-8.7513 * condwidth / d))
            dke0 = FBHF * G1 * (((0.1844 + G2 * FBHFcubed) * (10 * freq * d)) ^ 1.5763)
            ' dke runs from dkeff toward dk as dke0 grows. At freq = 0, G2 is 0, so dke0 is 0 and
            ' dke equals dkeff.
            dke = dk - (dk - dkeff) / (1 + dke0)

            ' Wheeler's impedance takes the substrate dk and the corrected width weff, with the
            ' square root inside the logarithm.
            calc1 = ((14 + (8 / dk)) / 11) ^ 2 * (((4 * d) / weff) ^ 2)
            calc1 = calc1 + (((1 + (1 / dk)) / 2) * 9.869604401089358)
            calc1 = Math.Sqrt(calc1)
            calc2 = (1 + ((4 * d) / weff) * ((((14 + (8 / dk)) / 11)) * (4 * d / weff) + calc1))
            calc2 = Math.Log(calc2)
            ' For dk = 3 this is 377 / (2 * 1.414 * 3.1416 * 2), about 21.2.
            calc3 = 377 / (2 * Math.Sqrt(2) * Math.PI * Math.Sqrt(dk + 1))
            z = calc3 * calc2
            ' As in the field analysis, the impedance follows the frequency dependent dk.
            z = z * Math.Sqrt(dke / dkeff)


            'begin summary if not in accordance with the synthesis setting


            summary = ""
            summary = summary & " Conventional Microstrip, Solving using Kirschning and Jansen" & lfcr
            summary = summary & " Impedance = " & displaystring(z, 5) & " ohms" & lfcr
            summary = summary & " Effective dk = " & displaystring(dkeff, 5) & lfcr
            summary = summary & " Freq. dependent effective dk = " & displaystring(dke, 6) & lfcr
            txtoutputaltmethod.Text = summary

        Catch ex As Exception
            ' A parse failure here only shows a message; the output box keeps its earlier text.
            System.Windows.Forms.MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
            Exit Function
        End Try

    End Function

End Class
