' Event handlers of the main form switch the input panel between inch and millimetre units, set up
' graph output, apply the options group and reload materials, set the conductor's conductivity,
' and compute an effective dielectric constant for phase-length synthesis. They share form-level
' state: materiallist (filled by readarrayfile); the unitenglish, adjustdk, radiationloss,
' competitivematerials and graphs flags; sigma and rms; and the d, df and Z values that the Dk
' calculation writes. The unit switch must read every numeric box before it rewrites any of them,
' because each box is parsed in the old units and written back in the new ones. Imports
' System.Math lets Abs, Log, Sqrt, Tanh and Cosh be called unqualified.
Imports System.Math

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

#Region "Form Event"
    ''' <summary>
    ''' Runs whenever the English option flips in either direction, so optenglish.Checked already
    ''' holds the new unit when this starts. It reads the old-unit values, relabels and converts the
    ''' typed sizes, and rebuilds the thickness lists from materiallist. It then sets the copper
    ''' thickness for the chosen foil and moves the substrate thickness to the list entry nearest
    ''' the converted old value. Any parse or index failure goes to the single Catch, and boxes
    ''' already rewritten stay in the new units.
    ''' </summary>
    Private Sub optenglish_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optenglish.CheckedChanged
        '---------
        '   Unit Change Section
        '---------
        Dim valleng, valsub As Integer
        Dim s3 As Integer
        Dim valcon, copp, wi, le, tempy, tempthksub, rwi, tempythirds As Double
        Dim valend As Integer
        Dim datv As Double

        Try

            ' Without a loaded material list nothing is rebuilt, so the boxes keep their old units
            ' and unitenglish is not updated, even though the radio button has changed.
            If materiallist Is Nothing Then Exit Sub
            If materiallist.Length = 0 Then Exit Sub

            ' With the summary option on, the accumulated summary text is discarded whenever the
            ' units change.
            If chksummary.Checked = True Then
                txtsummary.Text = ""
                summary = ""
            End If


            valcon = 0
            ' These reads must come before the branch below rewrites the boxes; reading them
            ' afterwards would convert the same value twice.
            copp = Double.Parse(txtcopper.Text)
            tempthksub = 0
            valsub = 0
            tempy = 0
            wi = Double.Parse(txtwidth.Text)
            rwi = Double.Parse(txtspace.Text)
            le = Double.Parse(txtlength.Text)
            datv = 0
            s3 = 0
            ' The composite thicknesses are captured in the old units so they can be written back
            ' converted.
            tempthksub = CDbl(cbocompositethk1.Text)
            tempy = CDbl(cbocompositethk3.Text)

            If optenglish.Checked = True Then
                unitenglish = True
                lblunitinmm1.Text = "in."
                lblunitinmm2.Text = "in."
                lblunitinmm3.Text = "in."
                lblunitinmm4.Text = "in."
                lblunitcopper.Text = "in."
                lblunitinmm6.Text = "in."
                lblunitinmm7.Text = "in."
                lblunitinmm8.Text = "in."

                ' Scaling by 39.37/1000 takes millimetres to inches, matching the new labels: 25.4
                ' mm gives 25.4 × 0.03937 = 0.999998, shown as about 1 in.
                txtwidth.Text = displaystring(wi * 39.37 / 1000, 6)
                txtspace.Text = displaystring(rwi * 39.37 / 1000, 6)
                txtlength.Text = displaystring(le * 39.37 / 1000, 6)

                ' The preset list is replaced, not converted. Each metric entry is the inch entry
                ' times 25.4 (0.0030 in × 25.4 = 0.0762, listed as 0.076), and the selection
                ' resets to the first entry.
                cbocompositethk2.Items.Clear()
                cbocompositethk2.Text = ""
                cbocompositethk2.Items.Add("0.0030")
                cbocompositethk2.Items.Add("0.0036")
                cbocompositethk2.Items.Add("0.0040")
                cbocompositethk2.Items.Add("0.0076")
                cbocompositethk2.Items.Add("0.0080")
                cbocompositethk2.Text = "0.0030"


                ' Assigning a Double to Text relies on implicit conversion to string, so the full
                ' unrounded value appears here, unlike the displaystring calls above.
                cbocompositethk1.Text = tempthksub * 39.37 / 1000
                cbocompositethk3.Text = tempy * 39.37 / 1000
                ' tempythirds is the current substrate thickness in the new units, taken before
                ' the thickness list is rebuilt; the final loop uses it to pick the nearest new
                ' entry.
                tempythirds = Double.Parse(cbosubstratethickness.Text) * 39.37 / 1000

            Else
                unitenglish = False
                lblunitinmm1.Text = "mm"
                lblunitinmm2.Text = "mm"
                lblunitinmm3.Text = "mm"
                lblunitinmm4.Text = "mm"
                ' Copper alone is shown in microns, which is why its conversion further down uses
                ' 10^6 instead of 1000.
                lblunitcopper.Text = "microns"
                lblunitinmm6.Text = "mm"
                lblunitinmm7.Text = "mm"
                lblunitinmm8.Text = "mm"

                ' The inverse scaling, dividing by 39.37 and multiplying by 1000, takes inches to
                ' millimetres: 1 in gives 1000/39.37 = 25.4 mm.
                txtwidth.Text = displaystring(wi / 39.37 * 1000, 6)
                txtspace.Text = displaystring(rwi / 39.37 * 1000, 6)
                txtlength.Text = displaystring(le / 39.37 * 1000, 6)

                cbocompositethk2.Items.Clear()
                cbocompositethk2.Text = ""
                cbocompositethk2.Items.Add("0.076")
                cbocompositethk2.Items.Add("0.091")
                cbocompositethk2.Items.Add("0.102")
                cbocompositethk2.Items.Add("0.193")
                cbocompositethk2.Items.Add("0.203")
                cbocompositethk2.Text = "0.076"


                cbocompositethk1.Text = tempthksub / 39.37 * 1000
                cbocompositethk3.Text = tempy / 39.37 * 1000
                tempythirds = Double.Parse(cbosubstratethickness.Text) / 39.37 * 1000
            End If
            ' cbosubstratethickness has only been read so far, not rewritten, so valcon and copp
            ' are still in the previous units for the Unknown-material rescaling below.
            valcon = Double.Parse(cbosubstratethickness.Text)
            copp = Double.Parse(txtcopper.Text)

            ' Finds the entry whose name matches the substrate material. It refills the substrate
            ' list and both composite thickness lists from that entry's thickness array, shows its
            ' Dk, Df and thermal conductivity, and stops at the first match. Zero thicknesses are
            ' skipped as empty slots.
            For valsub = 0 To materiallist.Length - 1
                If materiallist(valsub) Is Nothing = False Then
                    If txtmaterial.Text = materiallist(valsub).name Then
                        cbosubstratethickness.Items.Clear()
                        cbosubstratethickness.Text = ""
                        ' Str writes positive numbers with a leading space; Double.Parse accepts
                        ' that space when these boxes are read back.
                        txtdk.Text = Str(materiallist(valsub).dk)
                        txtdf.Text = Str(materiallist(valsub).df)
                        txtthermal.Text = Str(materiallist(valsub).thermalcond)
                        For s3 = 0 To materiallist(valsub).thickness.Length - 1
                            If materiallist(valsub).thickness(s3) <> 0 Then
                                ' Stored thicknesses are used unchanged for English units and
                                ' converted for metric, so materiallist holds them in inches: 0.02
                                ' in becomes 0.508 mm.
                                If optenglish.Checked = True Then
                                    cbosubstratethickness.Items.Add(Str(materiallist(valsub).thickness(s3)))
                                    ' The composite combos get the substrate's thicknesses here
                                    ' without being cleared first; the loops below clear and
                                    ' refill them only when a composite name matches.
                                    cbocompositethk1.Items.Add(Str(materiallist(valsub).thickness(s3)))
                                    cbocompositethk3.Items.Add(Str(materiallist(valsub).thickness(s3)))
                                Else
                                    datv = materiallist(valsub).thickness(s3) / 39.37 * 1000
                                    cbosubstratethickness.Items.Add(displaystring(datv, 5))
                                    cbocompositethk1.Items.Add(displaystring(datv, 5))
                                    cbocompositethk3.Items.Add(displaystring(datv, 5))
                                End If
                            End If
                        Next
                        ' The first listed thickness becomes the provisional selection. If the
                        ' material has no nonzero thickness the list is empty, Items(0) throws,
                        ' and the Catch shows its message.
                        cbosubstratethickness.Text = cbosubstratethickness.Items(0)
                        Exit For
                    End If
                ElseIf txtmaterial.Text = "Unknown" Then
                    If optenglish.Checked Then
                        cbosubstratethickness.Text = Str(valcon * 39.37 / 1000)

                    Else
                        cbosubstratethickness.Text = Str(valcon / 39.37 * 1000)
                    End If
                End If
            Next
            ' The first composite layer follows the same pattern: a matching name clears and
            ' refills its thickness list and shows that material's Dk and Df. There is no Exit
            ' For, so a later entry with the same name refills the list again and the last match
            ' wins.
            For valleng = 0 To materiallist.Length - 1
                If materiallist(valleng) Is Nothing = False Then
                    If cbocomposite1.Text = materiallist(valleng).name Then
                        cbocompositethk1.Items.Clear()
                        cbocompositethk1.Text = ""
                        txtcompositedk1.Text = Str(materiallist(valleng).dk)
                        txtcompositedf1.Text = Str(materiallist(valleng).df)
                        For s3 = 0 To materiallist(valleng).thickness.Length - 1
                            If materiallist(valleng).thickness(s3) <> 0 Then
                                If optenglish.Checked Then
                                    cbocompositethk1.Items.Add(Str(materiallist(valleng).thickness(s3)))
                                Else
                                    datv = materiallist(valleng).thickness(s3) / 39.37 * 1000
                                    cbocompositethk1.Items.Add(displaystring(datv, 5))
                                End If
                            End If
                        Next
                    End If
                End If
            Next

            ' Selects the first entry of whatever list is now in place, whether refilled here or
            ' left over from the substrate loop; an empty list throws into the Catch.
            cbocompositethk1.Text = cbocompositethk1.Items(0)
            ' The third composite layer follows the same rules as the first.
            For valend = 0 To materiallist.Length - 1
                If materiallist(valend) Is Nothing = False Then
                    If cbocomposite3.Text = materiallist(valend).name Then
                        cbocompositethk3.Items.Clear()
                        cbocompositethk3.Text = ""
                        txtcompositedk3.Text = Str(materiallist(valend).dk)
                        txtcompositedf3.Text = Str(materiallist(valend).df)
                        For s3 = 0 To materiallist(valend).thickness.Length - 1
                            If materiallist(valend).thickness(s3) <> 0 Then
                                If optenglish.Checked Then
                                    cbocompositethk3.Items.Add(Str(materiallist(valend).thickness(s3)))
                                Else
                                    datv = materiallist(valend).thickness(s3) / 39.37 * 1000
                                    cbocompositethk3.Items.Add(displaystring(datv, 5))
                                End If
                            End If
                        Next
                    End If
                End If
            Next

            cbocompositethk3.Text = cbocompositethk3.Items(0)

            ' Each foil weight maps to a fixed thickness in inches or microns. The metric text is
            ' the inch value times 25400: 0.0006 × 25400 = 15.24 and 0.0013 × 25400 = 33.02. A
            ' foil name outside these cases leaves txtcopper as it was.
            Select Case cbocopper.Text
                Case "1/4oz ED"
                    If optenglish.Checked Then
                        txtcopper.Text = "0.00035"
                    Else
                        txtcopper.Text = "8.89"
                    End If
                Case "3/8oz ED"
                    ' Here the inch value is written first and replaced by the micron value in
                    ' metric mode, which gives the same result as the If/Else used by the other
                    ' cases: 0.000525 × 25400 = 13.335, shown as 13.34.
                    txtcopper.Text = "0.000525"
                    If optenglish.Checked = False Then txtcopper.Text = "13.34"
                Case "1/2oz ED"
                    If txtmaterial.Text = "RO4350" Or txtmaterial.Text = "RO4003" Then
                        If optenglish.Checked Then
                            txtcopper.Text = "0.0006"
                        Else
                            txtcopper.Text = "15.24"
                        End If
                    ElseIf txtmaterial.Text = "UltraLam 3850" Then
                        If optenglish.Checked Then
                            txtcopper.Text = "0.0006"
                        Else
                            txtcopper.Text = "15.24"
                        End If
                    Else
                        If optenglish.Checked Then
                            txtcopper.Text = "0.0006"
                        Else
                            txtcopper.Text = "15.24"
                        End If

                    End If
                Case "1oz ED"
                    If txtmaterial.Text = "RO4350" Or txtmaterial.Text = "RO4003" Then
                        If optenglish.Checked Then
                            txtcopper.Text = "0.0013"
                        Else
                            txtcopper.Text = "33.02"
                        End If
                    Else
                        If optenglish.Checked Then
                            txtcopper.Text = "0.0013"
                        Else
                            txtcopper.Text = "33.02"
                        End If

                    End If
                Case "2oz ED"
                    If txtmaterial.Text = "RO4350" Or txtmaterial.Text = "RO4003" Then
                        If optenglish.Checked Then
                            txtcopper.Text = "0.0026"
                        Else
                            txtcopper.Text = "66.04"
                        End If
                    Else
                        If optenglish.Checked Then
                            txtcopper.Text = "0.0026"
                        Else
                            txtcopper.Text = "66.04"
                        End If

                    End If
                Case "1/2oz RLD"
                    If optenglish.Checked Then
                        txtcopper.Text = "0.0006"
                    Else
                        txtcopper.Text = "15.24"
                    End If
                Case "1oz RLD"
                    If optenglish.Checked Then
                        txtcopper.Text = "0.0013"
                    Else
                        txtcopper.Text = "33.02"
                    End If
                Case "2oz RLD"
                    If optenglish.Checked Then
                        txtcopper.Text = "0.0026"
                    Else
                        txtcopper.Text = "66.04"
                    End If


            End Select
            ' The roughness is read from the material at materialindex, using the copper combo's
            ' selected position, so that roughness array is indexed in the combo's item order. A
            ' SelectedIndex of -1 throws into the Catch.
            rms = materiallist(materialindex).roughness(cbocopper.SelectedIndex)

            ' For a listed material, the copper choice goes back to the first entry. For
            ' "Unknown", the values read before the switch are rescaled, and they overwrite what
            ' the Select Case above just wrote to txtcopper. Copper is in inches or micrometres.
            If txtmaterial.Text <> "Unknown" Then
                cbocopper.DroppedDown = True
                cbocopper.Text = cbocopper.Items(0)
                cbocopper.DroppedDown = False
            Else
                If optenglish.Checked Then
                    ' Copper is scaled by 39.37/10^6 because it is in microns in metric mode: 25.4
                    ' µm gives 0.001 in. The substrate uses the millimetre factor, so 1.524 mm
                    ' gives 0.06 in.
                    datv = copp * 39.37 / 1000000
                    txtcopper.Text = displaystring(datv, 7)
                    datv = valcon * 39.37 / 1000
                    cbosubstratethickness.Text = displaystring(datv, 5)
                Else
                    ' The inverse: 0.001 in × 10^6 / 39.37 = 25.4 µm.
                    datv = copp / 39.37 * 1000000
                    txtcopper.Text = displaystring(datv, 5)
                    datv = valcon / 39.37 * 1000
                    cbosubstratethickness.Text = displaystring(datv, 5)
                End If
            End If

            ' Walks the list to the first entry not below tempythirds, then keeps that entry or
            ' the one before it, whichever is closer; a tie goes to the earlier one. With entries
            ' 0.1, 0.2, 0.3 and tempythirds 0.18, the walk stops at 0.2, and 0.02 beats 0.08, so
            ' 0.2 is chosen. This gives the nearest value only for an ascending list. If every
            ' entry is smaller, the last entry stays selected, because each pass writes Text
            ' before testing.
            For s3 = 0 To cbosubstratethickness.Items.Count - 1
                cbosubstratethickness.Text = cbosubstratethickness.Items(s3)
                If Not (Double.Parse(cbosubstratethickness.Text) < tempythirds) Then
                    If s3 <> 0 Then
                        ' calc1 and calc2 are form-level fields, so this overwrites whatever they
                        ' held.
                        calc1 = Double.Parse(cbosubstratethickness.Items(s3))
                        calc2 = Double.Parse(cbosubstratethickness.Items(s3 - 1))
                        If Abs(calc1 - tempythirds) < Abs(calc2 - tempythirds) Then
                            cbosubstratethickness.Text = cbosubstratethickness.Items(s3)
                        Else
                            cbosubstratethickness.Text = cbosubstratethickness.Items(s3 - 1)
                        End If
                    Else
                        cbosubstratethickness.Text = cbosubstratethickness.Items(0)
                    End If
                    Exit For
                End If
            Next


        Catch ex As Exception
            MessageBox.Show("An Error occured.  Make sure only numbers and decimals were entered, where appropriate. " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Every listed choice except "None" enables the two range boxes and sets graphs; "None"
    ''' disables them and clears the flag. The same two boxes hold either a frequency range in GHz
    ''' or a power range in watts, and the labels follow the choice. Text that matches no case
    ''' changes nothing.
    ''' </summary>
    Private Sub cbographs_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbographs.SelectedIndexChanged
        Try
            Select Case (cbographs.Text)
                Case "None"
                    txtlowerfreq.Enabled = False
                    txtupperfreq.Enabled = False
                    graphs = False
                Case "Table, Loss vs. Freq"
                    txtlowerfreq.Enabled = True
                    txtupperfreq.Enabled = True
                    graphs = True
                    Label17.Text = "Freq. Range"
                    Label11.Text = "GHz"
                Case "File, Loss vs. Freq"
                    txtlowerfreq.Enabled = True
                    txtupperfreq.Enabled = True
                    graphs = True
                    Label17.Text = "Freq. Range"
                    Label11.Text = "GHz"
                Case "Table, Temp vs Power"
                    txtlowerfreq.Enabled = True
                    txtupperfreq.Enabled = True
                    graphs = True
                    Label17.Text = "Power Range"
                    Label11.Text = "Watt"
                Case "File, Temp vs Power"
                    txtlowerfreq.Enabled = True
                    txtupperfreq.Enabled = True
                    graphs = True
                    Label17.Text = "Power Range"
                    Label11.Text = "Watt"
            End Select

        Catch ex As Exception
            MessageBox.Show("An Error occured.  " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Only shows the options group; the settings take effect when OK is pressed, and Cancel just
    ''' hides the group again.
    ''' </summary>
    Private Sub cmdoptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdoptions.Click
        grpoptions.Visible = True
    End Sub
    ''' <summary>
    ''' Copies each check box into its form-level flag, shows the rms roughness, reloads materials
    ''' under the chosen competitive-materials setting, then hides the group. Turning on adjustdk
    ''' recomputes nothing here; the message asks the user to reselect a thickness so the Dk is
    ''' refreshed.
    ''' </summary>
    Private Sub cmdoptionsok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdoptionsok.Click
        If chkadjustdk.Checked = True Then
            adjustdk = True
            MessageBox.Show("Please re-select the substrate thickness of the current material to refresh the Dk value for that thickness", "Options", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            adjustdk = False
        End If
        If chkradiationloss.Checked = True Then
            radiationloss = True
        Else
            radiationloss = False
        End If
        ' Checking the extended palette shows TabControl1, but unchecking it does not hide it
        ' here; Button17 hides it.
        If chkextendedmodelingpalette.Checked = True Then
            TabControl1.Visible = True
            TabControl1.Focus()


        End If
        txtroughness.Text = Str(rms)


        '-------------------------
        '   Read Materials from options menu
        '-------------------------

        Dim val As Integer
        Dim val2 As Integer
        ' Both branches reload the material list the same way. They differ only in the
        ' competitivematerials flag, which is set before readarrayfile is called. The composite
        ' lists are refilled with it, so each name is listed once.
        cbocomposite1.Items.Clear()
        cbocomposite3.Items.Clear()
        If chkcompetitivematerials.Checked = True Then
            lsvmaterial.Items.Clear()
            competitivematerials = True
            readarrayfile()
            If materiallist Is Nothing = False Then
                For val = 0 To materiallist.Length - 1
                    If Not materiallist(val) Is Nothing Then
                        ' Each non-Nothing material becomes one list row: its name, then Dk, Df,
                        ' tcdk and thermal conductivity as subitems in that column order. Its
                        ' tooltip joins the description, moisture, CTE and UL rating with lfcr.
                        ' Nothing slots are skipped both in the list and in the composite combos.
                        listinfo = New ListViewItem()
                        listinfo.Text = materiallist(val).name
                        listinfo.SubItems.Add(materiallist(val).dk)
                        listinfo.SubItems.Add(materiallist(val).df)
                        listinfo.SubItems.Add(materiallist(val).tcdk)
                        listinfo.SubItems.Add(materiallist(val).thermalcond)
                        tempstring = materiallist(val).desc & lfcr
                        tempstring = tempstring & "Moisture absorption = " & Str(materiallist(val).moisture) & " %" & lfcr
                        tempstring = tempstring & "Coefficient of Thermal Expansion = " & Str(materiallist(val).cte) & " ppm/C in Z-axiz" & lfcr
                        tempstring = tempstring & "UL Flame rating  = " & materiallist(val).ul
                        listinfo.ToolTipText = tempstring
                        lsvmaterial.Items.Add(listinfo)
                        cbocomposite1.Items.Add(materiallist(val).name)
                        cbocomposite3.Items.Add(materiallist(val).name)
                    End If
                Next val
            End If
        Else
            lsvmaterial.Items.Clear()
            competitivematerials = False
            readarrayfile()
            If materiallist Is Nothing = False Then
                For val2 = 0 To materiallist.Length - 1
                    If Not materiallist(val2) Is Nothing Then

                        listinfo = New ListViewItem()
                        listinfo.Text = materiallist(val2).name
                        listinfo.SubItems.Add(materiallist(val2).dk)
                        listinfo.SubItems.Add(materiallist(val2).df)
                        listinfo.SubItems.Add(materiallist(val2).tcdk)
                        listinfo.SubItems.Add(materiallist(val2).thermalcond)
                        tempstring = materiallist(val2).desc & lfcr
                        tempstring = tempstring & "Moisture absorption = " & Str(materiallist(val2).moisture) & " %" & lfcr
                        tempstring = tempstring & "Coefficient of Thermal Expansion = " & Str(materiallist(val2).cte) & " ppm/C in Z-axiz" & lfcr
                        tempstring = tempstring & "UL Flame rating  = " & materiallist(val2).ul
                        listinfo.ToolTipText = tempstring
                        lsvmaterial.Items.Add(listinfo)
                        cbocomposite1.Items.Add(materiallist(val2).name)
                        cbocomposite3.Items.Add(materiallist(val2).name)
                    End If
                Next val2
            End If
        End If
        grpoptions.Visible = False
    End Sub
    Private Sub cmdoptionscancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdoptionscancel.Click
        grpoptions.Visible = False
    End Sub
    ''' <summary>
    ''' Sets sigma to the metal's conductivity as mantissa × 10^7 and shows only the mantissa in
    ''' both conductivity boxes; Copper gives sigma = 5.813e7 and the text 5.813. All three metal
    ''' labels take the chosen name. A typed name that matches no case leaves sigma, the boxes and
    ''' the labels unchanged.
    ''' </summary>
    Private Sub cboconductortype_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboconductortype.SelectedIndexChanged
        Try
            Select Case cboconductortype.Text
                Case "Copper"
                    sigma = 5.813 * 10 ^ 7
                    txtconductivity.Text = "5.813"
                    txtconductivitymain.Text = "5.813"
                    lblcopper1.Text = "Copper"
                    lblcopper2.Text = "Copper"
                    lblcopper3.Text = "Copper"
                Case "Silver"
                    sigma = 6.301 * 10 ^ 7
                    txtconductivity.Text = "6.301"
                    txtconductivitymain.Text = "6.301"
                    lblcopper1.Text = "Silver"
                    lblcopper2.Text = "Silver"
                    lblcopper3.Text = "Silver"
                Case "Gold"
                    sigma = 4.52 * 10 ^ 7
                    txtconductivity.Text = "4.520"
                    txtconductivitymain.Text = "4.52"
                    lblcopper1.Text = "Gold"
                    lblcopper2.Text = "Gold"
                    lblcopper3.Text = "Gold"
                Case "Nickel"
                    sigma = 1.5 * 10 ^ 7
                    txtconductivity.Text = "1.500"
                    txtconductivitymain.Text = "1.500"
                    lblcopper1.Text = "Nickel"
                    lblcopper2.Text = "Nickel"
                    lblcopper3.Text = "Nickel"
                Case "Aluminum"
                    sigma = 3.5 * 10 ^ 7
                    txtconductivity.Text = "3.500"
                    txtconductivitymain.Text = "3.500"
                    lblcopper1.Text = "Aluminum"
                    lblcopper2.Text = "Aluminum"
                    lblcopper3.Text = "Aluminum"
                Case "Brass"
                    sigma = 2.56 * 10 ^ 7
                    txtconductivity.Text = "2.560"
                    txtconductivitymain.Text = "2.560"
                    lblcopper1.Text = "Brass"
                    lblcopper2.Text = "Brass"
                    lblcopper3.Text = "Brass"
                Case "Solder"
                    sigma = 0.7 * 10 ^ 7
                    txtconductivity.Text = "0.700"
                    txtconductivitymain.Text = "0.700"
                    lblcopper1.Text = "Solder"
                    lblcopper2.Text = "Solder"
                    lblcopper3.Text = "Solder"
                Case "Tin"
                    sigma = 0.87 * 10 ^ 7
                    txtconductivity.Text = "0.870"
                    txtconductivitymain.Text = "0.870"
                    lblcopper1.Text = "Tin"
                    lblcopper2.Text = "Tin"
                    lblcopper3.Text = "Tin"
            End Select
        Catch ex As Exception
            MessageBox.Show("An Error occured.  You can not type in your own conductor type name. " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Makes cmdoptions visible only when txtlength holds exactly that text; any other value leaves
    ''' the button as it is.
    ''' </summary>
    Private Sub Label67_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtlength.Text = "2010" Then
            cmdoptions.Visible = True
        End If
    End Sub
#End Region
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        TabControl1.Visible = False
    End Sub
    ''' <summary>
    ''' Calls stripedgecoupledalt with the fixed value 1, held in a local.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim m As Double = 1


        stripedgecoupledalt(m)
    End Sub
    ''' <summary>
    ''' Takes the Dk guess and the frequency as parameters, but reads conductor thickness, substrate
    ''' thickness d, conductor width and Df from the form's boxes, overwriting the form-level d and
    ''' df. It normalises thickness and width by d, applies a thickness correction to the width, and
    ''' passes the results with dkguess through Z01java, Eejava and KandJmodelPjava. It returns
    ''' ShortenLength and stores rho3 in the form-level Z. On any exception it shows a message and
    ''' returns 0, the default of its unassigned result.
    ''' </summary>
    Public Function microstripmwijavasynthesisphaselengthdkcalc(ByVal dkguess As Double, ByVal freqphase As Double) As Double
        Try
            Dim copperthk, dkeff, dkeff2, dkeff3, K, condwithnor As Double
            copperthk = Double.Parse(txtphaselengthcopperthk.Text)
            d = Double.Parse(txtphaselengththk.Text)
            condwithnor = Double.Parse(txtphaselengthcondwidth.Text)
            df = Double.Parse(txtdf.Text)
            Dim width1, normalfreq, L1 As Double
            ' The frequency is divided by 10^9, so 2.5e9 becomes 2.5. L1 is 25.4 × d, and the
            ' product normalfreq × L1 is what reaches KandJmodelPjava.
            normalfreq = freqphase / 10 ^ 9
            dkeff = dkguess
            ' Dividing by d turns thickness and width into ratios to the substrate thickness: a
            ' width of 0.02 over d = 0.01 gives width1 = 2. A d of 0 gives infinities or NaN, not
            ' an exception.
            copperthk = copperthk / d
            width1 = condwithnor / d
            L1 = 25.4 * d
            ' A zero or negative thickness skips the correction, so dkeff2 is the bare width
            ' ratio; this also keeps the other branch from dividing by a zero copperthk.
            If copperthk <= 0 Then
                dkeff2 = width1
            Else
                dkeff2 = width1 + (copperthk / pi) * Log(1 + (10.87312731383618 / copperthk) * Tanh(Sqrt(6.517 * width1)) ^ 2)
            End If
            ' dkeff3 blends the corrected and bare widths through the sech term. At dkeff = 1,
            ' 1/Cosh(0) = 1 and dkeff3 = dkeff2; as dkeff grows the term falls toward 0 and dkeff3
            ' approaches the midpoint of width1 and dkeff2. A dkguess below 1 makes Sqrt return
            ' NaN, which carries through to the result.
            dkeff3 = width1 + (1 + (1 / Cosh(Sqrt(dkeff - 1)))) * (dkeff2 - width1) / 2
            Dim Z01, Ee1 As Double
            Z01 = Z01java(dkeff3)
            Ee1 = Eejava(dkeff3, dkeff)

            Dim ZL1, rho3 As Double
            Dim ShortenLength, MicroStrip As Double
            ZL1 = Z01 / Sqrt(Ee1)

            ' MicroStrip scales Ee1 by the squared ratio of Z01java at the corrected width to
            ' Z01java at the blended width.
            MicroStrip = Ee1 * (Z01java(dkeff2) / Z01) ^ 2
            K = KandJmodelPjava(normalfreq * L1, width1, dkeff, 1, 1)
            ' ShortenLength moves from MicroStrip toward dkguess as K grows: K = 0 gives
            ' MicroStrip, and K = 1 gives the average, so dkguess 3.5 and MicroStrip 2.7 give 3.5
            ' − 0.8/2 = 3.1.
            ShortenLength = dkeff - (dkeff - MicroStrip) / (1 + K)
            ' rho3 rescales ZL1 by the square root of MicroStrip over ShortenLength and by
            ' (ShortenLength − 1)/(MicroStrip − 1); a MicroStrip of exactly 1 divides by zero and
            ' yields an infinity or NaN.
            rho3 = ZL1 * Sqrt(MicroStrip / ShortenLength) * (ShortenLength - 1) / (MicroStrip - 1)
            Z = rho3
            microstripmwijavasynthesisphaselengthdkcalc = ShortenLength

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " & ex.Message)
        End Try
    End Function
End Class
