' Helpers for a form that models coupled stripline. A dk edit is matched against materiallist to
' load material properties and pick a substrate thickness, and several functions turn the entered
' geometry into even-mode, odd-mode and coupling figures. Each analysis reads its inputs from the
' text boxes into shared fields such as t, d, dk and space, converting metric entries to inches
' first. It then builds a report in the shared summary string and copies it to txtoutput. Width
' synthesis calls stripedgecoupled over and over and reads back the shared zodd it leaves behind,
' while stripbroadsidemwi depends on k_solver for its mapping modulus.
Imports System.Math

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reacts to a new dk by scanning materiallist for an entry with exactly that dk. On a Yes
    ''' answer it loads df, name, thermal value, thickness and copper choices and roughness, then
    ''' picks the listed thickness closest to a reference thickness. Any parse or index failure is
    ''' caught and shown as a message, leaving whatever was already loaded.
    ''' </summary>
    Private Sub txtdk_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim result As Integer
        Dim i As Integer
        Dim j As Integer
        Dim checkthickness As Double

        Try
        'If it is a stripline design then try to use a substrate thickness
        'higher then the calculated combined thickness
        'Find the O/S thickness that is nearest and higher then the combined thickness
        If designtype = "stripcomp" Or designtype = "stripoffset" Then
            ' For the two stripline design types the reference is the combined thickness in
            ' cbocompositethk3, otherwise the thickness already shown; it is read before the combo
            ' lists are cleared below.
            checkthickness = Double.Parse(cbocompositethk3.Text)
        Else
            checkthickness = Double.Parse(cbosubstratethickness.Text)
        End If

        'Find Taltario Circuit board Material that matches the Dk
        cbosubstratethickness.Items.Clear()
        ' Both lists are emptied before the search, so they stay empty if no material matches or
        ' the user declines.
        cbocopper.Items.Clear()
        For j = 0 To materiallist.Length - 1
            If Not materiallist(j) Is Nothing Then
                ' The match is exact Double equality, so 3.0 matches a stored 3 but 3.00001 does
                ' not; a non-numeric dk throws in CDbl and lands in the Catch.
                If CDbl(txtdk.Text) = materiallist(j).dk Then
                    result = MessageBox.Show("The dk value you entered matches a Taltario Circuit Material." & lfcr & _
                    "    " & materiallist(j).name & " dk = " & Str(materiallist(j).dk) & " df = " & Str(materiallist(j).df) & lfcr & lfcr & _
                    "Do you want to load the Taltario Material?", "Material?", _
                    MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Information)

                    If result = DialogResult.Yes Then
                        'Load Component Properties
                        txtdf.Text = Str(materiallist(j).df)
                        txtmaterial.Text = materiallist(j).name
                        txtthermal.Text = materiallist(j).thermalcond

                        'Load Thickness combo boxes
                        For i = 0 To materiallist(j).thickness.Length - 1
                            ' Zero entries in the thickness array are treated as unused slots and
                            ' skipped.
                            If Not materiallist(j).thickness(i) = 0 Then
                                cbosubstratethickness.Items.Add(materiallist(j).thickness(i))
                            End If
                        Next i
                        For i = 0 To materiallist(j).copperthickness.Length - 1
                            ' In Visual Basic a String compared with = Nothing is also true for an
                            ' empty string, so both tests skip blank slots.
                            If Not materiallist(j).copperthickness(i) = Nothing And Not materiallist(j).copperthickness(i) = "" Then
                                cbocopper.Items.Add(materiallist(j).copperthickness(i))
                            End If
                        Next i
                        ' Start from the first listed thickness; the search below replaces it.
                        Me.cbosubstratethickness.Text = Str(materiallist(j).thickness(0))
                        'find the copper thickness of the material
                        Select Case txtmaterial.Text
                            ' For these trade names the copper choice and the roughness both come
                            ' from index 4 of their arrays, for all others from index 0, so the
                            ' roughness array has to line up with the copper list.
                            Case "RT/duroid 5870", "RT/duroid 5880", "RT/duroid 6002", "RT/duroid 6006", "RT/duroid 6010LM", "RT/duroid 6202"
                                'load 3 oz copper
                                cbocopper.Text = cbocopper.Items(4)
                                rms = materiallist(j).roughness(4)
                                txtroughness.Text = Str(rms)
                                txtcopper.Text = "0.0006"
                            Case Else
                                'load .5 oz copper
                                cbocopper.Text = cbocopper.Items(0)
                                rms = materiallist(j).roughness(0)
                                txtroughness.Text = Str(rms)
                                txtcopper.Text = "0.0006"
                        End Select
                        materialchanged = False

                        ' The search expects ascending thickness order. It stops at the first
                        ' entry at or above the reference and keeps whichever of it and the
                        ' previous entry is closer. With 0.010, 0.020, 0.031, a reference of 0.018
                        ' gives 0.020 and a reference of 0.012 gives 0.010. If no entry reaches
                        ' the reference, the text is left at the last entry.
                        For i = 0 To Me.cbosubstratethickness.Items.Count - 1
                            Me.cbosubstratethickness.Text = Me.cbosubstratethickness.Items(i)
                            If Double.Parse(Me.cbosubstratethickness.Text) >= checkthickness Then
                                If Not i = 0 Then
                                    calc1 = Double.Parse(Me.cbosubstratethickness.Items(i))
                                    calc2 = Double.Parse(Me.cbosubstratethickness.Items(i - 1))
                                    If Abs(calc1 - checkthickness) < Abs(calc2 - checkthickness) Then
                                        Me.cbosubstratethickness.Text = Me.cbosubstratethickness.Items(i)
                                    Else
                                        Me.cbosubstratethickness.Text = Me.cbosubstratethickness.Items(i - 1)
                                    End If
                                Else
                                    ' The first entry already reaches the reference, so there is
                                    ' no smaller neighbour to compare.
                                    Me.cbosubstratethickness.Text = Me.cbosubstratethickness.Items(0)
                                End If
                                Exit For
                            End If
                        Next i
                        ' A loaded material ends the scan over materiallist.
                        Exit For

                    Else ' Set Roughness to Default
                        ' On No the scan continues, so a later entry with the same dk can still be
                        ' offered.
                        txtmaterial.Text = "Unknown"
                        txtroughness.Text = "1.8"
                        rms = 1.8
                    End If
                Else ' Set Roughness to Default
                    ' Each non-matching entry resets the material and roughness to the default; a
                    ' later match overwrites these.
                    txtmaterial.Text = "Unknown"
                    txtroughness.Text = "1.8"
                    rms = 1.8
                End If
            End If
        Next j
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Analyses edge-coupled stripline between ground planes b = 2d + t apart, computing even- and
    ''' odd-mode impedances from tanh-based moduli and ellipticfunction ratios, plus the coupling in
    ''' dB, wavelength and skin depth. The stripedge argument replaces the space or the width when
    ''' the matching synthesis option is checked. In that mode the function exits after setting
    ''' zodd, so synthesis loops can call it repeatedly without writing a report.
    ''' </summary>
    Function stripedgecoupled(ByVal stripedge As Double) As Double
        Dim khp As Double
        Dim Kop As Double
        Dim Zi As Double
        Dim Zio As Double
        Dim cff As Double
        Dim Rsurf As Double
        Dim sigmainch As Double

        Try
            'Get properties
            t = Double.Parse(txtcopper.Text) 'microstrip parameters
            d = Double.Parse(Me.cbosubstratethickness.Text)
            cff = Double.Parse(txtwidth.Text)
            dk = Double.Parse(txtdk.Text)
            freq = Double.Parse(txtfreq.Text)
            df = Double.Parse(txtdf.Text)
            space = Double.Parse(txtspace.Text)

            If optenglish.Checked = False Then
                ' Metric copper is in microns and the other dimensions in millimetres; multiplying
                ' by 39.37 and dividing by 1e6 or 1e3 turns them into inches, the unit the
                ' formulas use.
                t = t * 39.37 / 1000000
                d = d * 39.37 / 1000
                cff = cff * 39.37 / 1000
                space = space * 39.37 / 1000
            End If

            'See if we are solving for space
            If optsynthesisspace.Checked = True Then
                space = stripedge
            End If

            'See if we are solving for conductor width
            If optsynthesiswidth.Checked = True Then
                cff = stripedge
            End If

            'Begin Stripline Calculations
            '============================
            b = 2 * d + t
            ' The even-mode modulus is tanh(πw/2b)·tanh(π(w+s)/2b). The odd mode below uses coth
            ' in place of the second tanh, which gives a smaller modulus and so a lower impedance.
            khp = Tanh(Math.PI * cff / (2 * b))
            khp = khp * Tanh(Math.PI * (cff + space) / (2 * b))
            Zi = 30 * Math.PI / Sqrt(dk)
            ' Even-mode impedance is 30π/√dk times ellipticfunction at the complementary modulus
            ' √(1−k²), divided by ellipticfunction at k.
            Zi = Zi * ellipticfunction(Sqrt(1 - khp ^ 2), 50) / ellipticfunction(khp, 50)
            Kop = Tanh(Math.PI * cff / (2 * b))
            Kop = Kop * (1 / Tanh(Math.PI * (cff + space) / (2 * b)))
            Zio = 30 * Math.PI / Sqrt(dk)
            Zio = Zio * ellipticfunction(Sqrt(1 - Kop ^ 2), 50) / ellipticfunction(Kop, 50)
            ' The width synthesis reads the odd-mode impedance from zodd.
            zodd = Zio
            ' 1 ^ 9 evaluates to 1, so a zero odd-mode impedance reaches the next test as a ratio
            ' of 1 and reports 2000.
            If Zio = 0 Then
                db = 1 ^ 9
            Else
                db = Zi / Zio
            End If
            If db = 1 Then
                db = 2000
            Else
                ' This is −20·log10((r−1)/(r+1)) for r = Ze/Zo. For example, 60 and 40 ohms give r
                ' = 1.5, a ratio of 0.5/2.5 = 0.2, and a coupling of about 13.98 dB.
                db = -20 / Log(10) * Log((db - 1) / (db + 1))
            End If

            'Find Skin Depth, wavelength and coupling coefficient
            freq = Double.Parse(txtfreq.Text)
            ' The frequency box is read again and scaled by 1e9 for the skin-depth formula; lamda
            ' multiplies by 1e-9 to get back the entered figure.
            freq = freq * 1000000000.0#
            sigmainch = sigma * 39.37
            ' Example: an entered 10 with dk 4 gives 11.80285/(10·2) ≈ 0.590, reported as inches,
            ' or divided by 39.37 for metres.
            lamda = 11.80285 / (freq * 10 ^ -9 * Sqrt(dk))
            Rsurf = Sqrt(2 / (2 * pi * freq * mu * sigmainch))
            ' Skin depth is √(1/(π·f·μ·σ)) using the shared mu and sigma; it is printed as is for
            ' metric and times 39.37 for inches.
            delta = Sqrt(1 / (Math.PI * freq * mu * sigma))

            'Output results
            If optsynthesisspace.Checked = True Or optsynthesiswidth.Checked = True Then Exit Function
            ' A checked chksummary starts a fresh report; otherwise this one is appended below a
            ' separator line.
            If chksummary.Checked = True Then
                summary = ""
            Else
                summary = summary & "__________________________________________________________" & lfcr
            End If
            summary = summary & "Stripline, Edge Coupled" & lfcr
            propertradename(txtmaterial.Text)

            If optenglish.Checked = True Then
                Me.summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                Me.summary = summary & "Conductor width = " & txtwidth.Text & " in." & lfcr & lfcr
            Else
                Me.summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                Me.summary = summary & "Conductor width = " & txtwidth.Text & " mm" & lfcr & lfcr
            End If
            Me.summary = summary & "Even mode impedance = " & displaystring(Zi, 5) & " ohms" & lfcr
            Me.summary = summary & "Odd mode impedance = " & displaystring(Zio, 5) & " ohms" & lfcr
            ' Common mode is half the even-mode impedance, and differential is twice the odd-mode
            ' impedance.
            Me.summary = summary & "Common mode impedance = " & displaystring(Zi * 0.5, 5) & " ohms" & lfcr
            Me.summary = summary & "Differential impedance = " & displaystring(Zio * 2, 5) & " ohms" & lfcr & lfcr

            summary = summary & "Coupling Coefficient = " & displaystring(db, 5) & lfcr

            If optenglish.Checked = False Then
                Me.summary = summary & " Wavelength in transmission line = " & displaystring(lamda / 39.37, 5) & " meters" & lfcr
                Me.summary = summary & "Skin depth is = " & delta.ToString("e3") & " meters" & lfcr & lfcr
            Else
                Me.summary = summary & " Wavelength in transmission line = " & displaystring(lamda, 5) & " inches" & lfcr
                Me.summary = summary & "Skin depth is = " & (delta * 39.37).ToString("e3") & " inches" & lfcr & lfcr
            End If

            txtoutput.Text = summary

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Computes thick-strip even and odd impedances by running the Wide/Narrow single-strip model
    ''' twice. The first run uses the entered copper thickness (summ1) and the second a near-zero
    ''' thickness (summ2). It then corrects zero-thickness coupled impedances from ellipticfunction
    ''' ratios by the ratio c12/c0. It declares local t, b and cff, so those shared fields keep
    ''' their values, while d, dk, freq, df, space, rs, alphac and db are overwritten.
    ''' </summary>
    Function stripedgecoupledalt(ByVal stripedge As Double) As Double
        ' This is the Cohn and Hoffman method that appears in Coupled-Strips and Coupled Microstrip Lines 
        Dim t As Double
        Dim cff As Double
        Dim ld1 As Double
        Dim b As Double
        Dim qk As Double
        Dim qkp As Double
        Dim c0 As Double
        Dim c12 As Double
        Dim dsigma As Double
        Dim summ1 As Double
        Dim summ2 As Double
        Dim z0e As Double
        Dim z0o As Double
        Dim zevenmode As Double
        Dim zoddmode As Double
        Dim tcopper As Double

        Try
            'get parameters from screen
            '==========================
            t = Double.Parse(txtcopper.Text) 'microstrip parameters
            d = Double.Parse(Me.cbosubstratethickness.Text)
            cff = Double.Parse(txtwidth.Text)
            dk = Double.Parse(txtdk.Text)
            freq = Double.Parse(txtfreq.Text)
            df = Double.Parse(txtdf.Text)
            space = Double.Parse(txtspace.Text)

            If optenglish.Checked = False Then
                t = t * 39.37 / 1000000
                d = d * 39.37 / 1000
                cff = cff * 39.37 / 1000
                space = space * 39.37 / 1000
            End If

            b = 2 * d + t
            ' ld1 is w/(b − t), which equals w/2d, and selects the wide, narrow or blended model
            ' below.
            ld1 = cff / (b - t)

            If freq > 0 Then
                ' Surface resistance grows with √freq and is scaled by 1 +
                ' (2/π)·atan(1.4·(rms/…)²), a roughness factor running from 1 for smooth copper
                ' toward 2 for rough copper. With freq of zero or less, rs keeps its previous
                ' value.
                rs = 0.00825 * Sqrt(freq) * (1 + 2 / Math.PI * Atan(1.4 * (rms / (2.1 * Sqrt(1 / freq))) ^ 2))
            End If

            If cboconductortype.Text <> "Copper" Then
                'Nickle etc.
                dsigma = 1 / (sigma * Sqrt(1 / sigma))
                dsigma = dsigma / 0.000131159526008167
            Else
                dsigma = 1
            End If

            rs = rs * dsigma

            'Verify if Wide, Narrow or Mixed
            If ld1 > 0.4 Then
                'Wide
                summ1 = Wide(1, b, rs)
                alphac = acw
            ElseIf ld1 < 0.3 Then
                'Narrow
                summ1 = Narrow(1, b, rs)
                alphac = acn
            Else
                'Mixed
                summ1 = Narrow(1, b, rs) * 10 * (0.4 - ld1) + Wide(1, b, rs) * 10 * (ld1 - 0.3)
                alphac = acn * 10 * (0.4 - ld1) + acw * 10 * (ld1 - 0.3)
            End If

            ' Alpha at 0 metals thickness
            '=============================

            tcopper = t
            ' A near-zero thickness lets the same model produce the thin-strip impedance summ2
            ' that the correction below needs.
            t = 0.0000000001
            If optenglish.Checked = False Then
                t = t * 39.37 / 1000000
            End If
            b = 2 * d + t
            ld1 = cff / (b - t)

            If freq > 0 Then
                rs = 0.00825 * Sqrt(freq) * (1 + 2 / Math.PI * Atan(1.4 * (rms / (2.1 * Sqrt(1 / freq))) ^ 2))
            End If

            If cboconductortype.Text <> "Copper" Then
                'Nickle etc.
                dsigma = 1 / (sigma * Sqrt(1 / sigma))
                dsigma = dsigma / 0.000131159526008167
            Else
                dsigma = 1
            End If

            rs = rs * dsigma

            'Verify if Wide, Narrow or Mixed
            If ld1 > 0.4 Then
                'Wide
                summ2 = Wide(1, b, rs)
                alphac = acw
            ElseIf ld1 < 0.3 Then
                'Narrow
                summ2 = Narrow(1, b, rs)
                alphac = acn
            Else
                'Mixed
                summ2 = Narrow(1, b, rs) * 10 * (0.4 - ld1) + Wide(1, b, rs) * 10 * (ld1 - 0.3)
                alphac = acn * 10 * (0.4 - ld1) + acw * 10 * (ld1 - 0.3)
            End If

            'Calculate Zoe/Zoo
            'See Microwave Engineering Pozar Page 184. Ground Plane spacing B
            '=================================================================
            b = 2 * d

            qk = Tanh(Math.PI * cff / (2 * b))
            qk = qk * Tanh(Math.PI * (cff + space) / (2 * b))
            z0e = 30 * Math.PI / Sqrt(dk)
            z0e = z0e * ellipticfunction(Sqrt(1 - qk ^ 2), 50) / ellipticfunction(qk, 50)

            qkp = Tanh(Math.PI * cff / (2 * b))
            qkp = qkp * (1 / Tanh(Math.PI * (cff + space) / (2 * b)))
            z0o = 30 * Math.PI / Sqrt(dk)
            z0o = z0o * ellipticfunction(Sqrt(1 - qkp ^ 2), 50) / ellipticfunction(qkp, 50)

            ' Same coupling calculation as in stripedgecoupled, stored in the shared db.
            If z0o = 0 Then
                db = 1 ^ 9
            Else
                db = z0e / z0o
            End If

            If db = 1 Then
                db = 2000
            Else
                db = -20 / Log(10) * Log((db - 1) / (db + 1))
            End If

            c0 = 0.0885 * dk * 2 * Log(2) / Math.PI
            calc1 = 1 / (1 - t / b) ^ 2 - 1
            calc1 = Log(calc1)
            calc2 = -(1 / (1 - t / b) - 1)
            calc2 = calc2 * calc1
            calc3 = Log(1 / (1 - t / b) + 1)
            calc3 = calc3 * (2 / (1 - t / b))
            c12 = 0.0885 * dk / Math.PI
            c12 = c12 * (calc3 * calc2)

            ' The narrow-gap branch compares the space with the entered copper thickness, kept in
            ' tcopper, since t now holds the near-zero value set above.
            If space / tcopper <= 5 Then
                ' For a narrow gap the odd admittance is 1/z0o, plus the thin-strip difference
                ' 1/z0o − 1/summ2, minus a gap term that includes 2/(377·space).
                calc1 = 2 / 377 * (c12 / dk - c0 / dk) + 2 / (377 * space)
                calc2 = 1 / z0o - 1 / summ2
                calc3 = 1 / z0o
                zoddmode = 1 / (calc3 + calc2 - calc1)
            Else
                ' Otherwise the thick single-strip admittance 1/summ1 is reduced by the
                ' zero-thickness difference 1/z0o − 1/summ2, scaled by c12/c0. A copper thickness
                ' of zero makes space/tcopper Infinity, or NaN when space is also zero, and both
                ' cases land in this branch.
                calc1 = 1 / z0o - 1 / summ2
                calc1 = calc1 * (c12 / c0)
                calc2 = 1 / summ1 - calc1
                zoddmode = 1 / calc2
            End If

            ' The even mode uses the same correction with z0e: 1/Ze = 1/summ1 − (c12/c0)·(1/summ2
            ' − 1/z0e).
            calc1 = 1 / summ2 - 1 / z0e
            calc1 = calc1 * (c12 / c0)
            calc2 = 1 / summ1 - calc1
            zevenmode = 1 / calc2

            ' The two figures replace summary rather than being appended, whatever chksummary
            ' says.
            summary = displaystring(zevenmode, 6) & displaystring(zoddmode, 6)
            txtoutput.Text = summary

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' This finds a width in two stages. A coarse stage steps 0.001 until the result is within 10
    ''' ohms of the target. A fine stage steps 0.0001 (thicker boards, d &gt; 0.02) or 0.00003 until
    ''' it is within 0.1 ohm. Each stage stops after 1000 passes. A wider strip lowers zodd, so
    ''' the width goes down while zodd is below the target and up otherwise.
    ''' </summary>
    Function stripedgecoupledsynwidth(ByVal mwicalc As Double) As Double

        ' wo is the trial width in inches handed to stripedgecoupled.
        Dim wo As Double
        Dim tempincrement As Double = 0
        Dim Zo As Double

        Try
            Zo = Double.Parse(txtimpedance.Text)
            condwidth = Double.Parse(txtwidth.Text)
            d = Double.Parse(Me.cbosubstratethickness.Text)
            t = Double.Parse(txtcopper.Text)
            dk = Double.Parse(txtdk.Text)

            ' The fixed 0.004 only sets the starting width, about 0.0187 from 4.66666 × 0.004,
            ' because stripedgecoupled reloads space from txtspace on every call.
            space = 0.004
            If optenglish.Checked = False Then
                condwidth = condwidth * 39.37 / 1000
                d = d * 39.37 / 1000
                t = t * 39.37 / 1000000
            End If

            wo = 4.66666 * space
            ' With zodd cleared, the first pass sees zodd below any positive target and narrows
            ' the starting width by one step.
            zodd = 0
            tempincrement = 0.001

            'Increase or decrease the solving space until we achieve our target impedance (Zo)
            loopsafetystop = 0
            Do
                If zodd < Zo Then
                    wo = wo - tempincrement
                Else
                    wo = wo + tempincrement
                End If
                ' stripedgecoupled uses wo as the width only while optsynthesiswidth is checked;
                ' otherwise wo has no effect on zodd.
                stripedgecoupled(wo)
                loopsafetystop = loopsafetystop + 1
            Loop Until Math.Abs(zodd - Zo) < 10 Or loopsafetystop > 1000

            If loopsafetystop > 1000 Then

                MessageBox.Show("Calculation Stopped !" & lfcr & lfcr & "The requested impedance may not " & _
                "be practical with this" & lfcr & "circuit construction or a calucation error occured. 1st loop", "Error", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If

            ' The fine step depends on the substrate thickness in inches, so a 0.031 board steps
            ' by 0.0001 and a 0.010 board by 0.00003.
            If d > 0.02 Then
                tempincrement = 0.0001
            Else
                tempincrement = 0.00003
            End If

            'Increase or decrease the solving space until we achieve our target impedance (Zo)
            loopsafetystop = 0
            Do
                If zodd < Zo Then
                    wo = wo - tempincrement
                Else
                    wo = wo + tempincrement
                End If
                stripedgecoupled(wo)
                loopsafetystop = loopsafetystop + 1
            Loop Until Math.Abs(zodd - Zo) < 0.1 Or loopsafetystop > 1000

            If loopsafetystop > 1000 Then

                MessageBox.Show("Calculation Stopped !" & lfcr & lfcr & "The requested impedance may not " & _
                "be practical with this" & lfcr & "circuit construction or a calucation error occured. 2nd loop", "Error", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' When the fine stage runs out, the reported odd impedance becomes the target plus
                ' half the remaining gap; a target of 50 with zodd at 50.4 reports 50.2.
                zodd = Math.Abs((zodd - Zo) / 2) + Zo

            End If
            ' A width driven to zero or below ends here without touching txtwidth or the report.
            If wo <= 0 Then
                MessageBox.Show("The circuit geometry will yield a conductor space that is too small to be feasible", "Error", _
                MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Function

            End If

            If optenglish.Checked = False Then
                ' Metric widths are converted back from inches to millimetres, so 0.01 inch shows
                ' as 0.254.
                txtwidth.Text = displaystring((wo / 39.37) * 1000, 7)
            Else
                txtwidth.Text = displaystring(wo, 7)
            End If

            If chksummary.Checked = True Then
                summary = ""
            Else
                summary = summary & "__________________________________________________________" & lfcr
            End If
            summary = summary & "Edge Coupled Stripline" & lfcr
            summary = summary & "Solving for Conductor Width" & lfcr
            propertradename(txtmaterial.Text)
            If optenglish.Checked = True Then
                Me.summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                Me.summary = summary & "Space = " & txtspace.Text & " in." & lfcr & lfcr
            Else
                Me.summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                Me.summary = summary & "Space = " & txtspace.Text & " mm" & lfcr & lfcr
            End If
            If optenglish.Checked = False Then
                Me.summary = summary & " Calculated Conductor Width = " & displaystring((wo / 39.37) * 1000, 7) & " mm" & lfcr
            Else
                Me.summary = summary & " Calculated Conductor Width = " & displaystring((wo), 7) & " inches" & lfcr
            End If
            ' Only the odd-mode impedance is targeted; the differential figure is simply twice it.
            Me.summary = summary & " For an Odd Mode Targeted Impedace of = " & displaystring(Zo, 5) & " ohms" & lfcr
            Me.summary = summary & " Actual model Odd Mode impedance is = " & displaystring(zodd, 5) & " ohms" & lfcr
            Me.summary = summary & " Actual model Differential Mode impedance is = " & displaystring(zodd * 2, 5) & " ohms" & lfcr & lfcr
            summary = summary & " If more information is needed for this transmission line" & lfcr
            summary = summary & " then use the Analytical model with this conductor space." & lfcr


            txtoutput.Text = summary

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' This raises k2 from 0.05 in steps of 0.0001 until the mapped width Ze exceeds w/b, with b =
    ''' 2d + space. A modulus can't reach 1, so the search also ends there, and a k2 of 1 or more
    ''' tells the caller that no modulus fits. Example: d = 0.01 and s = 0.005 give b = 0.025.
    ''' </summary>
    Function k_solver() As Double

        ' The first k2 tried is 0.0501, because the step comes before the test.
        Dim k2 As Double = 0.05
        Dim cff As Double
        Dim e As Double
        Dim space As Double
        Dim b As Double
        Dim x As Double
        Dim Ze As Double

        'get parameters
        '==============
        t = Double.Parse(txtcopper.Text) 'microstrip parameters
        ' k_solver has no Try, so a parse failure here passes to the caller's handler. t and d are
        ' the shared fields, overwritten with the same values its caller just set.
        d = Double.Parse(Me.cbosubstratethickness.Text)
        cff = Double.Parse(txtwidth.Text)
        space = Double.Parse(txtspace.Text)
        If optenglish.Checked = False Then
            t = t * 39.37 / 1000000
            d = d * 39.37 / 1000
            cff = cff * 39.37 / 1000
            space = space * 39.37 / 1000
        End If

        ' begin conformal mapping method
        '===============================
        b = 2 * d + space
        ' e is the normalised width w/b that the mapped width Ze has to exceed.
        e = cff / b

        'Begin Part 1 of Conf Mapping complete loop
        Do
            k2 = k2 + 0.0001

            'Begin complete equation
            calc1 = k2 * b / space - 1
            calc2 = b / (k2 * space) - 1

            ' x = √((k·b/s − 1)/(b/(k·s) − 1)). While k·b/s is below 1 the ratio is negative, so x
            ' and Ze are NaN, the comparison fails and the loop keeps stepping. With b/s = 5,
            ' nothing can stop the loop until k2 passes 0.2, where x starts from 0.
            x = (calc1 / calc2) ^ 0.5

            calc3 = Log((1 + x) / (1 - x))
            calc2 = space / b * Log((1 + x / k2) / (1 - x / k2))

            ' Ze is (1/π)·[ln((1+x)/(1−x)) − (s/b)·ln((1+x/k)/(1−x/k))].
            Ze = 1 / Math.PI * (calc3 - calc2)
        Loop Until Ze > e Or k2 >= 1
        'returns k2
        k_solver = k2

    End Function
    ''' <summary>
    ''' Inverse hyperbolic tangent computed as ½·ln((1+x)/(1−x)); 0.5 gives about 0.5493, and an
    ''' input of 1 divides by zero and gives Infinity.
    ''' </summary>
    Function atanh(ByVal inval As Double) As Double
        Dim x As Double
        x = 0.5 * Math.Log((1 + inval) / (1 - inval))
        atanh = x
    End Function
    ''' <summary>
    ''' Analyses broadside-coupled stripline by conformal mapping, with B = 2d + space as the ground
    ''' spacing. k_solver supplies the modulus k2; the even mode follows from an ellipticfunction
    ''' ratio and the odd mode from atanh(k2). It reports the characteristic, common and
    ''' differential impedances and the coupling in dB through summary and txtoutput.
    ''' </summary>
    Function stripbroadsidemwi() As Double

        Dim cff As Double
        Dim k As Double
        Dim k2 As Double
        Dim kp As Double
        Dim B As Double
        Dim Zo As Double
        Dim Ze As Double
        Dim Zo2 As Double
        Dim Zcm As Double
        Dim Zdm As Double
        Dim db As Double

        Try
            'Get properties
            'get parameters
            '==============
            t = Double.Parse(txtcopper.Text) 'microstrip parameters
            d = Double.Parse(Me.cbosubstratethickness.Text)
            cff = Double.Parse(txtwidth.Text)
            dk = Double.Parse(txtdk.Text)
            freq = Double.Parse(txtfreq.Text)
            df = Double.Parse(txtdf.Text)
            space = Double.Parse(txtspace.Text)

            If optenglish.Checked = False Then
                t = t * 39.37 / 1000000
                d = d * 39.37 / 1000
                cff = cff * 39.37 / 1000
                space = space * 39.37 / 1000
            End If

            ' begin conformal mapping method
            '===============================
            k2 = k_solver()
            ' k_solver returns 1 or more only when no modulus below 1 reached the target width, so
            ' stopping here keeps kp from reaching zero and atanh(k2) from becoming infinite.
            If k2 >= 1 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & lfcr & "The conductor width is too large for this model" & lfcr & "with this space and substrate thickness.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If
            ' kp is the complementary modulus √(1 − k2²).
            kp = (1 - k2 ^ 2) ^ 0.5

            B = 2 * d + space

            ' Evaluate complete elliptical funtion ratio

            Ze = 188.3 / Sqrt(dk) * (ellipticfunction(kp, 50) / ellipticfunction(k2, 50))
            Zo = 296.1 * (space / B) / (Sqrt(dk) * atanh(k2))

            ' The characteristic impedance is the geometric mean of the two mode impedances; 60
            ' and 40 ohms give about 48.99.
            Zo2 = Math.Sqrt(Ze * Zo)
            Zcm = 0.5 * Ze
            Zdm = 2 * Zo

            k = (Ze - Zo) / (Zo + Ze)
            ' k is (Ze − Zo)/(Ze + Zo); 60 and 40 ohms give k = 0.2, and −8.68589·ln 0.2 ≈ 13.98
            ' dB.
            db = -8.68589 * Log(k)

            'Output results
            If chksummary.Checked = True Then
                summary = ""
            Else
                summary = summary & "__________________________________________________________" & lfcr
            End If
            summary = summary & "Stripline, Broadside Coupled" & lfcr
            propertradename(txtmaterial.Text)
            If optenglish.Checked = True Then
                Me.summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                Me.summary = summary & "Conductor width = " & txtwidth.Text & " in., Space = " & txtspace.Text & " in." & lfcr & lfcr
            Else
                Me.summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                Me.summary = summary & "Conductor width = " & txtwidth.Text & " mm, Space = " & txtspace.Text & " mm" & lfcr & lfcr
            End If
            Me.summary = summary & "Characteristic Impedance = " & displaystring(Zo2, 5) & " Ohms" & lfcr & lfcr
            Me.summary = summary & "Even mode impedance = " & displaystring(Ze, 5) & " Ohms" & lfcr
            Me.summary = summary & "Odd mode impedance = " & displaystring(Zo, 5) & " Ohms" & lfcr
            Me.summary = summary & "Common mode impedance = " & displaystring(Zcm, 5) & " Ohms" & lfcr
            Me.summary = summary & "Differential mode impedance = " & displaystring(Zdm, 5) & " Ohms" & lfcr & lfcr

            summary = summary & "Coupling Coefficient = " & displaystring(db, 5)

            txtoutput.Text = summary

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Clears the shared summary and the alternate-method output box before calling
    ''' microstrippozar(1), keeping its return value in tempt.
    ''' </summary>
    Private Sub cmdpozar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdpozar.Click

        summary = ""
        txtoutputaltmethod.Text = ""
        tempt = microstrippozar(1)

    End Sub

End Class
