' Manages the material library and the coplanar waveguide calculations behind the main form.
' readarrayfile2 parses materials.txt into the form-level materiallist and writes a matching set
' of statements to temp.txt. ellipticfunction and factorial evaluate the complete elliptic
' integral series used by cbcpw and cbcpwloss. cbcpw stores its results in form-level fields such
' as dkeff and z, and cbcpwloss reads dkeff and returns z. The menu, list and option handlers
' switch designtype and the visible controls, and fill the substrate, copper and roughness choices
' from materiallist, so the library must be loaded before a material is picked.
Imports System.Math

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    'microstrip 

    'stripline
    '------------------

    ''-----------------------------------------------------------------
    'Redim array from external file from Delta Designer
    '''' <summary>
    '''' Read data from external textdoc array file and put in the array of the application
    '''' </summary>
    '''' <remarks></remarks>
    Public Sub readarrayfile2()
        Dim HolderArray() As String
        Dim fileReader As System.IO.TextReader
        Dim materialcount As Integer

        ' Each line of materials.txt is one material with "|"-separated fields: name, dk, df,
        ' desc, thermalcond, cte, ul, moisture and tcdk, then colon-separated lists of thickness,
        ' copperthickness and roughness in fields 9 to 11.
        fileReader = New System.IO.StreamReader("./materials.txt")

        'temporary file write
        Dim objWriter As System.IO.TextWriter = New System.IO.StreamWriter("./temp.txt")

        Dim i As Integer
        Dim FileContent As String
        Dim HolderArray2() As String
        Dim HolderArray3() As String
        Dim holderindex As Integer
        Dim linedata As String
        Dim holderarrayroughness() As String
        Dim objMaterial As material

        Dim j, k, m, n, o, p As Integer

        '-------------------------
        'read program inputs (this serves as control for variables)
        FileContent = fileReader.ReadToEnd
        ' This first full read only counts lines to size materiallist; the reader is closed and
        ' reopened below to parse line by line.
        HolderArray = FileContent.Split(lfcr)
        materialcount = HolderArray.Length
        holderindex = 0
        ' ReDim sets the upper bound to materialcount, so slots after the parsed lines stay
        ' Nothing; the lookup in lsvmaterial_SelectedIndexChanged skips Nothing slots.
        ReDim materiallist(materialcount)

        Try
            fileReader.Close()
            ''-------------------------------------------------------------
            ''Read Material Properties
            fileReader = New System.IO.StreamReader("./materials.txt")

            i = 0
            ' Peek returns -1 at the end of the stream. A line with fewer than twelve fields, or a
            ' non-numeric dk or df, throws and jumps to Catch, and the materials stored up to that
            ' point stay in materiallist.
            Do While fileReader.Peek <> -1
                linedata = fileReader.ReadLine

                objMaterial = New material()
                HolderArray = linedata.Split("|"c)

                objMaterial.name = HolderArray(0)
                objMaterial.dk = CDbl(HolderArray(1))
                objMaterial.df = CDbl(HolderArray(2))
                objMaterial.desc = HolderArray(3)

                objMaterial.thermalcond = HolderArray(4)
                objMaterial.cte = HolderArray(5)
                objMaterial.ul = HolderArray(6)
                objMaterial.moisture = HolderArray(7)
                objMaterial.tcdk = HolderArray(8)

                ' i numbers the statement blocks so each material gets its own variable name
                ' (variable0, variable1, ...).
                objWriter.WriteLine("dim variable" + i.ToString + " as new material")


                objWriter.WriteLine("variable" + i.ToString + ".name = " + Chr(34) + objMaterial.name + Chr(34))

                objWriter.WriteLine("variable" + i.ToString + ".dk = " + objMaterial.dk.ToString)
                objWriter.WriteLine("variable" + i.ToString + ".df = " + objMaterial.df.ToString)

                objWriter.WriteLine("variable" + i.ToString + ".desc = " + Chr(34) + objMaterial.desc + Chr(34))

                objWriter.WriteLine("variable" + i.ToString + ".thermalcond = " + objMaterial.thermalcond.ToString)
                objWriter.WriteLine("variable" + i.ToString + ".cte = " + objMaterial.cte.ToString)
                objWriter.WriteLine("variable" + i.ToString + ".ul = " + Chr(34) + objMaterial.ul.ToString + Chr(34))
                objWriter.WriteLine("variable" + i.ToString + ".moisture = " + objMaterial.moisture.ToString)
                objWriter.WriteLine("variable" + i.ToString + ".tcdk = " + objMaterial.tcdk.ToString)

                '------------------
                HolderArray2 = HolderArray(9).Split(":"c)
                ' New Double(n) {} declares an upper bound of n, so the array holds Length - 1
                ' items and the last split piece is dropped; "5:10:20:" splits into "5", "10",
                ' "20" and "", and thickness becomes 5, 10, 20.
                objMaterial.thickness = New Double((HolderArray2.Length - 2)) {}
                For j = 0 To objMaterial.thickness.Length - 1
                    ' Empty pieces leave that slot at 0; the material list handler skips zero
                    ' thicknesses when it fills the combo box.
                    If HolderArray2(j).CompareTo("") <> 0 Then
                        objMaterial.thickness(j) = CDbl(HolderArray2(j))
                    End If
                Next
                objWriter.WriteLine("redim variable" + i.ToString + ".thickness (" + objMaterial.thickness.Length.ToString + ")")
                For k = 0 To objMaterial.thickness.Length - 1
                    objWriter.WriteLine("variable" + i.ToString + ".thickness(" + k.ToString + ") = " + objMaterial.thickness(k).ToString)
                Next
                '-------------------
                HolderArray3 = HolderArray(10).Split(":"c)
                ' Sized by the same rule as thickness: the piece after the last colon is dropped,
                ' and the copper entries stay as text.
                objMaterial.copperthickness = New String((HolderArray3.Length - 2)) {}
                For m = 0 To objMaterial.copperthickness.Length - 1
                    If HolderArray3(m) IsNot Nothing Then
                        objMaterial.copperthickness(m) = HolderArray3(m)
                    End If
                Next

                objWriter.WriteLine("redim variable" + i.ToString + ".copperthickness (" + objMaterial.copperthickness.Length.ToString + ")")
                For n = 0 To objMaterial.copperthickness.Length - 1
                    objWriter.WriteLine("variable" + i.ToString + ".copperthickness(" + n.ToString + ") = " + Chr(34) + objMaterial.copperthickness(n).ToString + Chr(34))
                Next
                '----------------
                holderarrayroughness = HolderArray(11).Split(":"c)
                ' Roughness follows the thickness rule, and empty entries stay 0. The material
                ' handler takes roughness(0) or roughness(4) as the default rms.
                objMaterial.roughness = New Double((holderarrayroughness.Length - 2)) {}
                For o = 0 To objMaterial.roughness.Length - 1
                    If holderarrayroughness(o).CompareTo("") <> 0 Then
                        objMaterial.roughness(o) = CDbl(holderarrayroughness(o))
                    End If
                Next

                objWriter.WriteLine("redim variable" + i.ToString + ".roughness (" + objMaterial.roughness.Length.ToString + ")")
                For p = 0 To objMaterial.roughness.Length - 1
                    objWriter.WriteLine("variable" + i.ToString + ".roughness(" + p.ToString + ") = " + objMaterial.roughness(p).ToString)
                Next
                objWriter.WriteLine()
                ' holderindex and i advance together, so materiallist(n) corresponds to block
                ' variablen in temp.txt.
                materiallist(holderindex) = objMaterial
                holderindex = holderindex + 1
                i = i + 1
            Loop
            fileReader.Close()
            objWriter.Close()
            ''------------------------------------------------------------------------------
        Catch ex As Exception
            ' On any error both files are closed and a message is shown; the exception is not
            ' rethrown.
            fileReader.Close()
            objWriter.Close()
            MessageBox.Show("An Error occured while reading data from material file. " + ex.Message)
        End Try
    End Sub

    '''' <summary>
    '''' creates the elliptical integral function
    '''' </summary>
    '''' <param name="k"></param>
    '''' <param name="n"></param>
    '''' <returns></returns>
    '''' <remarks></remarks>
    Public Function ellipticfunction(ByVal k As Double, ByVal n As Integer) As Double
        Dim i As Integer
        Dim returnvalue As Double
        i = 0
        returnvalue = 0
        Try
            ' Sums the power series of the complete elliptic integral of the first kind, pi/2
            ' times the sum of ((2i)!/(2^(2i)(i!)^2))^2 k^(2i), through term n. For example, with
            ' k = 0.5 and n = 1, term 0 is 1 and term 1 is (2/4)^2 * 0.25 = 0.0625, giving 1.0625
            ' * pi/2 ≈ 1.669. The terms shrink slowly as k nears 1, so accuracy there depends on
            ' n.
            For i = 0 To n
                returnvalue = returnvalue + (((factorial(2 * i) / (2 ^ (2 * i) * (factorial(i) * factorial(i)))) ^ 2) * (k ^ (2 * i)))
            Next
            returnvalue = returnvalue * (pi / 2)
            ' If an exception occurs before this assignment, the message is shown and the function
            ' returns 0, the default for an unassigned Double.
            ellipticfunction = returnvalue
        Catch ex As Exception
            MessageBox.Show("An Error occured.  Elliptic Integral Function. " + ex.Message)
        End Try
    End Function


    '''' <summary>
    '''' Will determine the value of the factorial
    '''' </summary>
    '''' <param name="fact"></param>
    '''' <returns></returns>
    '''' <remarks></remarks>
    Public Function factorial(ByVal fact As Double) As Double
        Dim i, returnvalue As Double
        i = 0
        returnvalue = 0
        Try
            ' Zero and negative inputs return 1. Otherwise fact is multiplied by fact-1 down to 2,
            ' so 4 gives 4*3*2 = 24. An input of 1 returns 1, because a loop from 0 to 2 with Step
            ' -1 never runs. Products past the Double range (171 and above) become Infinity
            ' instead of throwing.
            If fact <= 0 Then
                factorial = 1
                Exit Function
            Else
                returnvalue = fact
                For i = fact - 1 To 2 Step -1
                    returnvalue = returnvalue * i
                Next
                factorial = returnvalue
            End If
        Catch ex As Exception
            MessageBox.Show("An Error occured.  Factorial function. " + ex.Message)
        End Try
    End Function
    ''---------------------------------------

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Switches to the conductor-backed coplanar line: designtype "cbcpw" is one of the keys that
    ''' optanalytical_CheckedChanged uses to allow graphs, only piccbcpw is shown among the line
    ''' pictures, and both synthesis modes are enabled.
    ''' </summary>
    Private Sub ConductorBackedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConductorBackedToolStripMenuItem.Click
        designtype = "cbcpw"
        piccpw.Visible = False
        picmicroedgecoupled.Visible = False
        piccbcpw.Visible = True
        piceccbcpw.Visible = False
        picmicroc.Visible = False
        picstripbroadside.Visible = False
        picmicrocovered.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        optsynthesisspace.Enabled = True
        optsynthesiswidth.Enabled = True
        picstripoffset.Visible = False
        picstripedge.Visible = False
        optanalytical.Enabled = True
        cbographs.Enabled = True
        grpcomposite.Visible = False
        lsvmaterial.Enabled = True
        txtmaterial.Enabled = True
        txtdk.Enabled = True
        txtdf.Enabled = True
        cbosubstratethickness.Enabled = True
        txtspace.Enabled = True
        picstripbroadside.Visible = False

        lblcoplanar.Visible = True

        picoffsetstripline2.Visible = False
        picstriplinecomposite2.Visible = False

        ' Graph entries 3 and 4 are blanked rather than removed, so the other items keep their
        ' indexes; the list must already hold at least five items.
        cbographs.Items(3) = ""
        cbographs.Items(4) = ""
    End Sub

    '''' <summary>
    '''' this calculates the impedance of conductor backed coplanar
    '''' </summary>
    '''' <param name="condwidth"></param>
    '''' <param name="space"></param>
    '''' <param name="d"></param>
    '''' <param name="t"></param>
    '''' <param name="dk"></param>
    '''' <returns></returns>
    '''' <remarks></remarks>
    Public Function cbcpw(ByVal condwidth As Double, ByVal space As Double, ByVal d As Double, ByVal t As Double, ByVal dk As Double) As Double
        ' Results are left in form-level fields (a, b, k, k3, kprime, k3prime, dkeff, z, delta)
        ' rather than assigned to the function name; cbcpwloss reads dkeff.
        Try
            'english.checked
            If optenglish.Checked = True Then
                condwidth = condwidth / 39.37 * 1000000
                ' a is half the strip width and b reaches from the centre to the outer edge of the
                ' gap; width 10 and gap 5 give a = 5, b = 10 and k = 0.5.
                a = condwidth / 2

                space = space / 39.37 * 1000000
                b = space + (condwidth / 2)
                d = d / 39.37 * 1000000
                t = t / 39.37 * 1000000
            Else
                condwidth = condwidth * 1000
                a = condwidth / 2

                space = space * 1000
                b = space + (condwidth / 2)
                d = d * 1000
            End If

            k = a / b
            ' k3 brings in the substrate height d through the tanh ratio; kprime and k3prime are
            ' the complementary moduli sqrt(1 - k^2).
            k3 = Tanh(Math.PI * a / (2 * d)) / Tanh(Math.PI * b / (2 * d))

            kprime = Sqrt(1 - (k ^ 2))
            k3prime = Sqrt(1 - (k3 ^ 2))

            ' With q = K(k')/K(k) * K(k3)/K(k3'), dkeff = (1 + dk*q)/(1 + q), a weighted value
            ' between 1 and dk; for example, q = 1 and dk = 3 give 2.
            calc1 = 1 + dk * (ellipticfunction(kprime, iteration) / ellipticfunction(k, iteration)) * (ellipticfunction(k3, iteration) / ellipticfunction(k3prime, iteration))
            calc2 = 1 + (ellipticfunction(kprime, iteration) / ellipticfunction(k, iteration)) * (ellipticfunction(k3, iteration) / ellipticfunction(k3prime, iteration))

            dkeff = calc1 / calc2

            calc3 = ((ellipticfunction(k, iteration) / ellipticfunction(kprime, iteration)) + (ellipticfunction(k3, iteration) / ellipticfunction(k3prime, iteration)))

            ' z is 60*pi/sqrt(dkeff) divided by K(k)/K(k') + K(k3)/K(k3').
            z = ((60 * pi) / Sqrt(dkeff)) * (1 / calc3)

            ' The thickness term delta = 1.25t/pi * (1 + ln(2d/t)) lowers z by 2*delta/z. With t =
            ' 0 this gives 0 * Infinity, so z becomes NaN instead of raising an error.
            delta = 1.25 * t / Math.PI * (1 + Log((2 * d) / t))
            z = z - (2 * (delta / z))
        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " + ex.Message)
        End Try
    End Function

    'cbcpw (conductor back coplanar waveguide) function
    Public Function cbcpwloss(ByVal cbcpwlosscalc As Double) As Double
        Try
            ' Unlike cbcpw, this uses the form-level condwidth, space, d and t and rescales them
            ' in place, so a second call without reloading them divides them again.
            If optenglish.Checked = True Then
                condwidth = condwidth / 39.37
                space = space / 39.37
                d = d / 39.37
                t = t / 39.37
            Else
                condwidth = condwidth / 1000
                space = space / 1000
                d = d / 1000
                t = t / 1000000
            End If
            ' Needs freq in Hz and dkeff already set, as cbcpw does; freq itself is changed to GHz
            ' further down, and that change persists.
            lamda0 = c / freq
            lamda = c / (freq * Sqrt(dkeff))
            df = CDbl(txtdf.Text)

            ' k0 = w/(w + 2s), and k1 is the sinh ratio using height d; q = 0.5 * K(k1)/K(k1') *
            ' K(k0')/K(k0) is the filling factor for the dielectric loss.
            k0 = condwidth / (condwidth + (2 * space))
            calc1 = Sinh(((Math.PI * (condwidth) / (4 * d))))
            calc2 = Sinh(((Math.PI * (condwidth + (2 * space)) / (4 * d))))

            k1 = calc1 / calc2

            k0prime = Sqrt(1 - (k0 ^ 2))
            k1prime = Sqrt(1 - (k1 ^ 2))

            calc3 = ((ellipticfunction(k1, iteration) / ellipticfunction(k1prime, iteration))) *
            ((ellipticfunction(k0prime, iteration) / ellipticfunction(k0, iteration)))

            q = 0.5 * calc3
            ' 8.686 on the next line is the nepers-to-decibels factor.
            alphad = ((Math.PI / lamda0) * (dk / (Sqrt(dkeff))) * q * df) ' alphaD in np/m but we need np/in
            alphad = alphad * 8.686 * 39.37 'alphaD now in dB/m but we need dB/in

            ' delta is the skin depth sqrt(1/(pi*f*mu*sigma)) and rs = 1/(delta*sigma) is the
            ' surface resistance; both need freq still in Hz.
            delta = Sqrt(1 / (Math.PI * freq * mu * sigma))
            rs = 1 / (delta * sigma)

            ' calc1 is the shared prefactor k0*rs/(4w(1 - k0^2)K(k0)^2). rg uses the full aperture
            ' w + 2s and rc uses the strip width w inside pi + ln(4*pi*x/t). Each subtracts calc3
            ' = ln((1+k0)/(1-k0))/k0, and rc is further divided by k0.
            calc1 = ((k0 * rs) / (4 * condwidth * (1 - (k0 ^ 2)) * (ellipticfunction(k0, iteration) * ellipticfunction(k0, iteration))))
            calc2 = pi + Log((4 * Math.PI * (condwidth + (2 * space)) / t))
            calc3 = (1 / k0) * Log((1 + k0) / (1 - k0))

            rg = calc1 * (calc2 - calc3)

            calc2 = (Math.PI + Log(4 * Math.PI * condwidth / t))
            rc = (calc1 / k0) * (calc2 - calc3)

            atta = Sqrt(mu / dk)

            alphac = (rc + rg) / (2 * zideal)

            Dim x, y, edgeloss As Double
            x = condwidth / d
            y = Sqrt(2 * mu * sigma * freq * condwidth * t)
            ' edgeloss scales rc by 0.55*sqrt(pi/2)*sqrt(t/w)*y, where y =
            ' sqrt(2*mu*sigma*freq*w*t). The alphac kept below divides rc + rg + edgeloss by
            ' 3*zideal and then by 10.
            edgeloss = 0.55 * rc * Sqrt(Math.PI / 2) * Sqrt(t / condwidth) * y * (1 - Math.E ^ (-1 * condwidth) / 3.7699111843077517)

            alphac = (rc + rg + edgeloss) / (3 * zideal)

            alphac = alphac / 10
            freq = freq * 10 ^ -9 'convert freq from Hz to GHz

            rms = CDbl(txtroughness.Text)
            ' Hammerstad roughness factor 1 + (2/pi)*atan(1.4*(rms/delta)^2), with rms scaled by
            ' 0.000001 first. When the scaled rms equals delta it gives about 1.605, and it
            ' approaches 2 as roughness grows.
            alphac = alphac * (1 + ((2 / pi) * (Atan(1.4 * ((((rms * 0.000001) / delta) ^ 2))))))
            ' In English mode, alphad is divided by 1000, and alphac is multiplied by 8.686 and
            ' 39.37 and then divided by 1000. The metric branch multiplies both by a further
            ' 39.37, so metric alpha is the English figure times 39.37.
            If optenglish.Checked = True Then
                'alphad = already in dB/in
                alphad = alphad / 1000
                alphac = (alphac * 8.686 * 39.37)
                alphac = alphac / 1000
                alpha = alphad + alphac
            Else
                alphad = (alphad / 1000)
                alphac = (alphac * 8.686) * 39.37
                alphac = (alphac / 1000)
                alphac = (alphac * 39.37)
                alphad = alphad * 39.37
                alpha = alphad + alphac
            End If

            ' Returns the form-level impedance z as cbcpw last set it; the losses come back
            ' through alphad, alphac and alpha.
            cbcpwloss = z

        Catch ex As Exception
            MessageBox.Show("An Error occured.  Please check entered values to be numbers only. " + ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads the clicked material: finds it in materiallist by name, fills dk, df, thermal
    ''' conductivity and the thickness and copper lists, snaps the thickness box to the listed value
    ''' nearest the one typed before, then picks a default copper and roughness.
    ''' </summary>
    Private Sub lsvmaterial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvmaterial.SelectedIndexChanged
        Dim SearchResult As Integer
        Dim i As Integer
        Dim pointinrelationtoform As Point
        Dim thicknessmm As Double

        Dim roofthickness As Double
        Dim roofcopper As String


        'i setup (we need to set it to the first flex value that is
        'larger)
        roofthickness = 0
        roofcopper = ""

        Try
            If optenglish.Checked = True Then
                roofthickness = CDbl(cbosubstratethickness.Text)
                roofcopper = CDbl(txtcopper.Text)
            Else
                roofthickness = CDbl(cbosubstratethickness.Text) / 39.37 * 1000
                roofcopper = CDbl(txtcopper.Text) / 39.37 * 1000000
            End If

            ' Both values are replaced with the box contents as typed, so the nearest-thickness
            ' search compares against the raw number in the units currently shown.
            roofthickness = CDbl(cbosubstratethickness.Text)
            roofcopper = CDbl(txtcopper.Text)

            ' The item is located from the cursor position rather than from SelectedItems. When
            ' the cursor is not over an item, GetItemAt gives Nothing, the .Text access in the
            ' search throws, and Catch shows the message.
            pointinrelationtoform = lsvmaterial.PointToClient(Cursor.Position)
            If Not IsNothing(pointinrelationtoform) Then
                objListViewItem = lsvmaterial.GetItemAt(pointinrelationtoform.X, pointinrelationtoform.Y)
                If Not (IsNothing(objListViewItem)) Then
                    txtmaterial.Text = objListViewItem.Text
                End If
            End If

            ' Linear search in which the first material with a matching name wins and Nothing
            ' slots are skipped; materialindex keeps the match for the copper and roughness
            ' defaults below.
            For SearchResult = 0 To materiallist.Length - 1
                If Not (materiallist(SearchResult) Is Nothing) Then

                    If objListViewItem.Text = materiallist(SearchResult).name Then
                        materialindex = SearchResult

                        cbosubstratethickness.Items.Clear()
                        cbosubstratethickness.Text = ""

                        cbocopper.Items.Clear()
                        cbocopper.Text = ""

                        txtdk.Text = Str(materiallist(SearchResult).dk)
                        txtdf.Text = Str(materiallist(SearchResult).df)
                        txtthermal.Text = Str(materiallist(SearchResult).thermalcond)

                        ' Zero entries (empty fields in the file) are skipped. English mode shows
                        ' the stored value; metric mode shows value/39.37*1000 through
                        ' displaystring, so 0.02 becomes about 0.508.
                        For i = 0 To materiallist(SearchResult).thickness.Length - 1
                            If Not (materiallist(SearchResult).thickness(i) = 0) Then
                                If optenglish.Checked = True Then
                                    cbosubstratethickness.Items.Add(Str(materiallist(SearchResult).thickness(i)))
                                Else
                                    thicknessmm = (materiallist(SearchResult).thickness(i) / 39.37) * 1000
                                    cbosubstratethickness.Items.Add(displaystring(thicknessmm, 5))
                                End If
                            End If
                        Next
                        i = 0
                        For i = 0 To materiallist(SearchResult).copperthickness.Length - 1
                            If Not (materiallist(SearchResult).copperthickness(i) Is Nothing) Then
                                cbocopper.Items.Add(materiallist(SearchResult).copperthickness(i))
                            End If
                        Next
                        ' If the list has items, the loop below overwrites this text.
                        cbosubstratethickness.Text = Str(materiallist(SearchResult).thickness(0))
                        Exit For
                    End If
                End If
            Next
            ' Finds the first item at or above roofthickness and keeps the closer of it and the
            ' item before it, with ties going to the earlier item; with 5, 10, 20 listed and 12
            ' typed, it stops at 20 and picks 10. The text is set on every pass, so a value above
            ' all items leaves the last item. For an ascending list the result is the nearest
            ' listed thickness.
            For i = 0 To cbosubstratethickness.Items.Count - 1
                cbosubstratethickness.Text = cbosubstratethickness.Items(i)
                If CDbl(cbosubstratethickness.Text) >= roofthickness Then
                    If Not (i = 0) Then
                        calc1 = (CDbl(cbosubstratethickness.Items(i)))
                        calc2 = (CDbl(cbosubstratethickness.Items(i - 1)))
                        If (Abs(calc1 - roofthickness) < Abs(calc2 - roofthickness)) Then
                            cbosubstratethickness.Text = cbosubstratethickness.Items(i)
                        Else
                            cbosubstratethickness.Text = cbosubstratethickness.Items(i - 1)
                        End If
                        Exit For
                    Else
                        cbosubstratethickness.Text = cbosubstratethickness.Items(0)
                        Exit For
                    End If
                End If
            Next

            ' The flag lets this first copper choice be the one that cbocopper's handler replaces
            ' with the laminate default.
            materialchanged = True
            ' Opens the copper drop-down list.
            cbocopper.DroppedDown = True
            cbocopper.Text = cbocopper.Items(0)
            ' The six named RT/duroid laminates default to copper item 4 and roughness(4), and all
            ' others to item 0 and roughness(0). The first branch needs at least five copper and
            ' roughness entries, or the index error goes to Catch.
            If (txtmaterial.Text = "RT/duroid 5870") Or (txtmaterial.Text = "RT/duroid 5880") Or (txtmaterial.Text = "RT/duroid 6002") Or (txtmaterial.Text = "RT/duroid 6006") Or (txtmaterial.Text = "RT/duroid 6010LM") Or (txtmaterial.Text = "RT/duroid 6202") Then
                cbocopper.Text = cbocopper.Items(4)
                rms = main.materiallist(materialindex).roughness(4)
                txtroughness.Text = Str(rms)
            Else
                cbocopper.Text = cbocopper.Items(0)
                rms = main.materiallist(materialindex).roughness(0)
                txtroughness.Text = Str(rms)
            End If

            ' Picking a material also resets the conductor to Copper with conductivity text 5.813.
            cboconductortype.Text = "Copper"
            txtconductivity.Text = "5.813"
        Catch ex As Exception
            MessageBox.Show("An Error occured. " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Analysis mode disables the impedance entry. In either state, a checked chksummary clears the
    ''' output box and the accumulated summary.
    ''' </summary>
    Private Sub optanalytical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optanalytical.CheckedChanged
        If optanalytical.Checked = True Then
            txtimpedance.Enabled = False
        Else
            txtimpedance.Enabled = True

        End If

        If chksummary.Checked = True Then
            txtoutput.Text = ""
            summary = ""
        End If

        ' In analysis mode graphs are offered only for these line types; every switch resets
        ' the choice to "None".
        Select Case designtype
            Case "cbcpw"
                cbographs.Enabled = True
                cbographs.Text = "None"
            Case "microcmwi"
                cbographs.Enabled = True
                cbographs.Text = "None"
            Case "stripcmwi"
                cbographs.Enabled = True
                cbographs.Text = "None"
            Case "stripcomp", "stripcomp2"
                cbographs.Enabled = True
                cbographs.Text = "None"
            Case Else
                cbographs.Enabled = False
                cbographs.Text = "None"


        End Select

    End Sub

    ''' <summary>
    ''' The impedance entry follows this option's check state. Graphs are always disabled and reset
    ''' to None here, whichever way it changes.
    ''' </summary>
    Private Sub optsynthesisspace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optsynthesisspace.CheckedChanged
        If optsynthesisspace.Checked = True Then
            txtimpedance.Enabled = True
        Else
            txtimpedance.Enabled = False
        End If
        If chksummary.Checked = True Then
            txtoutput.Text = ""
            summary = ""
        End If
        cbographs.Enabled = False
        cbographs.Text = "None"

    End Sub

    ''' <summary>
    ''' Same rule as the spacing synthesis option: the impedance entry follows the check state, and
    ''' graphs are turned off.
    ''' </summary>
    Private Sub optsynthesiswidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optsynthesiswidth.CheckedChanged
        If optsynthesiswidth.Checked = True Then
            txtimpedance.Enabled = True
        Else
            txtimpedance.Enabled = False
        End If

        If chksummary.Checked = True Then
            txtoutput.Text = ""
            summary = ""
        End If
        cbographs.Enabled = False
        cbographs.Text = "None"
    End Sub

    ''' <summary>
    ''' Switches to the conventional coplanar line (designtype "cpw"). Both synthesis options and
    ''' graphs are disabled, and lblcoplanar is hidden, unlike the conductor-backed choice.
    ''' </summary>
    Private Sub ConventionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConventionalToolStripMenuItem.Click
        designtype = "cpw"
        piccbcpw.Visible = False
        piccpw.Visible = True
        piceccbcpw.Visible = False
        picmicroc.Visible = False
        picstripbroadside.Visible = False
        picmicrocovered.Visible = False
        picstripc.Visible = False
        picstripcomp.Visible = False
        picstripoffset.Visible = False
        picstripedge.Visible = False
        picmicroedgecoupled.Visible = False
        optanalytical.Enabled = True
        optsynthesisspace.Enabled = False
        optsynthesiswidth.Enabled = False
        cbographs.Enabled = False
        grpcomposite.Visible = False
        lsvmaterial.Enabled = True
        txtmaterial.Enabled = True
        txtdk.Enabled = True
        txtdf.Enabled = True
        cbosubstratethickness.Enabled = True
        txtspace.Enabled = True
        picstripbroadside.Visible = False

        lblcoplanar.Visible = False


        picoffsetstripline2.Visible = False
        picstriplinecomposite2.Visible = False
    End Sub

End Class
