''' <summary>
''' Draws one radio button state onto a bitmap the caller owns and remembers whether it is selected.
''' first, mousdown and mousup differ only in the image file they pass to gfile, which sets checked
''' from that name, loads the file from the startup folder and draws it inside two circle outlines.
''' strprint draws the label on its own bitmap. sze must be set before any drawing, since every size
''' comes from it.
''' </summary>
Public Class radbtn

    Private Const pointx = 0  '描画の表示位置
    Private Const pointy = 0  '描画の表示位置
    Private _firstrad As Bitmap  '初期ラジオボタン描画用キャンバス
    Private _sze As Integer
    Private _str As String
    Private _checked As Boolean

    Public Property sze() As Integer  '大きさの受け渡し
        Set(value As Integer)
            _sze = value
        End Set
        Get
            Return _sze
        End Get
    End Property

    Public Property str As String  '条件の文字の受け渡し
        Set(value As String)
            _str = value
        End Set
        Get
            Return _str
        End Get
    End Property


    Public ReadOnly Property checked() As Boolean  'ラジオボタンが押されたか調べる
        Get
            checked = _checked
        End Get
    End Property

    Public Sub strprint(ByVal txtsp As Bitmap)
        Dim fon As New Font("ＭＳゴシック", 18, FontStyle.Bold)
        Dim graph As Graphics = Graphics.FromImage(txtsp)
        ' The three leading spaces leave a gap between the left edge of the label bitmap and the
        ' text.
        graph.DrawString("   " & _str, fon, Brushes.Black, 0, 0)
        graph.Dispose()
        fon.Dispose()
    End Sub

    Public Sub first(ByVal sp1 As Bitmap)  'ラジオボタンOFFの表示
        gfile(sp1, "\rad1.jpg")
    End Sub

    Public Sub mousdown(ByVal sp2 As Bitmap, ByVal ex As Integer, ByVal ey As Integer)  'クリックされた時のラジオボタンの表示
        gfile(sp2, "\rad2.jpg")
    End Sub

    Public Sub mousup(ByVal sp3 As Bitmap, ByVal ex As Integer, ByVal ey As Integer)
        gfile(sp3, "\rad3.jpg") 'ラジオボタンON時の表示

    End Sub

    Private Sub gfile(ByVal sp As Bitmap, ByVal pas As String)
        ' Only the off and on images change checked; the pressed image rad2 leaves it unchanged.
        If pas = "\rad1.jpg" Then  'ラジオボタンがクリックされているかいないか調べる
            _checked = False
        ElseIf pas = "\rad3.jpg" Then
            _checked = True
        End If


        '描画できるようにイメージインスタンスの準備
        Dim pen1 As Pen = New Pen(Brushes.Black, 1)
        Dim g As Graphics = Graphics.FromImage(sp)
        ' The backslash is swapped for the platform separator, so "\rad1.jpg" becomes the startup
        ' path joined to rad1.jpg; a missing file makes FromFile throw.
        Dim img As Image = Image.FromFile(Application.StartupPath & pas.Replace("\"c, IO.Path.DirectorySeparatorChar)) '実行するアプリ場所を検索

        ' With sze 20, the image fills 13 by 13 at offset 3, and the outer circle is 19 by 19 so
        ' its one-pixel outline fits in the 20-pixel bitmap.
        g.DrawImage(img, 3, 3, _sze - 7, _sze - 7)
        g.DrawEllipse(pen1, 0, 0, _sze - 1, _sze - 1)  'ラジオボタンの黒まる部分の描画
        g.DrawEllipse(pen1, 3, 3, _sze - 7, _sze - 7)

        g.Dispose()
        img.Dispose()
        pen1.Dispose()

    End Sub
End Class
