Imports System.Reflection
Imports VALLERIA

' Part "budgets, income and payout plans, forecast and finance state": one test per job, through the
' forms' own handlers and methods on a database made from the schema (FreshDatabase). Message boxes
' are answered with Yes/OK and their texts recorded (Answering).

Friend Module BudgetPlanPartForms
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ' A control or field of a form, by the name its code uses.
    Public Function Ctl11(ByVal frm As Object, ByVal name As String) As Object
        Dim p As PropertyInfo = frm.GetType().GetProperty(name, Flags)
        If p IsNot Nothing Then Return p.GetValue(frm, Nothing)
        Return frm.GetType().GetField(name, Flags).GetValue(frm)
    End Function

    Public Sub Set11(ByVal frm As Object, ByVal name As String, ByVal text As String)
        CType(Ctl11(frm, name), Control).Text = text
    End Sub

    Public Sub Click11(ByVal frm As Object, ByVal name As String)
        Dim c As Object = Ctl11(frm, name)
        If TypeOf c Is ToolStripItem Then CType(c, ToolStripItem).PerformClick() Else CType(c, Button).PerformClick()
    End Sub

    Public Function Call11(ByVal frm As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return frm.GetType().GetMethod(name, Flags).Invoke(frm, args)
    End Function
End Module

<Collection("Database")>
Public Class BudgetTests
    Inherits FreshDatabase

    Private Sub AddMembersAndSubjects()
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Enable_Flag) values ('1', '张三', 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Enable_Flag) values ('ZC01', '伙食', 'ZC', 'ZC', 1)")
        cV0f4diHATHKN6iuuF.GlobalDefinitions.LoginName = "admin"
    End Sub

    <Fact>
    Public Sub Debug1()
        AddMembersAndSubjects()
        Console.WriteLine("L01=[" & cV0f4diHATHKN6iuuF.GlobalDefinitions.DatabaseLink.GetInfo("L01", "P01", "P02", "ZC") & "]")
        Console.WriteLine("L01b=[" & CStr(Scalar("select P02 from L01 where P01='ZC'")) & "]")
    End Sub

    <Fact>
    Public Sub AddsTwoBudgets()
        AddMembersAndSubjects()
        Dim frm As New Frm_Finance_Budget_Edit()
        frm.BudgetId = ""
        Answering(Sub()
                      frm.Show()
                      Set11(frm, "txt_Hidden", "ZC")
                      Set11(frm, "txt_Field1", "支出")
                      Set11(frm, "txt_预算编号", "1000")
                      CType(Ctl11(frm, "cbo_科室名称"), ComboBox).Text = "张三"
                      Click11(frm, "btn_保存")
                  End Sub)
        frm.Close()
        Console.WriteLine(String.Join(" / ", Messages))
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Budget_Info")))
    End Sub
End Class
