Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public pi As Double = 3.141592653589793
    Public z As Double = 0
    ''' <summary>
    ''' iteration is an Integer, so it counts whole steps only and starts at 50. Incrementing it past
    ''' Integer.MaxValue throws OverflowException, because overflow checking is on by default in
    ''' Visual Basic.
    ''' </summary>
    Public iteration As Integer = 50
    Public c As Double = 2.998 * 10 ^ 8
    Public sigma As Double = 5.813 * 10 ^ 7
    Public mu As Double = (4 * Math.PI) * 10 ^ -7
    Public listinfo As New ListViewItem
    Public lfcr As String = Chr(13) & Chr(10)
    Public tempstring As String = ""
    Public summary As String = ""
    Public summarycommatxt As String = ""
    Public dk0 As Double = 8.854 * 10 ^ -12
    Public tempt As Double = 0
    Public graphs As Boolean = False
    Public acn As Double = 0, acw As Double = 0
    ''' <summary>
    ''' loopsafetystop is an Integer that starts at 0. Anything compared against it reads 0 until
    ''' code assigns it a value.
    ''' </summary>
    Public loopsafetystop As Integer = 0
    Public mode As Double = 0
    Public licensepasscode As String = ""
    ''' <summary>
    ''' tipofbutton is created with the form. A ToolTip is a component, so each new one assigned
    ''' here leaves the previous instance in place until it is disposed.
    ''' </summary>
    Public tipofbutton As New ToolTip
    Public unitenglish As Boolean = True
    Public materialindex As Integer = 0
    Public radiationloss As Boolean = False
    Public adjustdk As Boolean = False
    Public competitivematerials As Boolean = False
    Public showcopperroughness As Boolean = False
    Dim strAppName As String = "MWI 2010"
    Dim fAppVersion As Double = 2.2
    Dim strUpdVers As String = "transvers="
    Dim strUpdUrl As String = "transupd="
    Dim strUpdNews As String = "transnews="
    Dim strAppExe As String = "mwi2008.exe"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
