''' <summary>
''' Holds shared material data and the material type. The module keeps several public ArrayLists and
''' a materiallist array, and each material stores one material's scalar properties plus three
''' arrays. Values are set through newentry, which copies the caller's arrays element by element
''' into new arrays held by the instance, so later changes to the caller's arrays do not reach the
''' material.
''' </summary>
Public Module main
    Public freqphaselengthdk As New ArrayList
    Public phaselengthdk2inch As New ArrayList
    Public phaselengthdk6inch As New ArrayList
    Public phaselengthdkresults As New ArrayList
    Public tempphaselengthdk As New ArrayList
    ''' <summary>
    ''' Declared without a size, so this stays Nothing until some code assigns an array to it.
    ''' </summary>
    Public materiallist As material()
End Module

Public Class material
    Public name As String = ""
    Public dk As Double = 0
    Public df As Double = 0
    Public desc As String = ""
    Public thermalcond As Double = 0
    Public cte As Double = 0
    Public ul As String = ""
    Public moisture As Double = 0
    Public tcdk As Double = 0
    Public thickness() As Double
    Public copperthickness() As String
    Public roughness() As Double

    ''' <summary>
    ''' Fills every field of an existing instance, so callers create the material first and then
    ''' call this. All three array arguments must be non-Nothing, because Length is read on each
    ''' before any check.
    ''' </summary>
    Sub newentry(ByVal namepass As String, ByVal dkpass As Double, ByVal dfpass As Double, ByVal descpass As String, ByVal thermalcondpass As Double, ByVal ctepass As Double, ByVal ulpass As String, ByVal moisturepass As Double, ByVal tcdkpass As Double, ByVal thicknesspass() As Double, ByVal copperthicknesspass() As String, ByVal roughnesspass() As Double)
        name = namepass
        dk = dkpass
        df = dfpass
        desc = descpass
        thermalcond = thermalcondpass
        cte = ctepass
        ul = ulpass
        moisture = moisturepass
        tcdk = tcdkpass
        ' ReDim allocates a new array here, so calling newentry again replaces the earlier arrays
        ' instead of adding to them.
        ReDim thickness(thicknesspass.Length)
        If Not thicknesspass.Length = 0 Then
            thicknesspass.CopyTo(thickness, 0)
        End If
        ReDim copperthickness(copperthicknesspass.Length)
        If Not copperthicknesspass.Length = 0 Then
            copperthicknesspass.CopyTo(copperthickness, 0)
        End If
        ReDim roughness(roughnesspass.Length)
        If Not roughnesspass.Length = 0 Then
            roughnesspass.CopyTo(roughness, 0)
        End If
    End Sub

End Class
