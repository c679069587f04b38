' Builds colour look-up tables that map a value from 0, coldest, to 255, hottest, onto blue, green
' and red. It also builds two marker tables of 64 rows by 64 levels. All of them are shared
' arrays, filled once by the shared constructor before the class is first used. The constructor
' sizes each table, then fills it through fillRamp, which blends between key colours, and
' setEntry, which writes the three channels of one entry. The heat finder and half colour tables
' start as copies of the greyscale ones, so the greyscale tables must be filled before those
' copies are made. Every instance and caller sees the same arrays.
Imports System.Resources

Partial Public Class ColourPalette
    Private m_colTheme As COLOUR_THEMES

#Region "Colour Look Up Tables"

    ''' <summary>
    ''' Each of these tables holds 256 entries of three Integers, blue then green then red, with
    ''' entry 0 for the coldest value. They are shared by every instance, so a change made through
    ''' one reference is seen everywhere.
    ''' </summary>
    Public Shared LUT_GREYSCALE_BLACKHOT() As Integer

    Public Shared LUT_GREYSCALE_WHITEHOT() As Integer

    Public Shared LUT_HEATFINDER_RED_BLACKHOT() As Integer

    Public Shared LUT_HEATFINDER_RED_WHITEHOT() As Integer

    Public Shared LUT_HEATFINDER_SOFTRED_BLACKHOT() As Integer

    Public Shared LUT_HEATFINDER_SOFTRED_WHITEHOT() As Integer

    Public Shared LUT_GREENSCALE_WHITEHOT() As Integer

    Public Shared LUT_HALFCOLOUR_WHITEHOT() As Integer

    Public Shared LUT_FULLCOLOUR1_WHITEHOT() As Integer

    Public Shared LUT_FULLCOLOUR2_WHITEHOT() As Integer

    Public Shared LUT_FULLCOLOUR3_WHITEHOT() As Integer

#Region "Red Marker"
    Private Shared LUT_HEAMARKER_RED_ROW0() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW1() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW2() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW3() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW4() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW5() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW6() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW7() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW8() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW9() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW10() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW11() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW12() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW13() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW14() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW15() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW16() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW17() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW18() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW19() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW20() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW21() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW22() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW23() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW24() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW25() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW26() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW27() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW28() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW29() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW30() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW31() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW32() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW33() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW34() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW35() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW36() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW37() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW38() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW39() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW40() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW41() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW42() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW43() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW44() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW45() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW46() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW47() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW48() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW49() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW50() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW51() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW52() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW53() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW54() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW55() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW56() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW57() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW58() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW59() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW60() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW61() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW62() As Integer

    Private Shared LUT_HEAMARKER_RED_ROW63() As Integer

    ''' <summary>
    ''' Row t, from 0 to 63, is an array of 192 Integers, which is 64 entries of blue, green, red
    ''' for levels 0 to 63. Its channel values run from 0 to 63, not 0 to 255.
    ''' </summary>
    Public Shared LUT_HEAMARKER_RED()() As Integer

#End Region

    'Second Marker Colour Set
#Region "SoftRed Marker"
    Private Shared LUT_HEAMARKER_SOFTRED_ROW0() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW1() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW2() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW3() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW4() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW5() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW6() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW7() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW8() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW9() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW10() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW11() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW12() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW13() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW14() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW15() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW16() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW17() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW18() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW19() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW20() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW21() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW22() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW23() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW24() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW25() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW26() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW27() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW28() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW29() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW30() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW31() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW32() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW33() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW34() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW35() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW36() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW37() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW38() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW39() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW40() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW41() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW42() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW43() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW44() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW45() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW46() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW47() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW48() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW49() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW50() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW51() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW52() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW53() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW54() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW55() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW56() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW57() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW58() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW59() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW60() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW61() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW62() As Integer

    Private Shared LUT_HEAMARKER_SOFTRED_ROW63() As Integer

    ''' <summary>
    ''' Uses the same 64 row by 64 level layout as LUT_HEAMARKER_RED, with softer reds in rows 32 to
    ''' 63.
    ''' </summary>
    Public Shared LUT_HEATMARKER_SOFTRED()() As Integer

#End Region

#End Region

#Region "Filling the tables"

    ''' <summary>
    ''' Fills the tables once, before ColourPalette is first used: each 768 table by spreading its
    ''' key colours over entries 0, coldest, to 255, hottest (fillRamp), the heat finders and half
    ''' colour from the greyscale ones; each of the 64 marker rows, picked by temperature, with 64
    ''' brightness levels (0-63), grey below row 32 and red, deeper as the row gets hotter, above.
    ''' </summary>
    Shared Sub New()
        Dim t As Integer
        Dim p As Integer

        ' An upper bound of 767 gives 768 Integers, three for each of 256 entries, which is
        ' exactly what fillRamp and setEntry write for entries up to 255.
        ReDim LUT_GREYSCALE_WHITEHOT(767), LUT_GREYSCALE_BLACKHOT(767), LUT_GREENSCALE_WHITEHOT(767), LUT_HALFCOLOUR_WHITEHOT(767)
        ReDim LUT_HEATFINDER_RED_WHITEHOT(767), LUT_HEATFINDER_RED_BLACKHOT(767), LUT_HEATFINDER_SOFTRED_WHITEHOT(767), LUT_HEATFINDER_SOFTRED_BLACKHOT(767)
        ReDim LUT_FULLCOLOUR1_WHITEHOT(767), LUT_FULLCOLOUR2_WHITEHOT(767), LUT_FULLCOLOUR3_WHITEHOT(767)

        'key colours are given as red, green, blue
        fillRamp(LUT_GREYSCALE_WHITEHOT, 0, 255, 0, 0, 0, 255, 255, 255)
        ' Entry 0 is white and entry 255 black here, so entry 100 becomes 255 − 255 × 100 / 255 =
        ' 155 in each channel.
        fillRamp(LUT_GREYSCALE_BLACKHOT, 0, 255, 255, 255, 255, 0, 0, 0)
        ' Only green ramps, so entry n is red 0, green n, blue 0.
        fillRamp(LUT_GREENSCALE_WHITEHOT, 0, 255, 0, 0, 0, 0, 255, 0)

        'heat finders are grey up to entry 191 and red over the hottest quarter
        Array.Copy(LUT_GREYSCALE_WHITEHOT, LUT_HEATFINDER_RED_WHITEHOT, 576)
        ' 576 Integers are 192 entries of three, so entries 0 to 191 keep the greyscale colours
        ' and the fillRamp calls below overwrite only entries 192 to 255.
        Array.Copy(LUT_GREYSCALE_BLACKHOT, LUT_HEATFINDER_RED_BLACKHOT, 576)
        Array.Copy(LUT_GREYSCALE_WHITEHOT, LUT_HEATFINDER_SOFTRED_WHITEHOT, 576)
        Array.Copy(LUT_GREYSCALE_BLACKHOT, LUT_HEATFINDER_SOFTRED_BLACKHOT, 576)
        ' Red rises from 160 at entry 192 to 255 at entry 255. For example, entry 223 sits 31/63
        ' of the way along, giving 160 + 95 × 0.492 ≈ 207, with green and blue 0.
        fillRamp(LUT_HEATFINDER_RED_WHITEHOT, 192, 255, 160, 0, 0, 255, 0, 0)
        fillRamp(LUT_HEATFINDER_RED_BLACKHOT, 192, 255, 160, 0, 0, 255, 0, 0)
        ' The soft ramp runs from 208, 96, 96 to 255, 144, 144. Both the black hot and white hot
        ' versions end in the same reds, whichever way their greyscale part runs.
        fillRamp(LUT_HEATFINDER_SOFTRED_WHITEHOT, 192, 255, 208, 96, 96, 255, 144, 144)
        fillRamp(LUT_HEATFINDER_SOFTRED_BLACKHOT, 192, 255, 208, 96, 96, 255, 144, 144)

        'half colour is grey over the cooler half, then yellow, orange, red
        Array.Copy(LUT_GREYSCALE_WHITEHOT, LUT_HALFCOLOUR_WHITEHOT, 384)
        ' The 384 copied Integers cover entries 0 to 127. The three keys then spread over 128 to
        ' 255, 63.5 entries apart, so entry 191 is still just short of orange, with green 129.
        fillRamp(LUT_HALFCOLOUR_WHITEHOT, 128, 255, 255, 255, 0, 255, 128, 0, 255, 0, 0)

        'full colour: iron (black, blue, magenta, orange, yellow, white), rainbow, then fire
        fillRamp(LUT_FULLCOLOUR1_WHITEHOT, 0, 255, 0, 0, 0, 32, 0, 140, 204, 0, 119, 255, 128, 0, 255, 224, 0, 255, 255, 255)
        ' With six keys, as here and in the iron table above, a key falls every 51 entries (255 /
        ' 5). So entry 51 is exactly blue (0, 0, 255) here and 32, 0, 140 in the iron table.
        fillRamp(LUT_FULLCOLOUR2_WHITEHOT, 0, 255, 0, 0, 0, 0, 0, 255, 0, 255, 255, 0, 255, 0, 255, 255, 0, 255, 0, 0)
        ' With four keys, one falls every 85 entries: black at 0, red at 85, yellow at 170 and
        ' white at 255.
        fillRamp(LUT_FULLCOLOUR3_WHITEHOT, 0, 255, 0, 0, 0, 255, 0, 0, 255, 255, 0, 255, 255, 255)

        ' Gives 64 rows, 0 to 63. Each row's New Integer(191) holds 192 Integers, so there are 64
        ' entries per row.
        ReDim LUT_HEAMARKER_RED(63), LUT_HEATMARKER_SOFTRED(63)
        For t = 0 To 63
            LUT_HEAMARKER_RED(t) = New Integer(191) {}
            LUT_HEATMARKER_SOFTRED(t) = New Integer(191) {}
            For p = 0 To 63
                ' Rows 0 to 31 give grey p, p, p. Rows 32 to 63 keep red at 63 for every level and
                ' shrink green and blue as t rises. For example, row 32 at level 63 gives 63, 30,
                ' 30 (63 × 31 \ 64), and row 63 gives 63, 0, 0 at every level.
                If t < 32 Then
                    'cooler rows are plain grey
                    setEntry(LUT_HEAMARKER_RED(t), p, p, p, p)
                    setEntry(LUT_HEATMARKER_SOFTRED(t), p, p, p, p)
                Else
                    'hotter rows are red, deeper as the row gets hotter; soft red keeps more grey
                    setEntry(LUT_HEAMARKER_RED(t), p, 63, p * (63 - t) \ 64, p * (63 - t) \ 64)
                    ' Soft red halves the level plus the row's distance from 63. So row 32 at
                    ' level 63 gives 63, 47, 47, and row 63 at level 0 gives 63, 0, 0. Green and
                    ' blue never exceed 47 here.
                    setEntry(LUT_HEATMARKER_SOFTRED(t), p, 63, (p + 63 - t) \ 2, (p + 63 - t) \ 2)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Spreads the key colours (red, green, blue each) evenly over entries first to last of lut,
    ''' blending in a straight line between neighbouring keys.
    ''' </summary>
    Private Shared Sub fillRamp(ByVal lut() As Integer, ByVal first As Integer, ByVal last As Integer, ByVal ParamArray keys() As Integer)
        Dim index As Integer
        Dim key As Integer
        Dim position As Double

        ' first and last must lie inside the table, and last must be greater than first, since the
        ' division below is by last − first. keys must hold whole triples, at least two of them.
        For index = first To last
            ' position runs from 0 at first to the key count less one at last, in units of key
            ' intervals. The multiplication is in Integers before the floating division. For
            ' example, six keys over 0 to 255 put entry 100 at 100 × 5 / 255 ≈ 1.96, between keys
            ' 1 and 2.
            position = (index - first) * (keys.Length \ 3 - 1) / (last - first)
            ' At index = last, position equals the key count less one, which has no following key.
            ' Clamping to the second to last key leaves a fraction of 1, so the last entry takes
            ' the last key's colour exactly. Fewer than two keys would make this bound negative.
            key = Math.Min(Int(position), keys.Length \ 3 - 2)
            ' Leaves only the fraction between key and key + 1, from 0 to 1.
            position -= key
            ' Each channel is a straight blend, key + (next − key) × fraction. The Double result
            ' is rounded to the nearest Integer when passed to setEntry's Integer parameters, so
            ' 206.7 is stored as 207.
            setEntry(lut, index, keys(key * 3) + (keys(key * 3 + 3) - keys(key * 3)) * position, _
                keys(key * 3 + 1) + (keys(key * 3 + 4) - keys(key * 3 + 1)) * position, _
                keys(key * 3 + 2) + (keys(key * 3 + 5) - keys(key * 3 + 2)) * position)
        Next
    End Sub

    ''' <summary>
    ''' Stores one entry the way TicImage.applyPalette reads it: blue, green, red from index * 3.
    ''' </summary>
    Private Shared Sub setEntry(ByVal lut() As Integer, ByVal index As Integer, ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer)
        ' Entry n occupies positions n × 3 to n × 3 + 2. So entry 255 ends at 767, the last slot
        ' of the 768 tables, and marker level 63 ends at 191, the last slot of a 192 row.
        lut(index * 3) = blue
        lut(index * 3 + 1) = green
        lut(index * 3 + 2) = red
    End Sub

#End Region

End Class
