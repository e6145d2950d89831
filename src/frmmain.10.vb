Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the geometry, substrate, frequency and roughness entries from the form, computes
    ''' impedance, effective dielectric constant and losses for a coplanar waveguide, writes a text
    ''' report to txtoutput and returns the impedance; the argument is not read, and if an exception
    ''' is caught the function returns 0.
    ''' </summary>
    Public Function cpw(ByVal cbcpwZo As Double) As Double

        Const ep As Double = 8.854E-12

        Dim d, es, h, m, n As Double

        Dim a As Double
        Dim b As Double
        Dim r As Double
        Dim U As Double
        Dim v As Double
        Dim w As Double
        Dim x As Double
        Dim y As Double
        Dim aa As Double
        Dim bb As Double
        Dim W0 As Double
        Try
            If optenglish.Checked Then
                '  convert from inches to microns
                aa = Double.Parse(txtwidth.Text)
                ' Dividing inches by 39.37 gives metres and multiplying by 10^6 gives microns, so
                ' 0.01 in becomes 254; every length in the formulas below is in microns.
                aa = aa / 39.37 * 10 ^ 6
                bb = Double.Parse(txtspace.Text)
                bb = bb / 39.37 * 10 ^ 6
                d = Double.Parse(cbosubstratethickness.Text)
                d = d / 39.37 * 10 ^ 6
                t = Double.Parse(txtcopper.Text)
                t = t / 39.37 * 10 ^ 6
            Else
                aa = Double.Parse(txtwidth.Text)
                ' Millimetres times 1000 give microns, e.g. 0.5 mm becomes 500.
                aa = aa * 1000
                bb = Double.Parse(txtspace.Text)
                bb = bb * 1000
                d = Double.Parse(cbosubstratethickness.Text)
                d = d * 1000
                t = Double.Parse(txtcopper.Text)
            End If


            '******************************************************************
            '*    calculation of dielectric data
            '******************************************************************

            dk = Double.Parse(txtdk.Text)
            df = Double.Parse(txtdf.Text)

            '******************************************************************
            '*    calculation of complex effective dielectric constant
            '******************************************************************

            k1 = Math.Sinh(pi * aa / (4 * d)) / Math.Sinh(pi * (aa + 2 * bb) / (4 * d))
            ' n is the complementary modulus sqrt(1 - k1^2), paired with k1 in the
            ' ellipticfunction ratios below.
            n = Math.Sqrt(1 - k1 ^ 2)

            ' es is the substrate term, scaled by dk - 1 because the air part is already counted
            ' in a.
            es = 2 * ep * (dk - 1) * (ellipticfunction(k1, 10) / ellipticfunction(n, 10))

            ' k0 is strip width over the full width across both gaps; width 254 and space 127 give
            ' k0 = 0.5, which must stay between 0 and 1 for the square roots and logarithms below.
            k0 = aa / (aa + 2 * bb)
            m = Math.Sqrt(1 - k0 ^ 2)

            a = 4 * ep * (ellipticfunction(k0, 10) / ellipticfunction(m, 10))


            h = es + a
            ' dkeff works out as 1 + es/a, so if es equals a it is 2.
            dkeff = h / (a)

            W0 = 1 / (c * a * Math.Sqrt(dkeff))
            ' Impedance is scaled by ratio band: below 0.3 by 1.15, from 0.3 up to 0.6 by 1.025,
            ' and left unchanged at 0.6 or more; k0 = 0.5 gets 1.025.
            If aa / (aa + 2 * bb) < 0.3 Then W0 = W0 * 1.15
            If aa / (aa + 2 * bb) >= 0.3 And aa / (aa + 2 * bb) < 0.6 Then W0 = W0 * 1.025

            '*****************************************************************
            '*    calculation of dielectric and conductor loss
            '*****************************************************************

            freq = Double.Parse(txtfreq.Text)
            ' The entry is in GHz; this converts it to Hz.
            freq = freq * 1000000000.0#

            '    skin depth and surface resistance

            delta = Math.Sqrt(1 / (Math.PI * freq * mu * sigma))
            ' h no longer holds es + a; it now holds the conductivity used by b and rs.
            h = sigma

            '    dielectric loss

            q = 0.5 * (ellipticfunction(k1, 10) / ellipticfunction(n, 10)) * (ellipticfunction(m, 10) / ellipticfunction(k0, 10))
            ' q is the filling factor; the loss is pi over the free-space wavelength times
            ' dk/sqrt(dkeff) times q times df.
            alphad = pi / (c / freq) * (dk / Math.Sqrt(dkeff)) * q * df

            ' 8.686 converts nepers to decibels, and 39.37 per metre to per inch.
            alphad = alphad * 8.686 / 39.37

            '    conductor loss

            b = Math.Sqrt(2 / (2 * pi * freq * mu * h))
            ' b equals the skin depth delta, so rs = 1/(delta*sigma) is the surface resistance.
            rs = 1 / (b * h)

            w = (k0 * rs / (4 * aa * (1 - k0 ^ 2) * (ellipticfunction(k0, 10) *
                         ellipticfunction(k0, 10)))
            )
            ' t is the conductor thickness in the same units as aa and bb.
            x = pi + Math.Log(4 * pi * (aa + 2 * bb) / t)

            ' With k0 = 0.5 this term is 2*ln(3), about 2.197.
            y = 1 / k0 * Math.Log((1 + k0) / (1 - k0))

            ' v is the ground-plane part of the conductor loss and r is the centre-strip part;
            ' both are divided by twice the impedance.
            v = w * (x - y)

            r = (rs / (4 * aa * (1 - k0 ^ 2) * (ellipticfunction(k0, 10) *
                         ellipticfunction(k0, 10)))
            )
            U = (pi + Math.Log(4 * pi * (aa) / t))

            r = (r * (pi + Math.Log(4 * pi * (aa) / t) - (k0 * Math.Log((1 + k0) / (1 - k0)))))
            alphac = ((r + v) / (2 * W0))
            ' Roughness is entered in microns and multiplied by 10^-6 below to compare it with
            ' delta in metres.
            rms = Double.Parse(txtroughness.Text)

            ' The roughness factor runs from 1 toward 2; when rms equals delta it is 1 +
            ' (2/pi)*atan(1.4), about 1.61.
            alphac = alphac * (1 + (2 / pi) * Math.Atan(1.4 * ((rms * 10 ^ -6) / delta) ^ 2))
            ' 8.686 converts nepers to decibels, and the 39.37*1000 factor puts conductor loss in
            ' the same units as alphad, since both are reported as dB/in.
            alphac = alphac * 8.686 * 39.37 * 1000

            alpha = alphac + alphad
            lamda0 = (c / freq)
            ' The guided wavelength is the free-space wavelength divided by sqrt(dkeff).
            lamda = c / (freq * Math.Sqrt(dkeff))

            '*****************************************************************
            '*    generation of the output results
            '*****************************************************************

            If chksummary.Checked = True Then summary = "" Else summary = summary + "__________________________________________________________" + lfcr
            ' If chksummary is checked, earlier text is discarded; otherwise the new block is
            ' added after a separator line, so results build up over several runs.
            summary = summary + "Conventional Coplanar Waveguide" + lfcr

            '   call of the procedure for getting the trade names

            Call propertradename(txtmaterial.Text)

            ' in inches
            If optenglish.Checked = True Then
                ' tradename is set by the propertradename call just above.
                summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                summary = summary & "Conductor width = " & txtwidth.Text & " in., Space = " & txtspace.Text & " in." & lfcr & lfcr
            Else
                summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                summary = summary & "Conductor width = " & txtwidth.Text & " mm, Space = " & txtspace.Text & " mm" & lfcr & lfcr
            End If

            If optenglish.Checked Then
                summary = summary & " Impedance = " & displaystring(W0, 5) & " ohms" & lfcr
                summary = summary & " Effective Dielectric Constant = " & displaystring(dkeff, 6) & lfcr & lfcr
                summary = summary & " Dielectric Loss = " & displaystring(alphad, 6) & " dB/in" & lfcr
                summary = summary & " Conductor Loss = " & displaystring(alphac, 6) & " dB/in" & lfcr
                summary = summary & " Total Loss = " & displaystring(alpha, 6) & " dB/in" & lfcr & lfcr
                ' Phase velocity is c/sqrt(dkeff), printed in e3 exponent format.
                calc1 = c / Math.Sqrt(dkeff)
                summary = summary & " Phase Velocity = " & calc1.ToString("e3") & " meters/sec." & lfcr
                summary = summary & " Filling Factor = " & displaystring(q, 5) & lfcr
                summary = summary & " Skin Depth = " & (delta * 39.37).ToString("e3") & " inches" & lfcr & lfcr
            Else
                summary = summary & " Impedance = " & displaystring(W0, 5) & " ohms" & lfcr
                summary = summary & " Effective Dielectric Constant = " & displaystring(dkeff, 6) & lfcr & lfcr
                ' In metric mode, per-inch losses are multiplied by 39.37 to give dB/m.
                summary = summary & " Dielectric Loss = " & displaystring(alphad * 39.37, 6) & " dB/m" & lfcr
                summary = summary & " Conductor Loss = " & displaystring(alphac * 39.37, 6) & " dB/m" & lfcr
                summary = summary & " Total Loss = " & displaystring(alpha * 39.37, 6) & " dB/m" & lfcr & lfcr
                calc1 = c / Math.Sqrt(dkeff)
                summary = summary & " Phase Velocity = " & calc1.ToString("e3") & " meters/sec." & lfcr
                summary = summary & " Filling Factor = " & displaystring(q, 5) & lfcr
                summary = summary & " Skin Depth = " & delta.ToString("e3") & " meters" & lfcr & lfcr
            End If

            ' This is reached only if every parse succeeded; otherwise the output box keeps its
            ' old text.
            txtoutput.Text = summary

            cpw = W0

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " &
                           ex.Message)
        End Try
    End Function

End Class
