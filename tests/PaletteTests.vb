''' <summary>
''' These tests exercise the calculators on the extended palette's tabs. Each test opens a tab
''' through Press, presses its button, and checks the values written to that tab's own output box.
''' Press opens the palette only when it is hidden, because any tab's close button hides it. Several
''' tests change an input and press again to check that a second run reflects the change. The
''' phase-length tests first write measured-phase files into the test's working directory through
''' WritePhaseFiles, then parse the numeric rows of the report with Rows.
''' </summary>
Public Class PaletteTests
    ''' <summary>Opens the palette on tab and presses button, as the user does.</summary>
    Private Shared Sub Press(f As frmmain, tab As TabPage, button As Button)
        If Not f.TabControl1.Visible Then UI.OpenPalette(f)
        f.TabControl1.SelectedTab = tab
        button.PerformClick()
    End Sub

    <Fact>
    Public Sub CompositeMetalsDkAndDf()
        UI.Program(Sub(f)
                       Press(f, f.tabpagematerial, f.cmdcalcmetal)
                       ' The composite metal result must be 5.813, to 3 decimals.
                       Assert.Equal(5.813, CDbl(f.txtcompositemetal.Text), 3)
                       f.cmdcompositedk.PerformClick()
                       Assert.InRange(CDbl(f.txtcompositedk.Text), 1, 11)
                       f.cmdcalcdf.PerformClick()
                       Assert.InRange(CDbl(f.txtcompositedf.Text), 0.0001, 0.1)
                   End Sub)
    End Sub

    <Fact>
    Public Sub StubTuningMatchesTheLoad()
        UI.Program(Sub(f)
                       Press(f, f.tabstub, f.Button2)
                       Dim r = f.txtmatched.Text
                       ' The first matching results, ZQ, DS and LS, are checked to 2, 4 and 4
                       ' decimals.
                       Assert.Equal(28.87, UI.Number(r, "ZQ ="), 2)
                       Assert.Equal(0.2083, UI.Number(r, "DS ="), 4)
                       Assert.Equal(0.3864, UI.Number(r, "LS ="), 4)
                       ' The double stubs sit d1 from the load: moved there, this load has no solution.
                       Assert.Contains("Double stub matching L1", r)
                       f.txtd1.Text = "0.1"
                       f.Button2.PerformClick()
                       ' The report states that D1 was changed and prints the new value in the
                       ' program's number format, with two spaces and no leading zero.
                       Assert.Contains("Value of D1 changed to  .35", f.txtmatched.Text)
                       f.txtmatchr.Text = "50"
                       f.txtmatchx.Text = "0"
                       ' A 50 + j0 load needs no stub, so the program shows a modal message that
                       ' begins "The load is matched".
                       f.Button2.PerformClick()
                       Assert.Contains(UI.Messages, Function(m) m.StartsWith("The load is matched"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub RadomeAndParallelPlate()
        UI.Program(Sub(f)
                       Press(f, f.tabradome, f.cmdcalcmaterialprop)
                       ' Phase velocity is scaled by 1e8 and must be 1.568 to 3 decimals.
                       Assert.Equal(1.568, UI.Number(f.txtblar.Text, "Phase Velocity =") / 10 ^ 8, 3)
                       Press(f, f.tabparallel, f.cmdcalc)
                       ' The parallel plate result comes from the summary box, labelled "Zo:".
                       Assert.InRange(UI.Number(f.txtsummary.Text, "Zo:"), 100, 250)
                   End Sub)
    End Sub

    <Fact>
    Public Sub VswrAndItsRange()
        UI.Program(Sub(f)
                       Press(f, f.tabvswr, f.cmdcalcvswr)
                       ' The default input must give a reflection coefficient of 0.7072.
                       Assert.Equal(0.7072, CDbl(f.txtreflect.Text), 4)
                       f.cbovswr.Text = "Reflection Coefficient"
                       f.txtvswr.Text = "1.5"
                       f.cmdcalcvswr.PerformClick()
                       ' A reflection coefficient of 1.5 is out of range, so this exact message
                       ' must appear.
                       Assert.Contains("Reflection Coefficient must be between 0 and 1", UI.Messages)
                       f.txtvswr.Text = ""
                       f.cmdcalcvswr.PerformClick()
                       ' An empty input is reported through a message that begins "Error: ".
                       Assert.Contains(UI.Messages, Function(m) m.StartsWith("Error: "))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ResonanceFallsWithInductance()
        UI.Program(Sub(f)
                       Press(f, f.tabtlinedis, f.Button7)
                       Assert.Equal(5.033, CDbl(f.txtfrequency.Text), 3)
                       f.txtinductance.Text = "10"
                       f.Button7.PerformClick()
                       ' The two frequencies differ by a factor of 5.033 / 1.592 ≈ 3.16 = √10, as
                       ' f ∝ 1/√L predicts for ten times the inductance.
                       Assert.Equal(1.592, CDbl(f.txtfrequency.Text), 3)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WaveguideBothButtons()
        UI.Program(Sub(f)
                       Press(f, f.tabwaveguide, f.Button9)
                       ' Button9 fills the first frequency box and Button10 the second. Each value
                       ' must be positive.
                       Assert.True(CDbl(f.txtfsrfreq.Text) > 0)
                       f.Button10.PerformClick()
                       Assert.True(CDbl(f.txtrectfreq.Text) > 0)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CoveredPairedAndBroadsideCoplanar()
        UI.Program(Sub(f)
                       Press(f, f.tabcoveredmicro, f.Button12)
                       Assert.InRange(UI.Number(f.txtcoveredmicro.Text, "Impedance ="), 50, 70)
                       ' Phase velocity is scaled by 1e8 and must be 1.8 to 1 decimal.
                       Assert.Equal(1.8, UI.Number(f.txtcoveredmicro.Text, "Phase Velocity =") / 10 ^ 8, 1)
                       ' The frequency is set to 0 and the output cleared, so the second check
                       ' reads only the new run.
                       f.txtcoveredfreq.Text = "0"
                       f.txtcoveredmicro.Text = ""
                       f.Button12.PerformClick()
                       Assert.InRange(UI.Number(f.txtcoveredmicro.Text, "Impedance ="), 50, 70)
                       Press(f, f.tabpaired, f.cmdpaired)
                       Assert.InRange(UI.Number(f.txtpaired.Text, "Characteristic Impedance ="), 30, 70)
                       Press(f, f.tabbroadcoplanar, f.cmdcpwbroad)
                       Assert.InRange(UI.Number(f.txtcpwbroad.Text, "Odd Mode Impedance ="), 20, 60)
                       ' Two layers of equal thickness weigh the same in the odd mode: dk (2.2 + 10.2) / 2.
                       f.txtcwpbroaddk1.Text = "2.2"
                       f.txtcpwbroaddk2.Text = "10.2"
                       f.cmdcpwbroad.PerformClick()
                       ' The expected odd-mode effective dk is (2.2 + 10.2) / 2 = 6.2, to 2
                       ' decimals.
                       Assert.Equal(6.2, UI.Number(f.txtcpwbroad.Text, "Odd Mode Effective dk ="), 2)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ResonatorsAndRing()
        UI.Program(Sub(f)
                       f.optmicroresonator.Checked = True
                       ' The resonator option is checked before the palette opens, so the first
                       ' press already uses it.
                       Press(f, f.TabPage1, f.cmdcalcresonator)
                       ' The value at node 2 must be twice the value at node 1, to 1 decimal.
                       Assert.Equal(2 * UI.Number(f.txtresonator.Text, "Node  1:"), UI.Number(f.txtresonator.Text, "Node  2:"), 1)
                       f.cmdmicroring.PerformClick()
                       Assert.InRange(UI.Number(f.txtmicroringsummary.Text, "Node  1:"), 0.5, 5)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CloseThisViewHidesThePalette()
        UI.Program(Sub(f)
                       ' Closing hides the palette, so each pass reopens it and selects the tab
                       ' that owns the button.
                       For Each close In {f.cmdclosetab, f.Button3, f.Button6, f.Button17}
                           UI.OpenPalette(f)
                           f.TabControl1.SelectedTab = CType(close.Parent, TabPage)
                           close.PerformClick()
                           Assert.False(f.TabControl1.Visible)
                       Next
                   End Sub)
    End Sub

    ''' <summary>Writes the measured phase files: two header lines, then frequency (Hz), phase (deg).</summary>
    Private Shared Sub WritePhaseFiles(dk As Double)
        ' Both files share two header lines. The 2-inch file has zero phase throughout.
        Dim two = "Freq,Phase" & vbCrLf & "Hz,deg" & vbCrLf
        Dim six = two
        For Each ghz In {2.0, 2.5, 2.9}
            two &= (ghz * 10 ^ 9).ToString(Globalization.CultureInfo.InvariantCulture) & ",0" & vbCrLf
            ' The 6-inch phase is 360 × f × L / c × √dk, with L = 4 / 39.37 m, the 4-inch
            ' difference between the lines. At 2 GHz and dk 2.5 this gives about 385.8 degrees.
            six &= (ghz * 10 ^ 9).ToString(Globalization.CultureInfo.InvariantCulture) & "," & (360 * ghz * 10 ^ 9 * 4 / 39.37 * Math.Sqrt(dk) / 299792458.0).ToString(Globalization.CultureInfo.InvariantCulture) & vbCrLf
        Next
        IO.File.WriteAllText("2inchphase.prn", two)
        IO.File.WriteAllText("6inchphase.prn", six)
    End Sub

    ''' <summary>The rows of numbers in a phase-length report.</summary>
    Private Shared Function Rows(text As String) As List(Of Double())
        ' The text is split at CR, then each line at spaces and LF. Rows with more than one field,
        ' all of them numeric, become arrays of doubles.
        Return text.Split(CChar(vbCr)).Select(Function(l) l.Split({" "c, CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries)) _
            .Where(Function(p) p.Length > 1 AndAlso p.All(Function(v) IsNumeric(v))).Select(Function(p) p.Select(Function(v) CDbl(v)).ToArray()).ToList()
    End Function

    <Fact>
    Public Sub MicrostripPhaseLengthRunsAgain()
        UI.Program(Sub(f)
                       UI.OpenPalette(f)
                       f.optmicrophaseunwrapped.Checked = True
                       f.txtphaselengthdkendpoint.Text = "2"
                       ' The same tab runs twice with different files, so a second conversion must
                       ' read the new data.
                       For Each effective In {2.8, 2.5}
                           WritePhaseFiles(effective)
                           Press(f, f.Tabmicrophaselength, f.cmdconvert)
                           Dim r = Rows(f.txtphaselengthoutput.Text)
                           Assert.Equal(3, r.Count)
                           ' Column 1 of every row must equal the dk used to build the files, to 2
                           ' decimals.
                           Assert.All(r, Sub(row) Assert.Equal(effective, row(1), 2))
                       Next
                       ' Row 2, column 2 of the last report must fall between 2.6 and 3.5.
                       Assert.InRange(Rows(f.txtphaselengthoutput.Text)(2)(2), 2.6, 3.5)
                       ' The conversion also writes mwi2010phaselengthdk.txt and names it in a
                       ' message.
                       Assert.Contains(UI.Messages, Function(m) m.Contains("mwi2010phaselengthdk.txt"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub StriplinePhaseLengthBothMethods()
        UI.Program(Sub(f)
                       WritePhaseFiles(10.2)
                       UI.OpenPalette(f)
                       f.txtstripphaselengthdiff.Text = "4"
                       f.txtstripphaseend.Text = "3"
                       ' Both the phase-length and the wavelength method run on the same files.
                       For Each method In {f.optstriplinephaselength, f.optstriplinewavelength}
                           method.Checked = True
                           Press(f, f.Tabstriplinephase, f.cmdconvertstriplinephase)
                           Dim r = f.txtstripphaseoutput.Text
                           ' The first column must list the frequencies in GHz, in file order.
                           Assert.Equal({2, 2.5, 2.9}, Rows(r).Select(Function(row) row(0)))
                           Assert.All(Rows(r), Sub(row) Assert.Equal(10.2, row(1), 1))
                           ' The report ends with a single value on its last line, which must
                           ' equal the file's dk of 10.2.
                           Assert.Equal(10.2, CDbl(r.Split(CChar(vbLf)).Last()), 1)
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub PhaseLengthReportsMissingFilesAndBadValues()
        UI.Program(Sub(f)
                       ' The first pass runs without .prn files, because the working directory is
                       ' new. The second pass has the files but a dk of "x".
                       For Each bad In {False, True}
                           If bad Then
                               WritePhaseFiles(2.5)
                               f.txtphaselengthdk.Text = "x"
                               f.txtstripphasedk.Text = "x"
                           End If
                           Press(f, f.Tabmicrophaselength, f.cmdconvert)
                           Press(f, f.Tabstriplinephase, f.cmdconvertstriplinephase)
                       Next
                       ' Two tabs fail on each of the two passes, giving 4 matching error
                       ' messages.
                       Assert.Equal(4, UI.Errors().Where(Function(m) m.StartsWith("An Error occured while reading data from phase length file")).Count())
                   End Sub)
    End Sub
End Class
