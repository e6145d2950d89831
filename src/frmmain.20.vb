' Handles the buttons and menus of an RF transmission-line tool on a Windows form. It converts
' between VSWR, reflection coefficient and return loss, and it shows or enables input controls
' depending on the form-level designtype. It computes lossy-material propagation constants and
' solves a parallel-plate line by moment-method strips and Gaussian elimination. It designs
' quarter-wave, single-stub and double-stub matches through the helpers reflectioncoefficent,
' complexrecttopolar and stublength. Form-level fields such as designtype, d, dk, q, mu and
' summary are shared between handlers, so a click can change state that a later calculation reads.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form



    'Here are some other variables to be used throughout


    'PRIMARY ANALYSIS PROCEDURES

    'This sub calculates the reflection coeffieint, VSWR, and mismatch loss based on  the selected input variable
    Private Sub cmdcalcvswr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcalcvswr.Click
        ' A non-numeric entry makes Double.Parse throw, and the catch below reports it without
        ' touching any output box.
        Try
        Dim inpt As Double = Double.Parse(txtvswr.Text)
        Dim reflect As Double
        Dim lossrtn As Double
        Dim loss As Double
        Dim VSWR As Double

        ' If the combo text matches none of the three cases, all four results stay 0 and zeros are
        ' displayed.
        Select Case cbovswr.Text

            Case "VSWR"
                VSWR = inpt
                ' Example: VSWR 2 gives Γ = 1/3, return loss = -20·log10(1/3) ≈ 9.54 dB and
                ' mismatch loss = -10·log10(8/9) ≈ 0.51 dB. VSWR 1 gives Γ = 0, and Log10(0) is
                ' negative infinity, so the return loss shows as infinite.
                reflect = (inpt - 1) / (inpt + 1)
                lossrtn = -20 * Math.Log10(reflect)
                loss = -10 * Math.Log10(1 - reflect ^ 2)


            Case "Reflection Coefficient"
                ' The check exits before any output is written. At exactly 1 the VSWR formula
                ' divides by zero, which on Doubles yields Infinity rather than an exception.
                If inpt < 0 Or inpt > 1 Then
                    MessageBox.Show("Reflection Coefficient must be between 0 and 1", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                    Exit Sub
                End If
                reflect = inpt
                VSWR = (1 + inpt) / (1 - inpt)
                lossrtn = -20 * Math.Log10(inpt)
                loss = -10 * Math.Log10(1 - inpt ^ 2)

            Case "Return Loss"
                lossrtn = inpt
                ' Inverse of the return-loss formula. Example: 20 dB gives Γ = 0.1 and VSWR =
                ' 1.1/0.9 ≈ 1.22.
                reflect = 10 ^ (-inpt / 20)
                VSWR = (1 + reflect) / (1 - reflect)
                loss = -10 * Math.Log10(1 - reflect ^ 2)

        End Select

        ' Str puts a leading space before non-negative numbers. The VSWR line assigns the Double
        ' straight to Text through implicit conversion.
        txtreflect.Text = Str(reflect)
        txtreturn.Text = Str(lossrtn)
        txtmismatch.Text = Str(loss)
        txtvswranswer.Text = VSWR

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    'Closes the tab control when the close button on the page is clicked
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TabControl1.Visible = False
    End Sub

    'This section is firing when the user clicks on the program menu item.  It enables the material
    'and design configuration selections for the current design type
    Private Sub ProgramToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramToolStripMenuItem.Click
        Try
            TabControl1.Visible = False
            ' Everything is enabled first, and the branch below then disables what the chosen
            ' design type does not use.
            txtmaterial.Enabled = True
            txtdk.Enabled = True
            txtdf.Enabled = True
            grpgraphics.Visible = False
            cbosubstratethickness.Enabled = True
            ' Composite designs take their substrate from the composite group, so the
            ' single-material list, its text boxes and the thickness combo are locked.
            If designtype = "stripcomp" Or designtype = "stripoffset" Then
                grpcomposite.Visible = True
                cbocomposite1.Enabled = True
                cbocompositethk1.Enabled = True
                txtcompositedk1.Enabled = True
                txtcompositedf1.Enabled = True
                lsvmaterial.Enabled = False
                txtmaterial.Enabled = False
                txtdk.Enabled = False
                txtdf.Enabled = False
                cbosubstratethickness.Enabled = False
            Else
                grpcomposite.Visible = False
                lsvmaterial.Enabled = True
                txtmaterial.Enabled = True
                txtdk.Enabled = True
                txtdf.Enabled = True
                cbosubstratethickness.Enabled = True
            End If
            ' Graph choice is reset to "None" and locked while the program view is active.
            cbographs.Enabled = False
            lbloutputdesc.Text = "Transmission Line Information"
            cbographs.Text = "None"

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    'This section is firing when the user clicks on the information menu item.  It enables the material
    'and design configuration selections and clears the output when the summary option is checked
    Private Sub InformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformationToolStripMenuItem.Click
        Try
            TabControl1.Visible = False
            grpgraphics.Visible = False
            txtmaterial.Enabled = True
            txtdk.Enabled = True
            txtdf.Enabled = True
            cbosubstratethickness.Enabled = True
            If designtype = "stripcomp" Or designtype = "stripoffset" Then
                grpcomposite.Visible = True
                cbocomposite1.Enabled = True
                cbocompositethk1.Enabled = True
                txtcompositedk1.Enabled = True
                txtcompositedf1.Enabled = True
                lsvmaterial.Enabled = False
                txtmaterial.Enabled = False
                txtdk.Enabled = False
                txtdf.Enabled = False
                cbosubstratethickness.Enabled = False
            Else
                grpcomposite.Visible = False
                lsvmaterial.Enabled = True
                txtmaterial.Enabled = True
                txtdk.Enabled = True
                txtdf.Enabled = True
                cbosubstratethickness.Enabled = True
            End If
            cbographs.Enabled = False
            ' Only the summary mode clears the output text. Apart from this and hiding the field
            ' controls, the handler repeats the program-menu layout.
            If chksummary.Checked Then
                txtoutput.Text = ""
            End If
            lblfield.Visible = False
            cmdfieldadvanced.Visible = False
            lbloutputdesc.Text = "Transmission Line Information"
            cbographs.Text = "None"


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    'This callback calculates the material properties at the given frequency
    Private Sub cmdcalcmaterialprop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcalcmaterialprop.Click
        Dim eo As Double
        Dim mu As Double
        Dim alpha As Double
        Dim d As Double
        Dim dk As Double
        Dim f As Double
        Dim omega As Double
        Dim Di As Double
        Dim s As Double
        Dim q As Double
        Dim k As Double
        Dim LNo As Double
        Dim Bno As Double
        Dim Nep As Double
        Dim Nts As Double
        Dim AlfaC As Double
        Dim Betap As Double
        Dim Wlen As Double
        Dim PVel As Double
        Dim Eta As Double
        Dim fy1 As String
        Dim attenConst As Double
        Dim PropPhi As Double
        Dim Bc180 As Double
        Dim Bc99 As Double
        Dim Maald As Double
        Dim Phaald As Double

        ' These defaults are overwritten from the text boxes inside the Try block, so they matter
        ' only for variables that block does not set.
        eo = 1.0E-09 / (36 * pi)    'permitivity in vacuum
        dk = 47                     'dielectric constant
        mu = 4 * pi * 0.0000001     'magnetic permeability
        f = 2.45 * 1000000000#      'frequency
        k = 3.0E+08                 'speed of light (or EM wave in free space)
        omega = 0                   'angular frequency
        q = 0
        Eta = 0

        Di = 2.17
        d = 0
        LNo = 0
        Bno = 0
        Nep = 0
        Nts = 0
        attenConst = 0
        Betap = 0
        Wlen = 0
        PropPhi = 0
        PVel = 0
        fy1 = ""
        Bc180 = 0
        Bc99 = 0
        Phaald = 0
        Maald = 0
        ' 20/ln(10): scales the attenuation from nepers per metre to the dB/m shown in the report.
        alpha = 8.685889638

        Try

            ' The entry is scaled by 1e-15 and then divided by ω·ε to form the loss ratio s.
            Di = 0.000000000000001 * CDbl(txtresistivityprop.Text)  ' resistivity is input in terms of f *(ohm m)
            dk = CDbl(txtdkmaterialprop.Text)
            f = 1000000000 * CDbl(txtfreqmaterialprop.Text)
            d = dk * eo
            omega = f * 2 * pi
            ' s = σ/(ωε), the loss tangent. At s = 0 the results below reduce to those of a
            ' lossless dielectric.
            s = Di / (omega * d)
            ' Lossless phase constant ω·√εr/c, which the complex square root below scales and
            ' rotates.
            q = omega * Math.Sqrt(dk * 1) / k
            Eta = 120 * pi * (Math.Sqrt(1 / dk))

            ' Represents the complex quantity 1 − j·s. Its magnitude is √(1+s²).
            LNo = 1
            Bno = -s
            Maald = Math.Sqrt(LNo * LNo + Bno * Bno)

            ' LNo is fixed at 1, so the Atan branch is the one taken, giving Phaald = atan(−s) in
            ' (−π/2, 0].
            If (LNo = 0) Then
                Phaald = Math.Abs(Bno) * pi / 2
            Else
                Phaald = Math.Atan(Bno / LNo)
                If (LNo < 0) Then
                    Phaald += pi
                End If
            End If

            ' γ = j·q·√(1 − j·s). The square root takes the fourth root of |1+s²|² as magnitude
            ' and halves the angle, and the factor j adds π/2, giving Nts = (Phaald + π)/2.
            Nep = q * Math.Sqrt(Maald)
            Nts = (Phaald + pi) / 2

            ' α and β are the real and imaginary parts of γ. Example: s = 0 gives Nts = π/2, α = 0
            ' and β = q.
            AlfaC = Nep * Math.Cos(Nts)
            attenConst = AlfaC * alpha
            Betap = Nep * Math.Sin(Nts)
            ' Wavelength is 2π/β. PVel is ω/β.
            Bc180 = 2 * pi / Betap
            Wlen = omega / Betap
            PVel = omega / Betap
            ' Wave impedance is η0/√εr divided by √|1 − j·s|, and its phase is −Phaald/2 in
            ' degrees. Example: s = 1 gives Phaald = −π/4 and a phase of 22.5°.
            PropPhi = Eta / Math.Sqrt(Maald)
            Bc99 = -90 * Phaald / pi

            fy1 = "Computed Values:" & lfcr
            fy1 = fy1 & "Attenuation Constant = " & Str(attenConst) & " dB/m" & lfcr
            fy1 = fy1 & "Phase Constant = " & Str(Betap) & " rad/m" & lfcr
            fy1 = fy1 & "Wavelength = " & Str(Bc180) & " m" & lfcr
            fy1 = fy1 & "Phase Velocity = " & Str(PVel) & " m/s" & lfcr
            fy1 = fy1 & "Intrinsic Impedance:" & lfcr
            fy1 = fy1 & "       Magnitude = " & Str(PropPhi) & " Ohms" & lfcr
            fy1 = fy1 & "       Phase angle = " & Str(Bc99) & " deg" & lfcr

            txtblar.Text = fy1

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)

        End Try

    End Sub

    'Performs the calculations for the parallel plate tranmission line
    Private Sub cmdcalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcalc.Click

        Dim eo As Double                ' the permitivity in vacuum constant
        ' The arrays are fixed at index 20, so more than 20 segments raises an index error that
        ' the catch reports. Index 0 is never used.
        Dim a(20, 20) As Double        'two dimensional array to hold the elements of matrix
        Dim b(20) As Double            'Array for the matrix of constants
        Dim x(20) As Double            'Array for the matrix of variables in terms of charge density
        Dim i, j, m, k1 As Integer          'for loop counters, matrix dimension indexes
        Dim k As Double                 'auxiliary variable in row reduction
        Dim y, ys, y1, ys1, w As Double         'auxillary variables to define upper and lower bounds of parallel plate
        Dim rowsum As Double              'intermediate variable used to compute value for charge density
        Dim w1 As Double               'width of each plate segment/subsection

        eo = 1.0E-09 / (36 * pi)                        'permitivity in vacuum
        Try
            w = CDbl(txtparallelwidth.Text)         'populate width variable from text entry

            ' d and dk are form-level fields here, so this handler overwrites values other
            ' calculations may read.
            d = CDbl(txtdistance.Text)              'populate distance between parallel plates
            m = CInt(txtn.Text)                    'populate # of segments in parallel plate


            dk = CDbl(txtdkparallel.Text)           'populate dielectric constant of medium
            summary = ""

            ' Clears only the 1..m block that the solver uses.
            For i = 1 To m

                For j = 1 To m
                    a(i, j) = 0
                Next j
                b(i) = 0
                x(i) = 0
            Next i

            y = 0       'initialize y value
            y1 = 0      'initialize y1 value
            ys = 0      'initialize ys value
            ys1 = 0     'initialize ys1 value
            rowsum = 0
            q = 0

            ' Both dimensions are divided by 100, treating the entries as centimetres and
            ' converting them to metres.
            w = w / 100
            d = d / 100
            ' Only half the plate is divided into m strips. The mirror terms below supply the
            ' other half by symmetry.
            w1 = w / (2 * m)        ' Divide width by 2n to find the value of each segment as the width

            For i = 1 To m          'fill up the values in array a and b

                For j = i To m
                    ' The half-strip offset keeps y away from zero. For i = j, y = −w1/2 and y1 =
                    ' w1/2, so the strip integrates across itself.
                    y = (Math.Abs(i - j)) * w1 - (w1 / 2)
                    y1 = y + w1
                    ' Distance to the mirror image of strip j across the plate centre, always at
                    ' least w1/2. Example: i = j = m gives ys = w1/2.
                    ys = (2 * m - i - j) * w1 + (w1 / 2)             'to fill the corresponding mirror image
                    ys1 = ys + w1
                    ' Closed-form integral of the log kernel across the strip edges,
                    ' y·ln(1+(d/y)²) + 2d·atan(y/d), evaluated for the direct strip and its mirror
                    ' image and summed.
                    a(i, j) = y1 * Math.Log(1 + (d / y1) ^ 2) - y * Math.Log(1 + (d / y) ^ 2) + 2 * d * _
                   (Math.Atan(y1 / d) - Math.Atan(y / d)) + ys1 * Math.Log(1 + (d / ys1) ^ 2) - ys * _
                   Math.Log(1 + (d / ys) ^ 2) + 2 * d * (Math.Atan(ys1 / d) - Math.Atan(ys / d))

                Next j
                ' The matrix is symmetric, so only the upper triangle is computed and the lower
                ' one is copied from it.
                If i <> 1 Then
                    For j = 1 To i - 1
                        a(i, j) = a(j, i)
                    Next j
                End If
                ' Every right-hand side is the same constant, making all strips equipotential.
                b(i) = (4 * pi)
            Next i

            ' Forward elimination without row swaps, so each pivot a(j−1, j−1) must be nonzero.
            ' The multiplier reuses k.
            For j = 2 To m
                For i = j To m
                    k = a(i, j - 1) / a(j - 1, j - 1)
                    For k1 = j To m
                        a(i, k1) = a(i, k1) - a(j - 1, k1) * k
                    Next k1
                    b(i) = b(i) - b(j - 1) * k
                Next i
            Next j
            ' Back substitution from the last row up. With m = 1 only this line runs.
            x(m) = b(m) / a(m, m)
            If m <> 1 Then
                For i = m - 1 To 1 Step -1
                    rowsum = 0
                    For j = i + 1 To m
                        rowsum = rowsum + a(i, j) * x(j)
                    Next j
                    x(i) = (b(i) - rowsum) / a(i, i)
                Next i
            End If

            ' Total charge on the modelled half: the sum of strip densities times strip width,
            ' accumulated in the form-level q.
            For i = 1 To m
                q = q + (x(i) * w1)
            Next i

            'Now display the results of the calculations
            summary = "Charge Density in segments (cm^2): " & lfcr

            For i = 1 To m

                summary = summary & "sub " & Str(i) & ": " & Str(x(i) * dk) & lfcr
            Next i
            summary = summary & lfcr
            ' C = q·ε0·εr. Zo = √(μ·ε0·εr)/C, which equals 1/(v·C) with v the wave speed in the
            ' medium.
            summary = summary & "C: " & Str(q * eo * dk) & "F/m" & lfcr
            summary = summary & "Zo: " & Str(Math.Sqrt(mu * eo * dk) / (q * eo * dk)) & "ohms"
            txtsummary.Text = summary
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)

        End Try

    End Sub

    'This callback is used to calculate the matching  networks for the strip transmission line
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ZS As Double
        Dim ZL As Double
        Dim ZLN As Double
        Dim capd As Double
        Dim Nsm As Double
        Dim Nso As Double
        Dim ArgY As Double
        Dim argz As Double
        Dim ny As Double
        Dim nz As Double
        Dim motorl As Double
        Dim XL As Double
        Dim RL As Double
        Dim VSWR As Double
        Dim LenN As Double
        Dim Nmdn As Double
        Dim MDo As Double
        Dim ArgZm As Double
        Dim zp As Double
        Dim ny1 As Double
        Dim nz1 As Double
        Dim Ls1 As Double
        Dim D2 As Double
        Dim lflplusdiff2 As Double
        Dim Z0 As Double
        Dim d1 As Double
        Dim ND As Double
        Dim ZQ As Double
        Dim zre As Double
        Dim zim As Double
        Dim re As Double
        Dim bstub As Double
        Dim NLS1 As Double
        Dim NLS2 As Double
        Dim summary As String
        Dim newline As String

        ' These defaults are replaced by the parsed entries below, so they have no effect on the
        ' results.
        Z0 = 50
        RL = 30
        XL = -40
        d1 = 0
        D2 = 0.375
        summary = ""
        newline = vbNewLine

        Try

            LenN = 0
            d1 = 0
            D2 = 0
            ZS = 0
            Nso = 0
            zp = 0
            motorl = 0
            argz = 0
            Nsm = 0
            ZL = 0
            capd = 0
            ArgY = 0
            ND = 0
            ZQ = 0
            Ls1 = 0
            nz1 = 0
            ny1 = 0
            lflplusdiff2 = 0
            summary = ""
            VSWR = 0
            ny = 0
            nz = 0
            ArgZm = 0
            MDo = 0
            zre = 0
            zim = 0
            re = 0
            bstub = 0
            NLS1 = 0
            NLS2 = 0

            Z0 = Double.Parse(txtmatchz0.Text)
            XL = Double.Parse(txtmatchx.Text)
            RL = Double.Parse(txtmatchr.Text)
            D2 = Double.Parse(txtd12.Text)
            d1 = Double.Parse(txtd1.Text)

            ' Normalised load r and x. Example: 30 − j40 Ω on 50 Ω gives r = 0.6 and x = −0.8.
            ZLN = RL / Z0

            LenN = XL / Z0

            ' An exactly matched load ends the handler without writing output.
            If (RL = Z0 And XL = 0) Then
                MsgBox("The load is matched and no reason to perform quarter wave, single or double stub matching")
                Exit Sub
            End If

            'This section outlines the calculations for quarter wave matching
            reflectioncoefficent(ZS, Nso, zp, capd, ArgY, ZLN, LenN, motorl, Nsm, argz, ZL)
            VSWR = (1 + capd) / (1 - capd)
            ' Distance in wavelengths to the voltage minimum, θ/(4π) + 1/4, where the line
            ' impedance is Z0/VSWR. Example: θ = 3π/2 gives 0.625, folded to 0.125, with VSWR 3
            ' and ZQ ≈ 28.9 Ω.
            ND = 0.25 * ((ArgY / Math.PI) + 1)
            ZQ = Z0 / Math.Sqrt(VSWR)
            ' Impedance repeats every half wavelength. When r + 1 is positive, the angle lies in
            ' (−π, 2π), so ND stays below 0.75 and one subtraction is enough.
            If (ND >= 0.5) Then
                ND = ND - 0.5
            End If
            summary = summary & "Quarter wave matching DQ = " & Str(ND) & " and ZQ = " & Str(ZQ) & newline

            'This section outlines the calculations for single stub tuning matching
            ND = ND + 0.25
            ZQ = Z0 * Math.Sqrt(VSWR)
            If (ND >= 0.5) Then
                ND = ND - 0.5
            End If
            summary = summary & "Single stub tuning matching = " & Str(ND) & " and ZQ = " & Str(ZQ) & newline & newline

            'This section outlines the calculations for single stub matching (capacitor add)
            nz1 = 2 * capd / Math.Sqrt(1 - capd * capd)
            ' Stub position folded into [0, 0.5). Example: θ = 3π/2 and atan(0.577) = π/6 give 1/3
            ' − 0.125 ≈ 0.208.
            Ls1 = ((ArgY - Math.Atan(nz1 / 2)) / (4 * Math.PI)) - 0.125
            If (Ls1 < 0) Then
                Ls1 = Ls1 + 0.5
            End If
            If (Ls1 >= 0.5) Then
                Ls1 = Ls1 - 0.5
            End If
            ny1 = nz1
            lflplusdiff2 = stublength(ny1, zp)
            summary = summary & "Single stub matching DS = " & Str(Ls1) & " and LS = " & Str(lflplusdiff2) & newline

            'This section outlines the calculations for single stub matching (inductor ads)
            nz1 = -nz1
            Ls1 = ((ArgY - Math.Atan(nz1 / 2)) / (4 * Math.PI)) + 0.125
            If (Ls1 < 0) Then
                Ls1 = Ls1 + 0.5
            End If
            If (Ls1 >= 0.5) Then
                Ls1 = Ls1 - 0.5
            End If
            ny1 = nz1
            lflplusdiff2 = stublength(ny1, zp)
            summary = summary & "Single stub matching DS = " & Str(Ls1) & " and LS = " & Str(lflplusdiff2) & newline & newline

            'This section outlines the calculations for double stub matching when one stub is required a distance d1 from the load
            nz = Math.Cos(2 * Math.PI * D2)
            ny = Math.Sin(2 * Math.PI * D2)

            ' Rotates Γ by 4π·d1, moving d1 wavelengths toward the source.
            ArgZm = ArgY - (4 * Math.PI * d1)
            ' The rectangular parts of the rotated Γ are fed back in as r and x, so capd and ArgY
            ' are overwritten with the polar form of (ZLN − 1 + j·LenN)/(ZLN + 1 + j·LenN).
            ZLN = capd * Math.Cos(ArgZm)
            LenN = capd * Math.Sin(ArgZm)
            reflectioncoefficent(ZS, Nso, zp, capd, ArgY, ZLN, LenN, motorl, Nsm, argz, ZL)
            MDo = -capd * Math.Cos(ArgY)
            Nmdn = -capd * Math.Sin(ArgY)

            ' Solutions exist only when the conductance stays below 1/sin²; otherwise the else
            ' branch only reports a shifted d1.
            If (MDo < 1 / (ny * ny)) Then 'solve only when satisifes conditions
                summary = summary & "Solutions for double stub tuning are: " & Str(d1) & "WL" & newline
                zre = MDo
                zim = Nmdn
                ' First of the two roots (+√). The second stub's susceptance follows from it, and
                ' stublength converts each susceptance into a length.
                re = nz / ny + Math.Sqrt(1 / (zre * ny * ny) - 1)
                bstub = -zim + ((re * re * ny * nz) - re * (nz * nz - ny * ny)) / (1 - (2 * re * ny * nz) + (re * re * ny * ny))
                ny1 = bstub
                lflplusdiff2 = stublength(ny1, zp)
                NLS1 = lflplusdiff2
                ny1 = re
                lflplusdiff2 = stublength(ny1, zp)
                NLS2 = lflplusdiff2
                summary = summary & "Double stub matching L1 = " & Str(NLS1) & " and L2 = " & Str(NLS2) & newline

                ' Second root, using −√, with the same steps.
                re = nz / ny - Math.Sqrt(1 / (zre * ny * ny) - 1)
                bstub = -zim + ((re * re * ny * nz) - re * (nz * nz - ny * ny)) / (1 - (2 * re * ny * nz) + (re * re * ny * ny))
                ny1 = bstub
                lflplusdiff2 = stublength(ny1, zp)
                NLS1 = lflplusdiff2
                ny1 = re
                lflplusdiff2 = stublength(ny1, zp)
                NLS2 = lflplusdiff2
                summary = summary & "Double stub matching L1 = " & Str(NLS1) & " and L2 = " & Str(NLS2) & newline

            Else
                ' d1 changes only locally and in the report, so the entry box keeps its value.
                d1 = d1 + 0.25
                summary = summary & "Value of D1 changed to " & Str(d1) & " and is incomplete solution" & newline

            End If

            txtmatched.Text = summary

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try


    End Sub

    'Returns the reflection value in the form of a comtlex function f(zl); its magnitude and angle come back in mag and pang
    Public Function reflectioncoefficent(ByVal real As Double, ByVal imag As Double, ByVal gamma As Double, ByRef mag As Double, ByRef pang As Double, ByVal r As Double, ByVal x As Double, ByVal mn As Double, ByVal md As Double, ByVal pn As Double, ByVal pd As Double) As Double
        ' Only mag and pang are ByRef. The other parameters act as local scratch, and the return
        ' value is the gamma argument unchanged.
        Dim Nym As Double
        Dim Nyp As Double

        Try
            ' Numerator z − 1 and denominator z + 1 of Γ are converted to polar form one after the
            ' other.
            real = r - 1
            imag = x
            complexrecttopolar(imag, gamma, real, pang, mag)
            mn = mag
            pn = pang
            real = r + 1
            complexrecttopolar(imag, gamma, real, pang, mag)
            md = mag
            pd = pang
            ' Polar division: the magnitude is the quotient and the angle is the difference, which
            ' is not normalised.
            Nym = mn / md
            Nyp = pn - pd
            mag = Nym
            pang = Nyp
            Return gamma
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try


    End Function

    'converts a complex number from Rectangular to Polar form
    Public Function complexrecttopolar(ByVal imag As Double, ByVal gamma As Double, ByVal real As Double, ByRef pang As Double, ByRef mag As Double) As Double

        Try
            mag = Math.Sqrt(real * real + imag * imag)
            ' Vertical vectors get ±π/2. Math.Sign(0) is 0, so the origin gets angle 0.
            If (real = 0) Then
                pang = Math.Sign(imag) * Math.PI / 2
            Else
                ' Atan covers (−π/2, π/2); adding π for negative real parts puts the result in
                ' (−π/2, 3π/2].
                pang = Math.Atan(imag / real)
                If (real < 0.0#) Then
                    pang += Math.PI
                End If
            End If
            Return gamma
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)

        End Try

    End Function

    'Returns the stub length
    Public Function stublength(ByVal is1 As Double, ByVal gamma As Double) As Double
        Dim s1 As Double

        Try
            ' The result lies in (−1/4, 1/4) wavelength, and negatives are folded to [0, 0.5). A
            ' susceptance of 0 gives −1/0 = −Infinity, atan of −π/2, and a length of 0.25.
            s1 = Math.Atan(-1 / is1) / (2 * Math.PI)
            If (s1 < 0) Then
                s1 = s1 + 0.5
            End If
            Return s1
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Like the other close buttons, this only hides the tab control.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TabControl1.Visible = False

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TabControl1.Visible = False

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TabControl1.Visible = False

    End Sub

    Private Sub HomogenousToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomogenousToolStripMenuItem.Click
        Try
            ' RFheating halves its result for this design type.
            designtype = "stripcmwi"
            piceccbcpw.Visible = False
            picmicroedgecoupled.Visible = False
            piccbcpw.Visible = False
            piccpw.Visible = False
            picmicroc.Visible = False
            picstripbroadside.Visible = False
            picmicrocovered.Visible = False
            picstripc.Visible = True
            picstripcomp.Visible = False
            picstripoffset.Visible = False
            picstripedge.Visible = False
            optsynthesisspace.Enabled = False
            optsynthesiswidth.Enabled = True
            picstripbroadside.Visible = False

            optanalytical.Enabled = True
            cbographs.Enabled = True
            grpcomposite.Visible = False
            lsvmaterial.Enabled = True
            txtmaterial.Enabled = True
            txtdk.Enabled = True
            txtdf.Enabled = True
            cbosubstratethickness.Enabled = True
            txtspace.Enabled = False


            lblcoplanar.Visible = False
            picoffsetstripline2.Visible = False
            picstriplinecomposite2.Visible = False
            ' Overwrites graph-list entries 3 and 4. A list with fewer than five items makes this
            ' throw, and the catch reports it.
            cbographs.Items(3) = "Table, Temp vs Power"
            cbographs.Items(4) = "File, Temp vs Power"
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)

        End Try
    End Sub


    'The next two functions are designed to compute the RF and DCheating from the given inputs
    Public Function RFheating(ByVal H As Double, ByVal alpha As Double, ByVal W As Double, ByVal ThermalCond As Double) As Double
        Dim rfheated As Double
        Dim term As Double
        Dim convert As Double
        Dim loss, lastloss As Double

        Try
            ' exp(α·t·convert) equals 10^(−α·t/10), so alpha is read in dB.
            convert = -Math.Log(10) / 10
            term = 1
            loss = 0
            ' If the guard fails, rfheated keeps its default of 0.
            If (W * ThermalCond > 0 And alpha > 0) Then
                ' term shrinks tenfold each pass until the relative change is at most 1e-5. The
                ' first pass never stops because lastloss is 0. The limit is
                ' 1000·H·α·ln10/(10·W·k).
                Do
                    lastloss = loss
                    loss = 1000 * H / (term * W * ThermalCond) * (1 - Math.Exp(alpha * term * convert))
                    term = term / 10
                Loop Until (Math.Abs(1 - lastloss / loss) <= 0.00001)
                If designtype = "stripcmwi" Then
                    rfheated = loss / 2
                Else
                    rfheated = loss
                End If

            End If
            Return rfheated
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try


    End Function

    Public Function DCheating(ByVal A As Double, ByVal H As Double, ByVal C2 As Double, ByVal W As Double) As Double
        Dim cdnwire As Double
        Dim Vf1 As Double
        Dim dtw As Double
        Dim r As Double

        Try
            r = 1.708E+38
            ' 0.0254 converts inches to metres.
            dtw = 0.0254 * W
            cdnwire = A * C2 * dtw ^ 2
            ' The return depends only on whether A·C2·dtw² is zero: zero returns r/100, anything
            ' else returns the fixed value below.
            If (cdnwire = 0) Then
                Vf1 = r / 100
                Return Vf1
            End If
            Vf1 = 0.0000000173
            Return Vf1
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try


    End Function

    Public Function displaystring(ByVal incoming As Double, ByVal chop As Integer) As String
        Dim x As Integer

        Try
            ' The digits are truncated, not rounded. Example: 3.14159 with chop 4 gives "3.14",
            ' while chop 10 gives Str's " 3.14159" with its leading space. A negative chop makes
            ' Substring throw, and an empty string is returned.
            x = incoming.ToString.Length
            If chop < x Then
                Return incoming.ToString.Substring(0, chop)
            Else

                Return Str(incoming)
            End If

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
            Return ""

        End Try

    End Function

End Class
