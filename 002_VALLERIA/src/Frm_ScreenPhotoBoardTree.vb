' Loads the picture sets for this form's animations from the project's embedded resources into
' Shared Bitmap arrays. Because the arrays are Shared, they belong to the class rather than to one
' form, so every instance of the form sees the same images. Until ImplAnimal runs, each slot holds
' Nothing. Each array's declared upper bound equals the highest index ImplAnimal assigns, so every
' slot gets filled.
Imports System.Data.SqlClient

Partial Public Class Frm_ScreenPhotoBoardTree
    Inherits System.Windows.Forms.Form

    '添加一个static的list，用于记录打开窗体的引用地址    
    Private Shared isOpen As New List(Of WeakReference)
#Region "tip picture动画 背景"
    '背景图
    Private Shared photoBoardImage(25) As Bitmap

#End Region
    ''' <summary>
    ''' Eight slots, indexes 0 to 7, because a VB array declaration gives the upper bound, not the
    ''' count. ImplAnimal puts photo-board pictures in the first four and animal pictures in the
    ''' last four.
    ''' </summary>
    Private Shared photoBoard(7) As Bitmap
#Region "Animal"
    '动物卡通
    Private Shared ImageAnimal(2) As Bitmap
    '蝴蝶动画
    Private Shared ImgHudie(4) As Bitmap
#End Region
#Region "小摄像头偶发动画"
    ''' <summary>
    ''' Shared, so a value set through one form instance is seen by every instance.
    ''' </summary>
    Private Shared isShowPreView As Boolean = False
    '桃心
    Private Shared ImgHeart(2) As Bitmap
#End Region

    ''' <summary>
    ''' Fills every slot of the five Shared arrays. Calling it again replaces the stored bitmaps for
    ''' all instances, not only this one.
    ''' </summary>
    Private Sub ImplAnimal()
        ImageAnimal(0) = My.Resources.Animal_59
        ImageAnimal(1) = My.Resources.Animal_63
        ImageAnimal(2) = My.Resources.Animal_02
        '---------------------------------------------------------------
        photoBoard(0) = My.Resources.PhotoBoard_02
        photoBoard(1) = My.Resources.PhotoBoard_11
        photoBoard(2) = My.Resources.PhotoBoard_08
        photoBoard(3) = My.Resources.PhotoBoard_05
        photoBoard(4) = My.Resources.Animal_32
        photoBoard(5) = My.Resources.Animal_23
        photoBoard(6) = My.Resources.Animal_76
        photoBoard(7) = My.Resources.Animal_75
        '---------------------------------------------------------------
        photoBoardImage(0) = My.Resources.XiaoShiJian_01
        ' The resources run in order, so index n holds resource number n+1; for example, index 25
        ' holds XiaoShiJian_26.
        photoBoardImage(1) = My.Resources.XiaoShiJian_02
        photoBoardImage(2) = My.Resources.XiaoShiJian_03
        photoBoardImage(3) = My.Resources.XiaoShiJian_04
        photoBoardImage(4) = My.Resources.XiaoShiJian_05
        photoBoardImage(5) = My.Resources.XiaoShiJian_06
        photoBoardImage(6) = My.Resources.XiaoShiJian_07
        photoBoardImage(7) = My.Resources.XiaoShiJian_08
        photoBoardImage(8) = My.Resources.XiaoShiJian_09
        photoBoardImage(9) = My.Resources.XiaoShiJian_10
        photoBoardImage(10) = My.Resources.XiaoShiJian_11
        photoBoardImage(11) = My.Resources.XiaoShiJian_12
        photoBoardImage(12) = My.Resources.XiaoShiJian_13
        photoBoardImage(13) = My.Resources.XiaoShiJian_14
        photoBoardImage(14) = My.Resources.XiaoShiJian_15
        photoBoardImage(15) = My.Resources.XiaoShiJian_16
        photoBoardImage(16) = My.Resources.XiaoShiJian_17
        photoBoardImage(17) = My.Resources.XiaoShiJian_18
        photoBoardImage(18) = My.Resources.XiaoShiJian_19
        photoBoardImage(19) = My.Resources.XiaoShiJian_20
        photoBoardImage(20) = My.Resources.XiaoShiJian_21
        photoBoardImage(21) = My.Resources.XiaoShiJian_22
        photoBoardImage(22) = My.Resources.XiaoShiJian_23
        photoBoardImage(23) = My.Resources.XiaoShiJian_24
        photoBoardImage(24) = My.Resources.XiaoShiJian_25
        photoBoardImage(25) = My.Resources.XiaoShiJian_26

        '蝴蝶动画
        ImgHudie(0) = My.Resources.Animal_23
        ' Slot 0 reuses Animal_23, the same resource stored in photoBoard(5). The set mixes Animal
        ' resources with one Hudie resource at index 3.
        ImgHudie(1) = My.Resources.Animal_55
        ImgHudie(2) = My.Resources.Animal_42
        ImgHudie(3) = My.Resources.Hudie_07
        ImgHudie(4) = My.Resources.Animal_52
        '-------------------------------------------------
        ImgHeart(0) = My.Resources.HeartImage_01
        ImgHeart(1) = My.Resources.HeartImage_02
        ImgHeart(2) = My.Resources.HeartImage_03
    End Sub

End Class
