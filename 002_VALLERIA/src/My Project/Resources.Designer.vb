' The project's own resources in their plainest working form: no art ships with the
' source, so each image is a blank placeholder made in code. Hidden texts stay empty; the
' strings that a job needs (the SQL of clsFixedCategory, a resource key) are written from
' their callers.
Namespace My.Resources
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Looks names up in the project's Resources.resx, which holds no entries: an unknown
        ''' key gives Nothing.
        ''' </summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("VALLERIA.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Blank() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 16)
        End Function

        ' 文本
        Friend Const code1 As String = ""
        Friend Const code2 As String = "Fixed_Id"
        Friend Const code9 As String = "'"
        Friend Const code17 As String = "$this.Icon"
        Friend Const code18 As String = ""
        Friend Const code27 As String = "Category_Id"
        Friend Const code28 As String = ""
        Friend Const code29 As String = ""
        Friend Const code37 As String = "M_Fixed_Assets"
        Friend Const code40 As String = "Category_Name"
        Friend Const code48 As String = "Select Category_Name From M_Sys_Fixed_Category Where Category_Id='"
        Friend Const code59 As String = " Order By Category_Id Desc"
        Friend Const id_max_sel_SQL As String = "Select Category_Id From M_Sys_Fixed_Category"
        Friend Const str20 As String = ""
        Friend Const str059 As String = ""
        Friend Const str097 As String = ""
        Friend Const str120 As String = ""
        Friend Const str184 As String = ""
        Friend Const str219 As String = ""
        Friend Const str523 As String = ""
        Friend Const str972 As String = ""
        Friend Const str976 As String = ""
        Friend Const str1025 As String = ""
        Friend Const str1069 As String = ""
        Friend Const str1130 As String = ""
        Friend Const str1185 As String = ""
        Friend Const str1581 As String = ""
        Friend Const str1614 As String = ""
        Friend Const str1620 As String = ""
        Friend Const str1991 As String = ""
        Friend Const str2028 As String = ""
        Friend Const str2037 As String = ""
        Friend Const str2080 As String = ""
        Friend Const str2095 As String = ""
        Friend Const str2306 As String = ""
        Friend Const str2335 As String = ""
        Friend Const str2336 As String = ""
        Friend Const str2337 As String = ""
        Friend Const str2338 As String = ""
        Friend Const str2340 As String = ""
        Friend Const str2341 As String = ""
        Friend Const str2342 As String = ""
        Friend Const str2343 As String = ""
        Friend Const str2344 As String = ""
        Friend Const str2345 As String = ""
        Friend Const str2347 As String = ""
        Friend Const str2348 As String = ""
        Friend Const str2349 As String = ""
        Friend Const str2350 As String = ""
        Friend Const str2351 As String = ""
        Friend Const str2352 As String = ""
        Friend Const str2353 As String = ""
        Friend Const str2354 As String = ""
        Friend Const str2355 As String = ""
        Friend Const str2356 As String = ""
        Friend Const str2357 As String = ""
        Friend Const str2358 As String = ""
        Friend Const str2359 As String = ""

        ' 图片
        Friend ReadOnly Animal_02 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_23 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_32 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_42 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_52 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_55 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_59 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_63 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_75 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Animal_76 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppBackImg_10 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppBackImg_15 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppBackImg_17 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppForeImage_08 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_01 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_03 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_08 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_11 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_16 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_17 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_18 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_19 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_20 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_31 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_38 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_39 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_52 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_61 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_63 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_66 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_67 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_68 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_74 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_75 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_76 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_77 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_78 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_82 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_85 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_87 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_90 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_91 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_92 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_93 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_95 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_97 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_98 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_99 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_100 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_101 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_118 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_119 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_120 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_121 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_123 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_124 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_125 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_126 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_129 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_133 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_140 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_141 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_142 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly AppIcon_143 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly HeartImage_01 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly HeartImage_02 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly HeartImage_03 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly Hudie_07 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_01 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_02 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_03 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_04 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_05 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_06 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_07 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_08 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_09 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_10 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_11 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_12 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_13 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_14 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_15 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_16 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_17 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_18 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_19 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_20 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_21 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_22 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_23 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_24 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_25 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_26 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_27 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_28 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_29 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_30 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_31 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_32 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_33 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_34 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_35 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_36 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_37 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_38 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_39 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_40 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_41 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_42 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_43 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_44 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_45 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_46 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_47 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_48 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_49 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_50 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_51 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_52 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_53 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBian_54 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBoard_02 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBoard_05 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBoard_08 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly PhotoBoard_11 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly QQ_Talk As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Dragon As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Gou As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Hou As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Hu As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Ji As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Ma As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Niu As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_She As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Shu As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Tu As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Yang As System.Drawing.Bitmap = Blank()
        Friend ReadOnly ShengXiao_Zhu As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_01 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_02 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_03 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_04 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_05 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_06 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_07 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_08 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_09 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_10 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_AM As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumber_PM As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_01 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_02 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_03 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_04 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_05 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_06 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_07 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_08 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_09 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly TimeNumberSmall_10 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_01 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_02 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_03 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_04 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_05 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_06 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_07 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_08 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_09 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_10 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_11 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_12 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_13 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_14 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_15 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_16 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_17 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_18 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_19 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_20 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_21 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_22 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_23 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_24 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_25 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XiaoShiJian_26 As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Baiyang As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_chunv As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Jinniu As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Juxie As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Moxie As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_ShengShou As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Shizi As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Shuangyu As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Shuangzi As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Shuiping As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Tianping As System.Drawing.Bitmap = Blank()
        Friend ReadOnly XingZhuo_Tianxie As System.Drawing.Bitmap = Blank()
    End Module

    ''' <summary>
    ''' Hidden texts of the note printing job, looked up by name; they stay empty.
    ''' </summary>
    Friend Class NotePrintTexts
        Friend Const CoEXfEJuwGT7V3xl9L As String = ""
        Friend Const FlbOeonaQpZV7b1caz As String = ""
        Friend Const LkyXNw76wQ86bFcM As String = ""
        Friend Const TqLxGUfQ9tQYtqfsk7 As String = ""
        Friend Const aXkwW1bOLS4BaeSmly As String = ""
        Friend Const cezfw1pNf6SlBY3zj1 As String = ""
        Friend Const jszXWKXyVvxLuxIT As String = ""
        Friend Const ofwXM72Egspcy6blyv As String = ""
        Friend Const slsVJaS9USv8ufM7Jy As String = ""
        Friend Const tqhf4ez6W7Dl46A08y As String = ""
        Friend Const zQUwbFwE0Mpw1TGQWR As String = ""
    End Class
End Namespace
