''' <summary>
''' The program's objects under the names Frm_Bank_CreditCardUseInfo calls them by.
''' </summary>
Namespace SysCode
    ''' <summary>
    ''' Shared wrappers with no state of their own: each property reads
    ''' SharedState.GlobalDefinitions on every access.
    ''' </summary>
    Class SysModule
        Public Shared Property Rs() As Object
            Get
                Return SharedState.GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                ' Setting Rs writes straight into GlobalDefinitions.Rs, so every other reader of
                ' that value sees the new object.
                SharedState.GlobalDefinitions.Rs = value
            End Set
        End Property

        Public Shared ReadOnly Property DbQuery() As clsDatabaseLink
            Get
                ' DbQuery and DbConnect return the same DatabaseLink, so a disconnect made through
                ' either affects both.
                Return SharedState.GlobalDefinitions.DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property DbConnect() As clsDatabaseLink
            Get
                Return SharedState.GlobalDefinitions.DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property DateTool() As clsHuangLi
            Get
                Return SharedState.GlobalDefinitions.HuangLi
            End Get
        End Property

        Public Shared ReadOnly Property MemberInfo() As clsFamilyMember
            Get
                Return SharedState.GlobalDefinitions.FamilyMember
            End Get
        End Property

        Public Shared ReadOnly Property DgvSetting() As clsDataGridViewSetting
            Get
                Return SharedState.GlobalDefinitions.DataGridViewSetting
            End Get
        End Property

        Public Shared ReadOnly Property OperateLog() As clsSystemLogRecord
            Get
                Return SharedState.GlobalDefinitions.SystemLogRecord
            End Get
        End Property
    End Class
End Namespace

Namespace SysTool
    ''' <summary>
    ''' Each method passes the box on to Font_Magnify, Font_Shrink or Font_Recover; nothing is kept
    ''' here between calls, so Recovery depends on those routines alone.
    ''' </summary>
    Class RichTextBoxFont
        Public Shared Sub Magnify(ByVal rtb As RichTextBox)
            Font_Magnify(rtb)
        End Sub

        Public Shared Sub Shrink(ByVal rtb As RichTextBox)
            Font_Shrink(rtb)
        End Sub

        Public Shared Sub Recovery(ByVal rtb As RichTextBox)
            Font_Recover(rtb)
        End Sub
    End Class
End Namespace
