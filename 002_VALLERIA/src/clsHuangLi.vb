Partial Public Class clsHuangLi

    Private DpuRxSFPjR As Object()
    Private yhMRZyrrkN As Object()
    Private FLjROF2pgC As Object()
    Private itZRDm0Lgl As Object()
    Private zrYRna2FLf As Object()
    Private MoonSeriesTables As Object()
    Private MoonLonSeries As Object()
    Private MoonLonSeries0 As Object()
    Private MoonLonSeries1 As Object()
    Private MoonLonSeries2 As Object()
    Private MoonLonSeries3 As Object()
    Private z6KRrK0oaT As Object()
    Private HQfRyDuleF As Object()
    Private uutR1qSkh5 As Object()
    Private IejRNSpHb9 As Object()
    Private wbPRQowJqi As Object()
    Private OJQRgp5lmg As Object()
    Private VSrRHmLaws As Object()
    Private NOeRIHXGgA As Object()


    ''' <summary>
    ''' Stores the array references the fields hold at this moment, so reassigning one of these
    ''' fields later leaves these tables pointing at the old array.
    ''' </summary>
    Private Sub InitArrays()

        MoonLonSeries(0) = MoonLonSeries0
        MoonLonSeries(1) = MoonLonSeries1
        MoonLonSeries(2) = MoonLonSeries2
        MoonLonSeries(3) = MoonLonSeries3

        z6KRrK0oaT(0) = HQfRyDuleF
        z6KRrK0oaT(1) = uutR1qSkh5
        z6KRrK0oaT(2) = IejRNSpHb9

        wbPRQowJqi(0) = OJQRgp5lmg
        wbPRQowJqi(1) = VSrRHmLaws
        wbPRQowJqi(2) = NOeRIHXGgA

        ' MoonSeriesTables becomes a two-level table: its entries hold four, three and three arrays in
        ' that order.
        MoonSeriesTables(0) = MoonLonSeries
        MoonSeriesTables(1) = z6KRrK0oaT
        MoonSeriesTables(2) = wbPRQowJqi

        DpuRxSFPjR(0) = yhMRZyrrkN
        DpuRxSFPjR(1) = FLjROF2pgC
        DpuRxSFPjR(2) = itZRDm0Lgl
        DpuRxSFPjR(3) = zrYRna2FLf
    End Sub


    Private Function jiamiNum(ByVal msg As Object) As Object

        Dim tag As String
        Dim tag2 As String
        Dim modefyMsg As Object = Replace(msg, "", "")

        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")
        modefyMsg = Replace(modefyMsg, "", "")

        tag = ""
        ' tag2 is tag twice, so the replacements below produce 6, 5, 4, 3, 2 and 1 copies of tag.
        tag2 = tag & tag

        ' Each step rewrites the previous step's result, so moving a step changes what later steps
        ' can match.
        modefyMsg = Replace(modefyMsg, "", tag2 & tag2 & tag2)
        modefyMsg = Replace(modefyMsg, "", tag2 & tag2 & tag)
        modefyMsg = Replace(modefyMsg, "", tag2 & tag2)
        modefyMsg = Replace(modefyMsg, "", tag2 & tag)
        modefyMsg = Replace(modefyMsg, "", tag2)
        modefyMsg = Replace(modefyMsg, "", tag)
        Return modefyMsg
    End Function


    Public Function jieyaNum(ByVal msg As Object) As Object

        ' Every X replacement is followed by one for Z with the same pattern. Keep each pair in
        ' step when editing either one.
        Dim modefyMsg As Object = Replace(msg, "8/7//1Xb3725X8/7//147Xb45X", "8/7///1473725X")

        modefyMsg = Replace(modefyMsg, "8/7//1Zb3725Z8/7//147Zb45Z", "8/7///1473725Z")
        modefyMsg = Replace(modefyMsg, "8/7/1f4Xb/7/18/12af27Xb", "8/71f4X/7/182af27X")
        modefyMsg = Replace(modefyMsg, "8/7/1f4Zb/7/18/12af27Zb", "8/71f4Z/7/182af27Z")
        modefyMsg = Replace(modefyMsg, "8/7/1Xb/7/18ac4/85af27X", "8/7/1X/7/18ac4/85af27X")
        Return modefyMsg
    End Function

End Class
