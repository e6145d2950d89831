''' <summary>
''' These tests cover how the material list, copper and thickness lists, units and the Options panel
''' feed the main calculation. Each test starts on a fresh form. Materials are picked through
''' UI.PickMaterial, because the list's handler reads the item under the mouse, and list entries are
''' picked through UI.Pick by numeric value. Options are reached through UI.Options, which first
''' unlocks the hidden Options button and then presses OK or Cancel. Modal messages are collected in
''' UI.Messages and checked by their starting text.
''' </summary>
Public Class OptionsMaterialsTests
    <Fact>
    Public Sub MaterialChoiceFollowsTheList()
        UI.Program(Sub(f)
                       UI.PickMaterial(f, "RT/duroid 5880")
                       Assert.Equal("RT/duroid 5880", f.txtmaterial.Text)
                       ' Picking the material fills dk and df from the list entry.
                       Assert.Equal(2.2, CDbl(f.txtdk.Text))
                       Assert.Equal(0.0009, CDbl(f.txtdf.Text))
                       ' This laminate's default foil is entry 4, with its own roughness.
                       Assert.Equal("1/2oz RLD", f.cbocopper.Text)
                       Assert.Equal(0.3, CDbl(f.txtroughness.Text))
                       ' The thickness and copper lists are rebuilt for this material, each with 7
                       ' entries.
                       Assert.Equal(7, f.cbosubstratethickness.Items.Count)
                       Assert.Equal(7, f.cbocopper.Items.Count)
                       ' The report heading uses the program's number format, with two spaces and
                       ' no leading zero in ".031".
                       Assert.Contains("Using  .031 inch RT/duroid", UI.Calculate(f, Nothing))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CopperAndThicknessChangeTheResult()
        UI.Program(Sub(f)
                       ' The default result is kept as the baseline for both comparisons below.
                       Dim r = UI.Calculate(f, Nothing)
                       ' UI.Pick compares entries as numbers, so "0.020" finds the entry however
                       ' it is written. A thinner substrate must lower impedance by more than 5
                       ' ohm.
                       UI.Pick(f.cbosubstratethickness, "0.020")
                       Assert.True(UI.Number(UI.Calculate(f, Nothing), "Impedance =") < UI.Number(r, "Impedance =") - 5)
                       ' Copper entry 2 sets a foil thickness of 0.0026.
                       f.cbocopper.SelectedIndex = 2
                       Assert.Equal(0.0026, CDbl(f.txtcopper.Text))
                       ' The report r from before both changes serves as the baseline for
                       ' conductor loss.
                       Assert.NotEqual(UI.Number(r, "Conductor loss is ="), UI.Number(UI.Calculate(f, Nothing), "Conductor loss is ="))
                   End Sub)
    End Sub

    <Fact>
    Public Sub UnitsSwitchKeepsTheImpedance()
        UI.Program(Sub(f)
                       Dim z = UI.Number(UI.Calculate(f, Nothing), "Impedance =")
                       f.optmetric.Checked = True
                       ' Switching to metric converts the selected thickness: 0.030 inch × 25.4 =
                       ' 0.762 mm.
                       Assert.Equal(0.762, CDbl(f.cbosubstratethickness.Text))
                       ' The composite thickness list is converted too. Its entry 1 must be 0.0036
                       ' × 25.4 = 0.09144, to 2 decimals.
                       Assert.Equal(0.0036 * 25.4, CDbl(f.cbocompositethk2.Items(1)), 2)
                       ' The impedance must match to the nearest ohm in both unit systems.
                       Assert.Equal(z, UI.Number(UI.Calculate(f, Nothing), "Impedance ="), 0)
                       f.optenglish.Checked = True
                       Assert.Equal(z, UI.Number(UI.Calculate(f, Nothing), "Impedance ="), 0)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SummaryBoxKeepsOneOrAllResults()
        UI.Program(Sub(f)
                       ' A first run is made so that the next run's output can show whether
                       ' earlier results are kept.
                       UI.Calculate(f, Nothing)
                       ' With the summary box checked, the second run's output holds a single
                       ' "Impedance =".
                       Assert.Single(Text.RegularExpressions.Regex.Matches(UI.Calculate(f, Nothing), "Impedance ="))
                       f.chksummary.Checked = False
                       UI.Calculate(f, Nothing)
                       ' With the summary box cleared, two more runs leave three "Impedance ="
                       ' lines in the output.
                       Assert.Equal(3, Text.RegularExpressions.Regex.Matches(UI.Calculate(f, Nothing), "Impedance =").Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OptionsUnlockAndCancelChangesNothing()
        UI.Program(Sub(f)
                       ' The Options button starts hidden. UI.Options shows it by entering 2010 as
                       ' the length and clicking Label67.
                       Assert.False(f.cmdoptions.Visible)
                       UI.Options(f, Sub()
                                         f.chkradiationloss.Checked = True
                                         f.chkadjustdk.Checked = True
                                     End Sub, ok:=False)
                       Assert.Contains(UI.Messages, Function(m) m.StartsWith("Options button is now Active"))
                       Assert.True(f.cmdoptions.Visible)
                       ' Radiation loss was cancelled, so the report must not mention it.
                       Assert.DoesNotContain("Radiation", UI.Calculate(f, Nothing))
                       UI.PickMaterial(f, "RO3006")
                       UI.Pick(f.cbosubstratethickness, "0.010")
                       ' The plain list value of 6.5 shows that dk adjustment stayed off. With
                       ' adjustment on, the same pick gives 6.5175.
                       Assert.Equal(6.5, CDbl(f.txtdk.Text))
                   End Sub)
    End Sub

    <Fact>
    Public Sub RadiationLossAddsALine()
        UI.Program(Sub(f)
                       UI.Options(f, Sub() f.chkradiationloss.Checked = True)
                       Assert.Contains("Radiation losses of a matched line =", UI.Calculate(f, Nothing))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AdjustDkFollowsThickness()
        UI.Program(Sub(f)
                       UI.Options(f, Sub() f.chkadjustdk.Checked = True)
                       ' Turning adjustment on asks the user to choose the thickness again, so the
                       ' adjusted dk is applied.
                       Assert.Contains(UI.Messages, Function(m) m.StartsWith("Please re-select the substrate thickness"))
                       UI.PickMaterial(f, "RO3006")
                       UI.Pick(f.cbosubstratethickness, "0.010")
                       ' The adjusted dk for 0.010 inch differs from the list's 6.5.
                       Assert.Equal(6.5175, CDbl(f.txtdk.Text))
                       f.optmetric.Checked = True
                       ' Another entry is picked first, so the 0.254 pick is a real change and the
                       ' selection handler runs. 0.254 mm equals 0.010 inch.
                       UI.Pick(f.cbosubstratethickness, "0.127")
                       UI.Pick(f.cbosubstratethickness, "0.254")
                       ' The metric pick of the same thickness must give the same adjusted dk.
                       Assert.Equal(6.5175, CDbl(f.txtdk.Text))
                       For Each m In {"ULTRALAM 3850", "RT/duroid 6035HTC"}
                           UI.PickMaterial(f, m)
                           ' The first thickness entry is chosen for each material, and its
                           ' adjusted dk must stay between 2.5 and 4.
                           f.cbosubstratethickness.SelectedIndex = 0
                           Assert.InRange(CDbl(f.txtdk.Text), 2.5, 4)
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompetitiveMaterialsLoadAndUnload()
        UI.Program(Sub(f)
                       f.txtfreq.Text = "2010"
                       ' Clicking Label86 while the frequency box reads 2010 enables the
                       ' competitive materials box. The frequency is then set back to 2.
                       UI.Raise(f.Label86, "Click")
                       f.txtfreq.Text = "2"
                       Assert.True(f.chkcompetitivematerials.Enabled)
                       UI.Options(f, Sub() f.chkcompetitivematerials.Checked = True)
                       ' Loading competitive materials adds 7 entries to the 31 in the list.
                       Assert.Equal(38, f.lsvmaterial.Items.Count)
                       UI.Options(f, Sub() f.chkcompetitivematerials.Checked = False)
                       ' Unloading them removes exactly those 7 entries.
                       Assert.Equal(31, f.lsvmaterial.Items.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ConductorTypeChangesConductivityAndLoss()
        UI.Program(Sub(f)
                       Dim copper = UI.Number(UI.Calculate(f, Nothing), "Conductor loss is =")
                       Dim losses As New List(Of Double)
                       For Each metal In {"Gold", "Nickel"}
                           UI.Options(f, Sub() f.cboconductortype.Text = metal)
                           ' Each metal lowers the main conductivity box below 5, from copper's
                           ' value.
                           Assert.True(CDbl(f.txtconductivitymain.Text) < 5)
                           losses.Add(UI.Number(UI.Calculate(f, Nothing), "Conductor loss is ="))
                       Next
                       ' Conductor loss rises with each metal, from copper to gold to nickel.
                       Assert.True(copper < losses(0) AndAlso losses(0) < losses(1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExtendedPaletteShowsTheTabs()
        UI.Program(Sub(f)
                       Assert.False(f.TabControl1.Visible)
                       UI.OpenPalette(f)
                       Assert.True(f.TabControl1.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MaterialViewerShowsTheFields()
        UI.Program(Sub(f)
                       f.showeditmaterial()
                       ' The viewer is a separate form. The most recently opened frmeditmaterial
                       ' is the one just shown.
                       Dim v = Application.OpenForms.OfType(Of frmeditmaterial).Last()
                       v.EditMaterialToolStripMenuItem.PerformClick()
                       v.cbomaterial.Text = "RO3003"
                       ' Typing a name into cbomaterial loads that material's fields: dk 3 and
                       ' chk12ozedcopper ticked.
                       Assert.Equal(3, CDbl(v.txtdk.Text))
                       Assert.True(v.chk12ozedcopper.Checked)
                       Assert.Empty(UI.Errors())
                       ' The viewer is closed, so the form does not stay open while the next step
                       ' runs.
                       v.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub InformationItemsShowTheirText()
        UI.Program(Sub(f)
                       f.HelpToolStripMenuItem.PerformClick()
                       Assert.Contains("cross-section view", f.txtoutput.Text)
                       f.ReferencesToolStripMenuItem.PerformClick()
                       ' The references item changes the output heading and fills the output box.
                       Assert.Equal("References", f.lbloutputdesc.Text)
                       Assert.NotEmpty(f.txtoutput.Text)
                       f.AboutToolStripMenuItem.PerformClick()
                       ' The About box is a modal message, which the harness records in
                       ' UI.Messages.
                       Assert.Contains(UI.Messages, Function(m) m.Contains("Software revision"))
                       f.LicenseAgreementToolStripMenuItem.PerformClick()
                       Assert.True(f.grplicense.Visible)
                       ' While the license group is shown, the design type menu is disabled.
                       Assert.False(f.DesignTypeToolStripMenuItem.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CopperPickAfterMaterialChangeIsKept()
        UI.Program(Sub(f)
                       UI.PickMaterial(f, "RO4350")
                       ' A copper pick made after changing material must not be replaced by the
                       ' material's default foil.
                       f.cbocopper.SelectedIndex = 2
                       Assert.Equal("2oz ED", f.cbocopper.Text)
                       Assert.Equal(0.0026, CDbl(f.txtcopper.Text))
                   End Sub)
    End Sub

    <Fact>
    Public Sub MetricBackToEnglishKeepsTheThickness()
        UI.Program(Sub(f)
                       UI.PickMaterial(f, "RO3730")
                       f.optmetric.Checked = True
                       ' 1.524 mm is picked in metric. Switching back to English must give 1.524 /
                       ' 25.4 = 0.06 inch.
                       UI.Pick(f.cbosubstratethickness, "1.524")
                       f.optenglish.Checked = True
                       Assert.Equal(0.06, CDbl(f.cbosubstratethickness.Text))
                       Assert.Empty(UI.Errors())
                   End Sub)
    End Sub
End Class
