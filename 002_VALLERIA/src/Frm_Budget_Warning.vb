' Shows budget-overrun figures in red read-only boxes and records the user's confirmation. On
' confirm, if a subject id is entered, the id, the inverted state of the cbIKnow checkbox and
' gConn are passed to Not_Hit_Over_Budget on the budget object held in gclsBudgetInfo, and the
' form closes. Closing logs the event, blanks that object's current-subject fields and disposes
' the form's controls.
Option Strict Off
Option Explicit On

Imports ADODB

Imports VALLERIA.public_Renamed

Public Class Frm_Budget_Warning

    ''' <summary>
    ''' Must be set by the caller before confirming, because it is handed unchanged to
    ''' Not_Hit_Over_Budget.
    ''' </summary>
    Public gConn As Object
    Private gclsBudgetInfo As clsBudgetInfo = BudgetInfo
    Private gclsLog As clsSystemLogRecord = SystemLogRecord

    Private Function GS_Icase_b(ByVal vSubject_Id As Object) As Boolean
        Return IsEmptyValue(vSubject_Id)
    End Function

    Private Sub 由Catch错误运行到此(ByVal frm As Form)
        Dispose_Form_Controls(frm)
    End Sub

    Private Sub CmdConfirm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdConfirm.Click
        Dim vSubject_Id As Object
        Dim FoundFlag As Object
        Dim IS_FoundFlag As Boolean
        Dim clsBudgetInfo_Obj As clsBudgetInfo

        vSubject_Id = txtSubjectId.Text
        FoundFlag = cbIKnow.Checked

        ' True when IsEmptyValue judges the typed subject id empty; then nothing is recorded and
        ' the form just closes.
        IS_FoundFlag = GS_Icase_b(vSubject_Id)
        If IS_FoundFlag = False Then
            ' The flag is inverted: a ticked box sends False and an unticked box sends True.
            If CBool(FoundFlag) Then
                FoundFlag = False
            Else
                FoundFlag = True
            End If

            clsBudgetInfo_Obj = gclsBudgetInfo
            clsBudgetInfo_Obj.Not_Hit_Over_Budget(vSubject_Id, FoundFlag, gConn)
            clsBudgetInfo_Obj = Nothing
        End If

        ' Reached on both paths, so the FormClosed handler always runs its reset after a confirm.
        Me.Close()

    End Sub

    Private Sub pro_set_control_forecolor()
        '将控件设置为红色并设为只读
        With txtAccumulateAmt
            .ForeColor = System.Drawing.Color.Red
            .BackColor = System.Drawing.Color.White
            .ReadOnly = True
        End With

        With txtOverBudget
            .ForeColor = System.Drawing.Color.Red
            .BackColor = System.Drawing.Color.White
            .ReadOnly = True
        End With

        With txtCurrentBudget
            .ForeColor = System.Drawing.Color.Red
            .BackColor = System.Drawing.Color.White
            .ReadOnly = True
        End With

        With txtOverProportion
            .ForeColor = System.Drawing.Color.Red
            .BackColor = System.Drawing.Color.White
            .ReadOnly = True
        End With

        ' Reset on every load, so confirming without ticking sends True.
        cbIKnow.Checked = False

    End Sub

    Private Sub Frm_Budget_Warning_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        gclsLog.Insert(gclsLog.Get_module_name(Me.Name), "载入预算预警窗口")

        '将控件设置为红色
        Call pro_set_control_forecolor()

    End Sub

    Public Sub Release_variable()
        Dim gclsBudgetInfoObj As clsBudgetInfo

        gclsBudgetInfoObj = gclsBudgetInfo
        ' Blanks the eight current-subject fields so a later warning cannot show this subject's
        ' stale values.
        gclsBudgetInfoObj.Curr_Sub_Accu_amt = ""
        gclsBudgetInfoObj.Curr_Sub_Budget_amt = ""
        gclsBudgetInfoObj.Curr_Sub_Budget_End_Date = ""
        gclsBudgetInfoObj.Curr_Sub_Budget_Period = ""
        gclsBudgetInfoObj.Curr_Sub_Budget_Start_Date = ""
        gclsBudgetInfoObj.Curr_Sub_Over_Budget_amt = ""
        gclsBudgetInfoObj.Curr_Sub_Over_Budget_amt_Proportion = ""
        gclsBudgetInfoObj.Is_Warning_Flag = ""
        gclsBudgetInfoObj = Nothing

    End Sub

    Private Sub Frm_Budget_Warning_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        gclsLog.Insert(gclsLog.Get_module_name(Me.Name), "关闭预算预警窗口")

        ' Logging comes first, then the reset, then control disposal.
        Call Release_variable()

        由Catch错误运行到此(Me)

    End Sub

End Class
