' Fills the dielectric constant, loss factor, thickness and copper boxes of a layered stripline
' stack when a layer material is picked, and computes the stack's impedance. Layers 1 and 3 look
' up their material in the form-level materiallist, while layer 2 uses a fixed name table. Layer 3
' also drives the copper list, txtcopper and materialindex. OffsetSLZ0 reads those boxes, converts
' metric input to inches, builds thickness-weighted composite dk and df, and calls Z0, Wn and CF
' to get the impedance before writing a summary to txtoutput. The boxes therefore have to hold
' numbers before OffsetSLZ0 runs, or Double.Parse throws and the error is shown in a message box.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

#Region "Shared"
#End Region

#Region "Composite cbo"

    ''' <summary>
    ''' Layer 2 takes its dk and df from this fixed table by exact name match, not from
    ''' materiallist, and never touches its thickness list. A name that is not listed leaves both
    ''' boxes as they were.
    ''' </summary>
    Private Sub cbocomposite2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocomposite2.SelectedIndexChanged

        Try

            Select Case cbocomposite2.Text
                Case "RO4450B 4.0mil"

                    txtcompositedk2.Text = "3.9"
                    txtcompositedf2.Text = "0.004"
                Case "RO4450B 3.6mil"

                    txtcompositedk2.Text = "3.70"
                    txtcompositedf2.Text = "0.004"
                Case "RO4450F"

                    txtcompositedk2.Text = "3.9"
                    txtcompositedf2.Text = "0.004"

                Case "RO4460"

                    txtcompositedk2.Text = "6.3"
                    txtcompositedf2.Text = "0.0045"

                Case "FEP"

                    txtcompositedk2.Text = "2.15"
                    txtcompositedf2.Text = "0.001"

                Case "3001"

                    txtcompositedk2.Text = "2.28"
                    txtcompositedf2.Text = "0.003"

                Case "Speedboard C"

                    txtcompositedk2.Text = "2.60"
                    txtcompositedf2.Text = "0.004"

                Case "FR4 prepreg"

                    txtcompositedk2.Text = "4.5"
                    txtcompositedf2.Text = "0.020"

                Case "LCP 3908"

                    txtcompositedk2.Text = "2.9"
                    txtcompositedf2.Text = "0.0025"

                Case "RO3003"

                    txtcompositedk2.Text = "3.0"
                    txtcompositedf2.Text = "0.001"

                Case "RO3006"

                    txtcompositedk2.Text = "6.5"
                    txtcompositedf2.Text = "0.0027"

                Case "RO3010"

                    txtcompositedk2.Text = "11.2"
                    txtcompositedf2.Text = "0.0023"

                Case "Theta"

                    ' These numbers are assigned directly, so Visual Basic converts them to text
                    ' in the current culture rather than using a quoted string.
                    txtcompositedk2.Text = 4
                    txtcompositedf2.Text = 0.008

            End Select


        Catch ex As Exception
            ' Errors are only reported, and the boxes keep whatever was set before the failure.
            MessageBox.Show("Error: " & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Copies the chosen material's dk and df from materiallist and rebuilds the thickness list in
    ''' the current units. It then reselects the thickness closest to the one shown before the
    ''' change.
    ''' </summary>
    Private Sub cbocomposite1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocomposite1.SelectedIndexChanged
        'find dk and df of composite material selected, load thickness's
        'mwi2010 version
        'ganged with cbocompositethk changed, freq changed

        Dim lastthickness As Double
        ' The previous thickness is read before the list is cleared, so the nearest match can be
        ' chosen again. An empty or non-numeric box counts as 0, so the first thickness is chosen.
        Double.TryParse(cbocompositethk1.Text, lastthickness)

        Try
            ' Because the list is cleared first, a name not found in materiallist leaves it empty,
            ' so the nearest-match loop below does nothing.
            cbocompositethk1.Items.Clear()

            'find the dk and df of the selected material in the array
            Dim i, j As Integer
            ' The scan stops at the first entry whose name matches, and empty slots in
            ' materiallist are skipped.
            For i = 0 To (materiallist.Length - 1)
                If Not materiallist(i) Is Nothing Then
                    If cbocomposite1.Text = materiallist(i).name Then
                        ' Str puts a leading space before a positive number, which Double.Parse
                        ' later ignores.
                        txtcompositedk1.Text = Str(materiallist(i).dk)
                        txtcompositedf1.Text = Str(materiallist(i).df)

                        For j = 0 To materiallist(i).thickness.Length - 1
                            If materiallist(i).thickness(j) <> Nothing And materiallist(i).thickness(j) <> Nothing Then
                                If optenglish.Checked = True Then
                                    cbocompositethk1.Items.Add(materiallist(i).thickness(j))
                                Else 'metric
                                    Dim temp As Double
                                    ' Stored thicknesses are in inches, and metric mode shows
                                    ' millimetres: 0.020 in / 39.37 * 1000 = 0.508 mm, which is
                                    ' then passed through displaystring with 5.
                                    temp = materiallist(i).thickness(j) / 39.37 * 1000
                                    cbocompositethk1.Items.Add(displaystring(temp, 5))
                                End If
                            End If
                        Next
                        ' The first thickness is the default. If the material has no thicknesses,
                        ' Items(0) throws and the catch shows the error.
                        cbocompositethk1.Text = cbocompositethk1.Items(0)

                        Exit For
                    End If
                End If
            Next

            'find the nearest thickness
            For j = 0 To cbocompositethk1.Items.Count - 1
                ' Walks the list in order, writing each item into the box, and stops at the first
                ' value not below lastthickness. It then keeps whichever of that item and the
                ' previous one is closer. Example: with items 0.010, 0.020 and 0.030 and a last
                ' value of 0.022, 0.030 is the first hit. Its distance is 0.008 against 0.002 for
                ' 0.020, so 0.020 is kept. If no item reaches lastthickness, the last item stays
                ' shown.
                cbocompositethk1.Text = cbocompositethk1.Items(j)
                If Double.Parse(cbocompositethk1.Text) >= lastthickness Then
                    ' A first item already at or above the old value needs no comparison.
                    If j = 0 Then
                        cbocompositethk1.Text = cbocompositethk1.Items(0)
                        Exit Sub
                    Else
                        ' calc1 and calc2 are form-level fields, so this overwrites whatever they
                        ' held.
                        calc1 = (Double.Parse(cbocompositethk1.Items(j)))
                        calc2 = (Double.Parse(cbocompositethk1.Items(j - 1)))

                        ' A tie goes to the earlier item, because the test is strictly less than.
                        If Math.Abs(calc1 - lastthickness) < Math.Abs(calc2 - lastthickness) Then
                            cbocompositethk1.Text = cbocompositethk1.Items(j)
                        Else
                            cbocompositethk1.Text = cbocompositethk1.Items(j - 1)
                        End If
                        Exit Sub
                    End If
                End If
            Next


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Performs the same material lookup and nearest-thickness reselection as layer 1. It also
    ''' records materialindex and txtmaterial, fills the copper list, picks a default copper weight
    ''' and writes that copper's thickness to txtcopper.
    ''' </summary>
    Private Sub cbocomposite3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocomposite3.SelectedIndexChanged
        'find dk and df of composite material selected, load thickness's
        'mwi2010 version
        'ganged with cbocompositethk changed, freq changed

        Dim lastthickness As Double
        ' This is read before the lists are cleared, for the nearest-match step at the end. Like
        ' layer 1, an empty or non-numeric box counts as 0.
        Double.TryParse(cbocompositethk3.Text, lastthickness)

        Try
            cbocompositethk3.Items.Clear()
            ' The copper list is cleared too. An unmatched name therefore leaves it empty, the
            ' Select below finds no case, and txtcopper is left unchanged.
            cbocopper.Items.Clear()

            'find the dk and df of the selected material in the array
            Dim i, j As Integer
            For i = 0 To (materiallist.Length - 1)
                If Not materiallist(i) Is Nothing Then
                    If cbocomposite3.Text = materiallist(i).name Then
                        txtcompositedk3.Text = Str(materiallist(i).dk)
                        txtcompositedf3.Text = Str(materiallist(i).df)
                        ' materialindex and txtmaterial are form-level state that records which
                        ' materiallist entry matched.
                        materialindex = i
                        txtmaterial.Text = materiallist(i).name

                        For j = 0 To materiallist(i).thickness.Length - 1
                            If materiallist(i).thickness(j) <> Nothing And materiallist(i).thickness(j) <> Nothing Then
                                If optenglish.Checked = True Then
                                    cbocompositethk3.Items.Add(materiallist(i).thickness(j))
                                Else 'metric
                                    Dim temp As Double
                                    temp = materiallist(i).thickness(j) / 39.37 * 1000
                                    cbocompositethk3.Items.Add(displaystring(temp, 5))
                                End If
                            End If
                        Next

                        'copper here
                        For j = 0 To materiallist(i).copperthickness.Length - 1
                            ' Copper entries that are Nothing or empty strings are left out of the
                            ' list.
                            If materiallist(i).copperthickness(j) <> Nothing And materiallist(i).copperthickness(j) <> "" Then
                                cbocopper.Items.Add(materiallist(i).copperthickness(j))
                            End If
                        Next

                        cbocompositethk3.Text = cbocompositethk3.Items(0)

                        If cbocomposite3.Text = "RT/duroid 5870" Or _
                            cbocomposite3.Text = "RT/duroid 5880" Or _
                            cbocomposite3.Text = "RT/duroid 6002" Or _
                            cbocomposite3.Text = "RT/duroid 6006" Or _
                            cbocomposite3.Text = "RT/duroid 6010LM" Or _
                            cbocomposite3.Text = "RT/duroid 6202" Then
                            ' These six materials default to the fifth copper entry (index 4), and
                            ' every other material takes the first. A list too short for the index
                            ' makes Items throw, and the catch reports it.
                            cbocopper.Text = cbocopper.Items(4)
                        Else
                            cbocopper.Text = cbocopper.Items(0)
                        End If

                        Exit For
                    End If
                End If
            Next

            ' txtcopper holds the copper thickness in inches in English mode and in micrometres in
            ' metric mode, for example 0.0006 in × 25400 = 15.24. OffsetSLZ0 converts the metric
            ' figure back with 39.37 / 1000000.
            Select Case cbocopper.Text
                Case "1/4oz ED"
                    txtcopper.Text = "0.00035"
                    If optenglish.Checked = False Then
                        txtcopper.Text = "8.89"
                    End If
                Case "3/8oz ED"
                    txtcopper.Text = "0.000525"
                    If optenglish.Checked = False Then
                        txtcopper.Text = "13.34"
                    End If
                Case "1/2oz ED"
                    ' Each material branch here sets the same values as the else branch, so the
                    ' result depends only on the copper weight.
                    If cbocomposite3.Text = "RO4350" Or _
                        cbocomposite3.Text = "RO4003" Then
                        ' In English mode Str adds a leading space, unlike the quoted metric
                        ' strings.
                        txtcopper.Text = Str(0.0006)
                        If optenglish.Checked = False Then
                            txtcopper.Text = "15.24"
                        End If
                    ElseIf cbocomposite3.Text = "UltraLam 3850" Then
                        txtcopper.Text = Str(0.0006)
                        If optenglish.Checked = False Then
                            txtcopper.Text = "15.24"
                        End If
                    Else
                        txtcopper.Text = Str(0.0006)
                        If optenglish.Checked = False Then
                            txtcopper.Text = "15.24"
                        End If
                    End If
                Case "1oz ED"
                    If cbocomposite3.Text = "RO4350" Or _
                        cbocomposite3.Text = "RO4003" Then
                        txtcopper.Text = Str(0.0013)
                        If optenglish.Checked = False Then
                            txtcopper.Text = "33.02"
                        End If
                    Else
                        txtcopper.Text = Str(0.0013)
                        If optenglish.Checked = False Then
                            txtcopper.Text = "33.02"
                        End If
                    End If
                Case "2oz ED"
                    If cbocomposite3.Text = "RO4350" Or _
                        cbocomposite3.Text = "RO4003" Then
                        txtcopper.Text = Str(0.0026)
                        If optenglish.Checked = False Then
                            txtcopper.Text = "66.04"
                        End If
                    Else
                        txtcopper.Text = Str(0.0026)
                        If optenglish.Checked = False Then
                            txtcopper.Text = "66.04"
                        End If
                    End If
                Case "1/2oz RLD"
                    txtcopper.Text = Str(0.0006)
                    If optenglish.Checked = False Then
                        txtcopper.Text = "15.24"
                    End If
                Case "1oz RLD"
                    txtcopper.Text = Str(0.0013)
                    If optenglish.Checked = False Then
                        txtcopper.Text = "33.02"
                    End If
                Case "2oz RLD"
                    txtcopper.Text = Str(0.0026)
                    If optenglish.Checked = False Then
                        txtcopper.Text = "66.04"
                    End If
            End Select

            'find the nearest thickness
            rms = Double.Parse(txtroughness.Text)

            ' rms is parsed from txtroughness first. A non-numeric roughness throws, and the catch
            ' then skips this reselection. Otherwise the loop works like the one for layer 1: it
            ' takes the first item not below lastthickness, compares it with its predecessor, and
            ' gives ties to the smaller item.
            For i = 0 To cbocompositethk3.Items.Count - 1
                cbocompositethk3.Text = cbocompositethk3.Items(i)
                If Double.Parse(cbocompositethk3.Text) >= lastthickness Then
                    If i = 0 Then
                        cbocompositethk3.Text = cbocompositethk3.Items(0)
                        Exit Sub
                    Else
                        ' As in layer 1, these writes overwrite the shared form fields calc1 and
                        ' calc2.
                        calc1 = (Double.Parse(cbocompositethk3.Items(i)))
                        calc2 = (Double.Parse(cbocompositethk3.Items(i - 1)))

                        If Math.Abs(calc1 - lastthickness) < Math.Abs(calc2 - lastthickness) Then
                            cbocompositethk3.Text = cbocompositethk3.Items(i)
                        Else
                            cbocompositethk3.Text = cbocompositethk3.Items(i - 1)
                        End If
                        Exit Sub
                    End If
                End If
            Next

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

#End Region

#Region "Composite cbo thickness change"

#End Region


#Region "Composite txt change"

#End Region

#Region "Composite"
    ''' <summary>
    ''' Computes the impedance of an offset stripline with two (designtype "stripoffset2") or three
    ''' dielectric layers, returns it and writes a text summary. Zo is declared outside the Try, so
    ''' after an error shown in the message box the function still returns 0 or whatever value was
    ''' already computed.
    ''' </summary>
    Public Function OffsetSLZ0() As Double
        'mwi2010 version

        Dim Zo As Double
        Try
            Dim h1 As Double
            Dim h2 As Double
            Dim h3 As Double
            Dim cu As Double
            Dim freq As Double
            Dim w1 As Double
            Dim w2 As Double
            Dim ecomp As Double
            Dim dfcomp As Double
            Dim Wu As Double
            Dim b As Double
            Dim d As Double
            Dim Z01 As Double
            Dim Z02 As Double
            Dim Z0ave As Double
            Dim loss As Double

            h1 = Double.Parse(cbocompositethk1.Text)
            h2 = Double.Parse(cbocompositethk2.Text)
            h3 = Double.Parse(cbocompositethk3.Text)
            cu = Double.Parse(txtcopper.Text)
            ' condwidth is a form-level field updated here. Z0, Wn and F take a parameter of the
            ' same name that shadows it.
            condwidth = Double.Parse(txtwidth.Text)
            freq = Double.Parse(txtfreq.Text)

            ' Metric input is converted to inches as mm × 39.37 / 1000, and copper as µm × 39.37 /
            ' 1000000, so 15.24 µm becomes 0.0006 in.
            If optenglish.Checked = False Then
                h1 = h1 * 39.37 / 1000
                h2 = h2 * 39.37 / 1000
                h3 = h3 * 39.37 / 1000
                condwidth = condwidth * 39.37 / 1000
                cu = cu * 39.37 / 1000000
            End If


            Dim t As Double
            ' Two-layer mode ignores layer 1. Composite dk is the thickness-weighted series mean 1
            ' / Σ(h/(t·dk)). For example, h2=0.010, h3=0.020, dk2=3 and dk3=6 give
            ' 1/(0.1111+0.1111) = 4.5. df is averaged the same way.
            If designtype = "stripoffset2" Then  ' type = 1 , 2ply composite
                t = h2 + h3
                w1 = h2 / (t * Double.Parse(txtcompositedk2.Text))
                w1 = w1 + h3 / (t * Double.Parse(txtcompositedk3.Text))
                w1 = 1 / w1
                ecomp = w1
                ' dk and df are form-level fields and keep the composite values after the call.
                dk = w1

                w2 = h2 / (t * Double.Parse(txtcompositedf2.Text))
                w2 = w2 + h3 / (t * Double.Parse(txtcompositedf3.Text))
                w2 = 1 / w2
                dfcomp = w2
                df = w2

                ' b is the spacing between the outer surfaces, copper included. d is the
                ' difference between the dielectric below the strip and the dielectric above it.
                b = h2 + h3 + cu
                d = Math.Abs(h2 - h3)

                ' Wu is the conductor width over the total dielectric thickness, and it selects
                ' the width model below.
                Wu = condwidth / (b - cu)

            Else ' 3 ply composite, assuming Er1 is the bottom substrate (connected to ground) and Er3 is the top substrate

                t = h1 + h2 + h3
                w1 = h1 / (t * Double.Parse(txtcompositedk1.Text))
                w1 = w1 + h2 / (t * Double.Parse(txtcompositedk2.Text))
                w1 = w1 + h3 / (t * Double.Parse(txtcompositedk3.Text))
                w1 = 1 / w1
                ecomp = w1
                dk = w1

                w2 = h1 / (t * Double.Parse(txtcompositedf1.Text))
                w2 = w2 + h2 / (t * Double.Parse(txtcompositedf2.Text))
                w2 = w2 + h3 / (t * Double.Parse(txtcompositedf3.Text))
                w2 = 1 / w2
                dfcomp = w2
                df = w2

                b = h1 + h2 + h3 + cu
                ' The strip lies between layers 2 and 3, so the offset compares h1 + h2 below it
                ' with h3 above it.
                d = Math.Abs(h1 + h2 - h3)

                Wu = condwidth / (b - cu)
            End If

            ' Wide strips (Wu > 0.4) use the drawn width and narrow ones (Wu < 0.3) use the
            ' effective width from Wn. In between, the two results are blended linearly with
            ' weights 10·(0.4 − Wu) and 10·(Wu − 0.3), which sum to 1, so Wu = 0.35 takes half of
            ' each.
            If Wu > 0.4 Then
                Zo = Z0(condwidth, ecomp, d, cu, b)
            ElseIf Wu < 0.3 Then
                Zo = Z0(Wn(b, cu, condwidth), ecomp, d, cu, b)
            Else
                Zo = Z0(Wn(b, cu, condwidth), ecomp, d, cu, b) * 10 * (0.4 - Wu) + Z0(condwidth, ecomp, d, cu, b) * 10 * (Wu - 0.3)
            End If

            If designtype = "stripoffset2" Then
                If h2 < h3 Then
                    d = h2
                Else
                    d = h3
                    Z01 = F(d, condwidth, ecomp, cu)
                    Z02 = F(b, condwidth, ecomp, cu)
                    Z0ave = 2 * Z01 * Z02 / (Z01 + Z02)
                End If
            Else
                If h1 + h2 < h3 Then
                    d = h1 + h2
                Else
                    d = h3
                    Z01 = F(d, condwidth, ecomp, cu)
                    Z02 = F(b, condwidth, ecomp, cu)
                    Z0ave = 2 * Z01 * Z02 / (Z01 + Z02)
                End If
            End If

            If freq > 0.0 Then
                loss = 11.80285 / (freq * Math.Sqrt(ecomp))
            Else
                loss = 0.0
            End If

            ' When chksummary is checked the summary starts fresh. Otherwise this result is
            ' appended, after a separator line, to the form-level summary left by earlier calls.
            If chksummary.Checked = True Then summary = "" Else summary = summary & "__________________________________________________________" & lfcr

            If designtype = "stripoffset2" Then
                summary = summary & "Offset Composite Stripline, 2 Dielectric Layers" & lfcr
                If optenglish.Checked = True Then

                    ' Each line reads the form-level tradename straight after propertradename is
                    ' called for that layer's material, so the call has to come first.
                    propertradename(cbocomposite2.Text)
                    ' Thickness and width text is echoed as typed, without conversion, so the unit
                    ' word follows optenglish.
                    summary = summary & "Using " & cbocompositethk2.Text & " inch " & tradename & " circuit materials." & lfcr
                    propertradename(cbocomposite3.Text)
                    summary = summary & "Using " & cbocompositethk3.Text & " inch " & tradename & " circuit materials." & lfcr
                    summary = summary & "Conductor width = " & txtwidth.Text & " in." & lfcr & lfcr
                Else
                    propertradename(cbocomposite2.Text)
                    summary = summary & "Using " & cbocompositethk2.Text & " mm " & tradename & " circuit materials." & lfcr
                    propertradename(cbocomposite3.Text)
                    summary = summary & "Using " & cbocompositethk3.Text & " mm " & tradename & " circuit materials." & lfcr
                    summary = summary & "Conductor width = " & txtwidth.Text & " mm." & lfcr & lfcr
                End If
            Else
                summary = summary & "Offset Composite Stripline, 3 Dielectric Layers" & lfcr
                If optenglish.Checked = True Then
                    propertradename(cbocomposite1.Text)
                    summary = summary & "Using " & cbocompositethk1.Text & " inch " & tradename & " circuit materials." & lfcr
                    propertradename(cbocomposite2.Text)
                    summary = summary & "Using " & cbocompositethk2.Text & " inch " & tradename & " circuit materials." & lfcr
                    propertradename(cbocomposite3.Text)
                    summary = summary & "Using " & cbocompositethk3.Text & " inch " & tradename & " circuit materials." & lfcr
                    summary = summary & "Conductor width = " & txtwidth.Text & " in." & lfcr & lfcr
                Else
                    propertradename(cbocomposite1.Text)
                    summary = summary & "Using " & cbocompositethk1.Text & " mm " & tradename & " circuit materials." & lfcr
                    propertradename(cbocomposite2.Text)
                    summary = summary & "Using " & cbocompositethk2.Text & " mm " & tradename & " circuit materials." & lfcr
                    propertradename(cbocomposite3.Text)
                    summary = summary & "Using " & cbocompositethk3.Text & " mm " & tradename & " circuit materials." & lfcr
                    summary = summary & "Conductor width = " & txtwidth.Text & " mm." & lfcr & lfcr
                End If
            End If

            ' The composite dk and df shown are w1 and w2, the same values held in ecomp and
            ' dfcomp.
            summary = summary & " Impedance = " & displaystring(Zo, 5) & " ohms" & lfcr
            summary = summary & " composite dk = " & displaystring(w1, 5) & lfcr
            summary = summary & " Composite df = " & displaystring(w2, 6) & lfcr & lfcr & lfcr

            ' The trademark notice depends only on layer 2's material.
            If cbocomposite2.Text = "Speedboard C" Then
                summary = summary & "SPEEDBOARD" & Chr(174) & "C is a trademark of W.L. Gore & Associates, Inc." & Chr(169)
            End If

            txtoutput.Text = summary

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
        Return Zo
    End Function

    ''' <summary>
    ''' Fringing term used by Z0. For Arg ≤ 0 it returns 0. Otherwise, with x = 1/Arg, it returns
    ''' [2x·ln(x+1) − (x−1)·ln(x²−1)]/π, so Arg = 0.5 gives x = 2 and (4·ln3 − ln3)/π ≈ 1.049.
    ''' </summary>
    Public Function CF(ByVal Arg As Double) As Double


        Try


            ' Z0 passes 1 − cu/(b ∓ S), which is 0 or negative when the copper is as thick as the
            ' gap or thicker.
            If Arg <= 0 Then
                CF = 0
            Else
                Arg = 1 / Arg
                ' x = 1 (zero copper thickness) makes ln(x² − 1) = ln 0, and 0 × −∞ would give
                ' NaN. The second term, which tends to 0 there, is therefore dropped.
                If Arg = 1 Then
                    CF = 2 * Arg * Math.Log(Arg + 1) / Math.PI
                Else
                    CF = 2 * Arg * Math.Log(Arg + 1)
                    CF = CF - (Arg - 1) * Math.Log(Arg ^ 2 - 1)
                    CF = CF / Math.PI
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Computes 376.7/√E divided by twice the sum of two parallel-plate terms, width/(b − S − cu)
    ''' and width/(b + S − cu), plus the CF fringing terms for the gaps on each side of the strip.
    ''' </summary>
    Public Function Z0(ByVal condwidth As Double, ByVal E As Double, ByVal S As Double, ByVal cu As Double, ByVal b As Double) As Double


        Try

            ' Double division by zero gives infinity instead of throwing, so a zero gap yields 0
            ' or NaN rather than reaching the catch.
            Z0 = 376.7 / Math.Sqrt(E) / (2 * (condwidth * (1 / (b - S - cu) + 1 / (b + S - cu)) + CF(1 - cu / (b - S)) + CF(1 - cu / (b + S))))

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Effective strip width for narrow strips is (0.07·(b − cu) + width)/1.2. For example, b − cu
    ''' = 0.030 and width 0.006 give (0.0021 + 0.006)/1.2 = 0.00675.
    ''' </summary>
    Public Function Wn(ByVal b As Double, ByVal cu As Double, ByVal condwidth As Double) As Double


        Try


            Wn = (0.07 * (b - cu) + condwidth) / 1.2

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Returns 60/√E · ln(8X / (0.67·π·(0.8·width + cu))), because width·(0.8 + cu/width) reduces
    ''' to 0.8·width + cu.
    ''' </summary>
    Public Function F(ByVal X As Double, ByVal condwidth As Double, ByVal E As Double, ByVal cu As Double) As Double


        Try

            ' A zero width makes cu/width infinite or NaN without throwing, and a log argument at
            ' or below 0 gives NaN or −∞.
            F = 60 / Math.Sqrt(E) * Math.Log(8 * X / (0.67 * Math.PI * condwidth * (0.8 + cu / condwidth)))

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Function

#End Region
    Private Sub OffsetHomogenousToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffsetHomogenousToolStripMenuItem.Click

    End Sub
End Class
