Imports System.Reflection
Imports System.Drawing
Imports VALLERIA

' Part "photo album and the full-screen photo screens": the album, the full-screen
' photo show, the roses, and the photo board's big-photo views (the board itself is behind the
' licence gate), on photos the tests make themselves. The folder dialog is answered by choosing
' the folder set as its SelectedPath (or cancelled); message boxes are answered with Yes/OK.

Friend Module PhotoPartForms
    ' A folder with the given number of photos (200x150 JPEG files) and a text file.
    Public Function PhotoFolder16(ByVal count As Integer) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "photos-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim colors() As Color = {Color.Red, Color.Green, Color.Blue, Color.Yellow}
        For i As Integer = 1 To count
            Using bmp As New Bitmap(200, 150)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(colors((i - 1) Mod colors.Length))
                End Using
                bmp.Save(IO.Path.Combine(folder, "p" & i & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        IO.File.WriteAllText(IO.Path.Combine(folder, "readme.txt"), "")
        Return folder
    End Function

    ' Shows a form that may close itself while it loads (Mono then throws from Show, as the form is
    ' already disposed).
    Public Sub ShowClosing16(ByVal frm As Form)
        Try
            frm.Show()
        Catch ex As ObjectDisposedException When frm.IsDisposed
        End Try
    End Sub

    ' The open windows whose name starts with the given text.
    Public Function OpenNamed16(ByVal prefix As String) As List(Of Form)
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Name.StartsWith(prefix)).ToList()
    End Function
End Module

Public MustInherit Class PhotoScreenTest
    Inherits FreshDatabase

    ' Runs the action, answering message boxes (Yes/OK, texts recorded) and the folder dialog: OK
    ' while okCount lasts (the dialog returns its SelectedPath), Cancel after that. The box titled
    ' noToTitle gets its last button (No): Mono's Yes/No boxes give their buttons no Yes/No result.
    Protected Sub AnsweringFolder(ByVal okCount As Integer, ByVal action As Action, Optional ByVal noToTitle As String = Nothing)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        Dim buttons As List(Of Button) = AllButtons(f)
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                            Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                                            Dim ok As Button = buttons.FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.DialogResult = DialogResult.Yes)
                                            If f.Text = noToTitle Then
                                                buttons.Last().PerformClick()
                                            ElseIf ok IsNot Nothing Then
                                                ok.PerformClick()
                                            Else
                                                f.Close()
                                            End If
                                        ElseIf f.Modal AndAlso AllControls(f).OfType(Of TreeView)().Any() Then
                                            Dim wanted As DialogResult = If(okCount > 0, DialogResult.OK, DialogResult.Cancel)
                                            okCount -= 1
                                            Dim b As Button = buttons.FirstOrDefault(Function(x) x.DialogResult = wanted)
                                            If b IsNot Nothing Then b.PerformClick() Else f.DialogResult = wanted
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Try
            action()
        Finally
            answer.Stop()
            answer.Dispose()
        End Try
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Dim found As New List(Of Control)
        For Each c As Control In parent.Controls
            found.Add(c)
            found.AddRange(AllControls(c))
        Next
        Return found
    End Function

    Private Shared Function AllButtons(ByVal f As Form) As List(Of Button)
        Return AllControls(f).OfType(Of Button)().ToList()
    End Function

    Protected Shared Sub ChooseFolder(ByVal frm As Form, ByVal folder As String)
        CType(Ctl(frm, "fbdBackup"), FolderBrowserDialog).SelectedPath = folder
    End Sub
End Class

<Collection("Database")>
Public Class ScreenAlbumTests
    Inherits PhotoScreenTest

    <Fact>
    Public Sub ShowsThePhotosOfAFolderHidesAndRestoresThem()
        Dim folder As String = PhotoFolder16(3)
        Dim frm As New Frm_ScreenAlbumManagement()
        ChooseFolder(frm, folder)
        AnsweringFolder(1, Sub() frm.Show())
        Assert.Contains("共找到4张照片，" & vbCrLf & "是否将其中3张加入电子相册?", Messages)
        For i As Integer = 1 To 3
            Dim slot As Control = frm.Controls.Find("img_photo_parent_" & i, True)(0)
            Assert.True(slot.Visible)
            Assert.Equal("第" & i & "张照片", frm.Controls.Find("img_photo_label_" & i, True)(0).Text)
            Assert.Equal(200, frm.Controls.Find("img_photo_panel_" & i, True)(0).BackgroundImage.Width)
        Next
        Assert.Equal("第1页/共1页", TextOf(frm, "lbl_CurrPhotoNum"))
        ' Hiding all photos keeps the window (its page buttons still show); the restore hotkey's
        ' routine shows them again.
        Answering(Sub()
                      Click(frm, "cmCloseAllPhoto")
                      Assert.False(frm.Controls.Find("img_photo_parent_2", True)(0).Visible)
                      Assert.True(frm.Visible)
                      frm.restoreAllHidePanel()
                      Assert.True(frm.Controls.Find("img_photo_parent_2", True)(0).Visible)
                      Click(frm, "cmClose")
                  End Sub)
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub RefusesAFolderWithoutPhotos()
        Dim folder As String = PhotoFolder16(0)
        Dim frm As New Frm_ScreenAlbumManagement()
        ChooseFolder(frm, folder)
        AnsweringFolder(1, Sub() ShowClosing16(frm))
        Assert.Contains("没有有效的照片可以导入;", Messages)
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub AnsweringNoToSettingAFolderKeepsTheStoredOne()
        Execute("INSERT INTO PersonExamount VALUES ('临时照片位置', '" & PhotoFolder16(3) & "')")
        Dim frm As New Frm_ScreenAlbumManagement()
        ' No keeps the stored folder; a folder dialog would be cancelled and close the album.
        AnsweringFolder(0, Sub() ShowClosing16(frm), "设定临时照片目录")
        Assert.True(frm.Controls.Find("img_photo_parent_3", True)(0).Visible)
    End Sub
End Class

<Collection("Database")>
Public Class ScreenFillPhotosTests
    Inherits PhotoScreenTest

    <Fact>
    Public Sub ScattersThePhotosAndShowsOneBig()
        Dim folder As String = PhotoFolder16(2)
        Dim frm As New Frm_ScreenFillPhotos()
        ChooseFolder(frm, folder)
        AnsweringFolder(1, Sub() frm.Show())
        Dim panels As List(Of Panel) = frm.Controls.OfType(Of Panel)().Where(Function(p) p.Name.StartsWith("mPhotoshow")).ToList()
        Assert.Equal(2, panels.Count)
        Assert.All(panels, Sub(p) Assert.Equal(200, p.BackgroundImage.Width))
        ' A photo touched with the mouse is the one the menu shows big and closes.
        Dim picture As Control = panels(0).Controls(0)
        Run(frm, "movePanel_MouseUp", picture, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Answering(Sub() Click(frm, "cmDisplayBigImage"))
        Dim big As Frm_ScreenPhotoShowBigImage = DefaultForm(Of Frm_ScreenPhotoShowBigImage)()
        Assert.True(big.Visible)
        Assert.Same(panels(0).BackgroundImage, CType(Ctl(big, "myPictureBox"), PictureBox).Image)
        Assert.Equal("100%", TextOf(big, "lblBiLiText"))
        Answering(Sub()
                      Click(big, "cmSuoFang_5")
                      Assert.Equal("200%", TextOf(big, "lblBiLiText"))
                      Assert.Equal(400, CType(Ctl(big, "myPanel"), Panel).Width)
                      Click(big, "cmClose")
                      Click(frm, "cmCloseCurrPhoto")
                      Assert.False(panels(0).Visible)
                      frm.restoreAllHidePanel()
                      Assert.True(panels(0).Visible)
                      Click(frm, "cmClose")
                  End Sub)
        Assert.True(frm.IsDisposed)
    End Sub
End Class

<Collection("Database")>
Public Class ScreenRoseTests
    Inherits PhotoScreenTest

    <Fact>
    Public Sub ShowsTheChosenNumberOfRoses()
        Dim frm As New Frm_ScreenRoseFlowerNumSelected()
        Answering(Sub()
                      frm.Show()
                      CType(Ctl(frm, "nudRoseNum"), NumericUpDown).Value = 5
                      Click(frm, "CmdConfirm")
                  End Sub)
        Assert.True(frm.IsDisposed)
        Dim roses As List(Of Form) = OpenNamed16("Frm_ScreenAllRose")
        Assert.Equal(5, roses.Count)
        Assert.True(DefaultForm(Of Frm_Main)().isOpenScreenAllRoseForm)
        For Each rose As Form In roses
            rose.Close()
        Next
    End Sub
End Class

<Collection("Database")>
Public Class ScreenPhotoBoardTests
    Inherits PhotoScreenTest

    <Fact>
    Public Sub BoardKeepsItsGateAndItsBigPhotoViewsShowAPhoto()
        Dim board As New Frm_ScreenPhotoBoardTree()
        Answering(Sub() ShowClosing16(board))
        Assert.Contains("软件尚未注册，无法使用该功能！", Messages)
        Assert.True(board.IsDisposed)

        ' Behind the gate: a photo of the board shown in the floating view, then big.
        Dim photo As New Bitmap(200, 150)
        Dim owner As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(300, 200)}
        owner.Show()
        Dim view As Frm_ScreenPhotoBoardTreeDisplayBigPhoto = DefaultForm(Of Frm_ScreenPhotoBoardTreeDisplayBigPhoto)()
        view.myPhotoImg = photo
        view.posX = 50
        view.posY = 40
        view.myParentForm = owner
        Answering(Sub() view.Show())
        Assert.Same(photo, CType(Ctl(view, "myPanel"), Panel).BackgroundImage)
        Assert.Equal(New Point(50 + 300 - view.Width - 10, 40 + 200), view.Location)
        Answering(Sub() Click(view, "cmDisplayBigImage"))
        Dim big As Frm_ScreenPhotoShowBigImage = DefaultForm(Of Frm_ScreenPhotoShowBigImage)()
        Assert.True(big.Visible)
        Assert.Same(photo, CType(Ctl(big, "myPictureBox"), PictureBox).Image)
        Click(big, "cmClose")
        Click(view, "cmClose")
        owner.Close()
        Assert.Empty(Messages.Skip(1))
    End Sub
End Class
