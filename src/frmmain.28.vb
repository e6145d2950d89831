' Adjusts the dielectric constant shown in txtdk when the substrate thickness changes, derives a
' Dk per frequency from two measured phase files, and computes stripline loss quantities. The
' thickness handler picks per-material constants and adds a thickness-dependent correction to the
' material's base Dk, or writes a fixed Dk. The phase converter reads the 2-inch and 6-inch .prn
' files and turns each frequency's phase difference into a Dk. It shows a table and an average for
' a chosen index range, and writes comma-separated rows to a text file. stripphaselengthconvertor
' reads geometry and loss inputs from the form and leaves its results in form-level fields such as
' dk, d, t, rs and alphac.
Option Explicit On
Imports System.Math
Imports System.IO


Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds six independent Double values, all zero until set, with no methods.
    ''' </summary>
    Public Class Vector2
        Public xdie As Double
        Public ydie As Double
        Public xcond As Double
        Public ycond As Double
        Public xtot As Double
        Public ytot As Double
    End Class

    ''' <summary>
    ''' Runs on every thickness change but acts only when adjustdk is set. It rewrites txtdk with a
    ''' Dk corrected for the new thickness, or leaves it alone for materials that have no rule.
    ''' </summary>
    Private Sub cbosubstratethickness_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbosubstratethickness.SelectedIndexChanged

        Dim temp, er As Double
        Dim i, j As Integer
        Dim Board As String
        Dim tempthickness As Double
        Dim themax As Integer
        Try
            If adjustdk Then
                ' The parsed value goes into the shared dk field. For the fixed-value materials
                ' and Case Else, dk keeps this value even when txtdk is rewritten with a constant.
                dk = Double.Parse(txtdk.Text)
                ' When the material is "Unknown", Board stays unassigned. A VB String that is
                ' Nothing compares equal only to an empty string, so it matches no case below and
                ' reaches Case Else.
                If txtmaterial.Text <> "Unknown" Then
                    Board = txtmaterial.Text
                End If
                ' j is whole thousandths of an inch of the entered thickness and is compared
                ' against themax for each material. A metric thickness is converted from mm.
                tempthickness = Double.Parse(cbosubstratethickness.Text) * 1000
                ' Metric entries are millimetres. 0.508 mm gives 508, then 508 * 39.37 / 1000 =
                ' 20.0, the same j as an English 0.020.
                If Not optenglish.Checked Then tempthickness = Math.Round(tempthickness * 39.37 / 1000, 2)
                ' Int floors, so 20.99 thousandths counts as 20.
                j = Int(tempthickness)
                ' Each case sets temp (the Dk added per thousandth), themax (the thickness in
                ' thousandths above which no correction applies) and er (the base Dk). The RO4xxx
                ' cases apply their own curve and exit; the fixed-value cases write a constant and
                ' exit.
                Select Case Board
                    Case "RT/duroid 5870"
                        temp = 0.0007
                        themax = 62
                        er = 2.31
                    Case "RT/duroid 5880"
                        temp = 0.0007
                        themax = 62
                        er = 2.18
                    Case "RT/duroid 5880 LZ"
                        temp = 0.00155
                        er = 1.92
                        themax = 62
                    Case "RT/duroid 6002"
                        temp = 0.0006
                        themax = 60
                        er = 2.93
                    Case "RT/duroid 6006"
                        temp = 0.0007
                        er = 6.31
                        themax = 75
                    Case "RT/duroid 6010LM"
                        temp = 0.004
                        themax = 75
                        er = 10.6
                    Case "RT/duroid 6202"
                        temp = 0.0006
                        themax = 60
                        er = 2.9
                    Case "TMM3"
                        temp = 0.00147
                        themax = 60
                        er = 3.37
                    Case "TMM4"
                        temp = 0.0036
                        themax = 60
                        er = 4.46
                    Case "TMM6"
                        temp = 0.00284
                        themax = 60
                        er = 5.98
                    Case "TMM10"
                        temp = 0.00388
                        themax = 60
                        er = 9.46
                    Case "TMM10i"
                        temp = 0.00632
                        themax = 60
                        er = 9.82
                    Case "ULTRALAM 3850"
                        temp = 0.03
                        er = 2.91
                        themax = 4
                    Case "RO3003"
                        temp = 0.0002
                        er = 2.997
                        themax = 60
                    Case "RO3006"
                        temp = 0.0025
                        themax = 60
                        er = 6.39
                    Case "RO3010"
                        temp = 0.008
                        themax = 60
                        er = 10.83
                    Case "RO3035"
                        temp = 0.001
                        er = 3.56
                        themax = 60
                    Case "RO3203"
                        temp = 0.0002
                        er = 3.015
                        themax = 60
                    Case "RO3206"
                        temp = 0.004
                        themax = 60
                        er = 6.52
                    Case "RO3210"
                        temp = 0.00889
                        themax = 60
                        er = 10.6
                    Case "RO3730"
                        temp = 0.0002
                        themax = 60
                        er = 2.996
                    Case "RO4003"
                        temp = 0.004
                        themax = 60
                        er = 3.55
                        dk = er
                        ' Instead of a constant step, each thousandth from themax down to j adds
                        ' 8*exp(-i/14)*temp, so thin boards gain more per step. Example: j = 20
                        ' sums 8*exp(-i/14) over i = 20..60 to about 26.32, times 0.004 is about
                        ' 0.105, so dk is about 3.655.
                        If (j <= themax) Then
                            For i = themax To j Step -1
                                calc1 = 8 * Math.Exp(-i / 14)
                                calc2 = calc1 * temp
                                dk = dk + calc2
                            Next
                        End If
                        txtdk.Text = displaystring(dk, 4)
                        ' Exiting here keeps the linear correction at the end from overwriting the
                        ' curve result.
                        Exit Sub
                    Case "RO4003 LoPro"
                        temp = 0.0039
                        themax = 60
                        er = 3.59
                        dk = er
                        If (j <= themax) Then
                            For i = themax To j Step -1
                                ' Same loop, but calc1 is negative, so dk falls as the board gets
                                ' thinner.
                                calc1 = -3 / Math.Exp(i / 19)
                                calc2 = calc1 * temp
                                dk = dk + calc2
                            Next
                        End If
                        txtdk.Text = displaystring(dk, 4)
                        Exit Sub
                    Case "RO4350"
                        temp = 0.004
                        themax = 60
                        er = 3.66
                        dk = er
                        If (j <= themax) Then
                            For i = themax To j Step -1
                                ' Same curve and temp as RO4003; only the base er differs.
                                calc1 = 8 * Math.Exp(-i / 14)
                                calc2 = calc1 * temp
                                dk = dk + calc2
                            Next
                        End If
                        txtdk.Text = displaystring(dk, 4)
                        Exit Sub
                    Case "RO4350 LoPro"
                        temp = 0.0039
                        themax = 60
                        er = 3.63
                        dk = er
                        If (j <= themax) Then
                            For i = themax To j Step -1
                                ' A steeper negative curve, -7.2/exp(i/11), puts most of the
                                ' reduction at thin boards.
                                calc1 = -7.2 / Math.Exp(i / 11)
                                calc2 = calc1 * temp
                                dk = dk + calc2
                            Next
                        End If
                        txtdk.Text = displaystring(dk, 4)
                        Exit Sub

                    Case "RO4360"
                        temp = 0.012
                        themax = 60
                        er = 6.4
                        dk = er
                        If (j <= themax) Then
                            For i = themax To j Step -1
                                ' Same curve shape as RO4003, with temp 0.012 tripling each step.
                                calc1 = 8 * Math.Exp(-i / 14)
                                calc2 = calc1 * temp
                                dk = dk + calc2
                            Next
                        End If
                        txtdk.Text = displaystring(dk, 4)
                        Exit Sub
                    Case "RO4730"
                        temp = 0.0002
                        themax = 60
                        er = 2.996
                    Case "XT/duroid 8000"
                        ' Fixed-Dk materials write a constant and return without reading the
                        ' thickness or changing dk.
                        txtdk.Text = "3.34"
                        Exit Sub
                    Case "SYRON 7000"
                        txtdk.Text = "3.34"
                        Exit Sub
                    Case "Theta"
                        txtdk.Text = "4.0"
                        Exit Sub
                    Case "RO2808"
                        txtdk.Text = "7.6"
                        Exit Sub
                    Case "Megtron 6"
                        txtdk.Text = "3.69"
                        Exit Sub
                    Case "Isola 680"
                        txtdk.Text = "3.66"
                        Exit Sub
                    Case "Nelco MercuryWave 9350"
                        txtdk.Text = "3.6"
                        Exit Sub
                    Case "Taconic RF35A2"
                        txtdk.Text = "3.55"
                        Exit Sub
                    Case "Taconic RF60"
                        txtdk.Text = "6.18"
                        Exit Sub
                    Case "Arlon TC600"
                        txtdk.Text = "6.15"
                        Exit Sub
                    Case "WanLing"
                        txtdk.Text = "3.0"
                        Exit Sub
                    Case "RO2808"
                        txtdk.Text = "7.6"
                        Exit Sub
                    Case Else
                        ' No correction is known for this material, so its Dk stays.
                        Exit Sub
                End Select
                ' Linear correction for the materials that did not exit above: dk = er + temp *
                ' (themax - j + 1). Boards thicker than themax keep er. Example: RO3006 at 0.020
                ' has j = 20, which is 41 steps, so 6.39 + 41 * 0.0025 = 6.4925.
                dk = er
                If j <= themax Then
                    For i = themax To j Step -1
                        dk = dk + temp
                    Next
                End If
                txtdk.Text = displaystring(dk, 6)
            End If
        Catch ex As Exception
            ' Parse errors from txtdk or the thickness text end here with txtdk unchanged, because
            ' txtdk is written only as the last step of each path.
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads both phase files and computes a Dk at each frequency from their phase difference. It
    ''' reports rows istart to iend-1 and their average in txtstripphaseoutput, and as
    ''' comma-separated rows in mwi2010phaselengthdk.txt.
    ''' </summary>
    Private Sub cmdconvertstriplinephase_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdconvertstriplinephase.Click
        ' The files and boxes are read inside the Try, so a missing .prn file or a bad number is
        ' reported by the handler at the end.
        Try
        Dim Reader As TextReader = New StreamReader("./2inchphase.prn")
        Dim phasearray2inch As String()
        Dim phasearray6inch As String()
        Dim numberofphasevalues, i As Integer
        Dim lambdadifference, deltalambda, deltalenght As Double
        Dim output, outputphaselengthsolve As String
        Dim Phasedelta As Double
        Dim iend, istart As Integer
        Dim LengthPerDegree As Double
        Dim phase2inchstr, phase6inchstr As String
        Dim dkaverage As Double
        Dim cp As Double
        ' Each file is closed before the next is opened, so a missing one leaves none open.
        phase2inchstr = Reader.ReadToEnd
        Reader.Close()
        Dim Reader2 As TextReader = New StreamReader("./6inchphase.prn")
        phase6inchstr = Reader2.ReadToEnd
        Reader2.Close()
        ' Opening and closing a StreamWriter at once leaves phaselengthdk.txt empty, truncating
        ' any earlier content.
        Dim MyWrite As TextWriter = New StreamWriter("./phaselengthdk.txt")
        MyWrite.Close()
        ' The lists hold only this run's rows.
        freqphaselengthdk.Clear()
        phaselengthdk2inch.Clear()
        phaselengthdk6inch.Clear()
        phaselengthdkresults.Clear()
        phasearray2inch = phase2inchstr.Split(New Char() {lfcr})
        phasearray6inch = phase6inchstr.Split(New Char() {lfcr})
        numberofphasevalues = phasearray2inch.Length
        output = ""
        deltalenght = 0
        cp = 299792458 'speed of light
        deltalambda = 0
        lambdadifference = 0
        Phasedelta = Double.Parse(txtstripphasedk.Text)
        dkaverage = 0
        ' CInt rounds the typed start and end to whole indices, with ties going to even. Index 0
        ' is the first data row, which is the third line of each file.
        istart = CInt(Double.Parse(txtstripphasestart.Text))
        iend = CInt(Double.Parse(txtstripphaseend.Text))
        outputphaselengthsolve = ""
        LengthPerDegree = 0
        ' Both modes build the same two header lines for the screen text and the file text; only
        ' the title differs.
        If optstriplinephaselength.Checked = True Then 'radiobutton for striplines
            output = "Solving per Phaselength, Phase Angle and Physical length difference" + lfcr
            output = output + "Freq (GHz)      Calculated Dk" + lfcr
            outputphaselengthsolve = "Solving per Phaselength, Phase Angle and Physical length difference" + lfcr
            outputphaselengthsolve = outputphaselengthsolve + "Freq (GHz)      Calculated Dk" + lfcr
        Else
            output = "Solving per Phase Angle and Wavelength difference" + lfcr
            output = output + "Freq (GHz)      Calculated Dk" + lfcr
            outputphaselengthsolve = "Solving per Phase Angle and Wavelength difference" + lfcr
            outputphaselengthsolve = outputphaselengthsolve + "Freq (GHz)      Calculated Dk" + lfcr
        End If


        deltalenght = Double.Parse(txtstripphaselengthdiff.Text) 'difference in length between two phase settings (2 and 6 inches)
        ' The length difference is typed in inches and converted to metres to pair with c in
        ' metres per second. For example, 4 inches becomes about 0.1016 m.
        deltalenght = deltalenght / 39.37

            ' Index 2 skips two header lines, and the upper bound drops the last split piece, the
            ' empty piece after a trailing separator. The 6-inch loop uses the 2-inch count, so
            ' the 6-inch file needs at least as many lines.
            For i = 2 To numberofphasevalues - 2

                ' Each row is frequency,phase, with frequency in Hz since the display divides it
                ' by 1e9 for GHz. Columns after the second are ignored.
                Dim data() As String = phasearray2inch(i).Split(New Char() {","c})
                freqphaselengthdk.Add(Double.Parse(data(0)))
                phaselengthdk2inch.Add(Double.Parse(data(1)))
                ' A zero placeholder per frequency lets the solve loop assign results by index.
                phaselengthdkresults.Add(0)

            Next
            For i = 2 To numberofphasevalues - 2

                Dim data() As String = phasearray6inch(i).Split(New Char() {","c})
                phaselengthdk6inch.Add(Double.Parse(data(1)))
            Next
            For i = 0 To freqphaselengthdk.Count - 1
                If optstriplinephaselength.Checked = True Then
                    ' The phase difference in degrees is turned to radians and multiplied by c,
                    ' then divided by 2*pi*f*deltaL, which gives the square root of Dk. Example: f
                    ' = 10 GHz, deltaL = 0.1016 m and a 2298.7 degree difference give 40.12*c /
                    ' 6.384e9, about 1.884, so Dk is about 3.55.
                    phaselengthdkresults(i) = phaselengthdk6inch(i) - phaselengthdk2inch(i)
                    deltalambda = phaselengthdkresults(i) * 0.017453292519943295 * cp
                    lambdadifference = 6.283185307179586 * freqphaselengthdk(i) * deltalenght
                    phaselengthdkresults(i) = Math.Pow(deltalambda / lambdadifference, 2)
                Else
                    ' LengthPerDegree is 360*deltaL divided by the phase difference, a wavelength
                    ' in metres, and c/(f*wavelength) again gives the root of Dk. Algebraically
                    ' both modes give the same value. The difference is used as given, with no
                    ' wrapping into 360 degrees, and a zero difference gives an infinite length
                    ' and Dk 0 without an exception.
                    phaselengthdkresults(i) = phaselengthdk6inch(i) - phaselengthdk2inch(i)
                    LengthPerDegree = 360 * deltalenght / phaselengthdkresults(i)
                    phaselengthdkresults(i) = Math.Pow((cp / (freqphaselengthdk(i) * LengthPerDegree)), 2)
                End If
            Next i


            ' An index past the parsed rows raises an exception that is caught below, before
            ' anything is shown or written.
            For i = istart To (iend - 1)
                loopsafetystop = 0
                dkaverage = dkaverage + phaselengthdkresults(i)
                output = output + "          " + displaystring(freqphaselengthdk(i) / 1000000000.0, 3) + "                        " + displaystring(phaselengthdkresults(i).ToString, 5) + lfcr
                outputphaselengthsolve = outputphaselengthsolve + displaystring(freqphaselengthdk(i) / 1000000000.0, 3) + "," + displaystring(phaselengthdkresults(i).ToString, 5) + lfcr
            Next


            ' Divides by the row count iend - istart. Equal start and end give 0/0, which is NaN
            ' for Double, not an exception.
            dkaverage = dkaverage / (iend - istart) ' average value of phase per frequency for calculated permittivity
            output = output + displaystring(dkaverage, 5)
            txtstripphaseoutput.Text = output
            ' Overwrites the file with the comma rows (frequency in GHz, then Dk). The average
            ' appears only on screen.
            Dim MyWritePhaseLength As TextWriter = New StreamWriter("./mwi2010phaselengthdk.txt")
            MyWritePhaseLength.WriteLine(outputphaselengthsolve)
            MyWritePhaseLength.Close()


            MessageBox.Show("A temperary file has been created in the same directory as MWI-2010, named mwi2010phaselengthdk.txt." + lfcr + _
            "This file can be opened in Excel, as a comma delimited file and data separated into cells." + lfcr + lfcr + _
            "In Excel, Open File, change file type to *.txt, click on mwi2010phaselengthdk.txt and follow" + lfcr + _
            "the prompts with delimited option to 'comma'.  Please save the new Excel file" + lfcr + _
            "as a different name with an Excel .xls extension immediately, to avoid conflict if you need to " + lfcr + _
            "generate another delimited text file", "File Created")

        Catch ex As Exception
            MessageBox.Show("An Error occured while reading data from phase length file. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets dk to dkguess and frequency to freqphase, reads geometry and loss inputs, and fills
    ''' form-level loss, Q and heating fields. The losses pair frequency with c = 0.299792458, so
    ''' frequency is in GHz.
    ''' </summary>
    Public Function stripphaselengthconvertor(ByVal dkguess As Double, ByVal freqphase As Double) As Double
        Dim width As Double = 0
        Dim m As Double = 0
        Dim temp1 As Double = 0
        Dim c As Double = 0.299792458
        Dim tanmax As Double = 0
        Dim b As Double = 0
        Dim nepertodb As Double = 8.685889638
        Dim frequency As Double = 0
        Dim er_e As Double = 0
        Dim h As Double
        Dim singlephaseangle As Double
        Dim wavelengthdifference As Double = 0
        Dim compressheight As Double = 0
        Dim screenheight As Double = 0
        Try


            t = Double.Parse(txtcopper.Text)
            d = Double.Parse(cbosubstratethickness.Text)
            width = Double.Parse(txtwidth.Text)
            df = Double.Parse(txtdf.Text)
            ' Metric inputs are micrometres for copper and millimetres for thickness and width,
            ' all converted to inches. 35 um becomes about 0.00138, and 0.508 mm becomes 0.02.
            If optenglish.Checked = False Then ' change all units to metric
                t = t * 39.37 / 1000000
                d = d * 39.37 / 1000
                width = width * 39.37 / 1000
            End If
            dk = dkguess
            frequency = freqphase
            'calculate values
            er_e = dk
            tanmax = df
            ' With m = 2d + t, b = width/(m - t) reduces to width/(2d), which selects the loss
            ' formula below. For example, width 0.015 over d 0.02 gives b = 0.375.
            m = 2 * d + t 'ground spacing for stripline 
            b = width / (m - t)


            rms = Double.Parse(txtroughness.Text)
            ' At a frequency of 0 or below, rs is not recomputed and keeps its earlier form-level
            ' value.
            If frequency > 0 Then
                rs = 0.00825 * Sqrt(frequency) * (1 + 2 / Pi * Atan(1.4 * (rms / (2.1 * Sqrt(1 / frequency))) ^ 2))  'Rs= 0.00825 * sqrt(freq) { 1 + (2 / Pi.) * atan[1.4 * (rms / delta) ^ 2]}, where delta is the Skin depth
            End If

            ' Any conductor text other than exactly Copper scales rs by h. h simplifies to
            ' 1/sqrt(sigma), divided by a fixed constant, using the form-level sigma.
            If cboconductortype.Text <> "Copper" Then 'if not copper assume a gold conductor
                h = (1 / (sigma * Sqrt((1 / sigma))))
                h = h / 1.31159526008167E-04
            Else
                h = 1
            End If
            rs = rs * h 'adjust for different conductor material

            ' For b from 0.3 to 0.4, the narrow and wide results are blended with weights
            ' 10*(0.4-b) and 10*(b-0.3), which sum to 1. At b = 0.33 that is 0.7 narrow plus 0.3
            ' wide. alphac is read from acw or acn after the matching calls.
            If b > 0.4 Then
                temp1 = Wide(1, m, rs) 'calculate attentuation due to conductor loss
                alphac = acw

            ElseIf b < 0.3 Then
                temp1 = Narrow(1, m, rs)
                alphac = acn
            Else
                temp1 = Narrow(1, m, rs) * 10 * (0.4 - b) + Wide(1, m, rs) * 10 * (b - 0.3)
                alphac = acn * 10 * (0.4 - b) + acw * 10 * (b - 0.3)
            End If

            ' The loss, Q and heating values are refreshed only when alphac is positive; otherwise
            ' they keep their earlier values.
            If alphac > 0 Then

                Qc = (Pi * Sqrt(er_e) * frequency) / (alphac * c)
                Qd = 1 / tanmax
                ' Q0 combines the two as parallel losses: 1/Q0 = 1/Qd + 1/Qc.
                Q0 = (Qd * Qc) / (Qd + Qc)
                alphad = (Pi * Sqrt(er_e) * tanmax * frequency / c)

                ' 8.685889638 equals 20/ln(10), so the losses become dB per metre at this point.
                alphac = nepertodb * alphac 'convert to decibels
                alphad = nepertodb * alphad 'convert to decibels
                alpha = alphac + alphad

                thermalcond = Double.Parse(txtthermal.Text)
                ' RFheating receives thickness and width in millimetres (inches times 25.4). It
                ' receives the loss before the per-inch division below.
                RFdToverkW = RFheating(d * 25.4, alpha, width * 25.4, thermalcond)
                WattsRF = 100000 / RFdToverkW

                ' Dividing by 39.37 turns the per-metre losses into per-inch values.
                alphad = alphad / 39.37
                alphac = alphac / 39.37
                alpha = alpha / 39.37
            End If

            If frequency > 0 Then
                ' Example: 10 GHz and er_e 3.55 give 11.80285/(10*1.884), about 0.626.
                wavelengthdifference = 11.80285 / (frequency * (Math.Sqrt(er_e)))
            Else
                wavelengthdifference = 0
            End If

            ' With d = 0.02 and t = 0.0014, m is 0.0414 and compressheight is about 0.00913.
            ' screenheight is then derived from it and width.
            compressheight = m * Math.Log(2) / Math.PI
            screenheight = (compressheight ^ 2 + 2 * compressheight * width) / (4 * compressheight + 2 * width)


            ' Uses the form-level freq scaled by 1e9, together with mu and sigma, rather than the
            ' frequency argument.
            delta = Math.Sqrt(1 / (Math.PI * freq * mu * sigma * 10 ^ 9)) 'skin depth formula
        Catch ex As Exception
            MessageBox.Show("An Error occured while reading data from phase length file. " & ex.Message)

        End Try

        Return singlephaseangle
    End Function


    ''' <summary>
    ''' Only hides TabControl1; no fields or outputs are cleared.
    ''' </summary>
    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        TabControl1.Visible = False
    End Sub

    ''' <summary>
    ''' Behaves the same as Button16: it only hides TabControl1.
    ''' </summary>
    Private Sub cmdclosestripphase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclosestripphase.Click
        TabControl1.Visible = False
    End Sub

End Class
