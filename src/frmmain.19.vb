' Solves conductor-backed coplanar waveguide geometry for a target impedance, and combines layered
' metal and dielectric properties into single effective values, all read from and written to the
' form's text boxes. The two synthesis functions parse their inputs into shared fields. Each then
' calls cbcpw over and over with a trial width or space and reads back the shared z field,
' stepping coarsely until z is within 10 ohms and then finely until it is within 0.1 ohm. Results
' go back into the input box that was solved for and into the shared summary text, which either
' restarts or grows depending on chksummary. The click handlers compute a thickness-weighted metal
' conductivity with its skin depth, plus series-combined Dk and Df values, and every routine
' reports any exception in a message box.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Finds the conductor width that gives the impedance in txtimpedance while the space,
    ''' thickness, copper and Dk stay fixed. The return value is never assigned, so callers get 0;
    ''' the answer reaches the user through txtwidth and txtoutput.
    ''' </summary>
    Public Function cbcpwsynwidth(ByVal mwicalc As Double) As Double
        Dim zeroz, potentialwidth, stepsize As Double
        potentialwidth = 0
        stepsize = 0

        Try
            ' Each parse stores into a shared field that cbcpw and other routines can also see. If
            ' a later box fails to parse, the fields set before it keep their new values and the
            ' Catch shows the error.
            zeroz = Double.Parse(txtimpedance.Text) 'target
            condwidth = Double.Parse(txtwidth.Text)
            space = Double.Parse(txtspace.Text)
            d = Double.Parse(cbosubstratethickness.Text)
            t = Double.Parse(txtcopper.Text)
            dk = Double.Parse(txtdk.Text)


            ' The starting guess scales with the gap; for example, a space of 0.010 starts the
            ' search at 0.0466666.
            potentialwidth = 4.66666 * space



            ' Clearing z makes the first step always act as if the impedance were too low, so the
            ' width narrows once before any trial has been evaluated.
            z = 0 'reseting to base 0 for now
            stepsize = 0.001

            loopsafetystop = 0

            ' Coarse pass: it relies on cbcpw to leave the impedance of each trial in the shared z
            ' field. It assumes impedance rises as width shrinks, so a low z narrows the conductor
            ' and a high z widens it, 0.001 per call, until z is within 10 ohms.
            Do
                If z < zeroz Then
                    potentialwidth = potentialwidth - stepsize
                Else
                    potentialwidth = potentialwidth + stepsize
                End If

                cbcpw(potentialwidth, space, d, t, dk)
                ' The counter is tested as greater than 1000, so each pass allows at most 1001
                ' cbcpw calls.
                loopsafetystop += 1
            Loop Until Math.Abs(z - zeroz) < 10 Or loopsafetystop > 1000

            ' A timeout in the coarse pass abandons the solve; nothing is written to txtwidth or
            ' the summary.
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & _
                                lfcr & _
                                "The requested impedance may not be practical with this" & lfcr & _
                                "circuit construction or a calucation error occured, loop 1.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If


            ' The fine step depends on the thickness d: above 0.02 it is 0.0001, otherwise
            ' 0.00003. Over its 1001-call budget the fine pass can therefore move the width by at
            ' most 0.1001 or 0.03003.
            If d > 0.02 Then
                stepsize = 0.0001
            Else
                stepsize = 0.00003
            End If

            ' The counter is reset so the fine pass gets its own full budget, separate from the
            ' coarse pass.
            loopsafetystop = 0
            Do
                If z < zeroz Then
                    potentialwidth = potentialwidth - stepsize
                Else
                    potentialwidth = potentialwidth + stepsize
                End If
                cbcpw(potentialwidth, space, d, t, dk)
                loopsafetystop += 1
            Loop Until Math.Abs(z - zeroz) < 0.1 Or loopsafetystop > 1000

            ' Unlike the coarse pass, a fine-pass timeout only warns and then carries on, so the
            ' last trial width is still written out.
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & _
                                lfcr & _
                                "The requested impedance may not be practical with this" & lfcr & _
                                "circuit construction or a calucation error occured, loop 2." & lfcr & lfcr & _
                                "The nearest accurate results will be displayed", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The reported z becomes the target plus half the size of the remaining error. For
                ' a target of 50 and a last z of 49.6 this gives 50.2, which the summary then
                ' prints as the actual model impedance.
                z = Math.Abs((z - zeroz) / 2) + zeroz
            End If

            ' The coarse pass alone can lower the width by up to 1.001, so a non-positive result
            ' is rejected here, before anything is displayed.
            If potentialwidth <= 0 Then
                MessageBox.Show("The circuit geometry will yield a conductor width that is too small to be feasible", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            ' The same displaystring formatting is used later in the summary, so the box and the
            ' report show identical figures.
            txtwidth.Text = displaystring(potentialwidth, 7)

            ' With chksummary ticked, each run replaces the shared summary. Otherwise a separator
            ' line is appended and this run follows the text of earlier runs.
            If chksummary.Checked Then
                summary = ""
            Else
                summary = summary + "__________________________________________________________" + lfcr
            End If


            summary = summary + "Conductor Backed Coplanar Waveguide" + lfcr

            summary = summary + "Solving for Conductor Width" + lfcr


            ' This is called before the material sentence so that tradename, concatenated just
            ' below, matches txtmaterial.
            Call propertradename(txtmaterial.Text)

            ' optenglish only changes the unit labels; the entered numbers are used as typed, with
            ' no conversion.
            If optenglish.Checked Then
                summary = summary + "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                summary = summary + "Space = " & txtspace.Text & " in." & lfcr & lfcr

            Else
                summary = summary + "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                summary = summary + "Space = " & txtspace.Text & " mm" & lfcr & lfcr

            End If

            If optenglish.Checked Then
                summary = summary + " Calculated Conductor Width = " & displaystring(potentialwidth, 7) & " inches" & lfcr
            Else

                summary = summary + " Calculated Conductor Width = " & displaystring(potentialwidth, 7) & " mm" & lfcr
            End If
            summary = summary + " For a Targeted Impedace of = " & displaystring(zeroz, 5) & " ohms" & lfcr
            ' z here is either the converged value or the adjusted figure from the fine-pass
            ' timeout branch.
            summary = summary + " Actual model impedance is = " & displaystring(z, 5) & " ohms" & lfcr & lfcr

            summary = summary + " If more information is needed for this transmission line" & lfcr
            summary = summary + " then use the Analytical model with this conductor width." & lfcr


            ' The whole accumulated summary, not just this run's section, replaces txtoutput.
            txtoutput.Text = summary

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Mirrors the width solver but holds condwidth fixed and searches the space instead. Again no
    ''' return value is assigned, so callers get 0.
    ''' </summary>
    Public Function cbcpwsynspace(ByVal mwicalc As Double) As Double
        Dim zeroz, stepsize, potentialspace As Double
        potentialspace = 0
        stepsize = 0


        Try
            ' space is not parsed here: each cbcpw call receives the trial potentialspace instead,
            ' and the shared space field is left untouched.
            zeroz = Double.Parse(txtimpedance.Text) 'target
            condwidth = Double.Parse(txtwidth.Text)
            d = Double.Parse(cbosubstratethickness.Text)
            t = Double.Parse(txtcopper.Text)
            dk = Double.Parse(txtdk.Text)


            ' The starting gap is proportional to d; with d = 0.020 the search begins at 0.0057.
            potentialspace = 0.285 * d


            z = 0 'reseting to base 0 for now
            stepsize = 0.001

            loopsafetystop = 0

            ' The direction is opposite to the width search: a low z widens the space and a high z
            ' narrows it, on the assumption that impedance grows with the gap. Because z starts at
            ' 0, the first step always widens.
            Do
                If z < zeroz Then
                    potentialspace = potentialspace + stepsize
                Else
                    potentialspace = potentialspace - stepsize
                End If
                cbcpw(condwidth, potentialspace, d, t, dk)
                loopsafetystop += 1
            Loop Until Math.Abs(z - zeroz) < 10 Or loopsafetystop > 1000

            ' As in the width solver, a coarse-pass timeout leaves txtspace and the summary
            ' unchanged.
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & _
                                lfcr & _
                                "The requested impedance may not be practical with this" & lfcr & _
                                "circuit construction or a calucation error occured, loop 1.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If


            ' This uses the same thickness-dependent fine step as the width solver, with at most
            ' 0.1001 or 0.03003 of total movement.
            If d > 0.02 Then
                stepsize = 0.0001
            Else
                stepsize = 0.00003
            End If
            loopsafetystop = 0
            Do
                If z < zeroz Then
                    potentialspace = potentialspace + stepsize
                Else
                    potentialspace = potentialspace - stepsize
                End If
                cbcpw(condwidth, potentialspace, d, t, dk)
                loopsafetystop += 1
            Loop Until Math.Abs(z - zeroz) < 0.1 Or loopsafetystop > 1000

            ' The fine-pass timeout warns and continues, so the closest trial space is still
            ' displayed.
            If loopsafetystop > 1000 Then
                MessageBox.Show("Calculation Stopped !" & lfcr & _
                                lfcr & _
                                "The requested impedance may not be practical with this" & lfcr & _
                                "circuit construction or a calucation error occured, loop 2." & lfcr & lfcr & _
                                "The nearest accurate results will be displayed", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ' This applies the same target-plus-half-error adjustment to the reported
                ' impedance.
                z = Math.Abs((z - zeroz) / 2) + zeroz
            End If


            ' A space driven to zero or below by the stepping is refused before any output is
            ' written.
            If potentialspace <= 0 Then
                MessageBox.Show("The circuit geometry will yield a conductor space width that is too small to be feasible", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            txtspace.Text = displaystring(potentialspace, 7)

            If chksummary.Checked Then
                summary = ""
            Else
                summary = summary + "__________________________________________________________" + lfcr
            End If


            summary = summary + "Conductor Backed Coplanar Waveguide" + lfcr
            summary = summary + "Solving Synthesis for Conductor Space" + lfcr


            Call propertradename(txtmaterial.Text)

            If optenglish.Checked Then
                summary = summary + "Using " & cbosubstratethickness.Text & " inch " & tradename & " circuit materials." & lfcr
                ' The fixed width is echoed from txtwidth's text as typed, not from the parsed
                ' condwidth.
                summary = summary + "Conductor width = " & txtwidth.Text & " in." & lfcr & lfcr
            Else
                summary = summary + "Using " & cbosubstratethickness.Text & " mm " & tradename & " circuit materials." & lfcr
                summary = summary + "Conductor width = " & txtwidth.Text & " mm" & lfcr & lfcr
            End If


            If optenglish.Checked Then
                summary = summary + " Calculated Conductor Space = " & displaystring(potentialspace, 7) & " inches" & lfcr
            Else
                summary = summary + " Calculated Conductor Space = " & displaystring(potentialspace, 7) & " mm" & lfcr
            End If
            summary = summary + " For a Targeted Impedace of = " & displaystring(zeroz, 5) & " ohms" & lfcr
            summary = summary + " Actual model impedance is = " & displaystring(z, 5) & " ohms" & lfcr & lfcr
            summary = summary + " If more information is needed for this transmission line" & lfcr
            summary = summary + " then use the Analytical model with this conductor space." & lfcr

            ' As in the width solver, the full accumulated summary is shown, not only this run's
            ' section.
            txtoutput.Text = summary


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Combines up to three stacked metal layers into one thickness-weighted value and derives a
    ''' skin depth at the frequency in txtmetalfreq. Despite the rho prefix, the constants take the
    ''' conductivity position in the skin-depth formula 1/sqrt(pi f mu sigma).
    ''' </summary>
    Private Sub cmdcalcmetal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcalcmetal.Click
        'aluminum - 3.5 * 10^7
        'brass - 1.5 * 10^7
        'copper - 5.813 * 10^7
        'gold - 4.52 * 10^7
        'iron - 1.0 * 10^7
        'nickel - 1.5 * 10^7
        'platinum - 7.0 * 10^6
        'silver - 6.301 * 10^7
        'alloy42 - 1.388 * 10^7
        'Molybdenum - 1.852 * 10^7
        'tungsten - 1.9 * 10^7
        'tantalum - 7.61 * 10^6
        'titanium - 2 * 10^6
        '13% cr-stainless, 6.2 * 10^6"
        'phosphorus-bronze - 1.9 * 10^7
        'leaded-solder - 6.98 * 10^6"
        Dim rho_copper As Double = 5.813 * 10 ^ 7
        Dim rho_silver As Double = 6.301 * 10 ^ 7
        Dim rho_gold As Double = 4.52 * 10 ^ 7
        Dim rho_nickel As Double = 1.5 * 10 ^ 7
        Dim rho_aluminum As Double = 3.5 * 10 ^ 7
        Dim rho_brass As Double = 1.5 * 10 ^ 7
        Dim rho_solder As Double = 7 * 10 ^ 6
        Dim rho_temp As Double
        ' rho_overall_denominator sums the layer thicknesses, and rho_overall sums each thickness
        ' times its metal's value. Both start at 0 on every click.
        Dim rho_overall_denominator As Double
        Dim rho_overall As Double
        Dim f_ghz As Double
        Dim overallmetalfreq As Double
        Dim overallmetalkhz As Boolean

        Try
            ' optpcbmetalyes switches on a mixed mode in which each non-copper layer counts as 75%
            ' its own metal and 25% copper.
            If optpcbmetalyes.Checked Then
                overallmetalkhz = True
            Else
                overallmetalkhz = False
            End If


            'first one
            If Not cbometal1.Text = "None" Then



                ' SelectedIndex picks the constant: 1 uses copper, 2 silver, 3 gold, 4 nickel, 5
                ' aluminum, 6 brass and 7 solder. Any other index, such as 0, matches no case, so
                ' that layer adds neither thickness nor value.
                Select Case cbometal1.SelectedIndex
                    Case 1
                        ' Copper counts at full value in both modes, because a 75/25 blend with
                        ' copper would still give copper.
                        rho_overall_denominator = rho_overall_denominator + Double.Parse(txtmetalthk1.Text)
                        rho_overall = rho_overall + (Double.Parse(txtmetalthk1.Text) * rho_copper)

                    Case 2
                        rho_overall_denominator = rho_overall_denominator + Double.Parse(txtmetalthk1.Text)
                        If overallmetalkhz Then
                            ' Example in mixed mode: a silver layer 2 thick adds 2 to the
                            ' thickness sum and 2*(0.75*6.301e7 + 0.25*5.813e7) = 1.2358e8 to
                            ' rho_overall.
                            rho_overall = rho_overall + (Double.Parse(txtmetalthk1.Text) * 0.75 * rho_silver) + (Double.Parse(txtmetalthk1.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * rho_silver)
                        End If
                    Case 3
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk1.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * 0.75 * rho_gold) + (CDbl(txtmetalthk1.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * rho_gold)
                        End If
                    Case 4
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk1.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * 0.75 * rho_nickel) + (CDbl(txtmetalthk1.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * rho_nickel)
                        End If
                    Case 5
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk1.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * 0.75 * rho_aluminum) + (CDbl(txtmetalthk1.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * rho_aluminum)
                        End If
                    Case 6
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk1.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * 0.75 * rho_brass) + (CDbl(txtmetalthk1.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * rho_brass)
                        End If

                    Case 7
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk1.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * 0.75 * rho_solder) + (CDbl(txtmetalthk1.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk1.Text) * rho_solder)
                        End If
                End Select

            End If

            'second one
            If Not cbometal2.Text = "None" Then
                ' The second layer uses the same index mapping and weighting, reading its
                ' thickness from txtmetalthk2.
                Select Case cbometal2.SelectedIndex
                    Case 1
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk2.Text)
                        rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * rho_copper)

                    Case 2
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk2.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * 0.75 * rho_silver) + (CDbl(txtmetalthk2.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * rho_silver)
                        End If
                    Case 3
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk2.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * 0.75 * rho_gold) + (CDbl(txtmetalthk2.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * rho_gold)
                        End If
                    Case 4
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk2.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * 0.75 * rho_nickel) + (CDbl(txtmetalthk2.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * rho_nickel)
                        End If
                    Case 5
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk2.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * 0.75 * rho_aluminum) + (CDbl(txtmetalthk2.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * rho_aluminum)
                        End If
                    Case 6
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk2.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * 0.75 * rho_brass) + (CDbl(txtmetalthk2.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * rho_brass)
                        End If
                    Case 7
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk2.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * 0.75 * rho_solder) + (CDbl(txtmetalthk2.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk2.Text) * rho_solder)
                        End If
                End Select


            End If

            'third one
            If Not cbometal3.Text = "None" Then
                ' The third layer repeats the mapping with txtmetalthk3, adding to the same two
                ' running sums.
                Select Case cbometal3.SelectedIndex
                    Case 1
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk3.Text)
                        rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * rho_copper)

                    Case 2
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk3.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * 0.75 * rho_silver) + (CDbl(txtmetalthk3.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * rho_silver)
                        End If
                    Case 3
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk3.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * 0.75 * rho_gold) + (CDbl(txtmetalthk3.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * rho_gold)
                        End If
                    Case 4
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk3.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * 0.75 * rho_nickel) + (CDbl(txtmetalthk3.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * rho_nickel)
                        End If
                    Case 5
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk3.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * 0.75 * rho_aluminum) + (CDbl(txtmetalthk3.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * rho_aluminum)
                        End If
                    Case 6
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk3.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * 0.75 * rho_brass) + (CDbl(txtmetalthk3.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * rho_brass)
                        End If

                    Case 7
                        rho_overall_denominator = rho_overall_denominator + CDbl(txtmetalthk3.Text)
                        If overallmetalkhz Then
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * 0.75 * rho_solder) + (CDbl(txtmetalthk3.Text) * 0.25 * rho_copper)
                        Else
                            rho_overall = rho_overall + (CDbl(txtmetalthk3.Text) * rho_solder)
                        End If
                End Select


            End If

            ' This check runs after the sums but before the division, so its Exit Sub leaves every
            ' output box untouched. It compares the combo text, so a layer counts as copper only
            ' if its box reads exactly "Copper".
            If overallmetalkhz And Not cbometal1.Text = "Copper" And Not cbometal2.Text = "Copper" And Not cbometal3.Text = "Copper" Then
                MsgBox("One of the metals must be copper when using the option for" & lfcr & "'Non-Copper metal on three sides'", MsgBoxStyle.Exclamation, "Error")
                Exit Sub
            End If

            ' This gives the thickness-weighted mean. For example, copper 1 plus gold 1 with mixed
            ' mode off gives (5.813e7 + 4.52e7)/2 = 5.1665e7. If every layer is None, both sums
            ' are 0 and the Double division yields NaN rather than throwing.
            rho_temp = rho_overall / rho_overall_denominator

            ' Scaling by 1e-7 shows the example as about 5.1665, matching the mantissas in the
            ' table above.
            txtcompositemetal.Text = Str(rho_temp * 1.0E-7)

            txtoverallmetalthk.Text = Str(rho_overall_denominator)

            ' txtmetalfreq is read in GHz and multiplied up to Hz for the formula.
            f_ghz = (10 ^ 9) * Double.Parse(txtmetalfreq.Text)
            overallmetalfreq = 1 / Math.Sqrt(Math.PI * f_ghz * mu * rho_temp) * 1000000

            txtskin.Text = Str(overallmetalfreq)
            ' 0.03937 converts micrometres to mils, so txtskin is treated as micrometres.
            txtskinmils.Text = Str(overallmetalfreq * 0.03937)


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Combines up to five dielectric layers in series: the composite Dk is the total thickness
    ''' divided by the sum of thickness/Dk. Example: thicknesses 1 and 1 with Dk 2 and 4 give terms
    ''' 1/(2*2) + 1/(2*4) = 0.375, and 1/0.375 = 2.667.
    ''' </summary>
    Private Sub cmdcompositedk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcompositedk.Click
        Dim dk_overall_denominator, dk_overall As Double

        Try
            ' The box text is compared with "0" as a string, so only an exact "0" is skipped.
            ' "0.0" still enters but adds nothing, and an empty box makes Double.Parse throw into
            ' the Catch.
            If Not txtdkthk1.Text.Equals("0") Then

                dk_overall_denominator = dk_overall_denominator + Double.Parse(txtdkthk1.Text)

            End If

            If Not txtdkthk2.Text.Equals("0") Then

                dk_overall_denominator = dk_overall_denominator + Double.Parse(txtdkthk2.Text)

            End If

            If Not txtdkthk3.Text.Equals("0") Then

                dk_overall_denominator = dk_overall_denominator + Double.Parse(txtdkthk3.Text)

            End If

            If Not txtdkthk4.Text.Equals("0") Then

                dk_overall_denominator = dk_overall_denominator + Double.Parse(txtdkthk4.Text)

            End If

            If Not txtdkthk5.Text.Equals("0") Then

                dk_overall_denominator = dk_overall_denominator + Double.Parse(txtdkthk5.Text)

            End If

            ' Every term divides by the full thickness sum, so all five thicknesses must be added
            ' up before any term is computed.
            If Not txtdk1.Text.Equals("0") Then
                dk_overall = dk_overall + (Double.Parse(txtdkthk1.Text) / (dk_overall_denominator * Double.Parse(txtdk1.Text)))
            End If


            If Not txtdkthk2.Text.Equals("0") Then
                dk_overall = dk_overall + (Double.Parse(txtdkthk2.Text) / (dk_overall_denominator * Double.Parse(txtdk2.Text)))
            End If

            If Not txtdkthk3.Text.Equals("0") Then
                dk_overall = dk_overall + (Double.Parse(txtdkthk3.Text) / (dk_overall_denominator * Double.Parse(txtdk3.Text)))
            End If

            If Not txtdkthk4.Text.Equals("0") Then
                dk_overall = dk_overall + (Double.Parse(txtdkthk4.Text) / (dk_overall_denominator * Double.Parse(txtdk4.Text)))
            End If

            If Not txtdkthk5.Text.Equals("0") Then
                dk_overall = dk_overall + (Double.Parse(txtdkthk5.Text) / (dk_overall_denominator * Double.Parse(txtdk5.Text)))
            End If

            ' If nothing was added, dk_overall is still 0, and 1/0 in Double gives Infinity, which
            ' Str displays.
            dk_overall = 1 / dk_overall

            txtcompositedk.Text = Str(dk_overall)
            ' The total thickness is shown next to the result, so the layers that were included
            ' can be checked.
            txtoveralldkthk.Text = Str(dk_overall_denominator)

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same series mixing to the dissipation factors: total thickness divided by the
    ''' sum of thickness/Df. For thicknesses 1 and 3 with Df 0.002 and 0.004, that is 4/(500 + 750)
    ''' = 0.0032.
    ''' </summary>
    Private Sub cmdcalcdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcalcdf.Click
        Dim df_overall_denominator, df_overall As Double
        Try

            If Not txtdfthk1.Text.Equals("0") Then

                df_overall_denominator = df_overall_denominator + Double.Parse(txtdfthk1.Text)

            End If

            If Not txtdfthk2.Text.Equals("0") Then

                df_overall_denominator = df_overall_denominator + Double.Parse(txtdfthk2.Text)

            End If

            If Not txtdfthk3.Text.Equals("0") Then

                df_overall_denominator = df_overall_denominator + Double.Parse(txtdfthk3.Text)

            End If

            If Not txtdfthk4.Text.Equals("0") Then

                df_overall_denominator = df_overall_denominator + Double.Parse(txtdfthk4.Text)

            End If

            If Not txtdfthk5.Text.Equals("0") Then

                df_overall_denominator = df_overall_denominator + Double.Parse(txtdfthk5.Text)

            End If


            ' As with Dk, each term needs the complete thickness sum from the lines above.
            If Not txtdf1.Text.Equals("0") Then
                df_overall = df_overall + (Double.Parse(txtdfthk1.Text) / (df_overall_denominator * Double.Parse(txtdf1.Text)))
            End If

            If Not txtdfthk2.Text.Equals("0") Then
                df_overall = df_overall + (Double.Parse(txtdfthk2.Text) / (df_overall_denominator * Double.Parse(txtdf2.Text)))
            End If

            If Not txtdfthk3.Text.Equals("0") Then
                df_overall = df_overall + (Double.Parse(txtdfthk3.Text) / (df_overall_denominator * Double.Parse(txtdf3.Text)))
            End If

            If Not txtdfthk4.Text.Equals("0") Then
                df_overall = df_overall + (Double.Parse(txtdfthk4.Text) / (df_overall_denominator * Double.Parse(txtdf4.Text)))
            End If

            If Not txtdfthk5.Text.Equals("0") Then
                df_overall = df_overall + (Double.Parse(txtdfthk5.Text) / (df_overall_denominator * Double.Parse(txtdf5.Text)))
            End If

            ' With no layers included, the sum stays 0 and the reciprocal shows as Infinity.
            df_overall = 1 / df_overall
            txtcompositedf.Text = Str(df_overall)
            txtoverall.Text = Str(df_overall_denominator)

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Hides the whole tab control; OtherToolStripMenuItem_Click is the routine shown that makes it
    ''' visible again.
    ''' </summary>
    Private Sub cmdclosetab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclosetab.Click
        TabControl1.Visible = False
    End Sub
    'used for access to disabled (non public) tabs
    Private Sub OtherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reverses cmdclosetab_Click and then shows a notice every time it runs.
        TabControl1.Visible = True
        MessageBox.Show("This will be for Taltario Internal Use ONLY", "Taltario Internal", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


End Class
