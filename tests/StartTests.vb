''' <summary>
''' Checks start-up and first-run behaviour: the default design loads with its material list, a
''' calculation on that default gives a fixed impedance, a zero width is refused, and an
''' unregistered start walks through the agreement and then the registration panel. Each test runs
''' its assertions inside the lambda handed to UI.Program. The last test passes registered:=False,
''' and it is the only test here that expects the agreement panel to be showing.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartLoadsMaterialsAndDefaultDesign()
        UI.Program(Sub(f)
                       Assert.Contains(UI.Messages, Function(m) m.StartsWith("MWI-2010 Software"))
                       ' The material list is pinned at exactly 31 entries, so any change to the
                       ' number of materials fails this test.
                       Assert.Equal(31, f.lsvmaterial.Items.Count)
                       Assert.Equal("RO4350", f.txtmaterial.Text)
                       Assert.Equal("0.045", f.txtwidth.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CalculateOnDefaultDesignGivesImpedance()
        UI.Program(Sub(f)
                       f.cmdcalculate.PerformClick()
                       ' The default design must print exactly 62.00 ohms to two decimals, so a
                       ' change to rounding or to a default value breaks this string match.
                       Assert.Contains("Impedance = 62.00 ohms", f.txtoutput.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ZeroWidthIsRefused()
        UI.Program(Sub(f)
                       ' Output is emptied first so that the DoesNotContain check below cannot
                       ' pass or fail because of text left over from start-up.
                       f.txtoutput.Text = ""
                       f.txtwidth.Text = "0"
                       f.cmdcalculate.PerformClick()
                       Assert.Contains(UI.Messages, Function(m) m.Contains("conductor width that is greater than 0"))
                       Assert.DoesNotContain("Impedance", f.txtoutput.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FirstStartShowsAgreementAndAsksForAllThreeNames()
        UI.Program(Sub(f)
                       Assert.True(f.grplicense.Visible)
                       Assert.False(f.DesignTypeToolStripMenuItem.Enabled)
                       Assert.False(f.cmdlicenseok.Enabled)
                       f.optagree.Checked = True
                       f.cmdlicenseok.PerformClick()
                       Assert.True(f.grpregistration.Visible)
                       f.txtfirstname.Text = "Ada"
                       f.txtlastname.Text = "Lovelace"
                       ' With only the first and last names filled in, OK must stay disabled,
                       ' because the company name is the third required field.
                       Assert.False(f.cmdregistrationok.Enabled)
                       f.txtcompanyname.Text = "Engines Ltd"
                       Assert.True(f.cmdregistrationok.Enabled)
                       ' Moving focus to the title box must not disable OK again once all three
                       ' names are present.
                       f.txttitle.Select()
                       Assert.True(f.cmdregistrationok.Enabled)
                   End Sub, registered:=False)
    End Sub
End Class
