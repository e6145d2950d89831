''' <summary>
''' Each test starts a fresh main form through UI.Program and drives it as a user would. Most tests
''' pick a coplanar or microstrip design type from a menu and a mode, press Calculate, and read
''' numbers back out of the report text with UI.Number. Synthesis tests feed the computed geometry
''' into an analytical run and require the 50 ohm target back, so synthesis and analysis must agree.
''' Within a test the steps depend on each other: passing Nothing as the menu keeps the current
''' design type, and leaving out the mode keeps the last checked radio button. Numeric checks use
''' ranges or decimal-place precision, not exact values.
''' </summary>
Public Class CoplanarMicrostripTests
    <Fact>
    Public Sub ConventionalCoplanarAnalytical()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.ConventionalToolStripMenuItem, f.optanalytical)
                       Assert.Contains("Conventional Coplanar Waveguide", r)
                       ' UI.Number takes the first number after the label, so "Impedance =" must
                       ' come before any other impedance figure in this report.
                       Assert.InRange(UI.Number(r, "Impedance ="), 50, 70)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ConductorBackedAnalytical()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.ConductorBackedToolStripMenuItem, f.optanalytical)
                       Assert.Contains("Conductor Backed Coplanar Waveguide", r)
                       ' The conductor-backed default geometry is expected to sit lower, between
                       ' 40 and 60 ohm, than the conventional one.
                       Assert.InRange(UI.Number(r, "Impedance ="), 40, 60)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ConductorBackedSynthesisWidthGivesBackTarget()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.ConductorBackedToolStripMenuItem, f.optsynthesiswidth)
                       Dim w = UI.Number(r, "Calculated Conductor Width =")
                       ' Width synthesis writes its result back into txtwidth. The reported width
                       ' must match that box to 4 decimals, or the analytical run below would test
                       ' a different line.
                       Assert.Equal(w, CDbl(f.txtwidth.Text), 4)
                       ' Nothing keeps the conductor-backed type. UI.Calculate sets the target to
                       ' 50 again, but analytical mode ignores it and recomputes impedance from
                       ' the synthesized width.
                       r = UI.Calculate(f, Nothing, f.optanalytical)
                       Assert.InRange(UI.Number(r, "Impedance ="), 49, 51)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ConductorBackedSynthesisSpaceGivesBackTarget()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.ConductorBackedToolStripMenuItem, f.optsynthesisspace)
                       ' Space synthesis must likewise write its result into txtspace, to 4
                       ' decimals, before the analytical check.
                       Assert.Equal(UI.Number(r, "Calculated Conductor Space ="), CDbl(f.txtspace.Text), 4)
                       r = UI.Calculate(f, Nothing, f.optanalytical)
                       Assert.InRange(UI.Number(r, "Impedance ="), 49, 51)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ConductorBackedLossTableAndFile()
        UI.Program(Sub(f)
                       f.cbographs.Text = "Table, Loss vs. Freq"
                       Dim r = UI.Calculate(f, f.ConductorBackedToolStripMenuItem, f.optanalytical)
                       ' The pattern requires the table heading, then any text including newlines,
                       ' then a line that begins with a field of 30. This proves that at least one
                       ' data row was written.
                       Assert.Matches("Loss \(dB/in\) vs. Frequency[\s\S]*\n 30 ", r)
                       f.cbographs.Text = "File, Loss vs. Freq"
                       ' The mode is left out, so analytical stays checked. Only the output kind
                       ' changes, from a table to a file.
                       UI.Calculate(f, Nothing)
                       ' UI.Program runs each test in a new temporary working directory, so
                       ' mwi2010.txt here can only come from this run.
                       Assert.Contains("30", IO.File.ReadAllText("mwi2010.txt"))
                       ' The program announces the file name in a modal box, which the harness
                       ' closes and records in UI.Messages.
                       Assert.Contains(UI.Messages, Function(m) m.Contains("mwi2010.txt"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EdgeCoupledConductorBackedAllModes()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.EdgeCoupledConductorBackedToolStripMenuItem, f.optanalytical)
                       Assert.InRange(UI.Number(r, "Differential Pair Impedance ="), 70, 130)
                       ' Width synthesis for the edge-coupled pair aims the odd mode at the 50 ohm
                       ' target. The report then states the impedance the model actually reaches.
                       r = UI.Calculate(f, Nothing, f.optsynthesiswidth)
                       Assert.InRange(UI.Number(r, "Actual model Odd Mode impedance is ="), 49, 51)
                       ' A fixed width replaces the synthesized one, so space synthesis starts
                       ' from a known conductor width rather than from the previous result.
                       f.txtwidth.Text = "0.045"
                       r = UI.Calculate(f, Nothing, f.optsynthesisspace)
                       Assert.InRange(UI.Number(r, "Actual model Odd Mode impedance is ="), 49, 51)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MicrostripSynthesisWidthGivesBackTarget()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.ConventionalToolStripMenuItem1, f.optsynthesiswidth)
                       ' The conductor Q from the synthesis report is kept so that the analytical
                       ' run on the same synthesized line can be compared with it.
                       Dim qc = UI.Number(r, "Conductor Q Factor is")
                       r = UI.Calculate(f, Nothing, f.optanalytical)
                       Assert.InRange(UI.Number(r, "Impedance ="), 49.5, 50.5)
                       ' Both runs describe the same line, so conductor Q must agree to 1 decimal
                       ' place.
                       Assert.Equal(UI.Number(r, "Conductor Q Factor is"), qc, 1)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MicrostripEdgeCoupledAnalytical()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.EdgeCoupledToolStripMenuItem1, f.optanalytical)
                       Assert.Contains("Edge Coupled", r)
                       ' The label "Differential" alone matches the first differential figure in
                       ' the edge-coupled report, whatever text follows it.
                       Assert.InRange(UI.Number(r, "Differential"), 50, 200)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MicrostripModelsTab()
        UI.Program(Sub(f)
                       ' The model buttons are on the extended palette, which only opens through
                       ' the Options panel.
                       UI.OpenPalette(f)
                       f.TabControl1.SelectedTab = f.tab2dlaplace
                       For Each b In {f.cmdpozar, f.cmdkandj, f.cmdfield, f.cmdwheeler}
                           ' The output box is cleared before each press, so a button that writes
                           ' nothing cannot pass on the previous button's text.
                           f.txtoutputaltmethod.Text = ""
                           b.PerformClick()
                           Assert.InRange(UI.Number(f.txtoutputaltmethod.Text, "Impedance ="), 55, 70)
                       Next
                       ' New dk and df are set on the alternate-method boxes only. The main
                       ' screen's material is left unchanged.
                       f.txtdkaltmethod.Text = "3.0"
                       f.txtdfaltmethod.Text = "0.0074"
                       f.cmdfield.PerformClick()
                       Dim r = f.txtoutputaltmethod.Text
                       ' The TE1 mode frequency must equal 69.55 to 1 decimal place for dk 3.0 on
                       ' the default geometry.
                       Assert.Equal(69.55, UI.Number(r, "TE1 mode frequency:"), 1)
                       Assert.InRange(UI.Number(r, "Dielectric loss:"), 2, 3)
                   End Sub)
    End Sub

    <Fact>
    Public Sub EmptyRequiredBoxShowsMessageAndNoResult()
        UI.Program(Sub(f)
                       ' The output is cleared first, so the check below sees only what this press
                       ' writes.
                       f.txtoutput.Text = ""
                       f.txtfreq.Text = ""
                       f.cmdcalculate.PerformClick()
                       ' UI.Errors drops the start notice that begins "MWI-2010 Software". Any
                       ' remaining message is the complaint about the empty frequency box.
                       Assert.NotEmpty(UI.Errors())
                       ' The empty box must stop the calculation before any report text is
                       ' written.
                       Assert.DoesNotContain("Impedance", f.txtoutput.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CoplanarFaults()
        UI.Program(Sub(f)
                       ' Conductor backed width synthesis in metric starts from 4.67 spaces.
                       f.optmetric.Checked = True
                       ' Metric units are on, so 1.524 and 0.5 are taken as millimetres.
                       f.cbosubstratethickness.Text = "1.524"
                       f.txtspace.Text = "0.5"
                       Dim r = UI.Calculate(f, f.ConductorBackedToolStripMenuItem, f.optsynthesiswidth)
                       ' Precision 2 accepts any width that rounds to 2.27 mm, that is, between
                       ' about 2.265 and 2.275.
                       Assert.Equal(2.268, UI.Number(r, "Calculated Conductor Width ="), 2)
                       ' Phase delay agrees with the time delay: 360 * f * t.
                       r = UI.Calculate(f, Nothing, f.optanalytical)
                       ' The default frequency is 2 GHz. With a time delay of 150 ps this gives
                       ' 360 × 2 × 150 / 1000 = 108 degrees. Precision 0 compares to the nearest
                       ' whole degree.
                       Assert.Equal(360 * 2 * UI.Number(r, "Time Delay =") / 1000, UI.Number(r, "Phase Delay ="), 0)
                       ' Conventional coplanar dielectric loss per inch is per metre / 39.37.
                       f.optenglish.Checked = True
                       ' Back in English units, inch values are set for the conventional line so
                       ' that its loss is reported per inch.
                       f.txtwidth.Text = "0.045"
                       f.txtspace.Text = "0.009"
                       r = UI.Calculate(f, f.ConventionalToolStripMenuItem, f.optanalytical)
                       Assert.InRange(UI.Number(r, "Dielectric Loss ="), 0.01, 0.04)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MicrostripFaults()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.ConventionalToolStripMenuItem1, f.optanalytical)
                       ' vp is the light speed used here divided by the root of the reported
                       ' effective dk. For example, an effective dk of 2.25 gives 1.9987e8 m/s.
                       Dim vp = 299800000.0 / Math.Sqrt(UI.Number(r, "Effective dk ="))
                       ' Both sides are scaled by 1e8, so the 2 decimals compare vp to about 1e6
                       ' m/s.
                       Assert.Equal(vp / 10 ^ 8, UI.Number(r, "Phase Velocity =") / 10 ^ 8, 2)
                       ' 1e12 / (vp × 39.37) converts to picoseconds per inch. With vp = 1.9987e8
                       ' this gives about 127.1 ps, which must match to the nearest picosecond.
                       Assert.Equal(10 ^ 12 / (vp * 39.37), UI.Number(r, "Time Delay ="), 0)
                       Assert.Equal(60.3, UI.Number(r, "TE1 mode frequency:"), 1)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MetricLengthIsMillimetres()
        UI.Program(Sub(f)
                       ' Units are set to English at the top of each pass, because the previous
                       ' pass ends in metric.
                       For Each menu In {f.ConventionalToolStripMenuItem1, f.ConductorBackedToolStripMenuItem, f.HomogenousToolStripMenuItem}
                           f.optenglish.Checked = True
                           f.txtlength.Text = "1"
                           ' One inch in English units and 25.4 mm in metric describe the same
                           ' length, so both runs must report the same time delay.
                           Dim inch = UI.Number(UI.Calculate(f, menu, f.optanalytical), "Time Delay =")
                           f.optmetric.Checked = True
                           f.txtlength.Text = "25.4"
                           ' Nothing and no mode keep this pass's design type and analytical mode.
                           ' Only the units and the length change.
                           Assert.Equal(inch, UI.Number(UI.Calculate(f, Nothing), "Time Delay ="), 1)
                       Next
                       UI.OpenPalette(f)
                       ' The covered microstrip tab has its own calculation but reads the main
                       ' length box. It is checked in the reverse order, metric first.
                       f.TabControl1.SelectedTab = f.tabcoveredmicro
                       f.txtlength.Text = "25.4"
                       f.Button12.PerformClick()
                       Dim mm = UI.Number(f.txtcoveredmicro.Text, "Time Delay =")
                       f.optenglish.Checked = True
                       f.txtlength.Text = "1"
                       f.Button12.PerformClick()
                       Assert.Equal(UI.Number(f.txtcoveredmicro.Text, "Time Delay ="), mm, 1)
                       ' The range keeps a near-zero or empty delay from passing the equality
                       ' check alone.
                       Assert.InRange(mm, 100, 200)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MicrostripModelsTabFormulas()
        UI.Program(Sub(f)
                       UI.OpenPalette(f)
                       f.TabControl1.SelectedTab = f.tab2dlaplace
                       ' Kirschning and Jansen on the default line agrees with the main screen's 62.00 ohm.
                       f.cmdkandj.PerformClick()
                       ' The default line is expected to give 62.00 ohm here, so a quarter-ohm
                       ' window is allowed.
                       Assert.InRange(UI.Number(f.txtoutputaltmethod.Text, "Impedance ="), 61.75, 62.25)
                       ' At 20 GHz both dispersion models leave 1 / (1 + 0.250) of dk - effective dk.
                       f.txtfreqaltmethod.Text = "20"
                       ' Only these two buttons are checked for dispersion. Both report the
                       ' frequency-dependent and the static effective dk.
                       For Each b In {f.cmdkandj, f.cmdfield}
                           b.PerformClick()
                           Dim r = f.txtoutputaltmethod.Text
                           ' 3.66 is taken as the substrate dk. The ratio of the remaining gaps
                           ' must be 1 / 1.25 = 0.8, to 2 decimals.
                           Dim ratio = (3.66 - UI.Number(r, "Freq. dependent effective dk =")) / (3.66 - UI.Number(r, " Effective dk ="))
                           Assert.Equal(0.8, ratio, 2)
                       Next
                       ' The default model is run again at 20 GHz, because the loop ends on
                       ' cmdfield.
                       f.cmdkandj.PerformClick()
                       ' At 20 GHz the impedance moves up from the default 62 ohm, into 63.5–64.
                       Assert.InRange(UI.Number(f.txtoutputaltmethod.Text, "Impedance ="), 63.5, 64)
                       ' A strip half as wide as the substrate: (1 + 24)^-1/2 + 0.04 * 0.25 = 0.21.
                       f.txtconductoraltmethod.Text = "0.015"
                       f.cmdkandj.PerformClick()
                       ' 2.33 and 1.33 are (3.66 + 1) / 2 and (3.66 − 1) / 2, so the expected
                       ' static effective dk is 2.6093, to 3 decimals.
                       Assert.Equal(2.33 + 1.33 * 0.21, UI.Number(f.txtoutputaltmethod.Text, " Effective dk ="), 3)
                       ' The DC resistance of the strip halves when it is twice as wide.
                       f.cmdfield.PerformClick()
                       ' f.rdc is read straight from the form after cmdfield runs. It is not
                       ' parsed from the report.
                       Dim narrow = f.rdc
                       f.txtconductoraltmethod.Text = "0.030"
                       f.cmdfield.PerformClick()
                       ' DC resistance scales as one over the width, so doubling the width gives
                       ' exactly half, to 6 decimals.
                       Assert.Equal(0.5, f.rdc / narrow, 6)
                       ' Without dispersion Kirschning and Jansen is Wheeler's formula, also for 5 mil copper.
                       f.txtfreqaltmethod.Text = "0"
                       f.txtcopperaltmethod.Text = "0.005"
                       f.txtconductoraltmethod.Text = "0.01"
                       f.cmdwheeler.PerformClick()
                       Dim wheeler = UI.Number(f.txtoutputaltmethod.Text, "Impedance =")
                       f.cmdkandj.PerformClick()
                       ' The difference between the two models must stay within ±0.2 ohm.
                       Assert.InRange(UI.Number(f.txtoutputaltmethod.Text, "Impedance =") - wheeler, -0.2, 0.2)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MicrostripSynthesisOnALosslessDielectric()
        UI.Program(Sub(f)
                       ' With df 0 the dielectric adds no loss. Since 1/Qtotal = 1/Qc + 1/Qd,
                       ' total Q should reduce to conductor Q.
                       f.txtdf.Text = "0"
                       Dim r = UI.Calculate(f, f.ConventionalToolStripMenuItem1, f.optsynthesiswidth)
                       Assert.Equal(UI.Number(r, "Conductor Q Factor is"), UI.Number(r, "Total Q Factor for transmission line is"), 0)
                       ' Conductor loss must still be positive when dielectric loss is zero.
                       Assert.True(UI.Number(r, "Conductor loss is =") > 0)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SynthesisStopsAtABadFrequency()
        UI.Program(Sub(f)
                       ' "x" cannot be read as a number, so every synthesis run below must stop
                       ' with an error.
                       f.txtfreq.Text = "x"
                       For Each menu In {f.EdgeCoupledConductorBackedToolStripMenuItem, f.ConventionalToolStripMenuItem1}
                           ' Messages are cleared on each pass, so Assert.Single counts only this
                           ' menu's errors.
                           UI.Messages.Clear()
                           UI.Calculate(f, menu, f.optsynthesiswidth)
                           ' Exactly one message is allowed. A second box would mean the synthesis
                           ' continued past the bad frequency.
                           Assert.Single(UI.Errors())
                       Next
                   End Sub)
    End Sub
End Class
