Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "変数定義"

    Friend WithEvents _fileMenuCopyItem As System.Windows.Forms.ToolStripMenuItem

    '壁紙の画像

#Region "表示用データ構造定義"

    Private Structure DetailLine
        Dim Sequence As Integer
        Dim Quantity As Integer
        Dim Code As String
        Dim Title As String
        Dim Name As String
        Dim Address As String
        Dim Phone As String
        Dim Remarks As String
        Dim Total As Integer
    End Structure

#End Region

#End Region

#Region "バージョン情報メニュー"
    Private Sub OpenHomepage(ByVal sender As Object, ByVal e As System.EventArgs) Handles HomePageMenuItem.Click
        ' Mono starts no browser for a bare URL (it throws), so on Unix the desktop's opener,
        ' xdg-open, is asked to open it.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", "http://www.homepage.example/")
        Else
            System.Diagnostics.Process.Start("http://www.homepage.example/")
        End If
    End Sub
#End Region

#Region "ウィンドウ操作"

    ''' <summary>
    ''' 親フォームの初期設定
    ''' 壁紙を追加する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub InitializeMdiClient(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' MDIコンテナにする
        Me.IsMdiContainer = True
        ' MdiClientを取得する
        Dim mdi As MdiClient = FindMdiClient(Me)
        ' MdiClientの再描画のためのイベントハンドラを追加する
        AddHandler mdi.Paint, AddressOf PaintBackdrop
        ' MdiClientのサイズが変更された時のイベントハンドラを追加する
        AddHandler mdi.Resize, AddressOf RefreshOnResize

    End Sub

    ''' <summary>
    ''' MdiClientの再描画のためのイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PaintBackdrop(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim mdi As MdiClient = CType(sender, MdiClient)
        ' Pins the picture to the lower right, 30 px from the right edge and 29 px from the
        ' bottom. For an 800x600 client and a 200x100 picture it is drawn at (570, 471).
        ' _backdropImage must be set before the first paint.
        e.Graphics.DrawImage(_backdropImage, _
            mdi.Width - _backdropImage.Width - 30, _
            mdi.Height - _backdropImage.Height - 29, _
            _backdropImage.Width, _
            _backdropImage.Height)
    End Sub

    ''' <summary>
    ''' MdiClientのサイズが変更された時のイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RefreshOnResize(ByVal sender As Object, ByVal e As EventArgs)
        Dim mdi As MdiClient = CType(sender, MdiClient)
        ' The picture's position depends on the client size, so the whole area is repainted, not
        ' just the newly exposed part.
        mdi.Invalidate()
    End Sub

    ''' <summary>
    ''' MDIの子フォームの壁紙（背景画像）のためのMdiClientコントロールを取得する
    ''' </summary>
    ''' <param name="form">フォーム</param>
    ''' <returns>フォームのMdiClientコントロール</returns>
    ''' <remarks></remarks>
    Public Shared Function FindMdiClient(ByVal form As Form) As MdiClient

        ' The MdiClient exists only after IsMdiContainer is True, so call this after setting it.
        For Each x As Control In form.Controls
            If TypeOf x Is MdiClient Then
                Return CType(x, MdiClient)
            End If
        Next

        ' Returns Nothing when the form is not an MDI container.
        Return Nothing

    End Function
#End Region

End Class
