' Computes single-line microstrip properties for the form's alternate-method tab and switches the
' form between transmission-line layouts. One path uses closed-form expressions; another uses a
' series field solution and then calls microstriploss for loss and resistance figures; a third
' group of helpers works on the normalized width u = width/height. These methods share form-level
' fields such as t, dk, freq, dkeff, z, the alpha values and summary, so results depend on call
' order: microstriploss reads the dkeff and z left by its caller. The menu handlers set designtype
' and toggle picture boxes and option controls; controls a handler does not touch keep their
' previous state.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form


    Public Function microstrippozar(ByVal cbcpwZo As Double) As Double

        Dim h As Double
        Dim b As New Double
        Dim a As New Double

        Dim Ar, Br, Sr As New Double
        Dim x As New Double
        

        Dim fn As New Double
      
        Try


            ' Assigning Text to a Double relies on implicit conversion, so non-numeric input
            ' throws and lands in the Catch below; t, dk and freq are form-level fields and stay
            ' changed for later methods.
            t = txtcopperaltmethod.Text
            h = txthaltmethod.Text
            b = txtconductoraltmethod.Text


            dk = txtdkaltmethod.Text
            freq = txtfreqaltmethod.Text


            ' Each dimension is divided by 39.37 and multiplied by 100, so an entry of 39.37
            ' becomes 100; only the ratio b/h matters below, but the scaled h also enters the
            ' dispersion terms.
            t = (t / 39.37) * 100
            h = (h / 39.37) * 100
            b = (b / 39.37) * 100

            ' Quasi-static effective dk. Example dk = 3 and b/h = 1: sqrt(1 + 12) = 3.606, so
            ' dkeff = 2 + 1 × 0.277 = 2.277.
            dkeff = ((dk + 1) / 2) + ((dk - 1) / 2) * (1 / Math.Sqrt(1 + (12 * h / b)))

            ' Sr, Br, Ar and a combine into fn; x then lies between dkeff (fn = 0, low frequency)
            ' and dk (fn very large, high frequency).
            Sr = 1 + 2.751 * (1 - Math.Exp(-(dk / 15.916) ^ 8))   '''dielectric constant dispersion
            Br = 0.0363 * Math.Exp(-4.6 * b / h) * (1 - Math.Exp(-(freq * h / 3.87) ^ 4.97))   '''substrate thickness dispersion
            Ar = 0.33622 * (1 - Math.Exp(-0.03442 * dk))   ''Added April 2010
            a = 0.27488 + (0.6315 + 0.525 / (1 + 0.157 * freq * h) ^ 20) * (b / h) - 0.065683 * Math.Exp(-8.7513 * b / h)
            fn = a * Ar * ((0.1844 + (Br * Sr)) * (10 * freq * h)) ^ 1.5763
            x = dk - ((dk - dkeff) / (1 + fn))


            ' Narrow strips (b/h < 1) take the logarithmic form. Example dk = 3, b/h = 0.5: dkeff
            ' = 2.2, ln(16 + 0.125) = 2.780, z = 40.45 × 2.780 × 0.96 ≈ 108 ohms.
            If b / h < 1 Then ''''April 2010.  Pozar changed these equations
                z = (60 / Math.Sqrt(dkeff)) * Math.Log((8 * h / b) + (b / (4 * h)))
                z *= 0.96 ''''''''''''April 2010 added.
            Else
                ' Wide strips, including b/h exactly 1. Example dkeff = 2.277, b/h = 1:
                ' denominator 1.509 × 2.989 = 4.51, so z = 376.99 / 4.51 × 0.975 ≈ 81.5 ohms.
                z = (120 * Math.PI) / (Math.Sqrt(dkeff) * ((b / h) + 1.393 + 0.667 * Math.Log((b / h) + 1.444)))

                z *= 0.975 ''''''''April 2010 added.
            End If


            ' Cleared first so the output box shows only this run's results.
            summary = ""

            With Me
                summary &= " Conventional Microstrip, Solving using Pozar Method " & lfcr
                summary = summary & " Impedance = " & displaystring(z, 5) & " ohms" & lfcr

                summary &= " Effective dk = " & displaystring(dkeff, 5) & lfcr

                .txtoutputaltmethod.Text = summary
            End With

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Field-analysis solution: two odd-harmonic series give a capacitance-like value with the
    ''' substrate and one with air, their ratio gives dkeff, dispersion adjusts it, and the loss
    ''' routine then fills the loss fields before the report is built.
    ''' </summary>
    Public Function microstripfield(ByVal cbcpwZo As Double) As Double

        Dim h As Double
        Dim b As New Double

        Dim cee, emad, err As New Double
        Dim a As New Double
        Dim xx As New Double

        Dim Ai As Double
        Dim Br As New Double
        Dim Sr As New Double


        Dim fn As New Double

        Try

            t = txtcopperaltmethod.Text
            h = txthaltmethod.Text
            b = txtconductoraltmethod.Text


            dk = txtdkaltmethod.Text
            freq = txtfreqaltmethod.Text

            t = (t / 39.37) * 100
            h = (h / 39.37) * 100
            b = (b / 39.37) * 100

            ' The series assumes enclosing walls at 100 substrate heights on each side.
            cee = 100 * h

            calc3 = 0

            ' Odd harmonics 1, 3, …, 55 give 28 terms; the sum's reciprocal, emad, is the
            ' substrate-filled value.
            For i As Integer = 1 To 55 Step 2

                calc1 = 4 * cee * Math.Sin(i * Math.PI * b / (2 * cee)) * Math.Sinh(i * Math.PI * h / cee)
                calc2 = ((i * Math.PI) ^ 2) * (b * dk0) * (Math.Sinh(i * Math.PI * h / cee) + dk * Math.Cosh(i * Math.PI * h / cee))
                calc3 = calc3 + (calc1 / calc2)
            Next
            emad = 1 / calc3
            '''''''''''''End dk denominator.
            calc3 = 0
            ' Same series with dk replaced by 1 in the cosh term, modelling an air-filled line;
            ' dkeff is emad divided by err, the ratio of the two reciprocals.
            For n As Integer = 1 To 55 Step 2

                calc1 = 4 * cee * Math.Sin(n * Math.PI * b / (2 * cee)) * Math.Sinh(n * Math.PI * h / cee)
                calc2 = ((n * Math.PI) ^ 2) * (b * dk0) * (Math.Sinh(n * Math.PI * h / cee) + Math.Cosh(n * Math.PI * h / cee))
                calc3 = calc3 + (calc1 / calc2)
            Next
            err = 1 / calc3
            '''''''''''''End Zo denominator.

            dkeff = emad / err

            Sr = 1 + 2.751 * (1 - Math.Exp(-(dk / 15.916) ^ 8))   '''dielectric constant dispersion
            Br = 0.0363 * Math.Exp(-4.6 * b / h) * (1 - Math.Exp(-(freq * h / 3.87) ^ 4.97))   '''substrate thickness dispersion
            Ai = 0.33622 * (1 - Math.Exp(-0.03442 * dk))   ''Added April 2010
            a = 0.27488 + (0.6315 + 0.525 / (1 + 0.157 * freq * h) ^ 20) * (b / h) - 0.065683 * Math.Exp(-8.7513 * b / h)
            fn = a * Ai * ((0.1844 + (Br * Sr)) * (10 * freq * h)) ^ 1.5763

            xx = dk - ((dk - dkeff) / (1 + fn))

            ' Impedance uses the dispersion-corrected xx rather than dkeff, so it changes with
            ' frequency.
            z = Math.Sqrt(xx) / (c * emad)

            ' microstriploss divides by z and uses dkeff, so it must run after both are set here.
            ' It rereads t and dk from this tab's boxes.
            Call microstriploss(1)

            ' h / 100 undoes the ×100 scaling, and dividing by 10^9 reports GHz. dk = 1 gives a
            ' zero square root and an infinite result; dk below 1 gives NaN.
            mode = c / (4 * (h / 100) * Math.Sqrt((dk - 1)))
            mode /= 1000000000



            summary = ""
            With Me
                summary &= " Conventional Microstrip, Solving using Field Analysis " & lfcr
                summary = summary & " Impedance = " & displaystring(z, 5) & " ohms" & lfcr

                summary &= " Effective dk = " & displaystring(dkeff, 6) & lfcr
                summary &= " Freq. dependent effective dk = " & displaystring(xx, 6) & lfcr & lfcr
                summary &= " Dielectric loss: " & displaystring(alphad, 6) & lfcr
                summary &= " Conductor loss: " & displaystring(alphac, 6) & lfcr
                summary &= " Radiation loss of open line: " & displaystring(alpharopen, 6) & lfcr
                summary &= " Radiation loss of matched line" & displaystring(alpharmatched, 6) & lfcr
                ' The totals add the separately computed dielectric, conductor and radiation
                ' losses; the open and matched cases differ only in the radiation term.
                summary &= " Total loss of open circuit: " & displaystring(alphad + alphac + alpharopen, 6) & lfcr
                summary &= " Total loss of matched circuit: " & displaystring(alphad + alphac + alpharmatched, 6) & lfcr & lfcr

                summary &= " Series DC Resistance of Signal conductor: " & displaystring(rdc, 5) & lfcr
                summary &= " Resistance of ground plane: " & displaystring(rg, 5) & lfcr
                summary &= " Total AC resistace of transmission line: " & displaystring(rs + rg, 5) & lfcr & lfcr
                summary &= " Lowest Hybrid TE1 mode frequency: " & displaystring(mode, 5) & "GHz" & lfcr

                .txtoutputaltmethod.Text = summary
            End With

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Loss routine; it reads t, height, width, dk and df again as entered, without the caller's
    ''' scaling, and uses freq, dkeff and z from the caller, so z must be nonzero.
    ''' </summary>
    Public Function microstriploss(ByVal microlosscalc As Double) As Double
        Dim de, w, e As New Double
        Dim d As New Double

        Dim cd As New Double

        Dim rc2 As New Double
        Try


            t = txtcopperaltmethod.Text
            d = txthaltmethod.Text
            w = txtconductoraltmethod.Text
            dk = txtdkaltmethod.Text
            df = txtdfaltmethod.Text

            ' The fringing term e switches at w/d = 1/(2π) ≈ 0.159.
            If (w / d) <= 1 / (2 * Math.PI) Then
                e = (1 / Math.PI) * (Math.Log(4 * Math.PI * w / t))
            Else
                e = (1 / Math.PI) * (Math.Log(2 * d / t))
            End If

            ' Skin depth from freq, mu and sigma, then surface resistance rs = 1/(delta × sigma).
            delta = Math.Sqrt(1 / (pi * freq * mu * sigma))
            rs = 1 / (delta * sigma)

            ' DC resistance per length of a w × t cross-section; rg adds a ground-plane term that
            ' grows with w/d through the exponential factor.
            rdc = 1 / (sigma * (w * t))
            de = Math.Sqrt(2 * mu * sigma * freq * w * t)
            rg = (0.55 * rdc * Math.Sqrt(Math.PI / 2) * Math.Sqrt(t / w) * de * (1 - Math.Exp(-w / d / (1.2 * Math.PI))))
            rac = rs + rg

            '''''''''''''''''''''''
            '''C O N D U C T O R
            '''''''''''''''''''''''

            If (w / d) <= 1 Then

                ' Narrow-strip branch (w/d ≤ 1); z appears in the denominator and its exponential,
                ' so z = 0 makes the result infinite or NaN.
                calc1 = (10 * rac / (Math.PI * Math.Log(10)))
                calc2 = 8 * d / w - w / (4 * d) 'let q be the correction factor
                calc3 = 1 + d / w + d * e / w

                alphac = (calc1 * calc2 * calc3) / (d * z * (Math.Exp((z / 60))))
            Else
                ' Wide-strip branch; here loss grows in proportion to z and rac.
                calc1 = ((z * rac) / (60 * 12 * Math.PI * Math.PI * d * Math.Log(10)))
                calc2 = 1 + 0.44 * d ^ 2 / w ^ 2 + 6 * d ^ 2 / w ^ 2 * (1 - (w / d) ^ 5)
                calc3 = 1 + w / d + e
                alphac = calc1 * calc2 * calc3

            End If

            ' Roughness factor runs from 1 (rms = 0) toward 2 (rms much larger than delta).
            ' Example rms = delta: atan(1.4) = 0.95, factor ≈ 1.605.
            alphac = alphac * (1 + ((2 / pi) * Math.Atan(1.4 * (rms / delta) ^ 2)))
            alphac = System.Math.Abs(alphac)

            ' Filling factor q; dk = 1 divides by zero.
            q = (dkeff - 1) / (dk - 1)
            lamda0 = c / freq

            ' Wavelength is scaled by 39.37 before use in the dielectric and radiation terms.
            lamda0 = lamda0 * 39.37
            alphad = ((62.83185307179586 / (Math.Log(10))) * ((q * df) / lamda0))
            alphad = System.Math.Abs(alphad)

            ' Radiation factors for an open end (cd) and a matched line (rc2); dkeff = 1 makes the
            ' logarithm's denominator zero.
            calc1 = (dkeff - 1) ^ 2 / (2 * dkeff ^ 1.5)
            calc2 = Math.Log((Math.Sqrt(dkeff) + 1) / (Math.Sqrt(dkeff) - 1))

            cd = (dkeff + 1) / dkeff - calc1 * calc2

            rc2 = 1 - ((dkeff - 1) / (2 * Math.Sqrt(dkeff))) * calc2

            ' Radiation grows with the square of substrate thickness over wavelength; Abs keeps
            ' each stored loss nonnegative.
            alpharopen = (60 * (2 * Math.PI * d / lamda0) ^ 2) * cd
            alpharopen = System.Math.Abs(alpharopen)

            alpharmatched = (60 * (2 * Math.PI * d / lamda0) ^ 2) * rc2
            alpharmatched = System.Math.Abs(alpharmatched)


        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function


    ''''''''''''''''''''''''
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub OFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each call creates and shows a new modeless window, so repeated calls open more copies.
    ''' </summary>
    Public Sub showeditmaterial()
        Dim k As New frmeditmaterial()
        k.Show()

    End Sub
    Public Sub showlicense()
        Dim l As New frmlicense()
        l.Show()

    End Sub
    Public Sub showadvfield()
        Dim m As New advfield()
        m.Show()

    End Sub
    ''' <summary>
    ''' The edit window opens first, then an informational notice is shown.
    ''' </summary>
    Private Sub mnuupdatematerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call showeditmaterial()

        MessageBox.Show("This will be an option for Taltario Internal ONLY", "Taltario Internal Use Only", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Shows only a notice and changes no state.
    ''' </summary>
    Private Sub BuriedConventionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    Private Sub BuriedConductorBackedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub


    Private Sub EdgeCoupledToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

   
    Private Sub BuriedEdgeCoupledConventionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    Private Sub BuriedEdgeCoupledConductorBackedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    Private Sub ThreeConductorEdgeCoupledToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    Private Sub CoplanarStriplineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    Private Sub EdgeCoupledCoplanarStriplineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    ''' <summary>
    ''' Selects the edge-coupled microstrip layout: shows its picture, hides the others, forces the
    ''' analytical option and disables synthesis and graph output.
    ''' </summary>
    Private Sub EdgeCoupledToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EdgeCoupledToolStripMenuItem1.Click

        designtype = "microedge"

        piccpw.Visible = False

        picmicroedgecoupled.Visible = True

        piccbcpw.Visible = False
        piceccbcpw.Visible = False
        picmicroc.Visible = False
        picstripbroadside.Visible = False
        picmicrocovered.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        picstripoffset.Visible = False
        picstripedge.Visible = False

        optanalytical.Enabled = True
        optanalytical.Checked = True
        optsynthesisspace.Enabled = False

        optsynthesiswidth.Enabled = False
        picstripbroadside.Visible = False
        cbographs.Enabled = False

        grpcomposite.Visible = False
        lsvmaterial.Enabled = True
        txtmaterial.Enabled = True
        txtdk.Enabled = True
        txtdf.Enabled = True
        cbosubstratethickness.Enabled = True
        txtspace.Enabled = True
        lblcoplanar.Visible = False
        picoffsetstripline2.Visible = False
        picstriplinecomposite2.Visible = False

    End Sub

    Private Sub BuriedConventionalToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    Private Sub BuriedEdgeCoupledToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub


    Private Sub ConventionalToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConventionalToolStripMenuItem2.Click


    End Sub

    ''' <summary>
    ''' Same pattern as the edge-coupled microstrip handler, for the edge-coupled stripline picture
    ''' and designtype.
    ''' </summary>
    Private Sub EdgeCoupledToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EdgeCoupledToolStripMenuItem2.Click

        designtype = "stripedge"

        piccpw.Visible = False
        picmicroedgecoupled.Visible = False

        piccbcpw.Visible = False
        piceccbcpw.Visible = False
        picmicroc.Visible = False
        picstripbroadside.Visible = False
        picmicrocovered.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        optsynthesisspace.Enabled = False
        optsynthesiswidth.Enabled = False
        optanalytical.Enabled = True
        optanalytical.Checked = True
        picstripoffset.Visible = False
        picstripedge.Visible = True

        cbographs.Enabled = False
        grpcomposite.Visible = False
        lsvmaterial.Enabled = True
        picstripbroadside.Visible = False
        txtmaterial.Enabled = True
        txtdk.Enabled = True
        txtdf.Enabled = True
        cbosubstratethickness.Enabled = True
        txtspace.Enabled = True
        lblcoplanar.Visible = False
        picoffsetstripline2.Visible = False
        picstriplinecomposite2.Visible = False

    End Sub
    
    Private Sub BroadsideCoupledToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    Private Sub CoplanarStriplineToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("This option is currently unavailable")
    End Sub

    ''' <summary>
    ''' Sets up the conventional microstrip picture; unlike the MWI handler it changes only the
    ''' controls listed and leaves synthesis-width and graph settings as they were.
    ''' </summary>
    Private Sub HAndJModelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        txtoutput.Text = ""

        designtype = "microckj"

        piceccbcpw.Visible = False
        piccbcpw.Visible = False
        piccpw.Visible = False
        picmicroc.Visible = True
        picstripbroadside.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        picstripoffset.Visible = False
        optsynthesisspace.Enabled = False

    End Sub

    Private Sub PozarModelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtoutput.Text = ""

        designtype = "microcpozar"

        piceccbcpw.Visible = False
        piccbcpw.Visible = False
        piccpw.Visible = False
        picmicroc.Visible = True
        picstripbroadside.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        picstripoffset.Visible = False
        optsynthesisspace.Enabled = False

    End Sub

    ''' <summary>
    ''' Like the other conventional models, but also reveals the field label and the button that
    ''' opens the advanced field window.
    ''' </summary>
    Private Sub FieldSolvingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtoutput.Text = ""

        designtype = "microcfield"

        piceccbcpw.Visible = False
        piccbcpw.Visible = False
        piccpw.Visible = False
        picmicroc.Visible = True
        picstripbroadside.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        lblfield.Visible = True
        cmdfieldadvanced.Visible = True
        picstripoffset.Visible = False
        optsynthesisspace.Enabled = False

    End Sub

    Private Sub cmdfieldadvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdfieldadvanced.Click

        Call showadvfield()
    End Sub

    ''' <summary>
    ''' Conventional microstrip with width synthesis and graph output enabled; spacing is disabled
    ''' because a single line has none.
    ''' </summary>
    Private Sub MWIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        txtoutput.Text = ""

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
        picstripoffset.Visible = False
        picstripedge.Visible = False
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

    End Sub

    
    ''' <summary>
    ''' Shows a fixed informational message box.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        MessageBox.Show("The world runs better with Taltario" & Chr(174) & lfcr & lfcr & "You're always welcome to call us at (555) 010 - 0100" & lfcr & lfcr & "Or visit us at: http://www.rogerscorp.example", "Taltario Corporation", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Maps the graph choice to the graphs flag and the frequency-range boxes. "Graph" only warns
    ''' and leaves graphs as it was; unmatched text changes nothing.
    ''' </summary>
    Private Sub cbographs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim choice As String
            choice = cbographs.Text
            Select Case choice

                Case ("None")
                    txtlowerfreq.Enabled = False
                    txtupperfreq.Enabled = False
                    graphs = False

                Case ("Table")
                    txtlowerfreq.Enabled = True
                    txtupperfreq.Enabled = True
                    graphs = True

                Case "File"
                    txtlowerfreq.Enabled = True
                    txtupperfreq.Enabled = True
                    graphs = True

                Case "Graph"

                    MessageBox.Show("This option is not available yet." & lfcr & "Please select another choice.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case "Impedance vs. Frequency"

                    txtlowerfreq.Enabled = False
                    txtupperfreq.Enabled = False
                    graphs = False

            End Select
        Catch ex As Exception
            '''If an exception occurs, then this code runs
            MessageBox.Show("An Error occured.  " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Dispersion function built like the fn terms in the two methods above, but on normalized
    ''' width U with fn as the frequency-height product and extra factors P7 and P15; if an
    ''' exception is caught it returns 0, the default for Double.
    ''' </summary>
    Public Function KandJmodelPjava(ByVal fn As Double, ByVal U As Double, ByVal E As Double, ByVal P7 As Double, ByVal P15 As Double) As Double
        Dim P6, E2, P2, Sr As New Double
        Try
            P2 = 0.27488 + U * (0.6315 + 0.525 / (1 + 0.0157 * fn) ^ 20) - 0.065683 * Math.Exp(-8.7513 * U)
            E2 = 0.33622 * (1 - Math.Exp(-0.03442 * E))
            P6 = 0.0363 * Math.Exp(-4.6 * U) * (1 - Math.Exp(-(fn / 38.7) ^ 4.97))
            Sr = 1 + 2.751 * (1 - Math.Exp(-(E / 15.916) ^ 8))

            KandJmodelPjava = P2 * E2 * (((0.1844 * P7) + (P6 * Sr)) * fn * P15) ^ 1.5763
        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Impedance of the strip with air dielectric from normalized width u. Example u = 1: f1 ≈
    ''' 6.02, ln(6.02 + 2.236) = 2.111, times 376.73/(2π) ≈ 126.6 ohms.
    ''' </summary>
    Public Function Z01java(ByVal u As Double) As Double
        Dim z01, f1 As New Double
        Dim eta0 As Double = 376.73 '''not exact value, but the one java program uses for ETA0
        Try

            f1 = 6 + (2 * Math.PI - 6) * Math.Exp(-(30.666 / u) ^ (0.7528))
            z01 = eta0 / 2 / Math.PI * Math.Log(f1 / u + Math.Sqrt(1 + (4 / u ^ 2)))
            Z01java = z01

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function

    

    ''' <summary>
    ''' Effective dk from normalized width u and substrate dk Er. Example u = 1, Er = 3: a ≈ 0.993,
    ''' b ≈ 0.533, 11^(−0.530) ≈ 0.281, giving 2 + 0.281 ≈ 2.281.
    ''' </summary>
    Public Function Eejava(ByVal u As Double, ByVal Er As Double) As Double
        Dim a, b As New Double

        Dim usquared As Double

        Try
            usquared = u * u

            ' usquared ^ 2 is u to the fourth power.
            a = 1 + Math.Log(((usquared ^ 2) + (usquared / 2704)) / (usquared * usquared + 0.432)) / 49 + Math.Log(1 + (u / 18.1) ^ 3) / 18.7
            b = 0.564 * Math.Exp(Math.Log((Er - 0.9) / (Er + 3)) * 0.053)
            Eejava = ((Er + 1) / 2) + ((Er - 1) / 2) * ((1 + 10 / u) ^ (-a * b))

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Loss from quality factors: conductor Q from width, thickness, roughness and conductivity;
    ''' dielectric Q from ef and df; both combined into alpha and split into conductor and
    ''' dielectric parts, with an RF-heating figure as a by-product.
    ''' </summary>
    Public Function attenuationmwijava(ByVal ef As Double) As Double

        Dim U As Double = 0
        ' dk, df and freq are taken from form-level fields as they stand at call time and are not
        ' reread from text boxes here.
        Dim E As Double = dk
        Dim f0 As Double = 0
        Dim P2, P4, P5, P6 As Double
        Dim P13, P10, P9, X12, X13, dJAVA As Double
        Dim wJAVA As Double
        P13 = 8.685889638
        P5 = 376.73
        P9 = df
        P2 = 299.792
        wJAVA = 0
        P10 = 0

        Try

            f0 = freq

            t = txtcopper.Text
            d = cbosubstratethickness.Text
            wJAVA = txtwidth.Text

            ' English inputs are used directly; metric thickness is scaled by 39.37/10^6 and
            ' metric height and width by 39.37/1000, so both branches continue in the English
            ' unit, and t becomes t/d.
            If (optenglish.Checked = True) Then
                t = t / d
                U = wJAVA / d
                dJAVA = 25.4 * d
            Else
                t = (t * 39.37) / (1000 * 1000)
                d = (d * 39.37) / (1000)
                wJAVA = (wJAVA * 39.37) / (1000)
                t = t / d
                U = wJAVA / d
                dJAVA = d * 25.4
            End If
            ' At zero or negative frequency only P6 is set and P10 stays 0; otherwise both scale
            ' with the square root of f0.
            If (f0 <= 0) Then
                P6 = 0.1 * t * dJAVA
            Else
                P6 = 2.1 * Math.Sqrt(1 / f0)
                P10 = 0.0083 * Math.Sqrt(f0)
            End If
            rms = txtroughness.Text
            ' Same roughness factor as microstriploss, with P6 in place of skin depth.
            P10 = P10 * (1 + ((2 / Math.PI) * Math.Atan(1.4 * (rms / P6) ^ 2)))
            sigma = (txtconductivitymain.Text) * (10 ^ 7)
            ' X12 reduces to 1/sqrt(sigma), divided by a fixed constant to scale P10 by
            ' conductivity.
            X12 = 1 / (sigma * Math.Sqrt(1 / sigma))
            X12 = X12 / 0.000131159526008167
            P10 = P10 * X12
            P4 = Math.Exp(-1.2 * (Z01java(U) / P5) ^ 0.7)
            Qc = (Math.PI * Z01java(U) * dJAVA * f0 * U) / (P10 * P2 * P4)
            X13 = (ef - 1) / (E - 1)
            ' Zero or negative df gives a Qd so large that Q0 is effectively Qc.
            If (P9 <= 0) Then
                Qd = 1.0E+23
            Else
                Qd = (1 + X13 * (E - 1)) / (X13 * E * P9)
            End If
            ' The Qs combine as 1/Q0 = 1/Qd + 1/Qc; a lossless dielectric leaves Q0 = Qc.
            Q0 = (Qd * Qc) / (Qd + Qc)
            ' When Q0 is not positive, alpha is 0 and alphac and alphad keep their values from
            ' earlier runs.
            If (Q0 <= 0) Then

                alpha = 0
            Else

                alpha = (P13 * Math.PI * f0 * Math.Sqrt(ef)) / (Q0 * P2 * 0.001)
                If (Qc > 0) Then

                    ' Because 1/Q0 = 1/Qc + 1/Qd, alphac and alphad add up to alpha. Example Qc =
                    ' 100, Qd = 400: Q0 = 80, so alphac = 0.8 alpha and alphad = 0.2 alpha.
                    alphac = (alpha * Q0) / Qc
                Else

                    alphac = 0
                End If
                If (Qd > 0) Then
                    alphad = (alpha * Q0) / Qd

                Else

                    alphad = 0
                End If
            End If


            thermalcond = txtthermal.Text
            ' RFheating receives alpha before the division by 39.37 below; WattsRF is 100000 over
            ' its result, so a zero result gives infinity.
            RFdToverkW = RFheating(dJAVA, alpha, wJAVA * 25.4, thermalcond)
            WattsRF = 100000 / RFdToverkW
            ' All three losses are divided by 39.37 only after the heating calculation.
            alpha /= 39.37
            alphad /= 39.37
            alphac /= 39.37

            Exit Function
        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try


    End Function
End Class
