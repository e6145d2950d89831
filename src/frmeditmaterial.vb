''' <summary>
''' Lets the user either type a new material name or pick an existing entry from the shared
''' materiallist and see its properties. The Edit and Add menu items swap between the name text box
''' and the picker combo. The Edit item refills the picker with every non-empty entry's name.
''' Choosing a name copies that material's numbers, text, copper types and thicknesses into the
''' form's fields. Exit only hides the form, so it can be shown again later.
''' </summary>
Public Class frmeditmaterial

    ''' <summary>
    ''' Only the picker is hidden at load; the name text box keeps whatever visibility the designer
    ''' gave it.
    ''' </summary>
    Private Sub frmeditmaterial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbomaterial.Visible = False
    End Sub
    ''' <summary>
    ''' The list is rebuilt on every click, so materials added or renamed since the last time
    ''' appear. Nothing slots are skipped, so combo positions need not match materiallist indexes,
    ''' which is why the selection handler matches by name.
    ''' </summary>
    Private Sub EditMaterialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMaterialToolStripMenuItem.Click
        Dim i As Integer = 0
        txtmaterial.Visible = False
        cbomaterial.Visible = True
        cbomaterial.Items.Clear()
        For i = 0 To materiallist.Length - 1
            If materiallist(i) IsNot Nothing Then
                cbomaterial.Items.Add(materiallist(i).name)
            End If
        Next
        cbomaterial.Text = "Pick Material"

    End Sub

    ''' <summary>
    ''' Switches to free-text entry; the picker's items stay as they were.
    ''' </summary>
    Private Sub AddNewMaterialToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewMaterialToolStripMenuItem1.Click
        txtmaterial.Visible = True
        cbomaterial.Visible = False
    End Sub
    ''' <summary>
    ''' Hiding keeps this form instance and the values in its fields for the next time it is shown.
    ''' </summary>
    Private Sub cmdexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdexit.Click
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Looks up the material by comparing the picker text with each name, and only the first match
    ''' is used. Str adds a leading space for values that are not negative, e.g. 4.5 shows as "
    ''' 4.5".
    ''' </summary>
    Private Sub cbomaterial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbomaterial.SelectedIndexChanged
        Dim i As Integer = 0
        For j As Integer = 0 To materiallist.Length - 1
            If materiallist(j) IsNot Nothing Then
                If cbomaterial.Text = materiallist(j).name Then
                    txtdk.Text = Str(materiallist(j).dk)
                    txtdf.Text = Str(materiallist(j).df)
                    txtcte.Text = Str(materiallist(j).cte)
                    txtmoisture.Text = Str(materiallist(j).moisture)
                    txtthermal.Text = Str(materiallist(j).thermalcond)
                    txtul.Text = materiallist(j).ul
                    txtdesc.Text = materiallist(j).desc
                    txttcdk.Text = Str(materiallist(j).tcdk)
                    ' All seven copper boxes are cleared first so that ticks from the previously
                    ' chosen material do not carry over.
                    chk14ozedcopper.Checked = False
                    chk12ozedcopper.Checked = False
                    chk1ozedcopper.Checked = False
                    chk2ozedcopper.Checked = False
                    chk12ozrldcopper.Checked = False
                    chk1ozrldcopper.Checked = False
                    chk2ozrldcopper.Checked = False
                    Dim strcopper As String
                    ' The last slot is the empty one that newentry always leaves, so it is skipped.
                    For i = 0 To materiallist(j).copperthickness.Length - 2
                        ' Each string must equal one of the seven labels exactly, including case
                        ' and spacing. An unknown string shows the message once for that entry,
                        ' and the loop then moves to the next entry. With only one slot, the loop
                        ' runs no times.
                        strcopper = materiallist(j).copperthickness(i)
                        If strcopper = "1/4oz ED" Then
                            chk14ozedcopper.Checked = True
                        ElseIf strcopper = "1/2oz ED" Then
                            chk12ozedcopper.Checked = True
                        ElseIf strcopper = "1oz ED" Then
                            chk1ozedcopper.Checked = True
                        ElseIf strcopper = "2oz ED" Then
                            chk2ozedcopper.Checked = True
                        ElseIf strcopper = "1/2oz RLD" Then
                            chk12ozrldcopper.Checked = True
                        ElseIf strcopper = "1oz RLD" Then
                            chk1ozrldcopper.Checked = True
                        ElseIf strcopper = "2oz RLD" Then
                            chk2ozrldcopper.Checked = True
                        Else
                            MsgBox("One element in copper database has an unknown copper type.  Notitify Software Suuport.")
                        End If
                    Next
                    ' All seventeen thickness boxes are blanked so that slots which are absent or
                    ' zero show nothing.
                    txt0.Text = ""
                    txt1.Text = ""
                    txt2.Text = ""
                    txt3.Text = ""
                    txt4.Text = ""
                    txt5.Text = ""
                    txt6.Text = ""
                    txt7.Text = ""
                    txt8.Text = ""
                    txt9.Text = ""
                    txt10.Text = ""
                    txt11.Text = ""
                    txt12.Text = ""
                    txt13.Text = ""
                    txt14.Text = ""
                    txt15.Text = ""
                    txt16.Text = ""
                    ' thickness(i) goes to box txt i, and a value of zero is treated as empty. For
                    ' example, {0.5, 0, 1.0} puts " .5" in txt0, leaves txt1 blank, and puts " 1"
                    ' in txt2.
                    For i = 0 To materiallist(j).thickness.Length - 1
                        If materiallist(j).thickness(i) <> 0 Then
                            If i = 0 Then
                                txt0.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 1 Then
                                txt1.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 2 Then
                                txt2.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 3 Then
                                txt3.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 4 Then
                                txt4.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 5 Then
                                txt5.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 6 Then
                                txt6.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 7 Then
                                txt7.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 8 Then
                                txt8.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 9 Then
                                txt9.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 10 Then
                                txt10.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 11 Then
                                txt11.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 12 Then
                                txt12.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 13 Then
                                txt13.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 14 Then
                                txt14.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 15 Then
                                txt15.Text = Str(materiallist(j).thickness(i))
                            ElseIf i = 16 Then
                                txt16.Text = Str(materiallist(j).thickness(i))
                            Else
                                ' This is reached only by a nonzero value at index 17 or above.
                                ' Exit For stops after a single message, leaving boxes 0 to 16 as
                                ' already filled.
                                MsgBox("Too many thicknesses are found in database.  Notify Software Support")
                                Exit For
                            End If
                        End If
                    Next
                    ' Stops searching once the first matching name has filled the form.
                    Exit For
                End If
            End If
        Next
    End Sub
End Class
