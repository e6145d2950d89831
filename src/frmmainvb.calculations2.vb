' Computes transmission-line results for the form's microstrip and stripline options by reading
' the form's text boxes and writing a text report to the output box. The edge-coupled routine
' converts the entered geometry to millimetres and runs a long closed-form chain. That chain gives
' single-line, even-mode and odd-mode effective permittivities, static coupling corrections and
' frequency corrections, and it scales each mode impedance from the base value that
' microstrip_wheeler returns. The offset-stripline synthesis steps a trial width and calls the
' calc function for each step. That function leaves its impedance in the shared field z rather
' than in its return value, so the caller must reset z first and read it after every call. Shared
' fields such as summary, dk, df, d, condwidth, calc1 to calc3, zeven and zodd carry state between
' these routines and the rest of the form.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties the shared summary and the alternate-method box before the run, so
    ''' microstripkandj(1) starts from empty text; tempt only catches the result.
    ''' </summary>
    Private Sub cmdkandj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkandj.Click
        summary = ""
        txtoutputaltmethod.Text = ""
        tempt = microstripkandj(1)
    End Sub


    ''' <summary>
    ''' Same reset as the other button, then runs microstripfield(1).
    ''' </summary>
    Private Sub cmdfield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdfield.Click
        summary = ""
        txtoutputaltmethod.Text = ""
        tempt = microstripfield(1)
    End Sub

    ''' <summary>
    ''' Reads width, space, substrate height, dielectric constant and frequency from the form and
    ''' computes even, odd, differential and common-mode impedances for an edge-coupled pair. Each
    ''' later group depends on values from earlier groups, so the order of the blocks matters.
    ''' </summary>
    Public Function microedgecoupled() As Double
        Dim W, S, H, W_over_H, S_over_H, F_over_B As Double
        Dim P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, P13, P14, P15, Fe, Fo As Double
        Dim Er, k3, Er_prime, We, ae_exp, k5, Ereven, u7, u8, u9, v0, Erodd As Double
        Dim R1, R2, R3, R4, R5, R6, R7, R8, R9, R10, R11, R12, R13, R14, R15, R16, R17 As Double
        Dim z0prime As Double
        Dim Q1, Q2, Q3, Q4, Q5, Q6, Q7, Q8, Q9, Q10 As Double
        Dim Q11, Q12, Q13, Q14, Q15, Q16, Q17, Q18, Q19, Q20 As Double
        Dim Q21, Q22, Q23, Q24, Q25, Q26, Q27, Q28, Q29 As Double
        Dim Rz3, Rz4, Rz5, Rz8, Rz9 As Double
        Dim Cw As Double = 0
        Dim calczowheeler As Double = 0
        Dim Zl As Double = 0
        Dim Z1, Z2 As Double
        Dim TL As Double = 0
        Dim Ereven_prime As Double = 0
        Dim Erodd_prime As Double = 0

        Try
            dk = Double.Parse(txtdk.Text)
            W = Double.Parse(txtwidth.Text)
            S = Double.Parse(txtspace.Text)
            H = Double.Parse(cbosubstratethickness.Text)
            freq = Double.Parse(txtfreq.Text)

            ' Metric input is taken as millimetres and used unchanged; inch input is multiplied by
            ' 1000/39.37 (25.4), so 0.02 in becomes 0.508 mm. Only F_over_B depends on the unit,
            ' because W/H and S/H are ratios.
            If Not optenglish.Checked Then
            Else
                W = W / 39.37 * 1000
                S = S / 39.37 * 1000
                H = H / 39.37 * 1000
            End If

            ' The width is also stored in the shared field d, which offsetSLZ0synthesis later
            ' compares against 0.02 to pick its fine step.
            d = W
            W_over_H = W / H
            S_over_H = S / H
            F_over_B = freq * H

            ' P1 to P15 only feed Fe and Fo, the frequency factors that raise the even and odd
            ' permittivities toward dk in Ereven_prime and Erodd_prime.
            P1 = 0.27488 + (0.6315 + 0.525 / Math.Pow(1 + 0.0157 * F_over_B, 20)) * W_over_H - 0.065683 * Math.Exp(-8.7513 * W_over_H)
            P2 = 0.33622 * (1 - Math.Exp(-0.03442 * dk))
            P3 = 0.0363 * Math.Exp(-4.6 * W_over_H) * (1 - Math.Exp(-Math.Pow(F_over_B / 38.7, 4.97)))
            P4 = 1 + 2.751 * (1 - Math.Exp(-Math.Pow(dk / 15.916, 8)))
            P5 = 0.334 * Math.Exp(-3.3 * Math.Pow(dk / 15, 3)) + 0.746
            P6 = P5 * Math.Exp(-Math.Pow(F_over_B / 18, 0.368))
            P7 = 1 + 4.069 * P6 * Math.Pow(S_over_H, 0.479) * Math.Exp(-1.347 * Math.Pow(S_over_H, 0.595) - 0.17 * Math.Pow(S_over_H, 2.5))
            P8 = 0.7168 * (1 + 1.076 / (1 + 0.576 * (dk - 1)))
            P9 = P8 - 0.7913 * (1 - Math.Exp(-Math.Pow(F_over_B / 20, 1.424))) * Math.Atan(2.481 * Math.Pow(dk / 8, 0.946))
            P10 = 0.242 * Math.Pow(dk - 1, 0.55)
            P11 = 0.6366 * (Math.Exp(-0.3401 * F_over_B) - 1) * Math.Atan(1.263 * Math.Pow(W_over_H / 3, 1.6298))
            P12 = P9 + (1 - P9) / (1 + 1.183 * Math.Pow(W_over_H, 1.376))
            P13 = 1.695 * P10 / (0.414 + 1.605 * P10)
            P14 = 0.8928 + 0.10722 * (1 - Math.Exp(-0.42 * Math.Pow(F_over_B / 20, 3.215)))
            ' The absolute value keeps P15 non-negative, so the fractional power in Fo stays a
            ' real number.
            P15 = Math.Abs(1 - 0.8928 * (1 + P11) * P12 * Math.Exp(-P13 * Math.Pow(S_over_H, 1.092)) / P14)
            Fe = P1 * P2 * Math.Pow((P3 * P4 + 0.1844 * P7) * F_over_B, 1.5763)
            Fo = P1 * P2 * Math.Pow((P3 * P4 + 0.1844) * F_over_B * P15, 1.5763)

            ' Static single-line effective permittivity. Narrow strips (W/H up to 1) get an extra
            ' 0.04(1-W/H)^2 term. For example, dk=3 and W/H=1 give 2 + 1/sqrt(13) = 2.277.
            If W_over_H <= 1 Then
                Er = ((dk + 1) / 2) + (((dk - 1) / 2) * (Math.Pow(1 + (12 * H / W), -0.5) + 0.04 * Math.Pow(1 - (W / H), 2)))

            Else
                Er = ((dk + 1) / 2) + (((dk - 1) / 2) * Math.Pow(1 + 12 * H / W, -0.5))

            End If

            ' k3 is the dispersion factor for the single line. It takes the frequency-height
            ' product, W/H and dk.
            k3 = KandJmodelPjava(freq * H, W_over_H, dk, 1, 1)

            ' Moves the effective permittivity from Er toward dk as k3 grows. With k3=0 it equals
            ' Er. With dk=3, Er=2.277 and k3=1 it becomes 3 - 0.723/2 = 2.64.
            Er_prime = dk - (dk - Er) / (1 + k3)

            ' We is an effective width ratio that also counts the spacing. It feeds the even-mode
            ' exponent below, and as S/H grows its second term fades.
            We = W_over_H * (20 + Math.Pow(S_over_H, 2)) / (10 + Math.Pow(S_over_H, 2)) + S_over_H * Math.Exp(-S_over_H)


            ' calc1 to calc3 are shared scratch fields. Each block reassigns them before use, so
            ' earlier values never leak between blocks.
            calc1 = (Math.Pow(We, 4) + Math.Pow(We / 52, 2)) / (Math.Pow(We, 4) + 0.432)

            calc2 = Math.Log(calc1) / 49
            calc3 = Math.Log(1 + Math.Pow(We / 18.1, 3)) / 18.7

            ae_exp = 1 + calc2 + calc3

            k5 = 0.564 * Math.Pow((dk - 0.9) / (dk + 3), 0.053)

            ' Even-mode effective permittivity, built like the single-line formula but from We,
            ' with the exponent scaled by ae_exp and k5.
            Ereven = 0.5 * (dk + 1) + 0.5 * (dk - 1) * Math.Pow(1 + 10 / We, -ae_exp * k5)

            u7 = 0.593 + (0.694 * Math.Exp(-0.562 * W_over_H))

            u8 = 0.747 * dk / (0.15 + dk)

            u9 = u8 - (u8 - 0.207) * Math.Exp(-0.414 * W_over_H)

            v0 = 0.7287 * (Er - 0.5 * (dk + 1)) * (1 - Math.Exp(-0.179 * W_over_H))

            ' Odd-mode effective permittivity. The exponential term dies out as S/H grows, so
            ' widely spaced lines return Er; very close lines approach (dk+1)/2 + v0.
            Erodd = (((0.5 * (dk + 1)) + v0 - Er) * Math.Exp(-Math.Pow(u9 * S_over_H, u7))) + Er

            ' R1 to R17 build the frequency correction for the single-line impedance; R13/R14
            ' raised to R17 becomes the multiplier in Zl.
            R1 = 0.03891 * Math.Pow(dk, 1.4)
            R2 = 0.267 * Math.Pow(W_over_H, 7)
            R3 = 4.766 * Math.Exp(-3.228 * Math.Pow(W_over_H, 0.641))
            R4 = 0.016 + Math.Pow((0.0514 * dk), 4.524)
            R5 = Math.Pow((F_over_B / 28.843), 12)
            R6 = 22.2 * Math.Pow(W_over_H, 1.92)

            R7 = 1.206 - 0.3144 * Math.Exp(-R1) * (1 - Math.Exp(-R2))

            R8 = 1 + 1.275 * (1 - Math.Exp(-0.004625 * R3 * Math.Pow(dk, 1.674) * (Math.Pow(F_over_B / 18.365, 2.745))))

            calc1 = R5 / (0.3838 + 0.386 * R4)
            calc2 = Math.Exp(-R6) / (1 + 1.2992 * R5)
            calc3 = Math.Pow((dk - 1), 6) / (1 + 10 * Math.Pow((dk - 1), 6))

            R9 = 5.086 * R4 * calc1 * calc2 * calc3

            R10 = 0.00044 * Math.Pow(dk, 2.136) + 0.0184

            R11 = Math.Pow((F_over_B / 19.47), 6) / (1 + 0.0962 * Math.Pow((F_over_B / 19.47), 6))

            R12 = 1 / (1 + 0.00245 * Math.Pow(W_over_H, 2))

            R13 = 0.9408 * Math.Pow(Er_prime, R8) - 0.9603

            R14 = (0.9408 - R9) * Math.Pow(Er, R8) - 0.9603

            R15 = 0.707 * R10 * Math.Pow((F_over_B / 12.3), 1.097)
            R16 = 1 + 0.0503 * Math.Pow(dk, 2) * R11 * (1 - Math.Exp(-Math.Pow((W_over_H / 15), 6)))

            R17 = R7 * (1 - 1.1241 * R12 / R16 * Math.Exp(-0.026 * Math.Pow(F_over_B, 1.15656) - R15))

            ' z0prime is only an alias of R17, used as the exponent in Zl.
            z0prime = R17
            'end of e factor on z0 prime



            Q1 = 0.8695 * Math.Pow(W_over_H, 0.194)

            ' Q1 to Q10 are frequency-independent coupling corrections. Q4 ends up in the
            ' even-mode denominator and Q10 in the odd-mode one, each scaled by Z0/376.7 (the
            ' free-space impedance).
            Q2 = 1 + 0.7519 * S_over_H + 0.189 * Math.Pow(S_over_H, 2.31)

            calc1 = Math.Pow(16.6 + Math.Pow((8.4 / S_over_H), 6), -0.387)
            calc2 = Math.Log(Math.Pow(S_over_H, 10) / (1 + Math.Pow((S_over_H / 3.4), 10))) / 241
            Q3 = 0.1975 + calc1 + calc2

            Q4 = 2 * Q1 / Q2 / (Math.Exp(-S_over_H) * Math.Pow(W_over_H, Q3) + (2 - Math.Exp(-S_over_H)) * Math.Pow(W_over_H, -Q3))

            Q5 = 1.794 + 1.14 * Math.Log(1 + 0.638 / (S_over_H + 0.517 * Math.Pow(S_over_H, 2.43)))

            calc1 = Math.Log(Math.Pow(S_over_H, 10) / (1 + Math.Pow(S_over_H / 5.8, 10))) / 281.3
            calc2 = Math.Log(1 + 0.598 * Math.Pow(S_over_H, 1.154)) / 5.1


            Q6 = 0.2305 + calc1 + calc2

            Q7 = (10 + 190 * Math.Pow(S_over_H, 2)) / (1 + 82.3 * Math.Pow(S_over_H, 3))
            Q8 = Math.Exp(-6.5 - 0.95 * Math.Log(S_over_H) - Math.Pow(S_over_H / 0.15, 5))

            Q9 = Math.Log(Q7) * (Q8 + (4 / 66))

            Q10 = (Q2 * Q4 - Q5 * Math.Exp(Math.Log(W_over_H) * Q6 * Math.Pow(W_over_H, -Q9))) / Q2

            ' Q11 to Q29 are frequency-dependent corrections. Q12 to Q20 shift the exponent Rz8,
            ' and Q21 scales dk inside Rz4.
            Q11 = 0.893 * (1 - 0.3 / (1 + 0.7 * (dk - 1)))

            calc1 = (Math.Pow((F_over_B / 20), 4.91) / (1 + Q11 * Math.Pow((F_over_B / 20), 4.91)))

            Q12 = 2.121 * calc1 * Math.Exp(-2.87 * S_over_H) * Math.Pow(S_over_H, 0.902)


            Q13 = 1 + 0.038 * Math.Pow(dk / 8, 5.1)

            Q14 = 1 + 1.203 * Math.Pow((dk / 15), 4) / (1 + Math.Pow((dk / 15), 4))

            calc1 = 1 + 0.41 * Math.Pow((F_over_B / 15), 3) * Math.Pow(W_over_H, 2 / Q13)
            Q15 = 1.887 * Math.Exp(-1.5 * Math.Pow(S_over_H, 0.84)) * Math.Pow(S_over_H, Q14) / calc1
            Q16 = Q15 * (1 + 9 / (1 + 0.403 * Math.Pow((dk - 1), 2)))

            calc1 = 1 - Math.Exp(-1.47 * Math.Pow(W_over_H / 7, 0.672))
            calc2 = 1 - Math.Exp(-4.25 * Math.Pow(F_over_B / 20, 1.87))
            Q17 = 0.394 * calc1 * calc2

            Q18 = 0.61 * (1 - Math.Exp(-2.13 * Math.Pow(W_over_H / 8, 1.593))) / (1 + 6.544 * Math.Pow(S_over_H, 4.17))

            Q19 = 0.21 * Math.Pow(S_over_H, 4) / ((1 + 0.18 * Math.Pow(S_over_H, 4.9)) * (1 + 0.1 * Math.Pow(W_over_H, 2)) * (1 + Math.Pow(F_over_B / 24, 3)))

            Q20 = Q19 * (0.09 + 1 / (1 + 0.1 * Math.Pow(dk - 1, 2.7)))

            Q21 = Math.Abs(1 - 42.54 * Math.Pow(S_over_H, 0.133) * Math.Exp(-0.812 * S_over_H) * Math.Pow(W_over_H, 2.5) / (1 + 0.033 * _
            Math.Pow(W_over_H, 2.5)))

            ' Q27 has to be computed before Q23, and Q29 and Q26 before Q22, because each later
            ' value uses the earlier one.
            Q27 = 0.4 * Math.Pow(S_over_H, 0.84) * (1 + (2.5 * Math.Pow((dk - 1), 1.5) / _
            (5 + Math.Pow((dk - 1), 1.5))))

            calc1 = 1 + 0.812 * Math.Pow((F_over_B / 15), 1.9)
            calc2 = 1 + 0.025 * Math.Pow(W_over_H, 2)

            Q23 = 1 + 0.005 * F_over_B * Q27 / (calc1 * calc2)

            Q28 = 0.149 * Math.Pow((dk - 1), 3) / (94.5 + 0.038 * Math.Pow((dk - 1), 3))

            Q29 = 15.16 / (1 + 0.196 * Math.Pow(dk - 1, 2))

            calc1 = Math.Pow((((1 + 1.3 * W_over_H) * F_over_B) / 99.25), 4.29)
            calc2 = 2.56 * Q28 * Math.Pow(W_over_H, 0.894)
            Q24 = (calc2 * calc1 / (3.575 + Math.Pow(W_over_H, 0.894)))

            calc1 = 0.3 * Math.Pow((F_over_B), 2) / (10 + Math.Pow(F_over_B, 2))
            calc2 = 1 + ((2.333 * Math.Pow((dk - 1), 2)) / (5 + Math.Pow((dk - 1), 2)))
            Q25 = calc1 * calc2

            calc1 = 22.2 * Math.Pow(((dk - 1) / 13), 12)
            calc2 = 1 + 3 * Math.Pow(((dk - 1) / 13), 12)
            Q26 = (30 - calc1 / calc2 - Q29)
            Q22 = 0.925 * Math.Pow(F_over_B / Q26, 1.536) / (1 + 0.3 * Math.Pow(F_over_B / 30, 1.536))

            ' Rz3, Rz4, Rz5, Rz8 and Rz9 repeat the R3, R4, R5, R8 and R9 formulas for the even
            ' mode, with the Q corrections folded into Rz4 and Rz8.
            Rz5 = Math.Pow((F_over_B / 28.843), 12)
            Rz3 = 4.766 * Math.Exp(-3.228 * Math.Pow(W_over_H, 0.641))
            Rz4 = 0.016 + Math.Pow(0.0514 * dk * Q21, 4.524)

            calc1 = 1 - Math.Exp(-0.004625 * Rz3 * Math.Pow(dk, 1.674) * Math.Pow(F_over_B / 18.365, 2.745))
            Rz8 = 1 + 1.275 * calc1 - Q12 + Q16 - Q17 + Q18 + Q20

            calc1 = Rz5 / (0.3838 + 0.386 * Rz4)
            calc2 = Math.Exp(-22.2 * Math.Pow(W_over_H, 1.92)) / (1 + 1.2992 * Rz5)

            calc3 = Math.Pow((dk - 1), 6) / (1 + 10 * Math.Pow(dk - 1, 6))

            Rz9 = 5.086 * Rz4 * calc1 * calc2 * calc3

            ' Copper thickness has to be in millimetres like H and W. Metric input is divided by
            ' 1000 (35 becomes 0.035), and inch input gets the same 25.4 scaling as the geometry.
            If Not optenglish.Checked Then
                Cw = Double.Parse(txtcopper.Text)
                Cw = Cw / 1000
            Else
                Cw = Double.Parse(txtcopper.Text)
                Cw = Cw / 39.37 * 1000
            End If

            ' The returned value is the base impedance that Zl, zeven and zodd all scale.
            calczowheeler = microstrip_wheeler(dk, Cw, H, W)

            Zl = calczowheeler * Math.Pow(R13 / R14, z0prime)

            ' Static even-mode impedance: the base value times sqrt(Er/Ereven), divided by one
            ' minus the Q4 coupling term. zeven and zodd are stored in shared fields.
            zeven = calczowheeler * Math.Sqrt(Er / Ereven) / (1 - calczowheeler / 376.7 * Q4 * Math.Sqrt(Er))

            zodd = calczowheeler * Math.Sqrt(Er / Erodd) / (1 - calczowheeler / 376.7 * Q10 * Math.Sqrt(Er))

            ' The same pull toward dk as Er_prime, driven by Fe for the even mode and Fo for the
            ' odd mode.
            Ereven_prime = dk - (dk - Ereven) / (1 + Fe)

            Erodd_prime = dk - (dk - Erodd) / (1 + Fo)

            ' Frequency-corrected even-mode impedance: zeven times the ratio of the Rz8-based
            ' terms, each raised to R17.
            calc1 = zeven * Math.Pow(0.9408 * Math.Pow(Er_prime, Rz8) - 0.9603, R17)
            calc2 = Math.Pow((0.9408 - Rz9) * Math.Pow(Er, Rz8) - 0.9603, R17)
            Z1 = calc1 / calc2

            ' Frequency-corrected odd-mode impedance: Zl plus a damped correction toward zodd
            ' scaled by (Erodd_prime/Erodd)^Q22.
            calc1 = zodd * Math.Pow(Erodd_prime / Erodd, Q22) - Zl * Q23
            calc2 = 1 + Q24 + Math.Pow(0.46 * S_over_H, 2.2) * Q25
            Z2 = Zl + calc1 / calc2


            ' When the summary box is checked, only the newest result is shown; otherwise a
            ' separator is added and the new block is appended to the earlier ones.
            If chksummary.Checked = True Then
                summary = ""
            Else
                summary = summary & "__________________________________________________________" & lfcr
            End If

            summary = summary & "Edge Coupled Microstrip" & lfcr

            ' propertradename sets the shared tradename field read in the next lines.
            propertradename(txtmaterial.Text)

            If optenglish.Checked Then
                summary = summary & "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr

                summary = summary & "Conductor width = " & txtwidth.Text & " in., Space = " & txtspace.Text & " in." & lfcr & lfcr
            Else
                summary = summary & "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                summary = summary & "Conductor width = " & txtwidth.Text & " mm, Space = " & txtspace.Text & " mm" & lfcr & lfcr
            End If

            ' The line labelled as the characteristic impedance shows the base value, not the
            ' frequency-corrected Zl.
            summary = summary & " Characteristic Impedance = " & displaystring(calczowheeler, 5) & " ohms" & lfcr & lfcr

            summary = summary & " Even mode Impedance = " & displaystring(Z1, 5) & " ohms" & lfcr

            summary = summary & " Odd mode Impedance = " & displaystring(Z2, 5) & " ohms" & lfcr

            ' Alternative differential estimate built from Zl. At S/H=1 the factor is 1 -
            ' 0.48*e^-0.96 = 0.816, so TL = 1.632*Zl.
            TL = 2 * Zl * (1 - 0.48 * Math.Exp(-0.96 * (S / H)))

            ' Differential impedance is taken as twice the odd-mode value, and common mode as half
            ' the even-mode value.
            summary = summary & " Differential Pair Impedance = " & displaystring(Z2 * 2, 5) & " ohms" & lfcr

            summary = summary & " Differential Pair Impedance (Digital formula) = " & displaystring(TL, 5) & " ohms" & lfcr

            summary = summary & " Common Mode Impedance = " & displaystring(Z1 / 2, 5) & " ohms" & lfcr & lfcr

            summary = summary & " Even Mode Effective Dielectric Constant = " & displaystring(Ereven, 6) & lfcr

            summary = summary & " Odd Mode Effective Dielectric Constant = " & displaystring(Erodd, 6) & lfcr


            ' The report reaches the form only if every step before it succeeded.
            txtoutput.Text = summary

        Catch ex As Exception
            ' Any parse or math exception ends the routine here, leaving txtoutput unchanged.
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try

        Return microedgecoupled
    End Function

    ''' <summary>
    ''' Computes the impedance of an offset stripline in a three-layer composite for one trial width
    ''' and leaves it in the shared field z, which offsetSLZ0synthesis reads.
    ''' </summary>
    Public Function OffsetSLZ0synthesiscalc(ByVal widthguess As Double) As Double
        'This subroutine is used with the offset composite stripline air gap synthesis
        Dim T11, T12, T13, h, h1E, hdf As Double
        Dim copperthk, AH1, a2 As Double
        Try
            '    Construct your dielectric model here
            T11 = Double.Parse(cbocompositethk1.Text)
            T12 = Double.Parse(cbocompositethk2.Text)
            T13 = Double.Parse(cbocompositethk3.Text)


            'Define media layering and materials...

            copperthk = Double.Parse(txtcopper.Text)

            ' The trial width goes into the shared condwidth and is used in inches with no
            ' conversion.
            condwidth = widthguess

            ' This routine works in inches. Metric layer thicknesses in mm are scaled by
            ' 39.37/1000, and copper in microns by 39.37/1e6.
            If Not optenglish.Checked Then
                T11 = T11 * 39.37 / 1000
                T12 = T12 * 39.37 / 1000
                T13 = T13 * 39.37 / 1000
                copperthk = copperthk * 39.37 / 1000000
            End If


            Dim SumofTs As Double

            SumofTs = T11 + T12 + T13


            Dim DKr As Double

            ' Thickness-weighted harmonic mean of the three layer constants, i.e. total thickness
            ' divided by the sum of Ti/dki. Thicknesses 0.01, 0.01 and 0.02 with dk 2, 4 and 4
            ' give 0.3125, inverted to 3.2.
            DKr = (T11 / (SumofTs * Double.Parse(txtcompositedk1.Text))) + (T12 / (SumofTs * Double.Parse(txtcompositedk2.Text))) + (T13 / (SumofTs * Double.Parse(txtcompositedk3.Text)))
            DKr = 1 / DKr

            h = DKr
            dk = DKr


            'Now for Df

            Dim dfr As Double

            ' The loss factor uses the same thickness weighting, and the result goes to the shared
            ' df.
            dfr = (T11 / (SumofTs * Double.Parse(txtcompositedf1.Text))) + (T12 / (SumofTs * Double.Parse(txtcompositedf2.Text))) + (T13 / (SumofTs * Double.Parse(txtcompositedf3.Text)))
            dfr = 1 / dfr

            hdf = dfr
            df = dfr


            Dim HeightS As Double

            ' HeightS is the full stack plus copper. HeightG is the offset between the upper pair
            ' of layers and the third layer.
            HeightS = T11 + T12 + T13 + copperthk

            Dim tempZ As Double

            Dim HeightG As Double

            HeightG = System.Math.Abs(T11 + T12 - T13)

            Dim wovertemp As Double

            ' Width over dielectric thickness decides which form of Z0 is used.
            wovertemp = condwidth / (HeightS - copperthk)

            ' Above 0.4 Z0 takes the strip width directly, below 0.3 it takes the width passed
            ' through Wn, and between them the two results are blended.
            If wovertemp > 0.4 Then
                'wide strip
                tempZ = Z0(condwidth, h, HeightG, copperthk, HeightS)
            ElseIf wovertemp < 0.3 Then

                tempZ = Z0(Wn(HeightS, copperthk, condwidth), h, HeightG, copperthk, HeightS)
            Else
                ' The weights 10*(0.4-w) and 10*(w-0.3) always add to 1, so the result is
                ' continuous at both ends. At w=0.33 it is 0.7 of the Wn form plus 0.3 of the
                ' direct form.
                tempZ = Z0(Wn(HeightS, copperthk, condwidth), h, HeightG, copperthk, HeightS) * 10 * (0.4 - wovertemp) + Z0(condwidth, h, HeightG, copperthk, HeightS) * 10 * (wovertemp - 0.3)
            End If

            Dim AE As Double
            Dim H_F As Double

            If T11 + T12 < T13 Then
                ' dielectric interface is in upper layers
                wovertemp = T11 + T12
            Else
                ' dielectric interface is in lower layers
                wovertemp = T13

                h1E = F(wovertemp, condwidth, h, copperthk)
                AH1 = F(HeightS, condwidth, h, copperthk)

                AE = 2 * h1E * AH1 / (h1E + AH1)
            End If

            If a2 > 0 Then
                H_F = 11.80285 / (a2 * Math.Sqrt(h))
            Else
                H_F = 0
            End If


            ' The result leaves through the shared z; the caller never uses the return value.
            z = tempZ


        Catch ex As Exception
            ' offsetSLZ0synthesis shows the message once and stops its search.
            Throw
        End Try

        Return OffsetSLZ0synthesiscalc
    End Function



    ''' <summary>
    ''' Finds the width that gives the impedance typed in txtimpedance. It steps a trial width,
    ''' calls OffsetSLZ0synthesiscalc each time, then writes the width and a report to the form.
    ''' </summary>
    Public Function offsetSLZ0synthesis() As Double

        'This subroutine simply performs the synthesis (solving for impedance given 
        'a width) using a numerical method that calls the calc (synthesis) subroutine.
        '********2nd method
        Dim tempimp As Double
        Dim searchstep As Double
        Dim searchstep_high As Double

        Try
            tempimp = Double.Parse(txtimpedance.Text)
            ' Resetting z to 0 makes the first pass see an impedance below the target, so the
            ' search starts by narrowing the width. loopsafetystop caps each loop at 1000 passes.
            z = 0
            loopsafetystop = 0

            ' Starting width and coarse step: 0.1 and 0.001 for inch input, 0.5 and 0.01 for
            ' metric.
            If optenglish.Checked Then
                searchstep = 0.1
                searchstep_high = 0.001
            Else
                searchstep = 0.5
                searchstep_high = 0.01
            End If
            ' Coarse loop. An impedance below target narrows the strip and one above widens it,
            ' until z is within 10 ohms or the pass limit is exceeded.
            Do
                If z < tempimp Then
                    searchstep = searchstep - searchstep_high
                Else
                    searchstep = searchstep + searchstep_high
                End If

                Call OffsetSLZ0synthesiscalc(searchstep)
                loopsafetystop = loopsafetystop + 1
            Loop While Not (Math.Abs(z - tempimp) < 10 Or loopsafetystop > 1000)

            ' If the coarse loop runs out, no report is written and the form keeps its previous
            ' output.
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & "The requested impedance may not be practical with this" & lfcr & "circuit construction or a calucation error occured, 1st loop.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If

            'search for the impedance level here
            If d > 0.02 Then
                ' The fine step depends on the shared d, the width last stored there: 0.0001 above
                ' 0.02, otherwise 0.00003.
                searchstep_high = 0.0001
            Else
                searchstep_high = 0.00003
            End If
            '06 march 2005 slow down search rate for thinner cores to see if calculator stops getting stuck.

            'second more accurate loop
            loopsafetystop = 0
            ' Fine loop with the same stepping rule, stopping within 0.1 ohm of the target or
            ' after the pass limit.
            Do
                If z < tempimp Then
                    searchstep = searchstep - searchstep_high
                Else
                    searchstep = searchstep + searchstep_high
                End If

                Call OffsetSLZ0synthesiscalc(searchstep)
                loopsafetystop = loopsafetystop + 1
            Loop While Not (Math.Abs(z - tempimp) < 0.1 Or loopsafetystop > 1000)


            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & "The requested impedance may not be practical with this" & lfcr & "circuit construction or a calucation error occured, 2nd loop." & lfcr & "The nearest accurate results will be displayed", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' If the fine loop runs out, the reported impedance becomes the target plus half
                ' the remaining error. Target 50 with z at 50.6 reports 50.3.
                z = Math.Abs((z - tempimp) / 2) + tempimp
            End If


            ' A width that has stepped to zero or below cannot be built, so the routine stops
            ' before writing anything.
            If searchstep <= 0 Then
                MessageBox.Show("The circuit geometry will yield a conductor width that is too small to be feasible", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' Same append-or-replace rule for the summary as in the edge-coupled report.
            If chksummary.Checked = True Then
                summary = ""
            Else
                summary = summary & "__________________________________________________________" & lfcr
            End If

            summary = summary & "Offset Composite Stripline" & lfcr
            summary = summary & "Solving Synthesis for Conductor Width" & lfcr

            propertradename(txtmaterial.Text)

            If optenglish.Checked Then
                propertradename(cbocomposite1.Text)
                summary = summary & "Using " & cbocompositethk1.Text & " inch " & tradename & " circuit materials." & lfcr

                propertradename(cbocomposite2.Text)
                summary = summary & "Using " & cbocompositethk2.Text & " inch " & tradename & " circuit materials." & lfcr
                propertradename(cbocomposite3.Text)
                summary = summary & "Using " & cbocompositethk3.Text & " inch " & tradename & " circuit materials." & lfcr & lfcr
            Else
                propertradename(cbocomposite1.Text)
                summary = summary & "Using " & cbocompositethk1.Text & " mm " & tradename & " circuit materials." & lfcr

                propertradename(cbocomposite2.Text)
                summary = summary & "Using " & cbocompositethk2.Text & " mm " & tradename & " circuit materials." & lfcr
                propertradename(cbocomposite3.Text)
                summary = summary & "Using " & cbocompositethk3.Text & " mm " & tradename & " circuit materials." & lfcr & lfcr
            End If

            summary = summary & " Impedance = " & displaystring(z, 5) & " ohms" & lfcr
            ' searchstep is in inches, so metric output converts it back to mm (times 1000/39.37)
            ' for both the width box and the report.
            If optenglish.Checked Then
                txtwidth.Text = displaystring(searchstep, 7)

                summary = summary & " Conductor width = " & displaystring(searchstep, 6) & "inches" & lfcr & lfcr & lfcr

            Else
                txtwidth.Text = displaystring(searchstep / 39.37 * 1000, 7)
                summary = summary & " Conductor width = " & displaystring(searchstep / 39.37 * 1000, 6) & "mm" & lfcr & lfcr & lfcr
            End If

            ' Adds a trademark notice only when the second layer's material box holds that exact
            ' text.
            If cbocomposite2.Text = "Speedboard C" Then
                summary = summary & "SPEEDBOARD" & Chr(174) & "C is a trademark of W.L. Gore & Associates, Inc." & Chr(169)
            End If
            txtoutput.Text = summary

        Catch ex As Exception
            ' Errors rethrown from the calc function end up here, so the whole search stops after
            ' a single message.
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Function


End Class
