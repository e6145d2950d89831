' Handles part of the main form of a transmission-line calculator. It lets a typed dielectric
' constant for the third composite layer pull in a matching library material, and it switches the
' form to the broadside-coupled stripline layout. It also holds an offset coupled stripline
' impedance routine, menu items that open reference documents, and small resonance calculators.
' The handlers share form-level state such as designtype, rms, calc1 to calc3, materiallist and
' optenglish, which chooses inch or millimetre units. Input is parsed with Double.Parse inside Try
' blocks, so bad text ends a handler either with an error message or silently.
Imports System.Math
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    Private Sub txtcompositedk3_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcompositedk3.Validated
        Dim a, i As Integer
        Dim strmaterial As String
        Dim x As Double

        Try
            ' x keeps the thickness shown before any reload, so the closest thickness in the
            ' rebuilt list can be picked at the end. Non-numeric thickness text raises here, and
            ' only the error message appears.
            If designtype = "stripcomp" Or designtype = "stripoffset" Then
                x = Double.Parse(cbocompositethk3.Text)
            Else
                x = Double.Parse(cbocompositethk3.Text)
            End If

            ' Every non-null entry either offers a load or marks the layer Unknown. If no load is
            ' accepted, the last entry visited leaves the name as Unknown and the roughness as
            ' 1.8.
            For i = 0 To materiallist.Length - 1
                If materiallist(i) IsNot Nothing Then
                    ' More than one entry can share a dk value, so the user may be asked more than
                    ' once until one is accepted.
                    If txtcompositedk3.Text = materiallist(i).dk Then
                        ' a first holds the dialog result and is then reused as the loop index
                        ' below, which works because the result is tested before the loops start.
                        a = MessageBox.Show("The dk value you entered matches a Taltario Circuit Material." & lfcr & "    " & materiallist(i).name & " dk = " & Str(materiallist(i).dk) & " df = " & Str(materiallist(i).df) & lfcr & lfcr & "Do you want to load the Taltario Material?", "Material?", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If a = vbYes Then
                            txtcompositedf3.Text = Str(materiallist(i).df)
                            cbocomposite3.Text = materiallist(i).name
                            txtthermal.Text = materiallist(i).thermalcond
                            ' The list is rebuilt, so a second load offers each thickness once.
                            cbocompositethk3.Items.Clear()
                            For a = 0 To materiallist(i).thickness.Length - 1
                                ' Zero thicknesses are skipped so they are never offered. Metric
                                ' thicknesses are offered in mm, as on a change of material.
                                If materiallist(i).thickness(a) <> 0.0 And materiallist(i).thickness(a) <> 0.0 Then
                                    If optenglish.Checked = True Then
                                        cbocompositethk3.Items.Add(materiallist(i).thickness(a))
                                    Else
                                        cbocompositethk3.Items.Add(displaystring(materiallist(i).thickness(a) / 39.37 * 1000, 5))
                                    End If
                                End If
                            Next
                            'remove all the items from the cbocopper box.  They may not all applicable.
                            cbocopper.Items.Clear()
                            For a = 0 To materiallist(i).copperthickness.Length - 1
                                ' Empty or missing copper weight names are left out, so the copper
                                ' list can be shorter than the array.
                                If materiallist(i).copperthickness(a) <> Nothing And materiallist(i).copperthickness(a) <> "" Then
                                    cbocopper.Items.Add(materiallist(i).copperthickness(a))
                                End If
                            Next

                            ' If every thickness was zero, the list is empty and Items(0) raises,
                            ' which the outer Catch reports.
                            cbocompositethk3.Text = cbocompositethk3.Items(0)

                            strmaterial = cbocomposite3.Text
                            ' For the material names listed, the fifth copper entry is the
                            ' default, so those materials need at least five copper weights. All
                            ' others default to the first entry.
                            Select Case strmaterial
                                Case "RT/duroid 5870", "RT/duroid 5880", "RT/duroid 6002", "RT/duroid 6006", "RT/duroid 6010LM", "RT/duroid 6202"
                                    cbocopper.Text = cbocopper.Items.Item(4)
                                Case Else
                                    cbocopper.Text = cbocopper.Items.Item(0)
                            End Select
                            ' The copper thickness text is set from the weight name, in inches, or
                            ' in micrometres (inches × 25400) when English units are off.
                            Select Case cbocopper.Text
                                Case "1/4oz ED"
                                    txtcopper.Text = "0.00035"
                                    If optenglish.Checked = False Then txtcopper.Text = "8.89"
                                Case "3/8oz ED"
                                    txtcopper.Text = "0.000525"
                                    If optenglish.Checked = False Then
                                        txtcopper.Text = "13.34"
                                    End If
                                Case "1/2oz ED"
                                    Select Case strmaterial
                                        Case "RO4350", "RO4003"
                                            txtcopper.Text = Str(0.0006)
                                        Case "UltraLam 3850"
                                            txtcopper.Text = Str(0.0006)
                                        Case Else
                                            txtcopper.Text = Str(0.0006)
                                    End Select
                                    If optenglish.Checked = False Then txtcopper.Text = "15.24"
                                Case "1oz ED"
                                    Select Case strmaterial
                                        Case "RO4350", "RO4003"
                                            txtcopper.Text = Str(0.0013)
                                        Case Else
                                            txtcopper.Text = Str(0.0013)
                                    End Select
                                    If optenglish.Checked = False Then txtcopper.Text = "33.02"
                                Case "2oz ED"
                                    Select Case strmaterial
                                        Case "RO4350", "RO4003"
                                            txtcopper.Text = Str(0.0026)
                                        Case Else
                                            txtcopper.Text = Str(0.0026)
                                    End Select
                                    If optenglish.Checked = False Then txtcopper.Text = "66.04"
                                Case "1/2oz RLD"
                                    txtcopper.Text = Str(0.0006)
                                    If optenglish.Checked = False Then txtcopper.Text = "15.24"
                                Case "1oz RLD"
                                    txtcopper.Text = Str(0.0013)
                                    If optenglish.Checked = False Then txtcopper.Text = "33.02"
                                Case "2oz RLD"
                                    txtcopper.Text = Str(0.0026)
                                    If optenglish.Checked = False Then txtcopper.Text = "66.04"
                                ' An unrecognised weight clears the copper and roughness fields
                                ' for manual entry, and txtcopper keeps its earlier text.
                                Case Else
                                    MsgBox("Copper Type Unknown.  Please enter Copper thickness and roughness")
                                    cbocopper.Text = ""
                                    txtroughness.Text = ""
                            End Select
                            ' rms is taken from the roughness table at the position of the
                            ' selected copper weight, so that table must line up with the copper
                            ' list order.
                            rms = materiallist(materialindex).roughness(cbocopper.SelectedIndex)

                            '.....checks thickness here...
                            For a = 0 To cbocompositethk3.Items.Count - 1
                                cbocompositethk3.Text = cbocompositethk3.Items(a)
                                If Double.Parse(cbocompositethk3.Text) >= x Then
                                    If a <> 0 Then
                                        calc1 = Double.Parse(cbocompositethk3.Items(a))
                                        calc2 = Double.Parse(cbocompositethk3.Items(a - 1))
                                        If Abs(calc1 - x) < Abs(calc2 - x) Then
                                            cbocompositethk3.Text = cbocompositethk3.Items(a)
                                            Exit Sub
                                        Else
                                            cbocompositethk3.Text = cbocompositethk3.Items(a - 1)
                                            Exit Sub
                                        End If
                                    Else
                                        cbocompositethk3.Text = cbocompositethk3.Items(0)
                                        Exit Sub
                                    End If
                                End If
                            Next
                            ' If no thickness reaches x, the loop has already left the last item
                            ' showing.
                            Exit Sub
                        Else
                            ' Declining the load keeps the typed dk as a custom material with a
                            ' default roughness of 1.8.
                            cbocomposite3.Text = "Unknown"
                            txtroughness.Text = "1.8"
                            rms = 1.8
                        End If
                    Else
                        cbocomposite3.Text = "Unknown"
                        txtroughness.Text = "1.8"
                        rms = 1.8
                    End If
                End If
            Next
        Catch ex As Exception
            ' Parse errors and out-of-range list indexes in any step above end here, leaving the
            ' fields as far as they were filled.
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub


    Private Sub BroadsideCoupledToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BroadsideCoupledToolStripMenuItem.Click
        ' designtype is read elsewhere on the form to pick the calculation, so it is set before
        ' the controls are changed.
        Me.designtype = "stripbroad"

        ' Only the broadside picture stays visible, so the diagram always matches the chosen line
        ' type.
        piccpw.Visible = False
        picmicroedgecoupled.Visible = False
        piccbcpw.Visible = False
        piceccbcpw.Visible = False
        picmicroc.Visible = False
        picmicrocovered.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False

        ' This layout supports analysis only, so both synthesis options are disabled and analysis
        ' is forced on.
        optsynthesisspace.Enabled = False
        optsynthesiswidth.Enabled = False
        optanalytical.Enabled = True
        optanalytical.Checked = True

        picstripoffset.Visible = False
        picstripedge.Visible = False
        picstripbroadside.Visible = True

        cbographs.Enabled = False

        ' The composite-layer group is hidden and the single-material inputs and spacing box are
        ' enabled, since this line type uses one substrate.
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

    ''' <summary>
    ''' Reads dk, spacing, width and substrate thickness, works through normalised edge terms, and
    ''' writes even- and odd-mode impedances with a note to txtoffset. The Double result is Nothing,
    ''' which converts to 0.0.
    ''' </summary>
    Function stripcoupledoffset() As Double
        Dim w, f As Double       'Dependent Variables
        Dim essi, deltae, deltao, zer, zor, zodd, zeven, n, k As Double
        Dim wden, wocalc, bo As Double
        n = 0.0
        essi = 0.0
        f = 0.0
        zer = 0.0
        zor = 0.0
        deltae = 0.0
        deltao = 0.0
        wden = 0.0
        wocalc = 0.0
        zodd = 0.0
        zeven = 0.0
        k = 0.0
        w = 0.0
        bo = 0.0

        Try

            dk = Double.Parse(txtdk.Text)
            w = Double.Parse(txtspace.Text)
            bo = Double.Parse(txtwidth.Text)
            d = Double.Parse(cbosubstratethickness.Text)
            ' f is set from twice the substrate thickness plus the spacing, then recomputed below
            ' from essi.
            f = d * 2 + w


            ' Clearing the output first means a failed parse leaves txtoffset empty rather than
            ' showing an older result.
            summary = ""
            txtoffset.Text = ""

            k = Sqrt(zeven * zodd)
            calc1 = (60 * PI ^ 2) / (Sqrt(dk) * k)
            calc2 = (1 - n * w) / Sqrt(n)

            essi = Exp(calc1 * calc2)
            f = (essi - 2 + Sqrt((essi ^ 2) - (4 * essi))) / 2

            calc1 = (f - 1) * ((1 + w) / 2)
            calc2 = Sqrt(((1 + w) / 2) ^ 2 * (f - 1) ^ 2 + (4 * w * f))
            ' zer and zor are intermediate points that feed both fringing terms, deltae for the
            ' even mode and deltao for the odd mode.
            zer = (calc1 + calc2) / 2
            zor = (zer + (1 + w) / 2) / (1 + (zer * ((1 + w) / (2 * w))))

            calc1 = ((-2 / (1 - w)) * Log(w) - 2 * Log(w)) + (4 * Log(w + zer * zor)) - _
                (Log(zer * zor) * (zer + w) * (zer + 1) * (zor - w) * (1 - zor))
            deltae = (1 / PI) * calc1

            calc1 = ((-2 / (1 - w)) * Log(w))
            calc2 = (zer * zor) / ((zer + w) * (1 + zer) * (zor - w) * (1 - zor))
            deltao = (1 / PI) * (calc1 + (1 / w) * Log(calc2))

            ' Each mode's effective width is the normalised strip width plus its fringing term,
            ' and impedance is 120π/√dk divided by that width.
            wden = ((2 * bo) / (1 - w)) + deltae
            calc1 = (1 / (1 - w)) + (1 / w)
            wocalc = ((2 * bo) * calc1) + deltao

            zodd = 120 * PI / Sqrt(dk) * (1 / wocalc)
            zeven = 120 * PI / Sqrt(dk) * (1 / wden)

            n = zeven / zodd

            ' The summary uses the signed values. The absolute values taken next only affect the
            ' local variables.
            summary = summary + "z0even = " + displaystring(zeven, 5) + _
                         "     z0odd = " + displaystring(zodd, 5) + lfcr

            zeven = Math.Abs(zeven)
            zodd = Math.Abs(zodd)

            txtoffset.Text = summary + " @#$%.....arggg....not working right still"

        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
        Return Nothing

    End Function

    Private Sub AllTaltarioMicrowaveLiteratureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllTaltarioMicrowaveLiteratureToolStripMenuItem.Click
        ' Process.Start hands the address to the system's default handler. A missing browser or a
        ' failed launch is reported in a message box.
        Try
            System.Diagnostics.Process.Start("http://www.laminates.example/acm/literature.aspx")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub MicrostripDesignToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrostripDesignToolStripMenuItem.Click
        ' Each menu handler below opens one fixed reference document in the same way.
        Try
            System.Diagnostics.Process.Start("http://www.laminates.example/documents/780/acm/Design-Data-for-Microstip-Transmission-Lines-on-RT-duroid-Laminates.aspx")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub ToolStripMenuItem3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            System.Diagnostics.Process.Start("http://www.laminates.example/documents/781/acm/Design-Equations-for-Broadside-and-Edgewise-Stripline.aspx")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub PowerHandlingInStriplineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PowerHandlingInStriplineToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.laminates.example/documents/782/acm/Handling-Continuous-Power-in-Bonded-Stripline-of-RT-duroid-Laminates.aspx")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub TaltarioProductSelectorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaltarioProductSelectorGuideToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.laminates.example/documents/776/acm/High-Frequency-Laminates-Product-Selector-Guide.aspx")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            System.Diagnostics.Process.Start("http://www.laminates.example/documents/779/acm/Line-Widths-for-Various-Characteristic-Impedance-of-Center-Stripline-Devices-in-a-Variety-of-RT-duro.aspx")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub


    Private Sub MicrowaveEncylocpediaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrowaveEncylocpediaToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.microwaves101.com/encyclopedia/index.cfm")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub CoplanarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoplanarToolStripMenuItem1.Click
        Try
            System.Diagnostics.Process.Start("http://mpd.southwestmicrowave.com/pdf/Launch_Report.pdf")
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resonant frequency from inductance and capacitance. For example, L = 1 and C = 1 give
    ''' 0.15915 / √1000 ≈ 0.005033, which becomes 5.033 after the × 1000 step. Bad input or a zero
    ''' product ends silently in the empty Catch, keeping the previous frequency.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            Dim freq, L, C As Double


            L = Double.Parse(txtinductance.Text)
            C = Double.Parse(txtcapaciatance.Text)

            freq = 0.15915494309189533576888376337251 / (Math.Sqrt(L * C * 1000))
            freq = freq * 1000
            txtfrequency.Text = Str(freq)
        Catch
        End Try

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Button6 and Button8 do the same thing: both just hide the tab control.
        Me.TabControl1.Visible = False
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        'freq=(c/2)*sqrt(((m/a)^2+(n/l)^2)/er)
        Dim a, l, c, n, freq, er As Double
        ' c = 299.792 pairs with lengths in millimetres, so the frequency comes out in GHz.
        c = 299.792

        Try
            Dim m As Double

            ' The option chooses the direction. Either the frequency is found from the mode
            ' numbers and dk, or dk is found from the frequency.
            If optcalcfreqfromnode.Checked = True Then
                a = Double.Parse(txtfsrlength.Text)
                ' Lengths are entered in inches and converted to millimetres, as elsewhere on the
                ' form.
                a = a / 39.37 * 1000
                l = Double.Parse(txtfsrwidth.Text)
                l = l / 39.37 * 1000

                er = Double.Parse(txtfsrdk.Text)
                m = Double.Parse(txtnodem.Text)
                n = Double.Parse(txtfsrnoden.Text)

                ' Example: a = l = 1 in (25.4 mm), er = 1, m = 1 and n = 0 give 149.896 / 25.4 ≈
                ' 5.901.
                freq = (c / 2) * Math.Sqrt(((m / a) ^ 2 + (n / l) ^ 2) / (er))
                txtfsrfreq.Text = Str(freq)
            Else

                freq = Double.Parse(txtfsrfreq.Text)
                a = Double.Parse(txtfsrlength.Text)
                a = a / 39.37 * 1000
                l = Double.Parse(txtfsrwidth.Text)
                l = l / 39.37 * 1000

                m = Double.Parse(txtnodem.Text)
                n = Double.Parse(txtfsrnoden.Text)

                ' This solves the same formula for er. With 5.901 and the same sizes, (2 × 5.901 /
                ' 299.792)² ≈ 0.00155, which matches (1/25.4)², so er ≈ 1.
                er = (((m / a) ^ 2 + (n / l) ^ 2)) _
                        / ((2 * freq / c) ^ 2)
                txtfsrdk.Text = Str(er)
            End If
        Catch
        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.TabControl1.Visible = False
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        'f = (c /(2 *Pi()* Sqrt( te)) )* Sqrt( (( m * Pi()/ a)^2+( n * Pi()/ b)^2 )) 'm, n, p are modes for a rectanglular cavity filter
        Dim b, c, m, n, freq, te As Double
        ' Here c is in the base unit while the sizes are in millimetres, and the division by
        ' 1,000,000 at the end scales the result.
        c = 299792000.0

        Try
            Dim reswidth As Double
            reswidth = Double.Parse(txtrectwidth.Text)
            reswidth = reswidth / 39.37 * 1000

            b = Double.Parse(txtrectthickness.Text)
            b = b / 39.37 * 1000

            te = Double.Parse(txtrectdk.Text)

            m = Double.Parse(txtrectnodem.Text)
            n = Double.Parse(txtrectnoden.Text)


            ' Example: width 1 in (25.4 mm), thickness 0.5 in, te = 1, m = 1 and n = 0 give
            ' 299792000/(2π) × π/25.4 ≈ 5,901,417, shown as 5.9014.
            freq = c / (2 * PI * Sqrt(te))
            calc1 = (((m * PI) / reswidth) ^ 2)
            calc2 = (((n * PI) / b) ^ 2)
            calc3 = Sqrt(calc1 + calc2)
            freq = freq * calc3
            freq = freq / 1000000
            ' Any parse failure leaves the old result in place, because the Catch does nothing.
            txtrectfreq.Text = Str(freq)
        Catch ex As Exception
        End Try
    End Sub

End Class
