' Test helper: one UI thread hosts the program's form; a timer on it closes each modal message
' box, records its text and answers it from Answers (OK when empty).
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Text.RegularExpressions
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module UI
    Public Messages As New List(Of String)
    Public Answers As New Queue(Of DialogResult)
    Private host As Control
    Private closer As Windows.Forms.Timer

    Private Sub StartThread()
        If host IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    host = New Control()
                                    host.CreateControl()
                                    closer = New Windows.Forms.Timer With {.Interval = 50}
                                    AddHandler closer.Tick, AddressOf CloseModal
                                    closer.Start()
                                Catch ex As Exception
                                    failure = ex
                                    host = Nothing
                                End Try
                                ready.Set()
                                If failure Is Nothing Then Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
        If failure IsNot Nothing Then Throw New Exception("The UI thread did not start", failure)
    End Sub

    Private Sub CloseModal(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then
                Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Runs action on the UI thread; its exception is thrown here.</summary>
    Public Sub Run(action As Action)
        StartThread()
        Dim err As ExceptionDispatchInfo = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              err = ExceptionDispatchInfo.Capture(ex)
                                          End Try
                                      End Sub))
        If err IsNot Nothing Then err.Throw()
    End Sub

    ''' <summary>The messages shown since the start notice.</summary>
    Public Function Errors() As List(Of String)
        Return Messages.Where(Function(m) Not m.StartsWith("MWI-2010 Software")).ToList()
    End Function

    ''' <summary>Chooses a design type and a mode from the form, presses Calculate, returns the report.</summary>
    Public Function Calculate(f As frmmain, menu As ToolStripMenuItem, Optional mode As RadioButton = Nothing, Optional target As String = "50") As String
        If menu IsNot Nothing Then menu.PerformClick()
        If mode IsNot Nothing Then mode.Checked = True
        f.txtimpedance.Text = target
        f.cmdcalculate.PerformClick()
        Return f.txtoutput.Text
    End Function

    ''' <summary>The first number that follows label in text.</summary>
    Public Function Number(text As String, label As String) As Double
        Dim m = Regex.Match(text, Regex.Escape(label) & "[^0-9.-]*(-?[0-9]*\.?[0-9]+(e[-+][0-9]+)?)")
        Assert.True(m.Success, "no '" & label & "' in: " & text)
        Return Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Picks a material in the list as a click does: the handler reads the item under the mouse.</summary>
    Public Sub PickMaterial(f As frmmain, name As String)
        Dim item = f.lsvmaterial.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name)
        item.EnsureVisible()
        Application.DoEvents()
        Dim b = item.Bounds
        Cursor.Position = f.lsvmaterial.PointToScreen(New Drawing.Point(b.Left + 5, b.Top + b.Height \ 2))
        f.lsvmaterial.SelectedItems.Clear()
        item.Selected = True
    End Sub

    ''' <summary>Raises a control's event, such as Click on a label or Validated on a box.</summary>
    Public Sub Raise(c As Control, name As String)
        GetType(Control).GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Opens the Options panel, lets settings tick its boxes, and presses OK or Cancel.</summary>
    Public Sub Options(f As frmmain, settings As Action, Optional ok As Boolean = True)
        Dim length = f.txtlength.Text
        f.txtlength.Text = "2010"
        Raise(f.Label67, "Click")
        f.txtlength.Text = length
        f.cmdoptions.PerformClick()
        settings()
        If ok Then f.cmdoptionsok.PerformClick() Else f.cmdoptionscancel.PerformClick()
    End Sub

    ''' <summary>Picks an entry of a list box by its value, as the user does.</summary>
    Public Sub Pick(box As ComboBox, value As String)
        box.SelectedIndex = box.Items.Cast(Of Object).ToList().FindIndex(Function(i) CDbl(i) = CDbl(value))
    End Sub

    ''' <summary>Opens the extended modeling palette the way the program offers it.</summary>
    Public Sub OpenPalette(f As frmmain)
        Options(f, Sub() f.chkextendedmodelingpalette.Checked = True)
    End Sub

    ''' <summary>
    ''' Starts the program's main form afresh, as My.Application does, in a new working directory
    ''' holding license.txt as registration writes it (or none), with the material list unloaded as in
    ''' a new process, and runs action on it.
    ''' </summary>
    Public Sub Program(action As Action(Of frmmain), Optional registered As Boolean = True)
        Run(Sub()
                Dim dir = Path.Combine(Path.GetTempPath(), "mwtest-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(dir)
                Environment.CurrentDirectory = dir
                If registered Then
                    Using w As New StreamWriter("./license.txt")
                        w.WriteLine("")
                    End Using
                End If
                WindowsApplication1.My.MyProject.Forms.frmmain = Nothing
                main.materiallist = Nothing
                Messages.Clear()
                Answers.Clear()
                Dim f = WindowsApplication1.My.MyProject.Forms.frmmain
                f.Show()
                Application.DoEvents()
                action(f)
            End Sub)
    End Sub
End Module
