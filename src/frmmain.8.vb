Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills materiallist with the laminate catalogue. Indices 0 to 30 are always filled. Indices
    ''' 31 to 37 are filled only when competitivematerials is set.
    ''' </summary>
    Public Sub readarrayfile()
        ' j is read in one place only, the ReDim of materiallist near the end. No loop or other
        ' statement in this method uses it, so its value matters only as that bound.
        Dim j As Integer

        ' This is the highest index for materiallist, not a count. It must stay at or above the
        ' last index assigned at the end of this method: 30, or 37 once the competitor block runs.
        ' Raise it when adding a material.
        j = 31

        ' Each ReDim below makes a new array, so entries never share thickness, foil or roughness
        ' arrays, even where the values match. Changing one material's list leaves the others
        ' alone.
        Dim material1 As New material
        ' Every With block follows the same order. It sets the scalar properties first, then
        ' resizes each array with ReDim and writes its elements. The indexed writes rely on the
        ' ReDim just before them, so a new entry must keep that order.
        With material1
            ' .dk is the dielectric constant and .df the loss factor used by the impedance
            ' calculations. .ul holds a UL 94 flammability rating string.
            .name = "RT/duroid 5870"
            .dk = 2.33
            .df = 0.0012
            .desc = "5870 material is PTFE with micro-fiber glass"
            .thermalcond = 0.22
            .cte = 173
            .ul = "94V-0"
            .moisture = 0.015
            .tcdk = -115
            ' Every array in this method is sized one above its last filled index. ReDim
            ' .thickness(7) makes eight elements, seven are set, and element 7 keeps its default
            ' value. New entries follow the same pattern.
            ReDim .thickness(7)
            ' This entry lists its thicknesses in rising order, from 0.005 to 0.125. Thickness has
            ' no partner array, so its length need not match the foil count; here both happen to
            ' be seven.
            .thickness(0) = 0.005
            .thickness(1) = 0.01
            .thickness(2) = 0.015
            .thickness(3) = 0.02
            .thickness(4) = 0.031
            .thickness(5) = 0.062
            .thickness(6) = 0.125

            ' The foil names are display strings that join a weight and a foil type, such as "1oz
            ' RLD". Nothing in this method parses them. The pairing with roughness is by index
            ' alone, so the text can change without moving any roughness value.
            ReDim .copperthickness(7)
            ' Indices 0 to 3 hold the ED foils and 4 to 6 the RLD foils, each group running from
            ' lightest to heaviest weight. The roughness writes below follow the same slots one
            ' for one.
            .copperthickness(0) = "1/4oz ED"
            .copperthickness(1) = "1/2oz ED"
            .copperthickness(2) = "1oz ED"
            .copperthickness(3) = "2oz ED"
            .copperthickness(4) = "1/2oz RLD"
            .copperthickness(5) = "1oz RLD"
            .copperthickness(6) = "2oz RLD"
            ' This array runs parallel to copperthickness: roughness(i) is the roughness of foil
            ' copperthickness(i). For example, index 4 pairs "1/2oz RLD" with 0.3. Both arrays
            ' need the same bound and the same order, so insert or remove entries in both
            ' together.
            ReDim .roughness(7)
            ' The ED foils here run from 0.8 to 2.8 and the RLD foils from 0.3 to 0.6. The list is
            ' grouped by foil type, not sorted by roughness.
            .roughness(0) = 0.8
            ' Within each foil type, roughness here rises with foil weight. For example, ED runs
            ' 0.8, 1.8, 2.1 and 2.8 for 1/4oz up to 2oz, and RLD runs 0.3, 0.4 and 0.6 for 1/2oz
            ' up to 2oz.
            .roughness(1) = 1.8
            .roughness(2) = 2.1
            .roughness(3) = 2.8
            .roughness(4) = 0.3
            .roughness(5) = 0.4
            .roughness(6) = 0.6
        End With
        ' Besides name and desc, the scalar fields that differ from material1 are dk, df,
        ' thermalcond, cte and tcdk. The ul and moisture values and all three arrays hold the same
        ' contents as material1.
        Dim material2 As New material
        With material2
            .name = "RT/duroid 5880"
            .dk = 2.2
            .df = 0.0009
            .desc = "5880 material is PTFE with micro-fiber glass"
            .thermalcond = 0.2
            .cte = 237
            .ul = "94V-0"
            .moisture = 0.015
            .tcdk = -125
            ' The seven thicknesses are the same values, in the same slots, as material1, written
            ' out again here instead of referring to that entry.
            ReDim .thickness(7)
            .thickness(0) = 0.005
            .thickness(1) = 0.01
            .thickness(2) = 0.015
            .thickness(3) = 0.02
            .thickness(4) = 0.031
            .thickness(5) = 0.062
            .thickness(6) = 0.125
            ReDim .copperthickness(7)
            .copperthickness(0) = "1/4oz ED"
            .copperthickness(1) = "1/2oz ED"
            .copperthickness(2) = "1oz ED"
            .copperthickness(3) = "2oz ED"
            .copperthickness(4) = "1/2oz RLD"
            .copperthickness(5) = "1oz RLD"
            .copperthickness(6) = "2oz RLD"
            ReDim .roughness(7)
            .roughness(0) = 0.8
            .roughness(1) = 1.8
            .roughness(2) = 2.1
            .roughness(3) = 2.8
            .roughness(4) = 0.3
            .roughness(5) = 0.4
            .roughness(6) = 0.6
        End With
        ' material3 has a smaller foil set than the first two entries: three ED foils and no RLD
        ' foils. Its foil arrays therefore take bound 3 instead of 7.
        Dim material3 As New material
        With material3
            .name = "RT/duroid 5880 LZ"
            .dk = 1.96
            .df = 0.0019
            .desc = "5880 LZ material is PTFE with glass micro-spheres"
            .thermalcond = 0.2
            .cte = 41.5
            .ul = "94V-0"
            .moisture = 0.22
            .tcdk = 22
            ' Bound 5 gives six slots. The five thicknesses fill indices 0 to 4, and index 5 is
            ' the spare.
            ReDim .thickness(5)
            .thickness(0) = 0.01
            .thickness(1) = 0.02
            .thickness(2) = 0.03
            .thickness(3) = 0.06
            .thickness(4) = 0.1
            ReDim .copperthickness(3)
            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            ' For "2oz ED" this entry uses 2.6, while most other entries with that foil use 2.8.
            ' Each entry carries its own roughness numbers, and no shared lookup ties a foil name
            ' to one value.
            .roughness(2) = 2.6

        End With
        ' material4 keeps the full seven-foil table of material1 but has a shorter, different
        ' thickness list, with six values ending at 0.12.
        Dim material4 As New material
        With material4
            .name = "RT/duroid 6002"
            .dk = 2.94
            .df = 0.0012
            .desc = "6002 material is PTFE with Ceramic"
            .thermalcond = 0.6
            .cte = 24
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = 12
            ' Bound 6 gives seven slots. The six thicknesses fill indices 0 to 5.
            ReDim .thickness(6)
            .thickness(0) = 0.005
            .thickness(1) = 0.01
            .thickness(2) = 0.02
            .thickness(3) = 0.03
            .thickness(4) = 0.06
            .thickness(5) = 0.12
            ReDim .copperthickness(7)
            .copperthickness(0) = "1/4oz ED"
            .copperthickness(1) = "1/2oz ED"
            .copperthickness(2) = "1oz ED"
            .copperthickness(3) = "2oz ED"
            .copperthickness(4) = "1/2oz RLD"
            .copperthickness(5) = "1oz RLD"
            .copperthickness(6) = "2oz RLD"
            ReDim .roughness(7)
            .roughness(0) = 0.8
            .roughness(1) = 1.8
            .roughness(2) = 2.1
            .roughness(3) = 2.8
            .roughness(4) = 0.3
            .roughness(5) = 0.4
            .roughness(6) = 0.6
        End With
        ' material5 and material6 have the same five thicknesses and the same seven-foil table.
        ' They differ only in name, desc and the scalar values.
        Dim material5 As New material
        With material5
            .name = "RT/duroid 6006"
            .dk = 6.45
            .df = 0.0027
            .desc = "6006 material is PTFE with Ceramic"
            .thermalcond = 0.48
            .cte = 117
            .ul = "94V-0"
            .moisture = 0.05
            .tcdk = -410
            ' The five values 0.01 to 0.1 fill indices 0 to 4, and bound 5 leaves index 5 as the
            ' spare.
            ReDim .thickness(5)
            .thickness(0) = 0.01
            .thickness(1) = 0.025
            .thickness(2) = 0.05
            .thickness(3) = 0.075
            .thickness(4) = 0.1
            ReDim .copperthickness(7)
            .copperthickness(0) = "1/4oz ED"
            .copperthickness(1) = "1/2oz ED"
            .copperthickness(2) = "1oz ED"
            .copperthickness(3) = "2oz ED"
            .copperthickness(4) = "1/2oz RLD"
            .copperthickness(5) = "1oz RLD"
            .copperthickness(6) = "2oz RLD"
            ReDim .roughness(7)
            .roughness(0) = 0.8
            .roughness(1) = 1.8
            .roughness(2) = 2.1
            .roughness(3) = 2.8
            .roughness(4) = 0.3
            .roughness(5) = 0.4
            .roughness(6) = 0.6
        End With
        ' Apart from name, desc and the scalar values, this block matches material5 line for line.
        ' A thickness edit in one of the two therefore has to be repeated in the other if both
        ' should stay alike.
        Dim material6 As New material
        With material6
            .name = "RT/duroid 6010LM"
            .dk = 10.7
            .df = 0.0023
            .desc = "6010LM material is PTFE with Ceramic"
            .thermalcond = 0.78
            .cte = 24
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = -425
            ReDim .thickness(5)
            .thickness(0) = 0.01
            .thickness(1) = 0.025
            .thickness(2) = 0.05
            .thickness(3) = 0.075
            .thickness(4) = 0.1
            ReDim .copperthickness(7)
            .copperthickness(0) = "1/4oz ED"
            .copperthickness(1) = "1/2oz ED"
            .copperthickness(2) = "1oz ED"
            .copperthickness(3) = "2oz ED"
            .copperthickness(4) = "1/2oz RLD"
            .copperthickness(5) = "1oz RLD"
            .copperthickness(6) = "2oz RLD"
            ReDim .roughness(7)
            .roughness(0) = 0.8
            .roughness(1) = 1.8
            .roughness(2) = 2.1
            .roughness(3) = 2.8
            .roughness(4) = 0.3
            .roughness(5) = 0.4
            .roughness(6) = 0.6
        End With
        ' material7 has four thicknesses and two ED foils, and no RLD foils or "2oz ED" entry.
        Dim material7 As New material
        With material7
            .name = "RT/duroid 6035HTC"
            .dk = 3.6
            .df = 0.0013
            .desc = "6035 material is PTFE with ceramic, high thermal conductivity"
            .thermalcond = 1.44
            .cte = 39
            .ul = "94V-0"
            .moisture = 0.06
            .tcdk = -66

            ' Bound 4 gives five slots. The four thicknesses fill indices 0 to 3.
            ReDim .thickness(4)
            .thickness(0) = 0.01
            .thickness(1) = 0.02
            .thickness(2) = 0.03
            .thickness(3) = 0.06
            ReDim .copperthickness(2)
            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            ' Bound 2 matches copperthickness above, pairing "1/2oz ED" with 1.8 and "1oz ED" with
            ' 2.1.
            ReDim .roughness(2)
            .roughness(0) = 1.8
            .roughness(1) = 2.1

        End With
        ' material8 uses the first five thicknesses of material4, without the 0.12 value, together
        ' with the full seven-foil table.
        Dim material8 As New material
        With material8
            .name = "RT/duroid 6202"
            .dk = 2.9
            .df = 0.0015
            .desc = "6202 material is PTFE with woven glass ceramic"
            .thermalcond = 0.68
            .cte = 30
            .ul = "94V-0"
            .moisture = 0.05
            .tcdk = 13
            ReDim .thickness(5)
            .thickness(0) = 0.005
            .thickness(1) = 0.01
            .thickness(2) = 0.02
            .thickness(3) = 0.03
            .thickness(4) = 0.06
            ReDim .copperthickness(7)
            .copperthickness(0) = "1/4oz ED"
            .copperthickness(1) = "1/2oz ED"
            .copperthickness(2) = "1oz ED"
            .copperthickness(3) = "2oz ED"
            .copperthickness(4) = "1/2oz RLD"
            .copperthickness(5) = "1oz RLD"
            .copperthickness(6) = "2oz RLD"
            ReDim .roughness(7)
            .roughness(0) = 0.8
            .roughness(1) = 1.8
            .roughness(2) = 2.1
            .roughness(3) = 2.8
            .roughness(4) = 0.3
            .roughness(5) = 0.4
            .roughness(6) = 0.6
        End With
        ' material9 to material13 share one fifteen-value thickness list and the same three ED
        ' foils with roughness 1.8, 2.1 and 2.8. Only name, desc and the scalar fields set them
        ' apart.
        Dim material9 As New material
        With material9
            .name = "TMM3"
            .dk = 3.39
            .df = 0.002
            .desc = "TMM3 material is a hydrocarbon ceramic"
            .thermalcond = 0.7
            .cte = 20
            .ul = "94V-0"
            .moisture = 0.04
            .tcdk = 37
            ' Bound 15 gives sixteen slots for the fifteen values at indices 0 to 14. These are
            ' the longest thickness lists built in this method.
            ReDim .thickness(15)
            .thickness(0) = 0.015
            .thickness(1) = 0.02
            .thickness(2) = 0.025
            .thickness(3) = 0.03
            .thickness(4) = 0.05
            .thickness(5) = 0.06
            .thickness(6) = 0.075
            .thickness(7) = 0.1
            .thickness(8) = 0.125
            .thickness(9) = 0.15
            .thickness(10) = 0.2
            .thickness(11) = 0.25
            .thickness(12) = 0.275
            .thickness(13) = 0.3
            ' The list rises from 0.015 to 0.5. Index 14 is the last value written, and index 15
            ' stays at its default.
            .thickness(14) = 0.5
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        Dim material10 As New material
        With material10
            .name = "TMM4"
            .dk = 4.5
            .df = 0.002
            .desc = "TMM4 material is a hydrocarbon ceramic"
            .thermalcond = 0.7
            .cte = 21
            ' .ul is free text. This entry uses "NR", while others use "94V-0" and material14 uses
            ' "94VTM-0", so any code that reads it cannot rely on one format.
            .ul = "NR"
            .moisture = 0.01
            .tcdk = -15.3
            ' The same fifteen thicknesses as material9 are written out again here rather than
            ' taken from that entry, so each of these five lists can be edited on its own.
            ReDim .thickness(15)
            .thickness(0) = 0.015
            .thickness(1) = 0.02
            .thickness(2) = 0.025
            .thickness(3) = 0.03
            .thickness(4) = 0.05
            .thickness(5) = 0.06
            .thickness(6) = 0.075
            .thickness(7) = 0.1
            .thickness(8) = 0.125
            .thickness(9) = 0.15
            .thickness(10) = 0.2
            .thickness(11) = 0.25
            .thickness(12) = 0.275
            .thickness(13) = 0.3
            .thickness(14) = 0.5
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        ' material11 differs from material10 in every scalar value except ul. Its arrays hold the
        ' same contents as those of material9 and material10.
        Dim material11 As New material
        With material11
            .name = "TMM6"
            .dk = 6.0
            .df = 0.0023
            .desc = "TMM6 material is a hydrocarbon ceramic"
            .thermalcond = 0.72
            .cte = 20
            .ul = "NR"
            .moisture = 0.06
            .tcdk = -11
            ReDim .thickness(15)
            .thickness(0) = 0.015
            .thickness(1) = 0.02
            .thickness(2) = 0.025
            .thickness(3) = 0.03
            .thickness(4) = 0.05
            .thickness(5) = 0.06
            .thickness(6) = 0.075
            .thickness(7) = 0.1
            .thickness(8) = 0.125
            .thickness(9) = 0.15
            .thickness(10) = 0.2
            .thickness(11) = 0.25
            .thickness(12) = 0.275
            .thickness(13) = 0.3
            .thickness(14) = 0.5
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        Dim material12 As New material
        With material12
            .name = "TMM10"
            .dk = 9.56
            .df = 0.0022
            .desc = "TMM10 material is a hydrocarbon ceramic"
            .thermalcond = 0.76
            .cte = 20
            .ul = "NR"
            .moisture = 0.09
            .tcdk = -38
            ReDim .thickness(15)
            .thickness(0) = 0.015
            .thickness(1) = 0.02
            .thickness(2) = 0.025
            .thickness(3) = 0.03
            .thickness(4) = 0.05
            .thickness(5) = 0.06
            .thickness(6) = 0.075
            .thickness(7) = 0.1
            .thickness(8) = 0.125
            .thickness(9) = 0.15
            .thickness(10) = 0.2
            .thickness(11) = 0.25
            .thickness(12) = 0.275
            .thickness(13) = 0.3
            .thickness(14) = 0.5
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        ' material13 follows material12 with the same arrays and different scalar values. Both use
        ' the shared fifteen-value thickness list.
        Dim material13 As New material
        With material13
            .name = "TMM10i"
            .dk = 9.96
            .df = 0.002
            .desc = "TMM10i material is a hydrocarbon ceramic"
            .thermalcond = 0.76
            .cte = 20
            .ul = "NR"
            .moisture = 0.16
            .tcdk = -43
            ReDim .thickness(15)
            .thickness(0) = 0.015
            .thickness(1) = 0.02
            .thickness(2) = 0.025
            .thickness(3) = 0.03
            .thickness(4) = 0.05
            .thickness(5) = 0.06
            .thickness(6) = 0.075
            .thickness(7) = 0.1
            .thickness(8) = 0.125
            .thickness(9) = 0.15
            .thickness(10) = 0.2
            .thickness(11) = 0.25
            .thickness(12) = 0.275
            .thickness(13) = 0.3
            .thickness(14) = 0.5
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        ' material14 has three thin values, 0.001, 0.002 and 0.004, and a single foil.
        Dim material14 As New material
        With material14
            .name = "ULTRALAM 3850"
            .dk = 2.9
            .df = 0.0024
            .desc = "3850 material is Liquid Crystaline Polymer"
            .thermalcond = 0.2
            .cte = 150
            .ul = "94VTM-0"
            .moisture = 0.04
            .tcdk = 100
            ' Bound 3 gives four slots for the three thicknesses at indices 0 to 2.
            ReDim .thickness(3)
            .thickness(0) = 0.001
            .thickness(1) = 0.002
            .thickness(2) = 0.004
            ' This entry has one foil only, so both foil arrays have bound 1 with just index 0
            ' set, like the other single-foil entries further down.
            ReDim .copperthickness(1)
            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            ' The single foil "1/2oz ED" gets 0.5 here, but 1.8 in material3. Roughness therefore
            ' belongs to the entry and its slot, not to the foil string.
            .roughness(0) = 0.5
        End With
        Dim material15 As New material
        With material15

            ' material15 to material21 all use the same three ED foils with roughness 1.8, 2.1 and
            ' 2.8. Their thickness lists vary from two to five values.
            .name = "RO3003"
            .dk = 3.0
            .df = 0.0013
            .desc = "3003 material is PTFE Ceramic"
            .thermalcond = 0.5
            .cte = 24
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = 13
            ' Bound 5 gives six slots for the five values at indices 0 to 4.
            ReDim .thickness(5)
            .thickness(0) = 0.005
            .thickness(1) = 0.01
            .thickness(2) = 0.02
            .thickness(3) = 0.03
            .thickness(4) = 0.06
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        Dim material16 As New material
        With material16

            .name = "RO3006"
            .dk = 6.5
            .df = 0.002
            .desc = "3006 material is PTFE Ceramic"
            .thermalcond = 0.72
            .cte = 24
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = -160
            ' material16 has four thicknesses, so its bound is 4. material17 repeats the same four
            ' values.
            ReDim .thickness(4)
            .thickness(0) = 0.005
            .thickness(1) = 0.01
            .thickness(2) = 0.025
            .thickness(3) = 0.05
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        Dim material17 As New material
        With material17

            .name = "RO3010"
            .dk = 11.2
            .df = 0.0023
            .desc = "3010 material is PTFE Ceramic"
            .thermalcond = 0.95
            .cte = 24
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = -280
            ReDim .thickness(4)
            .thickness(0) = 0.005
            .thickness(1) = 0.01
            .thickness(2) = 0.025
            .thickness(3) = 0.05
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        Dim material18 As New material
        With material18

            .name = "RO3035"
            .dk = 3.6
            .df = 0.0018
            .desc = "3035 material is PTFE Ceramic"
            .thermalcond = 0.5
            .cte = 24
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = -34
            ' These five thicknesses match material15 slot for slot.
            ReDim .thickness(5)
            .thickness(0) = 0.005
            .thickness(1) = 0.01
            .thickness(2) = 0.02
            .thickness(3) = 0.03
            .thickness(4) = 0.06
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With

        Dim material19 As New material
        With material19
            .name = "RO3203"
            .dk = 3.02
            .df = 0.0016
            .desc = "3203 material is PTFE woven glass Ceramic"
            .thermalcond = 0.5
            .cte = 58
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = 13
            ' material19 has four thicknesses starting at 0.01, with no 0.005 value, so bound 4
            ' covers indices 0 to 3 plus the spare.
            ReDim .thickness(4)
            .thickness(0) = 0.01
            .thickness(1) = 0.02
            .thickness(2) = 0.03
            .thickness(3) = 0.06
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        Dim material20 As New material
        With material20
            .name = "RO3206"
            .dk = 6.6
            .df = 0.0027
            .desc = "3206 material is PTFE woven glass Ceramic"
            .thermalcond = 0.63
            .cte = 34
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = -212
            ' Bound 2 gives three slots for the two thicknesses 0.025 and 0.05. material21 uses
            ' the same pair with the same bound.
            ReDim .thickness(2)
            .thickness(0) = 0.025
            .thickness(1) = 0.05
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        Dim material21 As New material
        With material21
            .name = "RO3210"
            .dk = 10.8
            .df = 0.0027
            .desc = "3210 material is PTFE woven glass Ceramic"
            .thermalcond = 0.81
            .cte = 34
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = -459
            ReDim .thickness(2)
            .thickness(0) = 0.025
            .thickness(1) = 0.05
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 1.8
            .roughness(1) = 2.1
            .roughness(2) = 2.8
        End With
        ' The variable names jump from material21 to material24. A name has no effect on where an
        ' entry lands; only the assignments at the end decide that, and this one goes to index 21.
        Dim material24 As New material
        With material24
            .name = "RO3730"
            .dk = 3.0
            .df = 0.0016
            .desc = "3730 material is PTFE woven glass Ceramic filled and glass micro-sphere"
            .thermalcond = 0.45
            .cte = 65
            .ul = "94V-0"
            .moisture = 0.04
            .tcdk = -22
            ReDim .thickness(2)
            .thickness(0) = 0.03
            .thickness(1) = 0.06
            ' material24 is the only entry whose sole foil is an RLD foil. It pairs "1oz RLD" with
            ' 0.4, the same value material1 gives that foil at its index 5.
            ReDim .copperthickness(1)

            .copperthickness(0) = "1oz RLD"
            ReDim .roughness(1)
            .roughness(0) = 0.4
        End With
        ' material25 has its own roughness for the three ED foils: 2.8, 3.4 and 3.7. These sit
        ' above the 1.8, 2.1 and 2.8 that material15 to material21 use for the same foil names.
        Dim material25 As New material
        With material25
            .name = "RO4003"
            .dk = 3.55
            .df = 0.0027
            .desc = "4003 material is hydrocarbon ceramic woven glass"
            .thermalcond = 0.64
            .cte = 46
            .ul = "NR"
            .moisture = 0.06
            .tcdk = 40
            ' Bound 6 gives seven slots for the six thicknesses at indices 0 to 5.
            ReDim .thickness(6)
            .thickness(0) = 0.008
            .thickness(1) = 0.012
            .thickness(2) = 0.016
            .thickness(3) = 0.02
            .thickness(4) = 0.032
            .thickness(5) = 0.06
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 2.8
            .roughness(1) = 3.4
            .roughness(2) = 3.7
        End With
        ' material26 has the same desc, df, thermalcond, cte, ul, moisture and tcdk as material25.
        ' Its name, dk, thickness values and foil arrays differ.
        Dim material26 As New material
        With material26
            .name = "RO4003 LoPro"
            .dk = 3.5
            .df = 0.0027
            .desc = "4003 material is hydrocarbon ceramic woven glass"
            .thermalcond = 0.64
            .cte = 46
            .ul = "NR"
            .moisture = 0.06
            .tcdk = 40
            ReDim .thickness(6)
            ' Each LoPro thickness is the RO4003 value in the same slot plus 0.0007. For example,
            ' 0.008 becomes 0.0087 and 0.06 becomes 0.0607.
            .thickness(0) = 0.0087
            .thickness(1) = 0.0127
            .thickness(2) = 0.0167
            .thickness(3) = 0.0207
            .thickness(4) = 0.0327
            .thickness(5) = 0.0607
            ' Two foils only, with no "2oz ED", so both foil arrays take bound 2 and fill indices
            ' 0 and 1.
            ReDim .copperthickness(2)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            ReDim .roughness(2)
            ' The LoPro foils use 0.5 and 0.6, against 2.8 and 3.4 for the same foil weights on
            ' plain RO4003.
            .roughness(0) = 0.5
            .roughness(1) = 0.6
        End With

        ' material27 has eight thicknesses, so bound 8 gives nine slots and index 8 is the spare.
        Dim material27 As New material
        With material27
            .name = "RO4350"
            .dk = 3.66
            .df = 0.0037
            .desc = "4350 material is hydrocarbon ceramic woven glass"
            .thermalcond = 0.62
            .cte = 35
            .ul = "94V-0"
            .moisture = 0.06
            .tcdk = 50
            ReDim .thickness(8)
            .thickness(0) = 0.004
            .thickness(1) = 0.0066
            .thickness(2) = 0.01
            .thickness(3) = 0.013
            .thickness(4) = 0.0166
            .thickness(5) = 0.02
            .thickness(6) = 0.03
            .thickness(7) = 0.06
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 2.8
            .roughness(1) = 3.4
            .roughness(2) = 3.7
        End With
        ' material28 has the same scalar values as material27 except name and dk, 3.55 against
        ' 3.66. Its arrays follow the two-foil pattern of material26.
        Dim material28 As New material
        With material28
            .name = "RO4350 LoPro"
            .dk = 3.55
            .df = 0.0037
            .desc = "4350 material is hydrocarbon ceramic woven glass"
            .thermalcond = 0.62
            .cte = 35
            .ul = "94V-0"
            .moisture = 0.06
            .tcdk = 50
            ReDim .thickness(8)
            ' The same 0.0007 offset applies over the RO4350 list: 0.004 becomes 0.0047 and 0.0066
            ' becomes 0.0073.
            .thickness(0) = 0.0047
            .thickness(1) = 0.0073
            .thickness(2) = 0.0107
            .thickness(3) = 0.0137
            .thickness(4) = 0.0173
            .thickness(5) = 0.0207
            .thickness(6) = 0.0307
            .thickness(7) = 0.0607
            ' Two foils with roughness 0.5 and 0.6, the same pairs as material26.
            ReDim .copperthickness(2)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            ReDim .roughness(2)
            .roughness(0) = 0.5
            .roughness(1) = 0.6
        End With

        ' material29 reuses the six thicknesses of material25 and its roughness triple 2.8, 3.4
        ' and 3.7.
        Dim material29 As New material
        With material29
            .name = "RO4360"
            .dk = 6.6
            .df = 0.0038
            .desc = "4360 material is hydrocarbon ceramic woven glass"
            .thermalcond = 0.8
            .cte = 30
            .ul = "94V-0"
            .moisture = 0.13
            .tcdk = -120
            ReDim .thickness(6)
            .thickness(0) = 0.008
            .thickness(1) = 0.012
            .thickness(2) = 0.016
            .thickness(3) = 0.02
            .thickness(4) = 0.032
            .thickness(5) = 0.06
            ReDim .copperthickness(3)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            .copperthickness(2) = "2oz ED"
            ReDim .roughness(3)
            .roughness(0) = 2.8
            .roughness(1) = 3.4
            .roughness(2) = 3.7
        End With
        ' material30 has three thicknesses and the same two-foil arrays as material26 and
        ' material28.
        Dim material30 As New material
        With material30
            .name = "RO4730"
            .dk = 3.0
            .df = 0.0033
            .desc = "4730 material is hydrocarbon ceramic woven glass with glass micro-spheres"
            .thermalcond = 0.52
            .cte = 40
            .ul = "94V-0"
            .moisture = 0.13
            .tcdk = 23
            ReDim .thickness(3)
            ' These three carry the same 0.0007 offset as the LoPro entries: 0.03, 0.04 and 0.06
            ' become 0.0307, 0.0407 and 0.0607.
            .thickness(0) = 0.0307
            .thickness(1) = 0.0407
            .thickness(2) = 0.0607
            ' Bound 2 again: "1/2oz ED" with 0.5 and "1oz ED" with 0.6.
            ReDim .copperthickness(2)

            .copperthickness(0) = "1/2oz ED"
            .copperthickness(1) = "1oz ED"
            ReDim .roughness(2)
            .roughness(0) = 0.5
            .roughness(1) = 0.6
        End With

        ' material31 holds one thickness and one foil, so all three arrays take bound 1.
        Dim material31 As New material
        With material31
            .name = "XT/duroid 8000"
            .dk = 3.34
            .df = 0.0035
            .desc = "XT/duroid 8000 is a non-filled, halogen free, high melt temperature thermoplacstic"
            .thermalcond = 0.35
            .cte = 68
            .ul = "94V-0"
            .moisture = 0.2
            .tcdk = 7
            ReDim .thickness(1)
            ' This is the only thickness for this material: bound 1, index 0 set, under the same
            ' one-spare-element pattern as the other arrays.
            .thickness(0) = 0.002
            ' The single foil is paired at index 0 with roughness 0.5.
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            .roughness(0) = 0.5
        End With

        ' material32 is the only entry with a "3/8oz ED" foil. It adds that foil ahead of the
        ' three common ED weights.
        Dim material32 As New material
        With material32
            .name = "Theta"
            .dk = 4.0
            .df = 0.008
            .desc = "Theta is a high performance FR-4 like material, halogen free, high Tg material"
            .thermalcond = 0.3
            .cte = 50
            .ul = "94V-0"
            .moisture = 0.04
            .tcdk = 100
            ' Bound 9 gives ten slots for the nine thicknesses at indices 0 to 8.
            ReDim .thickness(9)
            .thickness(0) = 0.0022
            .thickness(1) = 0.0024
            .thickness(2) = 0.00319
            .thickness(3) = 0.00398
            .thickness(4) = 0.00437
            .thickness(5) = 0.00476
            .thickness(6) = 0.00602
            .thickness(7) = 0.00768
            .thickness(8) = 0.001209
            ReDim .copperthickness(4)

            .copperthickness(0) = "3/8oz ED"
            .copperthickness(1) = "1/2oz ED"
            .copperthickness(2) = "1oz ED"
            .copperthickness(3) = "2oz ED"
            ' Bound 4 holds four pairs: "3/8oz ED" with 1.4, "1/2oz ED" with 1.8, "1oz ED" with
            ' 2.4 and "2oz ED" with 2.8.
            ReDim .roughness(4)
            .roughness(0) = 1.4
            .roughness(1) = 1.8
            .roughness(2) = 2.4
            .roughness(3) = 2.8
        End With

        ' material33 is the last entry stored on every call and ends up at index 30.
        Dim material33 As New material
        With material33
            .name = "RO2808"
            .dk = 7.6
            .df = 0.0015
            .desc = "RO2808 is a ceramic filled PTFE non glass woven thin laminate"
            .thermalcond = 0.60
            .cte = 23
            .ul = "94V-0"
            .moisture = 0.03
            .tcdk = -100
            ' One thickness, 0.0011, at index 0, with bound 1 as in the other single-value lists.
            ReDim .thickness(1)
            .thickness(0) = 0.0011
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            ' The single "1/2oz ED" foil gets 1.8 here.
            .roughness(0) = 1.8

        End With
        ' Entries from here to material40 are built on every call but stored only when
        ' competitivematerials is set. Otherwise they go out of scope unused.
        Dim material34 As New material
        ' All seven competitor entries use the same three thicknesses, 0.02, 0.03 and 0.06, and a
        ' single "1/2oz ED" foil. They differ in the scalar fields and in the roughness at index
        ' 0.
        With material34
            .name = "Megtron 6"
            .dk = 3.69
            .df = 0.003
            .desc = "Megtron 6 is a PPO and has more loss at higher frequencies"
            .thermalcond = 0.4
            .cte = 45
            .ul = "94V-0"
            .moisture = 0.18
            .tcdk = 150
            ' Bound 3 gives four slots for three thicknesses, the shape every competitor entry
            ' repeats.
            ReDim .thickness(3)
            .thickness(0) = 0.02
            .thickness(1) = 0.03
            .thickness(2) = 0.06
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            .roughness(0) = 0.6

        End With
        ' material35 keeps the competitor shape. Its scalar values are its only difference beyond
        ' the roughness of 1.17.
        Dim material35 As New material
        With material35
            .name = "Isola 680"
            .dk = 3.66
            .df = 0.0048
            .desc = "Isola 680 is ceramic filled hydrocarbon glass woven"
            .thermalcond = 0.32
            .cte = 191
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = 100
            ReDim .thickness(3)
            .thickness(0) = 0.02
            .thickness(1) = 0.03
            .thickness(2) = 0.06
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            .roughness(0) = 1.17

        End With
        Dim material36 As New material
        With material36
            .name = "Nelco MercuryWave 9350"
            .dk = 3.6
            .df = 0.004
            .desc = "Neclo MercuryWave 9350 is ceramic filled hydrocarbon glass woven"
            .thermalcond = 0.5
            .cte = 245
            .ul = "94V-0"
            .moisture = 0.15
            .tcdk = 100
            ReDim .thickness(3)
            .thickness(0) = 0.02
            .thickness(1) = 0.03
            .thickness(2) = 0.06
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            ' Roughness varies widely among these single-foil entries, from 0.53 here up to 2.04,
            ' even though all of them name the same foil.
            .roughness(0) = 0.53

        End With
        Dim material37 As New material
        With material37
            .name = "Taconic RF35A2"
            .dk = 3.55
            .df = 0.0015
            .desc = "Taconic RF35A2 is ceramic filled PTFE glass woven"
            .thermalcond = 0.34
            .cte = 150
            .ul = "94V-0"
            .moisture = 0.02
            .tcdk = 100
            ReDim .thickness(3)
            .thickness(0) = 0.02
            .thickness(1) = 0.03
            .thickness(2) = 0.06
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            .roughness(0) = 2.0

        End With
        Dim material38 As New material
        With material38
            .name = "Taconic RF60"
            .dk = 6.18
            .df = 0.0047
            .desc = "Taconic RF60 is ceramic filled PTFE glass woven"
            .thermalcond = 0.43
            .cte = 75
            .ul = "94V-0"
            .moisture = 0.02
            .tcdk = 100
            ReDim .thickness(3)
            .thickness(0) = 0.02
            .thickness(1) = 0.03
            .thickness(2) = 0.06
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            ' material38 and material39 both use 2.04 for their one foil.
            .roughness(0) = 2.04

        End With
        Dim material39 As New material
        With material39
            .name = "Arlon TC600"
            .dk = 6.15
            .df = 0.002
            .desc = "Arlon TC600 is ceramic filled PTFE"
            .thermalcond = 1.1
            .cte = 35
            .ul = "94V-0"
            .moisture = 0.03
            .tcdk = 100
            ReDim .thickness(3)
            .thickness(0) = 0.02
            .thickness(1) = 0.03
            .thickness(2) = 0.06
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            .roughness(0) = 2.04

        End With
        ' material40 is the last entry declared and goes to index 37, the highest index this
        ' method writes.
        Dim material40 As New material
        With material40
            .name = "WanLing"
            .dk = 3.0
            .df = 0.0028
            .desc = "WanLing is ceramic filled PTFE"
            .thermalcond = 0.35
            .cte = 100
            .ul = "94V-0"
            .moisture = 0.1
            .tcdk = 100
            ReDim .thickness(3)
            .thickness(0) = 0.02
            .thickness(1) = 0.03
            .thickness(2) = 0.06
            ReDim .copperthickness(1)

            .copperthickness(0) = "1/2oz ED"
            ReDim .roughness(1)
            .roughness(0) = 2.0

        End With
        ' competitivematerials is read twice in this method. The list bound and the competitor
        ' assignments both depend on it, so it must not change between these checks.
        If competitivematerials Then
            ' Competitor entries take indices 31 to 37, so the bound grows to cover them.
            j = 38
        End If

        ' ReDim without Preserve replaces the array, so each call rebuilds the catalogue from
        ' scratch and drops any earlier contents. The bound is the highest index, so the list gets
        ' j + 1 slots: 32 normally, 39 with competitors.
        ReDim materiallist(j)
        ' Indices 0 to 30 are filled on every call, in the order the materials are declared above.
        materiallist(0) = material1
        ' Up to index 20, each variable number is one more than its list index, so material2 lands
        ' at index 1.
        materiallist(1) = material2
        materiallist(2) = material3
        materiallist(3) = material4
        materiallist(4) = material5
        materiallist(5) = material6
        materiallist(6) = material7
        materiallist(7) = material8
        materiallist(8) = material9
        materiallist(9) = material10
        materiallist(10) = material11
        materiallist(11) = material12
        materiallist(12) = material13
        materiallist(13) = material14
        materiallist(14) = material15
        materiallist(15) = material16
        materiallist(16) = material17
        materiallist(17) = material18
        materiallist(18) = material19
        materiallist(19) = material20
        ' Index 20 is the last slot where the variable number equals the index plus one.
        materiallist(20) = material21

        ' From here the variable number runs three ahead of the list index: material24 sits at
        ' index 21 and material33 at index 30.
        materiallist(21) = material24
        ' material25 lands at index 22, keeping the three-ahead numbering.
        materiallist(22) = material25
        materiallist(23) = material26
        materiallist(24) = material27
        materiallist(25) = material28
        materiallist(26) = material29
        materiallist(27) = material30
        materiallist(28) = material31
        ' material32 lands at index 29.
        materiallist(29) = material32

        ' When competitivematerials is off, ReDim materiallist(31) made 32 slots but only 0 to 30
        ' are filled. materiallist(31) keeps its default value, so code that walks the list to its
        ' upper bound meets that slot.
        materiallist(30) = material33
        ' This check must match the one that set j above. With j left at 31 the list has slots 0
        ' to 31 only, so writing index 32 or later would throw IndexOutOfRangeException.
        If competitivematerials Then
            ' These seven fill indices 31 to 37 in declaration order. Each needs a slot within the
            ' bound set when j became 38.
            materiallist(31) = material34
            ' material35 lands at index 32, still three behind its variable number.
            materiallist(32) = material35
            materiallist(33) = material36
            materiallist(34) = material37
            materiallist(35) = material38
            materiallist(36) = material39
            ' Index 37 is the last one filled. With j at 38 the list has 39 slots, so
            ' materiallist(38) keeps its default value, the same one-spare pattern the
            ' per-material arrays use.
            materiallist(37) = material40
        End If
    End Sub
End Class
