''' <summary>
''' The names clsPayoutInfo uses: its recordset, the current user, its helper functions and the
''' hidden strings JYHKSTR&lt;n&gt;, which come from the program's string table under the number in
''' their name.
''' </summary>
Partial Public Class clsPayoutInfo

    ''' <summary>
    ''' Held at class level, so every member of clsPayoutInfo that opens a recordset into this field
    ''' replaces the one left there before, for the whole instance.
    ''' </summary>
    Private Pub_Recordset As ADODB.Recordset

    ''' <summary>
    ''' The account that is logged in.
    ''' </summary>
    Private ReadOnly Property Pub_User As String
        Get
            ' Read again on each access rather than copied at construction, so a change of
            ' LoginName in SharedState shows at the next read.
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    ''' <summary>
    ''' Each ReadOnly field below is set once, when the instance is constructed and in declaration
    ''' order, by one call to GetHiddenText with the number written in the field's name. The value
    ''' then stays fixed for the life of the instance. If any lookup throws, the exception leaves
    ''' New and no instance is made. A new field should keep its name and its argument in step.
    ''' </summary>
    Private ReadOnly JYHKSTR0008 As String = StringLookup.HiddenStringTable.GetHiddenText(8)
    Private ReadOnly JYHKSTR0264 As String = StringLookup.HiddenStringTable.GetHiddenText(264)
    Private ReadOnly JYHKSTR0323 As String = StringLookup.HiddenStringTable.GetHiddenText(323)
    Private ReadOnly JYHKSTR0338 As String = StringLookup.HiddenStringTable.GetHiddenText(338)
    Private ReadOnly JYHKSTR0345 As String = StringLookup.HiddenStringTable.GetHiddenText(345)
    Private ReadOnly JYHKSTR0352 As String = StringLookup.HiddenStringTable.GetHiddenText(352)
    Private ReadOnly JYHKSTR0360 As String = StringLookup.HiddenStringTable.GetHiddenText(360)
    Private ReadOnly JYHKSTR0369 As String = StringLookup.HiddenStringTable.GetHiddenText(369)
    Private ReadOnly JYHKSTR0381 As String = StringLookup.HiddenStringTable.GetHiddenText(381)
    Private ReadOnly JYHKSTR0393 As String = StringLookup.HiddenStringTable.GetHiddenText(393)
    Private ReadOnly JYHKSTR0403 As String = StringLookup.HiddenStringTable.GetHiddenText(403)
    Private ReadOnly JYHKSTR0527 As String = StringLookup.HiddenStringTable.GetHiddenText(527)
    Private ReadOnly JYHKSTR0646 As String = StringLookup.HiddenStringTable.GetHiddenText(646)
    Private ReadOnly JYHKSTR0659 As String = StringLookup.HiddenStringTable.GetHiddenText(659)
    Private ReadOnly JYHKSTR0670 As String = StringLookup.HiddenStringTable.GetHiddenText(670)
    Private ReadOnly JYHKSTR0787 As String = StringLookup.HiddenStringTable.GetHiddenText(787)
    Private ReadOnly JYHKSTR0798 As String = StringLookup.HiddenStringTable.GetHiddenText(798)
    Private ReadOnly JYHKSTR0809 As String = StringLookup.HiddenStringTable.GetHiddenText(809)
    Private ReadOnly JYHKSTR0828 As String = StringLookup.HiddenStringTable.GetHiddenText(828)
    Private ReadOnly JYHKSTR0896 As String = StringLookup.HiddenStringTable.GetHiddenText(896)
    Private ReadOnly JYHKSTR1094 As String = StringLookup.HiddenStringTable.GetHiddenText(1094)
    Private ReadOnly JYHKSTR1114 As String = StringLookup.HiddenStringTable.GetHiddenText(1114)
    Private ReadOnly JYHKSTR1136 As String = StringLookup.HiddenStringTable.GetHiddenText(1136)
    Private ReadOnly JYHKSTR1166 As String = StringLookup.HiddenStringTable.GetHiddenText(1166)
    ''' <summary>
    ''' The numbers jump here from the low range to the six-digit range. The fields stay in
    ''' ascending order of their argument, so a new one goes in at its numeric place.
    ''' </summary>
    Private ReadOnly JYHKSTR225018 As String = StringLookup.HiddenStringTable.GetHiddenText(225018)
    Private ReadOnly JYHKSTR225444 As String = StringLookup.HiddenStringTable.GetHiddenText(225444)
    Private ReadOnly JYHKSTR225496 As String = StringLookup.HiddenStringTable.GetHiddenText(225496)
    Private ReadOnly JYHKSTR225518 As String = StringLookup.HiddenStringTable.GetHiddenText(225518)
    Private ReadOnly JYHKSTR225700 As String = StringLookup.HiddenStringTable.GetHiddenText(225700)
    Private ReadOnly JYHKSTR225722 As String = StringLookup.HiddenStringTable.GetHiddenText(225722)
    Private ReadOnly JYHKSTR225754 As String = StringLookup.HiddenStringTable.GetHiddenText(225754)
    Private ReadOnly JYHKSTR225964 As String = StringLookup.HiddenStringTable.GetHiddenText(225964)
    Private ReadOnly JYHKSTR225970 As String = StringLookup.HiddenStringTable.GetHiddenText(225970)
    Private ReadOnly JYHKSTR225976 As String = StringLookup.HiddenStringTable.GetHiddenText(225976)
    Private ReadOnly JYHKSTR225982 As String = StringLookup.HiddenStringTable.GetHiddenText(225982)
    Private ReadOnly JYHKSTR225988 As String = StringLookup.HiddenStringTable.GetHiddenText(225988)
    Private ReadOnly JYHKSTR225994 As String = StringLookup.HiddenStringTable.GetHiddenText(225994)
    Private ReadOnly JYHKSTR226358 As String = StringLookup.HiddenStringTable.GetHiddenText(226358)
    Private ReadOnly JYHKSTR226370 As String = StringLookup.HiddenStringTable.GetHiddenText(226370)
    Private ReadOnly JYHKSTR226386 As String = StringLookup.HiddenStringTable.GetHiddenText(226386)
    Private ReadOnly JYHKSTR226392 As String = StringLookup.HiddenStringTable.GetHiddenText(226392)
    Private ReadOnly JYHKSTR226400 As String = StringLookup.HiddenStringTable.GetHiddenText(226400)
    Private ReadOnly JYHKSTR226414 As String = StringLookup.HiddenStringTable.GetHiddenText(226414)
    Private ReadOnly JYHKSTR226424 As String = StringLookup.HiddenStringTable.GetHiddenText(226424)
    Private ReadOnly JYHKSTR226438 As String = StringLookup.HiddenStringTable.GetHiddenText(226438)
    Private ReadOnly JYHKSTR226452 As String = StringLookup.HiddenStringTable.GetHiddenText(226452)
    Private ReadOnly JYHKSTR226462 As String = StringLookup.HiddenStringTable.GetHiddenText(226462)
    Private ReadOnly JYHKSTR226478 As String = StringLookup.HiddenStringTable.GetHiddenText(226478)
    Private ReadOnly JYHKSTR226492 As String = StringLookup.HiddenStringTable.GetHiddenText(226492)
    Private ReadOnly JYHKSTR226506 As String = StringLookup.HiddenStringTable.GetHiddenText(226506)
    Private ReadOnly JYHKSTR226520 As String = StringLookup.HiddenStringTable.GetHiddenText(226520)
    Private ReadOnly JYHKSTR226530 As String = StringLookup.HiddenStringTable.GetHiddenText(226530)
    Private ReadOnly JYHKSTR226592 As String = StringLookup.HiddenStringTable.GetHiddenText(226592)
    Private ReadOnly JYHKSTR226656 As String = StringLookup.HiddenStringTable.GetHiddenText(226656)
    Private ReadOnly JYHKSTR226680 As String = StringLookup.HiddenStringTable.GetHiddenText(226680)
    Private ReadOnly JYHKSTR226686 As String = StringLookup.HiddenStringTable.GetHiddenText(226686)
    Private ReadOnly JYHKSTR226716 As String = StringLookup.HiddenStringTable.GetHiddenText(226716)
    Private ReadOnly JYHKSTR226740 As String = StringLookup.HiddenStringTable.GetHiddenText(226740)
    Private ReadOnly JYHKSTR226746 As String = StringLookup.HiddenStringTable.GetHiddenText(226746)
    Private ReadOnly JYHKSTR226756 As String = StringLookup.HiddenStringTable.GetHiddenText(226756)
    Private ReadOnly JYHKSTR226772 As String = StringLookup.HiddenStringTable.GetHiddenText(226772)
    Private ReadOnly JYHKSTR226802 As String = StringLookup.HiddenStringTable.GetHiddenText(226802)
    Private ReadOnly JYHKSTR226826 As String = StringLookup.HiddenStringTable.GetHiddenText(226826)
    Private ReadOnly JYHKSTR226832 As String = StringLookup.HiddenStringTable.GetHiddenText(226832)
    Private ReadOnly JYHKSTR226842 As String = StringLookup.HiddenStringTable.GetHiddenText(226842)
    Private ReadOnly JYHKSTR226858 As String = StringLookup.HiddenStringTable.GetHiddenText(226858)
    Private ReadOnly JYHKSTR226874 As String = StringLookup.HiddenStringTable.GetHiddenText(226874)
    Private ReadOnly JYHKSTR226898 As String = StringLookup.HiddenStringTable.GetHiddenText(226898)
    Private ReadOnly JYHKSTR226908 As String = StringLookup.HiddenStringTable.GetHiddenText(226908)
    Private ReadOnly JYHKSTR226924 As String = StringLookup.HiddenStringTable.GetHiddenText(226924)
    Private ReadOnly JYHKSTR226944 As String = StringLookup.HiddenStringTable.GetHiddenText(226944)
    Private ReadOnly JYHKSTR226950 As String = StringLookup.HiddenStringTable.GetHiddenText(226950)
    Private ReadOnly JYHKSTR226974 As String = StringLookup.HiddenStringTable.GetHiddenText(226974)
    Private ReadOnly JYHKSTR226984 As String = StringLookup.HiddenStringTable.GetHiddenText(226984)
    Private ReadOnly JYHKSTR227000 As String = StringLookup.HiddenStringTable.GetHiddenText(227000)
    Private ReadOnly JYHKSTR227014 As String = StringLookup.HiddenStringTable.GetHiddenText(227014)
    Private ReadOnly JYHKSTR227024 As String = StringLookup.HiddenStringTable.GetHiddenText(227024)
    Private ReadOnly JYHKSTR227040 As String = StringLookup.HiddenStringTable.GetHiddenText(227040)
    Private ReadOnly JYHKSTR227046 As String = StringLookup.HiddenStringTable.GetHiddenText(227046)
    Private ReadOnly JYHKSTR227052 As String = StringLookup.HiddenStringTable.GetHiddenText(227052)
    Private ReadOnly JYHKSTR227060 As String = StringLookup.HiddenStringTable.GetHiddenText(227060)
    Private ReadOnly JYHKSTR227068 As String = StringLookup.HiddenStringTable.GetHiddenText(227068)
    Private ReadOnly JYHKSTR227082 As String = StringLookup.HiddenStringTable.GetHiddenText(227082)
    Private ReadOnly JYHKSTR227096 As String = StringLookup.HiddenStringTable.GetHiddenText(227096)
    Private ReadOnly JYHKSTR227110 As String = StringLookup.HiddenStringTable.GetHiddenText(227110)
    Private ReadOnly JYHKSTR227124 As String = StringLookup.HiddenStringTable.GetHiddenText(227124)
    Private ReadOnly JYHKSTR227140 As String = StringLookup.HiddenStringTable.GetHiddenText(227140)
    Private ReadOnly JYHKSTR227156 As String = StringLookup.HiddenStringTable.GetHiddenText(227156)
    Private ReadOnly JYHKSTR227170 As String = StringLookup.HiddenStringTable.GetHiddenText(227170)
    Private ReadOnly JYHKSTR227184 As String = StringLookup.HiddenStringTable.GetHiddenText(227184)
    Private ReadOnly JYHKSTR227198 As String = StringLookup.HiddenStringTable.GetHiddenText(227198)
    Private ReadOnly JYHKSTR227212 As String = StringLookup.HiddenStringTable.GetHiddenText(227212)
    Private ReadOnly JYHKSTR227226 As String = StringLookup.HiddenStringTable.GetHiddenText(227226)
    Private ReadOnly JYHKSTR227240 As String = StringLookup.HiddenStringTable.GetHiddenText(227240)
    Private ReadOnly JYHKSTR227248 As String = StringLookup.HiddenStringTable.GetHiddenText(227248)
    Private ReadOnly JYHKSTR227338 As String = StringLookup.HiddenStringTable.GetHiddenText(227338)
    Private ReadOnly JYHKSTR227362 As String = StringLookup.HiddenStringTable.GetHiddenText(227362)
    Private ReadOnly JYHKSTR227368 As String = StringLookup.HiddenStringTable.GetHiddenText(227368)
    Private ReadOnly JYHKSTR227400 As String = StringLookup.HiddenStringTable.GetHiddenText(227400)
    Private ReadOnly JYHKSTR227424 As String = StringLookup.HiddenStringTable.GetHiddenText(227424)
    Private ReadOnly JYHKSTR227466 As String = StringLookup.HiddenStringTable.GetHiddenText(227466)
    Private ReadOnly JYHKSTR227490 As String = StringLookup.HiddenStringTable.GetHiddenText(227490)
    Private ReadOnly JYHKSTR227496 As String = StringLookup.HiddenStringTable.GetHiddenText(227496)
    Private ReadOnly JYHKSTR227506 As String = StringLookup.HiddenStringTable.GetHiddenText(227506)
    Private ReadOnly JYHKSTR227522 As String = StringLookup.HiddenStringTable.GetHiddenText(227522)
    Private ReadOnly JYHKSTR227554 As String = StringLookup.HiddenStringTable.GetHiddenText(227554)
    Private ReadOnly JYHKSTR227578 As String = StringLookup.HiddenStringTable.GetHiddenText(227578)
    Private ReadOnly JYHKSTR227620 As String = StringLookup.HiddenStringTable.GetHiddenText(227620)
    Private ReadOnly JYHKSTR227644 As String = StringLookup.HiddenStringTable.GetHiddenText(227644)
    Private ReadOnly JYHKSTR227650 As String = StringLookup.HiddenStringTable.GetHiddenText(227650)
    Private ReadOnly JYHKSTR227660 As String = StringLookup.HiddenStringTable.GetHiddenText(227660)
    Private ReadOnly JYHKSTR227676 As String = StringLookup.HiddenStringTable.GetHiddenText(227676)
    Private ReadOnly JYHKSTR227708 As String = StringLookup.HiddenStringTable.GetHiddenText(227708)
    Private ReadOnly JYHKSTR227732 As String = StringLookup.HiddenStringTable.GetHiddenText(227732)
    Private ReadOnly JYHKSTR227774 As String = StringLookup.HiddenStringTable.GetHiddenText(227774)
    Private ReadOnly JYHKSTR227798 As String = StringLookup.HiddenStringTable.GetHiddenText(227798)
    Private ReadOnly JYHKSTR227804 As String = StringLookup.HiddenStringTable.GetHiddenText(227804)
    Private ReadOnly JYHKSTR227814 As String = StringLookup.HiddenStringTable.GetHiddenText(227814)
    Private ReadOnly JYHKSTR227830 As String = StringLookup.HiddenStringTable.GetHiddenText(227830)
    Private ReadOnly JYHKSTR227862 As String = StringLookup.HiddenStringTable.GetHiddenText(227862)
    Private ReadOnly JYHKSTR227886 As String = StringLookup.HiddenStringTable.GetHiddenText(227886)
    Private ReadOnly JYHKSTR227928 As String = StringLookup.HiddenStringTable.GetHiddenText(227928)
    Private ReadOnly JYHKSTR227952 As String = StringLookup.HiddenStringTable.GetHiddenText(227952)
    Private ReadOnly JYHKSTR227958 As String = StringLookup.HiddenStringTable.GetHiddenText(227958)
    Private ReadOnly JYHKSTR227968 As String = StringLookup.HiddenStringTable.GetHiddenText(227968)
    Private ReadOnly JYHKSTR227984 As String = StringLookup.HiddenStringTable.GetHiddenText(227984)
    Private ReadOnly JYHKSTR228016 As String = StringLookup.HiddenStringTable.GetHiddenText(228016)
    Private ReadOnly JYHKSTR228040 As String = StringLookup.HiddenStringTable.GetHiddenText(228040)
    Private ReadOnly JYHKSTR228082 As String = StringLookup.HiddenStringTable.GetHiddenText(228082)
    Private ReadOnly JYHKSTR228106 As String = StringLookup.HiddenStringTable.GetHiddenText(228106)
    Private ReadOnly JYHKSTR228112 As String = StringLookup.HiddenStringTable.GetHiddenText(228112)
    Private ReadOnly JYHKSTR228122 As String = StringLookup.HiddenStringTable.GetHiddenText(228122)
    Private ReadOnly JYHKSTR228138 As String = StringLookup.HiddenStringTable.GetHiddenText(228138)
    Private ReadOnly JYHKSTR228170 As String = StringLookup.HiddenStringTable.GetHiddenText(228170)
    Private ReadOnly JYHKSTR228194 As String = StringLookup.HiddenStringTable.GetHiddenText(228194)
    Private ReadOnly JYHKSTR228236 As String = StringLookup.HiddenStringTable.GetHiddenText(228236)
    Private ReadOnly JYHKSTR228260 As String = StringLookup.HiddenStringTable.GetHiddenText(228260)
    Private ReadOnly JYHKSTR228266 As String = StringLookup.HiddenStringTable.GetHiddenText(228266)
    Private ReadOnly JYHKSTR228276 As String = StringLookup.HiddenStringTable.GetHiddenText(228276)
    Private ReadOnly JYHKSTR228292 As String = StringLookup.HiddenStringTable.GetHiddenText(228292)
    Private ReadOnly JYHKSTR228298 As String = StringLookup.HiddenStringTable.GetHiddenText(228298)
    Private ReadOnly JYHKSTR228304 As String = StringLookup.HiddenStringTable.GetHiddenText(228304)
    Private ReadOnly JYHKSTR228434 As String = StringLookup.HiddenStringTable.GetHiddenText(228434)
    Private ReadOnly JYHKSTR228440 As String = StringLookup.HiddenStringTable.GetHiddenText(228440)
    Private ReadOnly JYHKSTR228468 As String = StringLookup.HiddenStringTable.GetHiddenText(228468)
    Private ReadOnly JYHKSTR228490 As String = StringLookup.HiddenStringTable.GetHiddenText(228490)
    Private ReadOnly JYHKSTR228532 As String = StringLookup.HiddenStringTable.GetHiddenText(228532)

    ''' <summary>
    ''' The helper functions the payout queries call.
    ''' </summary>
    Private Class cFun

        ''' <summary>
        ''' cFun is a Private nested class, so only code inside clsPayoutInfo can reach it. Its
        ''' members are Shared and are called as cFun.Name with no instance. Is_Empty hands the
        ''' value straight to IsEmptyValue and returns that answer unchanged.
        ''' </summary>
        Public Shared Function Is_Empty(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        ''' <summary>
        ''' Value and Format_Str are passed to Format_Date as they stand, so any empty or odd input
        ''' is handled there and not here.
        ''' </summary>
        Public Shared Function Get_Format_Date(ByVal Value As Object, ByVal Format_Str As String) As String
            Return Format_Date(Value, Format_Str)
        End Function

        ''' <summary>
        ''' Value is typed Date, so an Object argument is converted to Date at the call, and one
        ''' that cannot convert fails there before Format_Date_Time runs.
        ''' </summary>
        Public Shared Function Get_Date_Time(ByVal Value As Date) As String
            Return Format_Date_Time(Value)
        End Function

        ''' <summary>
        ''' The return type is Object, so callers get whatever type Round_Value returns and must
        ''' convert it themselves.
        ''' </summary>
        Public Shared Function Get_Round(ByVal Value As Object, ByVal Digits As Integer) As Object
            Return Round_Value(Value, Digits)
        End Function

        ''' <summary>
        ''' Table_Name is joined to the text with no quoting or checking. "T_Payout" gives "select *
        ''' from T_Payout". Because &amp; treats Nothing as an empty string, a Nothing argument
        ''' gives "select * from " with no table name.
        ''' </summary>
        Public Shared Function Get_Select_Sql(ByVal Table_Name As Object) As String
            Return "select * from " & Table_Name
        End Function

        ''' <summary>
        ''' The call goes to the PayoutInfo object held in SharedState, not to this instance, so the
        ''' lookup uses that shared object's state.
        ''' </summary>
        Public Shared Function Is_Field_True(ByVal Table_Name As String, ByVal Field_Name As String, ByVal FieldId_Name As String, ByVal Id As Object) As Boolean
            Return SharedState.GlobalDefinitions.PayoutInfo.GetFieldBoolean(Table_Name, Field_Name, FieldId_Name, Id)
        End Function
    End Class

End Class
