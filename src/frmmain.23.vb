' Runs the licence gate, registration entry, web links and composite-material lookup for the form.
' The licence group disables the program menus until cmdlicenseok_Click does one of three things:
' it ends the program, it shows registration when license.txt is missing, or it re-enables the
' menus. cmdregistrationok_Click creates that file and ends the program, so on the next run only
' the file's existence matters, not its contents. propertradename turns a material key into
' display text in the shared tradename field. txtcompositedk1_Validated matches a typed dk against
' the shared materiallist and, if the user agrees, fills the first composite layer and picks the
' listed thickness nearest a reference layer.
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Writes its result into the form-level tradename field instead of returning it, so callers
    ''' must read tradename afterwards. Matching is exact and case-sensitive, and any key not listed
    ''' is copied through unchanged by Case Else.
    ''' </summary>
    Public Sub propertradename(ByVal teststring As String)

        Try
            ' Chr converts through the system ANSI code page, so under Windows-1252 Chr(174) gives
            ' the registered sign and Chr(153) the trade mark sign; other code pages would show
            ' different characters.
            Select Case teststring
                Case "RT/duroid 5870"
                    tradename = "RT/duroid" & Chr(174) & " 5870"
                Case "RT/duroid 5880"
                    tradename = "RT/duroid" & Chr(174) & " 5880"
                Case "RT/duroid 5880 LZ"
                    tradename = "RT/duroid" & Chr(174) & " 5880LZ"
                Case "RT/duroid 6002"
                    tradename = "RT/duroid" & Chr(174) & " 6002"
                Case "RT/duroid 6006"
                    tradename = "RT/duroid" & Chr(174) & " 6006"
                Case "RT/duroid 6010LM"
                    tradename = "RT/duroid" & Chr(174) & " 6010LM"
                Case "RT/duroid 6202"
                    tradename = "RT/duroid" & Chr(174) & " 6202"
                Case "TMM3"
                    tradename = "TMM" & Chr(174) & " 3"
                Case "TMM4"
                    tradename = "TMM" & Chr(174) & " 4"
                Case "TMM6"
                    tradename = "TMM" & Chr(174) & " 6"
                Case "TMM10"
                    tradename = "TMM" & Chr(174) & " 10"
                Case "TMM10i"
                    tradename = "TMM" & Chr(174) & " 10i"
                Case "UltraLam 3850"
                    tradename = "ULTRALAM" & Chr(174) & " 3850"
                Case "RO3003"
                    tradename = "RO3003" & Chr(153)
                Case "RO3006"
                    tradename = "RO3006" & Chr(153)
                Case "RO3010"
                    tradename = "RO3010" & Chr(153)
                Case "RO3035"
                    tradename = "RO3035" & Chr(153)
                Case "RO3203"
                    tradename = "RO3203" & Chr(153)
                Case "RO3206"
                    tradename = "RO3206" & Chr(153)
                Case "RO3210"
                    tradename = "RO3210" & Chr(153)
                ' Some keys gain a suffix letter in their display name, so the key and the
                ' displayed name are not always the same text.
                Case "RO4003"
                    tradename = "RO4003C" & Chr(153)
                Case "RO4350"
                    tradename = "RO4350B" & Chr(153)
                ' Both thickness variants of this key map to one identical display name, so the
                ' thickness is not visible in tradename.
                Case "RO4450B 4.0mil"
                    tradename = "RO4450B" & Chr(153)
                Case "RO4450B 3.6mil"
                    tradename = "RO4450B" & Chr(153)
                Case "RO4450F"
                    tradename = "RO4450F" & Chr(153)
                Case "LCP 3908"
                    tradename = "ULTRALAM" & Chr(174) & " 3908"
                Case "Speedboard C"
                    tradename = "SPEEDBOARD" & Chr(174) & " C"
                Case "RO4003 LoPro"
                    tradename = "RO4003C" & Chr(153) & " LoPro" & Chr(153)
                Case "RO4350 LoPro"
                    tradename = "RO4350B" & Chr(153) & " LoPro" & Chr(153)
                Case "RO4730"
                    tradename = "RO4730" & Chr(153)
                Case "RO3730"
                    tradename = "RO3730" & Chr(153)
                Case "RO4360"
                    tradename = "RO4360" & Chr(153)
                Case "XT/duroid 8000"
                    tradename = "XT/duroid" & Chr(153) & " 8000"
                Case "SYRON 7000"
                    tradename = "SYRON" & Chr(153) & " 7000"
                Case "Theta"
                    tradename = "Theta" & Chr(153)
                Case "RO2808"
                    tradename = "RO2808" & Chr(153)
                Case Else
                    tradename = teststring
            End Select


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reopens the licence group in a locked state: agree is forced on and both options are
    ''' disabled, so pressing OK can only continue. The menus stay off until cmdlicenseok_Click
    ''' re-enables them.
    ''' </summary>
    Private Sub LicenseAgreementToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LicenseAgreementToolStripMenuItem.Click
        Try

            grplicense.Visible = True
            optagree.Checked = True
            optagree.Enabled = False
            optdonotagree.Enabled = False
            cmdlicenseok.Enabled = True

            ProgramToolStripMenuItem.Enabled = False
            DesignTypeToolStripMenuItem.Enabled = False
            InformationToolStripMenuItem.Enabled = False

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub Label69_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label69.Click

        ' The notice appears only when the text is exactly this string; any other value does
        ' nothing.
        If txtcompositedf2.Text = "2008" Then
            MessageBox.Show("Competitive Database Loaded", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub optagree_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optagree.CheckedChanged
        If optagree.Checked = True Then
            cmdlicenseok.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Choosing either option enables OK, because cmdlicenseok_Click itself decides between ending
    ''' the program and continuing.
    ''' </summary>
    Private Sub optdonotagree_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optdonotagree.CheckedChanged
        If optdonotagree.Checked = True Then
            cmdlicenseok.Enabled = True
        End If
    End Sub

    Private Sub grpregistration_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpregistration.Enter
        ' Recomputes the button state in both directions when the group is entered, unlike the
        ' TextChanged handlers below, which only ever switch it on.
        cmdregistrationok.Enabled = txtfirstname.Text <> "" AndAlso txtlastname.Text <> "" AndAlso txtcompanyname.Text <> ""
    End Sub

    Private Sub txtfirstname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfirstname.TextChanged
        Try
            ' All three fields must be non-empty. This only enables the button; clearing a field
            ' later does not disable it here.
            If txtfirstname.Text <> "" AndAlso txtlastname.Text <> "" AndAlso txtcompanyname.Text <> "" Then
                cmdregistrationok.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub txtlastname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtlastname.TextChanged
        Try
            If txtfirstname.Text <> "" AndAlso txtlastname.Text <> "" AndAlso txtcompanyname.Text <> "" Then
                cmdregistrationok.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub txtcompanyname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcompanyname.TextChanged
        Try
            If txtfirstname.Text <> "" AndAlso txtlastname.Text <> "" AndAlso txtcompanyname.Text <> "" Then
                cmdregistrationok.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub cmdregistrationok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdregistrationok.Click

        ' The StreamWriter creates the file, or overwrites an existing one, before the Try block.
        ' The relative path resolves against the process's current working directory, the same
        ' place cmdlicenseok_Click checks.
        Dim fout As System.IO.TextWriter = New System.IO.StreamWriter("./license.txt")
        Try
            'registration file
            fout.WriteLine("")

            ' The file is closed before End, so it exists on disk when the next run checks for it
            ' with File.Exists.
            fout.Close()
            ProgramToolStripMenuItem.Enabled = True
            DesignTypeToolStripMenuItem.Enabled = True
            InformationToolStripMenuItem.Enabled = True

            MessageBox.Show("The program will end now to update the license files.  Please restart the program. ", "Taltario Corporation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End

        Catch ex As Exception
            MessageBox.Show("An Error occured while writting data to material file. " & ex.Message)
            ' On a write failure the form is hidden rather than closed, and execution then falls
            ' through to hide the licence group.
            Me.Hide()
        End Try

        grplicense.Visible = False

    End Sub

    Private Sub cmdlicenseok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdlicenseok.Click
        Try


            ' End stops the whole process at once, so declining the licence leaves nothing else
            ' running.
            If optdonotagree.Checked = True Then
                End
            Else

                ' The licence is treated as accepted only by this existence check. A missing file
                ' sends the user to registration and disables OK so the licence step cannot be
                ' confirmed twice.
                If System.IO.File.Exists("./license.txt") = False Then

                    grpregistration.Visible = True
                    cmdlicenseok.Enabled = False

                Else

                    grplicense.Visible = False
                    ProgramToolStripMenuItem.Enabled = True
                    DesignTypeToolStripMenuItem.Enabled = True
                    InformationToolStripMenuItem.Enabled = True

                End If
            End If

        Catch ex As Exception
            MessageBox.Show("An Error occured while writting data to material file. " & ex.Message)
        End Try
    End Sub

    Private Sub ContactUsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactUsToolStripMenuItem.Click
        Try

            ' Process.Start hands the address to the shell's default handler, usually the browser.
            ' A failure to launch is reported by the catch block below.
            System.Diagnostics.Process.Start("http://www.rogerscorp.example/about/contactus.aspx")

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Switches the form to the covered-microstrip layout: it sets designtype, shows only the
    ''' covered picture, enables the composite group and width synthesis, and disables the
    ''' single-material inputs and the first composite layer's controls.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            txtoutput.Text = ""
            designtype = "microcmwicovered"

            piceccbcpw.Visible = False
            picmicroedgecoupled.Visible = False
            piccbcpw.Visible = False
            piccpw.Visible = False
            picmicroc.Visible = False
            picstripbroadside.Visible = False

            picmicrocovered.Visible = True
            picstripc.Visible = False
            picstripcomp.Visible = False
            picstripoffset.Visible = False
            picstripedge.Visible = False
            optsynthesisspace.Enabled = False
            optsynthesiswidth.Enabled = True
            optanalytical.Enabled = True
            cbographs.Enabled = True
            picstripbroadside.Visible = False
            grpcomposite.Visible = True
            cbocomposite1.Enabled = False
            cbocompositethk1.Enabled = False
            txtcompositedk1.Enabled = False
            txtcompositedf1.Enabled = False
            lsvmaterial.Enabled = False
            txtmaterial.Enabled = False
            txtdk.Enabled = False
            txtdf.Enabled = False
            cbosubstratethickness.Enabled = False
            txtspace.Enabled = False

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub Label89_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label89.Click
        Try

            System.Diagnostics.Process.Start("http://www.rogerscorp.example")

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after txtcompositedk1 passes validation, so it fires when focus leaves the field, not
    ''' on every keystroke.
    ''' </summary>
    Private Sub txtcompositedk1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcompositedk1.Validated

        Dim result As Integer
        Dim calc0 As Double
        Dim i As Integer
        Dim j As Integer

        Try

            ' calc0 is the reference thickness the chosen material's thickness is matched against.
            ' For the two stripline variants it is layer 1's current thickness; otherwise it is
            ' layer 3's. If that text is empty or not a number, Double.Parse throws and the catch
            ' block shows the error without loading anything.
            If designtype = "stripcomp" Or designtype = "stripoffset" Then
                calc0 = Double.Parse(cbocompositethk1.Text)
            Else
                calc0 = Double.Parse(cbocompositethk3.Text)
            End If

            ' Scans materiallist in order and prompts for each entry whose dk equals the typed
            ' text. Declining sets the name to Unknown and the scan goes on, so a later entry with
            ' the same dk can prompt again.
            For i = 0 To materiallist.Length - 1
                If materiallist(i) IsNot Nothing Then
                    If txtcompositedk1.Text = materiallist(i).dk Then
                        result = MessageBox.Show("The dk value you entered matches a Taltario Circuit Material." & lfcr & _
                          "    " & materiallist(i).name & _
                                                 " dk = " & Str(materiallist(i).dk) & _
                                                 " df = " & Str(materiallist(i).df) & _
                                                 lfcr & lfcr & _
                                                 "Do you want to load the Taltario Material?", "Material?", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If result = DialogResult.Yes Then
                            ' Str puts a leading space before non-negative numbers, so the df text
                            ' begins with a blank.
                            txtcompositedf1.Text = Str(materiallist(i).df)
                            cbocomposite1.Text = materiallist(i).name
                            txtthermal.Text = materiallist(i).thermalcond

                            ' Thicknesses are appended to whatever items the combo already holds,
                            ' and zero entries are skipped.
                            For j = 0 To materiallist(i).thickness.Length - 1
                                If materiallist(i).thickness(j) <> 0 And materiallist(i).thickness(j) <> Nothing Then
                                    cbocompositethk1.Items.Add(materiallist(i).thickness(j))
                                End If
                            Next

                            ' Item 0 of the thickness array is shown first. The loop below then
                            ' overwrites it with the nearest match.
                            cbocompositethk1.Text = Str(materiallist(i).thickness(0))

                            ' Finds the first item at or above calc0, then keeps it or the item
                            ' before it, whichever is closer. Example: items 0.005, 0.010, 0.020
                            ' with calc0 0.012; the scan stops at 0.020 (gap 0.008) against 0.010
                            ' (gap 0.002) and keeps 0.010. This assumes the items are in ascending
                            ' order. If no item reaches calc0, the text is left on the last item.
                            For j = 0 To cbocompositethk1.Items.Count - 1
                                cbocompositethk1.Text = cbocompositethk1.Items.Item(j)

                                If Double.Parse(cbocompositethk1.Text) >= calc0 Then
                                    If j <> 0 Then
                                        calc1 = Double.Parse(cbocompositethk1.Items.Item(j))
                                        calc2 = Double.Parse(cbocompositethk1.Items.Item(j - 1))
                                        If Math.Abs(calc1 - calc0) < Math.Abs(calc2 - calc0) Then
                                            cbocompositethk1.Text = cbocompositethk1.Items.Item(j)
                                            Exit For
                                        Else
                                            cbocompositethk1.Text = cbocompositethk1.Items.Item(j - 1)
                                            Exit For
                                        End If
                                    Else
                                        cbocompositethk1.Text = cbocompositethk1.Items.Item(0)
                                        Exit For
                                    End If

                                End If
                            Next
                            ' Leaves after the first accepted material, so no later entry can
                            ' override the fields just filled.
                            Exit Sub
                        Else
                            cbocomposite1.Text = "Unknown"
                        End If
                    Else
                        ' Each non-matching entry also sets Unknown, so after a full scan without
                        ' a Yes, the name reads Unknown as long as the list held any non-null
                        ' entry.
                        cbocomposite1.Text = "Unknown"
                    End If
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

End Class
