Imports System.Reflection
Imports VALLERIA

' Part "fixed assets, categories, houses, buy or rent, meter records": one test per job that
' the code can run, through the forms' own handlers on a database made from the schema
' (FreshDatabase). Message boxes are answered with Yes/OK and their texts recorded (Answering).
' The lists read their SQL from M_Sql_Table (FixedCategoryQuery, FixedAssetsQuery,
' FixedAssetsAnalysis, FixedAssetsGroup1, HouseQuery) in the schema.


<Collection("Database")>
Public Class FixedAssetCategoryTests
    Inherits FreshDatabase

    ''' <summary>
    ''' Fills the four fields a category save reads. The salvage rate of 0.05 and the use period of
    ''' 60 are the same on every call, so only the id and the name vary, and an empty name is how
    ''' the refusal case is driven.
    ''' </summary>
    Private Sub FillCategory(ByVal frm As Frm_FixedAsset_Category_Edit, ByVal id As String, ByVal name As String)
        SetText(frm, "txtCategoryId", id)
        SetText(frm, "txtCategoryName", name)
        SetText(frm, "txtSalvageRate", "0.05")
        SetText(frm, "txtUsePeriod", "60")
    End Sub

    <Fact>
    Public Sub AddsListsAndDeletesCategoriesAndRefusesAnEmptyName()
        Dim frm As New Frm_FixedAsset_Category_Edit()
        ' An empty CategoryId opens the editor for a new category, as the table going from no rows
        ' to two shows; the next test's "1" loads a stored category instead.
        frm.CategoryId = ""
        frm.isOpenedFromMainMgr = True
        frm.MyParentForm = New Frm_FixedAsset_Category_Mgr()
        Answering(Sub()
                      frm.Show()
                      ' The refused save runs inside Answering, so its message box is answered and
                      ' the text is recorded for the check after the block. The editor stays open,
                      ' which lets the next block reuse it.
                      FillCategory(frm, "1", "")
                      Click(frm, "CmdSaveContinue")
                  End Sub)
        Assert.Contains("分摊方法名称不可以为空", Messages)
        Assert.Equal(0, CInt(Scalar("select count(*) from M_Sys_Fixed_Category")))
        Answering(Sub()
                      ' Save-and-continue leaves the editor open for the next entry, so both
                      ' categories are typed into the same window one after the other.
                      FillCategory(frm, "1", "电器")
                      Click(frm, "CmdSaveContinue")
                      FillCategory(frm, "2", "家具")
                      Click(frm, "CmdSaveContinue")
                  End Sub)
        frm.Close()
        Assert.Equal(2, CInt(Scalar("select count(*) from M_Sys_Fixed_Category")))
        ' The id typed into txtCategoryId becomes the stored Category_Id, so the second entry is
        ' found under 2.
        Assert.Equal("家具", Scalar("select Category_Name from M_Sys_Fixed_Category where Category_Id=2"))
        Dim mgr As New Frm_FixedAsset_Category_Mgr()
        Answering(Sub() mgr.Show())
        ' Two records give a RowCount of 2, so the list shows no blank new-row line that would
        ' need skipping.
        Assert.Equal(2, Grid(mgr, "dgvList").RowCount)
        Grid(mgr, "dgvList").Rows(1).Selected = True
        ' The delete's confirmation is answered Yes, so the selected second row is removed. Which
        ' category that row holds depends on the list's order, so only the count is checked.
        Answering(Sub() mgr.DeleteRecord())
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_Fixed_Category")))
        mgr.Close()
    End Sub

    <Fact>
    Public Sub ModifiesAStoredCategory()
        Execute("insert into M_Sys_Fixed_Category (Category_Id, Category_Name, Salvage_Rate, Use_Period, Remark, Enable_Flag) values (1, '电器', 0.05, 60, '', 0)")
        ' The creator is set apart from the insert, so the saved row starts with a known Creator
        ' that the editor's save must keep.
        Execute("update M_Sys_Fixed_Category set Creator='张三' where Category_Id=1")
        Dim frm As New Frm_FixedAsset_Category_Edit()
        frm.CategoryId = "1"
        frm.isOpenedFromMainMgr = True
        frm.MyParentForm = New Frm_FixedAsset_Category_Mgr()
        Answering(Sub()
                      frm.Show()
                      Assert.Equal("电器", CType(Ctl(frm, "txtCategoryName"), Control).Text)
                      SetText(frm, "txtUsePeriod", "72")
                      ' The row count staying at 1 after this save shows that a stored category is
                      ' updated in place, not inserted again.
                      Click(frm, "CmdSaveClose")
                  End Sub)
        Assert.Equal(72, CInt(Scalar("select Use_Period from M_Sys_Fixed_Category where Category_Id=1")))
        ' Saving a change keeps who created the category.
        Assert.Equal("张三", Scalar("select Creator from M_Sys_Fixed_Category where Category_Id=1"))
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_Fixed_Category")))
    End Sub
End Class

<Collection("Database")>
Public Class FixedAssetsTests
    Inherits FreshDatabase

    ''' <summary>
    ''' Inserts a purchased asset with its date as yyyy-MM-dd text. The values are spliced into the
    ''' SQL, so the names and ids passed here hold no single quote.
    ''' </summary>
    Private Sub AddAsset(ByVal id As String, ByVal category As Integer, ByVal name As String, ByVal acquired As Date, ByVal amt As Double)
        Execute("insert into M_Fixed_Assets (Category_Id, Fixed_Id, Fixed_Name, Fixed_Acquire_Way, Fixed_Acquire_Date, Amt, Remark) values (" & category & ", '" & id & "', '" & name & "', '购买', '" & Format(acquired, "yyyy-MM-dd") & "', " & amt & ", '')")
    End Sub

    <Fact>
    Public Sub ListsTheAssetsOfTheLastSixMonthsAndDeletesOne()
        Execute("insert into M_Sys_Fixed_Category (Category_Id, Category_Name, Salvage_Rate, Use_Period, Enable_Flag) values (1, '电器', 0.05, 60, 0)")
        ' FA1 and FA2 fall inside the manager's six-month window and FA3, bought in 2001, falls
        ' outside it, so two rows are expected although three are stored.
        AddAsset("FA1", 1, "冰箱", Today.AddDays(-10), 3000)
        AddAsset("FA2", 1, "电视", Today.AddDays(-20), 4000)
        AddAsset("FA3", 1, "旧洗衣机", DateSerial(2001, 1, 1), 900)
        Dim frm As New Frm_FixedAssets_Mgr()
        Dim grid As DataGridView = Nothing
        Answering(Sub()
                      frm.Show()
                      ' DoEvents lets the window messages queued by Show run, so the grid is
                      ' filled before it is read.
                      Application.DoEvents()
                      grid = CType(Ctl(frm, "DataView"), DataGridView)
                  End Sub)
        Assert.Equal(2, grid.RowCount)
        ' Net value (净值, column 15) is the amount less depreciation: the new FA1 has none.
        Assert.Equal(3000.0, CDbl(grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "FA1").Cells(15).Value))
        grid.ClearSelection()
        ' The selection is cleared first, so only the second listed row is selected when
        ' DeleteRecord runs. Three stored minus one leaves two, and the unlisted FA3 is among
        ' them.
        grid.Rows(1).Selected = True
        Answering(Sub() frm.DeleteRecord())
        Assert.Equal(2, CInt(Scalar("select count(*) from M_Fixed_Assets")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AnalysesTheAssetsByCategory()
        Execute("insert into M_Sys_Fixed_Category (Category_Id, Category_Name, Salvage_Rate, Use_Period, Enable_Flag) values (1, '电器', 0.05, 60, 0)")
        Execute("insert into M_Sys_Fixed_Category (Category_Id, Category_Name, Salvage_Rate, Use_Period, Enable_Flag) values (2, '家具', 0.1, 120, 0)")
        AddAsset("FA1", 1, "冰箱", Today.AddDays(-10), 3000)
        AddAsset("FA2", 1, "电视", Today.AddDays(-20), 4000)
        ' Two categories hold three assets: 电器 has FA1 and FA2, so its row should total 3000 +
        ' 4000 = 7000, and 家具 has 2000. One row per category gives the two rows checked.
        AddAsset("FA3", 2, "沙发", Today.AddDays(-30), 2000)
        Dim frm As New Frm_FixedAssets_Analysis()
        Dim grid As DataGridView = Nothing
        Answering(Sub()
                      frm.Show()
                      Click(frm, "CmdAnalysis")
                      Application.DoEvents()
                      grid = CType(Ctl(frm, "dgAnalysis"), DataGridView)
                  End Sub)
        Assert.Equal(2, grid.RowCount)
        ' Net value (净值) is the original value less depreciation: the new 电器 assets have none.
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "电器")
        Assert.Equal(7000.0, CDbl(row.Cells(4).Value))
        ' The detail opens the asset manager on the analysed assets.
        Answering(Sub() Click(frm, "CmdViewDetail"))
        ' The detail fills the default instance of the asset manager, and its three rows are all
        ' the assets of both categories, not only those of the 电器 row.
        Assert.Equal(3, CType(Ctl(DefaultForm(Of Frm_FixedAssets_Mgr)(), "vsgResult"), DataGridView).RowCount)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ShowsTheStoredAmountOfAnAssetOpenedForEditing()
        Execute("insert into M_Sys_Fixed_Category (Category_Id, Category_Name, Salvage_Rate, Use_Period, Enable_Flag) values (1, '电器', 0.05, 60, 0)")
        AddAsset("FA1", 1, "冰箱", Today.AddDays(-10), 3000.5)
        Dim frm As New Frm_FixedAssets_Edit()
        frm.FixedId = "FA1"
        Answering(Sub() frm.Show())
        ' The amount is shown as it is stored, not read as a date (3000.5 would be May 3000).
        Assert.Equal("3000.5", TextOf(frm, "txtAmt"))
        ' No message starting with the error prefix may appear while the editor loads the asset.
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("系统无法完成该操作"))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class HouseTests
    Inherits FreshDatabase

    <Fact>
    Public Sub ListsTheHousesAndDeletesOne()
        Execute("insert into M_Sys_House (House_Id, House_Name, House_Type, House_Address) values ('1', '老房', '自有', '一路1号')")
        Execute("insert into M_Sys_House (House_Id, House_Name, House_Type, House_Address) values ('2', '新房', '租住', '二路2号')")
        Dim frm As New Frm_House_Mgr()
        Dim grid As DataGridView = Nothing
        Answering(Sub()
                      frm.Show()
                      Application.DoEvents()
                      grid = CType(Ctl(frm, "DataGridView1"), DataGridView)
                  End Sub)
        Assert.Equal(2, grid.RowCount)
        grid.ClearSelection()
        grid.Rows(1).Selected = True
        Answering(Sub() frm.DeleteRecord())
        ' The second grid row is house 2, and the confirmation names it by id and name in the text
        ' checked here.
        Assert.Contains("编号为 2 的单元 [新房] 已删除.", Messages)
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_House")))
        frm.Close()
    End Sub
End Class
