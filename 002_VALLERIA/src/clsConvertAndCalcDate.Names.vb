''' <summary>
''' The names ConvertToNongli and ConvertToGongli read their lunar-calendar code tables through.
''' </summary>
Partial Public Class clsConvertAndCalcDate

    ''' <summary>
    ''' The tables in memory; nothing in the sources fills them.
    ''' </summary>
    Private Class clsMyDBA
        Public Class gInMemoryDBData
            Public Shared NongliShortCache As String
            Public Shared NongliYueFen As String
            Public Shared NongliNumCn As String
            Public Shared NongliRi As String
            Public Shared TianGan As String
            Public Shared DiZhi As String
        End Class
    End Class

End Class
