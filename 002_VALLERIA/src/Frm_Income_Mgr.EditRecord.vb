' Edit_Selected_Record runs a chain of checks before opening the modify form for the record
' selected in the grid: database readiness, user permission, a selected row, record availability,
' a valid date in the row, the record's existence and operate permission, and a comparison with a
' date read from the database. Each failed check shows a message and leaves the method. Only when
' every check passes does it call DataViewTable and then Open_Modify_Form. The private helpers
' below wrap shared routines so that this method reads as a sequence of named steps.
Partial Public Class Frm_Income_Mgr
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' 命名样式
    Private Sub Edit_Selected_Record()
#Enable Warning IDE1006 ' 命名样式
        Try
            Dim sr As String
            Dim sql As String
            Dim ID As String
            Dim ds As String
            Dim strsplit() As String
            Dim dt As Date
            Dim i As Integer
            Dim v As Object
            Dim cls As clsIncomeInfo

            ' If the database is not ready, the user is not offered a retry: after the message,
            ' Data_Conn_Setup closes Frm_Main.
            If Not Data_Conn() Then
                MsgBox(DecodeStr(528510), MsgBoxStyle.Exclamation, DecodeStr(528566))
                Call Data_Conn_Setup()
                Exit Sub
            End If

            If Not UserAuth.User_Cmd_Operation_Allowed(btn_showQuery.Name, Me.Name) Then
                MsgBox(DecodeStr(528582), MsgBoxStyle.Exclamation, DecodeStr(528612))
                Exit Sub
            End If

            With dgData
                If .SelectedRows.Count < 1 Then
                    MsgBox(DecodeStr(528628), MsgBoxStyle.Exclamation, DecodeStr(528652))
                    Exit Sub
                End If
                ' Column 0 supplies the record ID and column 1 a date string. Only the first
                ' selected row is read.
                ID = CStr(.SelectedRows(0).Cells(0).Value)
                ds = CStr(.SelectedRows(0).Cells(1).Value)
            End With

            If Record_In_Use(ID) Then
                MsgBox(DecodeStr(528668), MsgBoxStyle.Exclamation, DecodeStr(528692))
                Exit Sub
            End If

            If Not IsDate(ds) Then
                MsgBox(DecodeStr(528708), MsgBoxStyle.Exclamation, DecodeStr(528732))
                Exit Sub
            End If

            cls = IncomeInfo
            If Not cls.In_Db(DecodeStr(528748), DecodeStr(528768), ID) Then
                MsgBox(DecodeStr(528790), MsgBoxStyle.Exclamation, DecodeStr(528824))
                Exit Sub
            End If
            sr = cls.GetInfo(DecodeStr(528840), DecodeStr(528860), DecodeStr(528882), ID)
            strsplit = Split(sr, DecodeStr(529198))
            ' Field 8 of the split info string decides the permission. A string with fewer than
            ' nine fields throws here and is handled by the Catch.
            If Not cls.Operate_Allowed(strsplit(8)) Then Exit Sub
            cls = Nothing

            sql = DecodeStr(529204)
            Rs = Db.QueryExt(sql)
            If Not Rs.EOF Then
                v = Rs.Fields(0).Value
                dt = DateAdd(DateInterval.Month, -1, CDate(v))
                ' For example, if the queried value is the 15th of a month, dt becomes the 15th of
                ' the previous month. A record dated five days before that gives i = 5, so the
                ' user must confirm.
                i = CInt(DateDiff(DateInterval.Day, CDate(ds), dt))
                If i > 0 Then
                    If MsgBox(DecodeStr(529306), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, DecodeStr(529356)) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            Call DataViewTable()
            Call Open_Modify_Form()
        Catch ex As Exception
            ' Every exception in the chain, including a failed CDate or CInt conversion, ends here
            ' with its message appended.
            MsgBox(DecodeStr(529372) & ex.Message, MsgBoxStyle.Exclamation, DecodeStr(529408))
            Exit Sub
        End Try
    End Sub

    Private UserAuth As clsUserInfo = UserInfo

    ''' <summary>
    ''' All message, caption and query text in this class is looked up by numeric id through this
    ''' function.
    ''' </summary>
    Private Function DecodeStr(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    Private Function Data_Conn() As Boolean
        Return DB_Is_Ready()
    End Function

    Private Sub Data_Conn_Setup()
        Frm_Main.Close()
    End Sub

    Private Function Record_In_Use(ByVal id As String) As Boolean
        Return Not Is_Data_Available()
    End Function

    Private Sub Modify_Table()
        Open_Modify_Form()
    End Sub

End Class
