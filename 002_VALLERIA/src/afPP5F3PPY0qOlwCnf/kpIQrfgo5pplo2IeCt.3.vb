Imports VALLERIA
Imports System.Math
Imports System.IO.Ports
Imports ADODB
Imports Microsoft.Win32
Imports Brf5n7tIvJ7pLFRHXQ

Namespace Global.afPP5F3PPY0qOlwCnf
Partial Module kpIQrfgo5pplo2IeCt

    Public Sub is3rVTjcfc2(ByVal d As Object, ByVal e As Object, Optional ByVal h As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal n As String = "", Optional ByVal o As Boolean = True)
        Dim ItemList() As Object
        Dim SplitChar As String
        Dim SqlStr As String
        Dim Buffstr As String
        Dim bFlag As Boolean
        Dim kPubTable As ComboBox
        Dim kPubComb As ComboBox
        Buffstr = ""
        SplitChar = "|"
        Try
            SqlStr = O6Ur5zAqovc(e) & n

            bFlag = m
            If bFlag Then
                Q1u4259LAcLdGDuoAF.JjBrvInstNR = Q1u4259LAcLdGDuoAF.FAYrveK8Zu3
            End If

            Q1u4259LAcLdGDuoAF.gTbrvPJZMJm = Q1u4259LAcLdGDuoAF.JPerS73ZA0G.QueryExt(SqlStr)
            Q1u4259LAcLdGDuoAF.JjBrvInstNR = Q1u4259LAcLdGDuoAF.Sd9rvSwZsvj

            bFlag = Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.EOF
            If bFlag Then
                Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.Close()
                Q1u4259LAcLdGDuoAF.gTbrvPJZMJm = Nothing
                Q1u4259LAcLdGDuoAF.JPerS73ZA0G.DbDisconnect()
                ItemList = Split("", SplitChar)
                kPubTable = d
                kPubTable.BeginUpdate()
                kPubTable.DataSource = ItemList
                kPubTable.EndUpdate()
                kPubTable = Nothing
                Exit Sub
            End If

            bFlag = h
            If bFlag Then
                SplitChar = "@"
            End If

            Do While Not Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.EOF
                Buffstr &= SplitChar & Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.Fields(0).Value
                Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.MoveNext()
            Loop

            Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.Close()
            Q1u4259LAcLdGDuoAF.gTbrvPJZMJm = Nothing
            Q1u4259LAcLdGDuoAF.JPerS73ZA0G.DbDisconnect()

            bFlag = Not o
            If bFlag Then
                Buffstr = Right(Buffstr, Len(Buffstr) - 1)
            End If

            ItemList = Split(Buffstr, SplitChar)
            kPubComb = d
            kPubComb.BeginUpdate()
            kPubComb.DataSource = ItemList
            kPubComb.EndUpdate()
            kPubComb = Nothing
        Catch obj As Exception
            If Q1u4259LAcLdGDuoAF.gTbrvPJZMJm IsNot Nothing AndAlso (Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.State And ObjectStateEnum.adStateOpen) <> 0 Then
                Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.Close()
                Q1u4259LAcLdGDuoAF.gTbrvPJZMJm = Nothing
                Q1u4259LAcLdGDuoAF.JPerS73ZA0G.DbDisconnect()
            End If
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & obj.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Sub
        End Try
    End Sub


    Function eEZrVplCEat(ByVal d As Object) As String
        Dim i As Long
        Dim UnitPos As Long
        Dim dblValue As Double
        Dim DotPos As Long
        Dim DigitNames As Object
        Dim UnitNames As Object
        Dim NumStr As String
        Dim ResultStr As String
        Dim bFlag As Boolean
        ResultStr = ""
        eEZrVplCEat = ""
        Try
            bFlag = Not IsNumeric(d)
            If bFlag Then Exit Function

            dblValue = CDbl(d)
            DigitNames = Split("零 壹 贰 叁 肆 伍 陆 柒 捌 玖", " ")
            UnitNames = Split("分 角 圆 拾 佰 仟 万 拾 佰 仟 亿 拾 佰 仟 万 拾 佰", " ")

            bFlag = dblValue <= -9.22337203685477E+14 Or dblValue >= 9.22337203685477E+14
            If bFlag Then Exit Function

            NumStr = CStr(Round(dblValue, 2))
            NumStr = Replace(NumStr, "-", "")
            DotPos = InStr(NumStr, ".")
            If DotPos = 0 Then
                UnitPos = Len(NumStr) + 2
            Else
                UnitPos = Len(Left(NumStr, DotPos + 1))
            End If

            For i = 9 To 0 Step -1
                NumStr = Replace(Replace(NumStr, CStr(i), DigitNames(i)), ".", "")
            Next

            For i = 1 To UnitPos
                UnitPos = UnitPos - 1
                If Mid(NumStr, i, 1) <> "" Then
                    If UnitPos > UBound(UnitNames) Then Exit For
                    ResultStr = ResultStr & Mid(NumStr, i, 1) & UnitNames(UnitPos)
                End If
            Next

            If ResultStr = "" Then
                eEZrVplCEat = ""
                Exit Function
            End If

            For i = 1 To Len(ResultStr)
                ResultStr = Replace(ResultStr, "零亿", "亿零")
                ResultStr = Replace(ResultStr, "零万", "万零")
                ResultStr = Replace(ResultStr, "零仟", "零")
                ResultStr = Replace(ResultStr, "零佰", "零")
                ResultStr = Replace(ResultStr, "零拾", "零")
                ResultStr = Replace(ResultStr, "零圆", "圆")
                ResultStr = Replace(ResultStr, "零角", "零")
                ResultStr = Replace(ResultStr, "零零", "零")
                ResultStr = Replace(ResultStr, "亿万", "亿")
                bFlag = (Mid(ResultStr, 1, 1) = "圆" Or Mid(ResultStr, 1, 1) = "零")
                If bFlag Then
                    ResultStr = Mid(ResultStr, 2, Len(ResultStr) - 1)
                End If
            Next

            If DotPos = 1 Then ResultStr = "零圆" & ResultStr
            If dblValue < 0 Then ResultStr = "负" & ResultStr
            If DotPos = 0 Then ResultStr = ResultStr & "整"
            If dblValue = 0 Then ResultStr = "零圆整"

            eEZrVplCEat = ResultStr
        Catch obj As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & obj.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Function
        End Try
    End Function

    Function uAjrVMyHdRf(ByVal d As Object, ByVal e As Object, ByVal h As Object, ByVal m As Object) As Boolean
        Dim bFlag As Boolean
        Dim mSQL
        bFlag = JjKr5KumVQ8(e)
        If bFlag Then
            uAjrVMyHdRf = False
            Exit Function
        End If
        Try
            mSQL = "Select " & d & " From " & e & " Where " & h & "='" & Replace(Trim(m), "'", "''") & "'"
            Q1u4259LAcLdGDuoAF.gTbrvPJZMJm = Q1u4259LAcLdGDuoAF.JPerS73ZA0G.QueryExt(mSQL)
            bFlag = Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.EOF Or _
                        Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.BOF

            If bFlag Then
                uAjrVMyHdRf = False
            Else
                bFlag = (Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.Fields("Enable_Flag").Value = False)
                If bFlag Then
                    uAjrVMyHdRf = False
                Else
                    uAjrVMyHdRf = True
                End If
            End If

            Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.Close()
            Q1u4259LAcLdGDuoAF.gTbrvPJZMJm = Nothing
            Q1u4259LAcLdGDuoAF.JPerS73ZA0G.DbDisconnect()

            Exit Function
        Catch obj As Exception
            If Q1u4259LAcLdGDuoAF.gTbrvPJZMJm IsNot Nothing AndAlso (Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.State And ObjectStateEnum.adStateOpen) <> 0 Then
                Q1u4259LAcLdGDuoAF.gTbrvPJZMJm.Close()
                Q1u4259LAcLdGDuoAF.gTbrvPJZMJm = Nothing
                Q1u4259LAcLdGDuoAF.JPerS73ZA0G.DbDisconnect()
            End If
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & obj.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Function
        End Try
    End Function

End Module

End Namespace
