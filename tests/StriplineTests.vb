''' <summary>
''' Exercises the stripline calculators from end to end: homogenous, composite and offset composite
''' layouts with two or three dielectric layers, and the edge-coupled and broadside-coupled types.
''' Most tests pick a design type and run a width synthesis that writes its width back into the
''' form. They then analyse that width and expect an impedance inside a narrow band, so synthesis
''' and analysis must stay consistent. Other tests cover refused input, the material pick-lists on
''' the composite panel, the dk prompt answered through UI.Answers, and a failing synthesis that
''' must report exactly one error.
''' </summary>
Public Class StriplineTests
    <Fact>
    Public Sub HomogenousAnalyticalAndSynthesisWidth()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.HomogenousToolStripMenuItem, f.optanalytical)
                       ' Both sides are rounded to one decimal, so any result from about 40.55 up
                       ' to 40.65 passes.
                       Assert.Equal(40.62, UI.Number(r, "Impedance ="), 1)
                       r = UI.Calculate(f, Nothing, f.optsynthesiswidth)
                       ' Synthesis must leave its calculated width in the width box, compared to
                       ' three decimals.
                       Assert.Equal(UI.Number(r, "Calculated Conductor Width ="), CDbl(f.txtwidth.Text), 3)
                       r = UI.Calculate(f, Nothing, f.optanalytical)
                       ' Analysing the synthesised width closes the loop, and the impedance must
                       ' land between 49.5 and 50.5 ohms.
                       Assert.InRange(UI.Number(r, "Impedance ="), 49.5, 50.5)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HomogenousTables()
        UI.Program(Sub(f)
                       f.HomogenousToolStripMenuItem.PerformClick()
                       f.cbographs.Text = "Table, Loss vs. Freq"
                       ' The pattern needs the loss table heading and then a row that begins with
                       ' 30, and [\s\S]* spans the line breaks between them.
                       Assert.Matches("Loss \(dB/in\) vs. Frequency[\s\S]*\n 30 ", UI.Calculate(f, Nothing, f.optanalytical))
                       f.cbographs.Text = "Table, Temp vs Power"
                       ' A digit must start the line that follows the power and temperature
                       ' header, and \r?\n accepts either line ending.
                       Assert.Matches("RF Power \(Watts\) +Temperature Rise \(C\)\s*\r?\n *[0-9]", UI.Calculate(f, Nothing))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompositeThreeLayersAnalyticalAndSynthesisWidth()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.DielectricLayersToolStripMenuItem1, f.optanalytical)
                       Assert.Contains("3 Dielectric Layers", r)
                       ' The composite dk is compared to two decimals, so it must round to 3.67.
                       Assert.Equal(3.67, UI.Number(r, "composite dk ="), 2)
                       r = UI.Calculate(f, Nothing, f.optsynthesiswidth)
                       ' For composite types, synthesis reports its achieved impedance under a
                       ' different label than analysis uses, so each label is read from its own
                       ' run.
                       Assert.InRange(UI.Number(r, "Actual model impedance is ="), 49.5, 50.5)
                       Assert.InRange(UI.Number(UI.Calculate(f, Nothing, f.optanalytical), "Impedance ="), 49.5, 50.5)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompositeTwoLayersAnalytical()
        UI.Program(Sub(f)
                       f.DielectricLayersToolStripMenuItem.PerformClick()
                       ' Both layers are given the same thickness so that the check for layers
                       ' more than 10% apart is not hit; CompositeTwoLayersRefusesUnevenLayers
                       ' shows that the default values do hit it.
                       f.cbocompositethk2.Text = "0.0040"
                       f.cbocompositethk3.Text = "0.004"
                       Dim r = UI.Calculate(f, Nothing, f.optanalytical)
                       Assert.Contains("Composite Stripline, 2 Dielectric Layers", r)
                       ' Only a broad range from 5 to 100 ohms is asserted, so this guards against
                       ' a failed or absurd result rather than against an exact value.
                       Assert.InRange(UI.Number(r, "Impedance ="), 5, 100)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompositeTwoLayersRefusesUnevenLayers()
        UI.Program(Sub(f)
                       f.txtoutput.Text = ""
                       Dim r = UI.Calculate(f, f.DielectricLayersToolStripMenuItem, f.optanalytical)
                       Assert.Contains(UI.Messages, Function(m) m.Contains("more than 10% different"))
                       Assert.DoesNotContain("Impedance", r)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OffsetThreeLayersAnalyticalAndSynthesisWidth()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.DielectricLayersToolStripMenuItem3, f.optanalytical)
                       Assert.Contains("Offset Composite Stripline, 3 Dielectric Layers", r)
                       r = UI.Calculate(f, Nothing, f.optsynthesiswidth)
                       ' The synthesis text must mention the conductor width exactly once, so a
                       ' repeated width line makes this count fail.
                       Assert.Equal(1, Text.RegularExpressions.Regex.Matches(r, "Conductor width").Count)
                       Dim w = UI.Number(r, "Conductor width =")
                       r = UI.Calculate(f, Nothing, f.optanalytical)
                       ' Analysis must report the same width that synthesis produced, to three
                       ' decimals.
                       Assert.Equal(w, UI.Number(r, "Conductor width ="), 3)
                       Assert.InRange(UI.Number(r, "Impedance ="), 49.5, 50.5)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OffsetTwoLayersAnalytical()
        UI.Program(Sub(f)
                       Dim r = UI.Calculate(f, f.DielectricLayersToolStripMenuItem2, f.optanalytical)
                       Assert.Contains("Offset Composite Stripline, 2 Dielectric Layers", r)
                       Assert.InRange(UI.Number(r, "Impedance ="), 5, 100)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CoupledTypesRunAnalysisAfterASynthesis()
        UI.Program(Sub(f)
                       ' Each coupled calculation follows a width synthesis on another type, so it
                       ' starts from the values that synthesis left in the form. The final check
                       ' requires that none of these runs produced a not-yet-available or stopped
                       ' message.
                       UI.Calculate(f, f.HomogenousToolStripMenuItem, f.optsynthesiswidth)
                       Dim r = UI.Calculate(f, f.EdgeCoupledToolStripMenuItem2)
                       Assert.InRange(UI.Number(r, "Differential impedance ="), 50, 150)
                       UI.Calculate(f, f.HomogenousToolStripMenuItem, f.optsynthesiswidth)
                       r = UI.Calculate(f, f.BroadsideCoupledToolStripMenuItem)
                       Assert.InRange(UI.Number(r, "Characteristic Impedance ="), 10, 100)
                       UI.Calculate(f, f.ConventionalToolStripMenuItem1, f.optsynthesiswidth)
                       r = UI.Calculate(f, f.EdgeCoupledToolStripMenuItem1)
                       Assert.Contains("Edge Coupled", r)
                       Assert.Empty(UI.Messages.Where(Function(m) m.Contains("not yet available") Or m.Contains("Stopped")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompositePanelMaterialChoice()
        UI.Program(Sub(f)
                       f.DielectricLayersToolStripMenuItem1.PerformClick()
                       f.cbocomposite1.Text = "TMM10"
                       ' Picking a layer material fills that layer's dk box, and 9.56 is the dk
                       ' expected for TMM10.
                       Assert.Equal(9.56, CDbl(f.txtcompositedk1.Text))
                       f.cbocomposite3.Text = "RO3003"
                       Assert.Equal(3, CDbl(f.txtcompositedk3.Text))
                       ' The layer-three pick is also copied into the main material box, and its
                       ' roughness of 1.8 into the roughness field.
                       Assert.Equal("RO3003", f.txtmaterial.Text)
                       Assert.Equal(1.8, CDbl(f.txtroughness.Text))
                       f.cbocomposite3.Text = "RT/duroid 5870"
                       Assert.Contains("3 Dielectric Layers", UI.Calculate(f, Nothing, f.optanalytical))
                       Assert.Empty(UI.Errors())
                   End Sub)
    End Sub

    <Fact>
    Public Sub LayerThreeDkCheckLoadsTheMaterial()
        UI.Program(Sub(f)
                       f.DielectricLayersToolStripMenuItem1.PerformClick()
                       f.cbocomposite3.Text = "RT/duroid 5870"
                       f.cbocompositethk3.Text = "0.020"
                       f.txtcompositedk3.Text = "2.33"
                       ' A Yes answer is queued before Validated is raised, so the dk prompt is
                       ' answered Yes. Loading the material must fill the loss tangent with 0.0012
                       ' and keep the typed dk of 2.33 and the thickness of 0.020.
                       UI.Answers.Enqueue(DialogResult.Yes)
                       UI.Raise(f.txtcompositedk3, "Validated")
                       Assert.Equal(2.33, CDbl(f.txtcompositedk3.Text))
                       Assert.Equal(0.0012, CDbl(f.txtcompositedf3.Text))
                       Assert.Equal(0.02, CDbl(f.cbocompositethk3.Text))
                   End Sub)
    End Sub

    <Fact>
    Public Sub WidthSynthesisInTheBlendZone()
        UI.Program(Sub(f)
                       f.HomogenousToolStripMenuItem.PerformClick()
                       f.cbosubstratethickness.Text = "0.020"
                       Dim r = UI.Calculate(f, Nothing, f.optsynthesiswidth, "68")
                       Dim w = f.txtwidth.Text
                       ' The same 68-ohm synthesis is repeated from a starting width of 0.01 and
                       ' must give identical width text, so the result may not depend on the
                       ' starting width.
                       f.txtwidth.Text = "0.01"
                       UI.Calculate(f, Nothing, f.optsynthesiswidth, "68")
                       Assert.Equal(w, f.txtwidth.Text)
                       Assert.InRange(UI.Number(UI.Calculate(f, Nothing, f.optanalytical), "Impedance ="), 67.5, 68.5)
                       Assert.Empty(UI.Errors())
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompositeTwoLayersOffersTablesAfterModeSwitch()
        UI.Program(Sub(f)
                       f.DielectricLayersToolStripMenuItem.PerformClick()
                       ' Switching to synthesis and back to analysis must leave the graphs and
                       ' tables choice enabled for the two-layer composite.
                       f.optsynthesiswidth.Checked = True
                       f.optanalytical.Checked = True
                       Assert.True(f.cbographs.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CompositeLayerMaterialWithAnEmptyThickness()
        UI.Program(Sub(f)
                       f.DielectricLayersToolStripMenuItem1.PerformClick()
                       ' An empty thickness in layer one and a non-numeric one in layer three must
                       ' not stop a material pick from filling dk, and must raise no error.
                       f.cbocompositethk1.Text = ""
                       f.cbocomposite1.Text = "TMM10"
                       Assert.Equal(9.56, CDbl(f.txtcompositedk1.Text))
                       f.cbocompositethk3.Text = "x"
                       f.cbocomposite3.Text = "RO3003"
                       Assert.Equal(3, CDbl(f.txtcompositedk3.Text))
                       Assert.Empty(UI.Errors())
                   End Sub)
    End Sub

    <Fact>
    Public Sub LayerThreeDkCheckInMetricLoadsOnce()
        UI.Program(Sub(f)
                       f.optmetric.Checked = True
                       f.DielectricLayersToolStripMenuItem1.PerformClick()
                       f.cbocomposite3.Text = "RT/duroid 5870"
                       ' The metric dk check runs twice. After the second Yes, the thickness list
                       ' must still hold 7 items, the thickness must read 0.508 and copper 15.24.
                       For Each pass In {1, 2}
                           f.cbocompositethk3.Text = "0.508"
                           f.txtcompositedk3.Text = "2.33"
                           UI.Answers.Enqueue(DialogResult.Yes)
                           UI.Raise(f.txtcompositedk3, "Validated")
                           Assert.Equal(7, f.cbocompositethk3.Items.Count)
                           Assert.Equal(0.508, CDbl(f.cbocompositethk3.Text))
                           Assert.Equal(15.24, CDbl(f.txtcopper.Text))
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub EdgeCoupledWidthSynthesis()
        UI.Program(Sub(f)
                       f.EdgeCoupledToolStripMenuItem2.PerformClick()
                       ' Edge-coupled width synthesis is tried first in inches and then in metric,
                       ' with "40" passed each time. Both the synthesis and the following analysis
                       ' must report an odd-mode impedance between 39.5 and 40.5.
                       For Each metric In {False, True}
                           f.optmetric.Checked = metric
                           f.optsynthesiswidth.Checked = True
                           Dim r = UI.Calculate(f, Nothing, Nothing, "40")
                           Assert.InRange(UI.Number(r, "Actual model Odd Mode impedance is ="), 39.5, 40.5)
                           Assert.InRange(UI.Number(UI.Calculate(f, Nothing, f.optanalytical, "40"), "Odd mode impedance ="), 39.5, 40.5)
                       Next
                       Assert.Empty(UI.Errors())
                   End Sub)
    End Sub

    <Fact>
    Public Sub SynthesisStopsAtTheFirstBadValue()
        UI.Program(Sub(f)
                       f.HomogenousToolStripMenuItem.PerformClick()
                       f.txtfreq.Text = ""
                       UI.Calculate(f, Nothing, f.optsynthesiswidth)
                       ' An empty frequency must produce exactly one error, not one for each step
                       ' of the synthesis.
                       Assert.Single(UI.Errors())
                       f.txtfreq.Text = "2"
                       ' Messages are cleared between the two cases before the empty layer-one dk
                       ' is tried on the offset three-layer type.
                       UI.Messages.Clear()
                       f.DielectricLayersToolStripMenuItem3.PerformClick()
                       f.txtcompositedk1.Text = ""
                       UI.Calculate(f, Nothing, f.optsynthesiswidth)
                       Assert.Single(UI.Errors())
                   End Sub)
    End Sub

    <Fact>
    Public Sub BroadsideTooWideForTheModelStops()
        UI.Program(Sub(f)
                       f.BroadsideCoupledToolStripMenuItem.PerformClick()
                       f.txtoutput.Text = ""
                       ' A 0.2 width over a 0.010 substrate with 0.005 spacing must stop the
                       ' broadside calculation with a Calculation Stopped message and print no
                       ' impedance.
                       f.cbosubstratethickness.Text = "0.010"
                       f.txtspace.Text = "0.005"
                       f.txtwidth.Text = "0.2"
                       Assert.DoesNotContain("Impedance", UI.Calculate(f, Nothing))
                       Assert.Contains(UI.Messages, Function(m) m.StartsWith("Calculation Stopped"))
                   End Sub)
    End Sub
End Class
