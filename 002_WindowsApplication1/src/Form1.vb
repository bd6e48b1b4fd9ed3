''' <summary>
''' Shows a custom radio button as two PictureBoxes: a small one with the circle drawn by maderad
''' and a wider one with its label. On Shown, setup sizes and places both boxes, draws the off image
''' and label into new bitmaps, and disposes the old ones. A left press on the circle shows the
''' pressed image, and release shows the selected image or, if already selected, resets. Hovering
''' the label shows the pressed image; leaving it restores the off or selected look from checked.
''' </summary>
Public Class Form1
    Dim space1 As Bitmap
    Dim space2 As Bitmap
    Private Const pictx1 As Integer = 20
    Private Const picty1 As Integer = 100
    Private Const pictx2 As Integer = 20
    Private Const picty2 As Integer = 95
    Private Const sz = 20
    Private Const szex = 190
    Private Const szey = 30
    Private Const cntrlnme As String = "RadioButton3"
    Private maderad As New radbtn
    Private Sub setup() Handles Me.Shown
        '当ラジオボタンの大きさやの設定
        maderad.sze = sz
        maderad.str = cntrlnme
        'コントロールの大きさの設定
        PictureBox1.Size = New Size(sz, sz)
        PictureBox2.Size = New Size(szex, szey)
        PictureBox1.Location = New Point(pictx1, picty1)
        ' The label box spans y 95 to 125 and the circle 100 to 120, so the 20-pixel circle sits
        ' centred in the 30-pixel label height.
        PictureBox2.Location = New Point(pictx2, picty2)
        'キャンバスの設定
        Dim old1 As Bitmap = space1, old2 As Bitmap = space2
        space1 = New Bitmap(Me.PictureBox1.Width, Me.PictureBox1.Height)
        space2 = New Bitmap(Me.PictureBox2.Width, Me.PictureBox2.Height)
        'Formにラジオボタンの表示
        maderad.first(space1)
        maderad.strprint(space2)
        PictureBox1.Image = space1
        PictureBox2.Image = space2
        ' The old bitmaps are disposed only after the PictureBoxes point at the new ones, so a box
        ' never shows a disposed bitmap.
        If old1 IsNot Nothing Then old1.Dispose()
        If old2 IsNot Nothing Then old2.Dispose()
    End Sub


    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown

        'へこみはじめるボタンの画像設定
        If e.Button = Windows.Forms.MouseButtons.Left Then
            maderad.mousdown(space1, e.X, e.Y)
            PictureBox1.Image = space1
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp

        'ラジオボタンのONの設定

        If (maderad.checked = False) Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                maderad.mousup(space1, e.X, e.Y)
                PictureBox1.Image = space1
            End If
        ElseIf (maderad.checked = True) Then
            ' Clicking while selected redraws from scratch, which also sets checked back to False.
            Call setup()
        End If

    End Sub

    Private Sub PictureBox2_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox2.MouseEnter

        ' mousdown ignores its coordinates, so 8, 8 just fills the parameters.
        maderad.mousdown(space1, 8, 8)
        PictureBox1.Image = space1
    End Sub

    Private Sub PictureBox2_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox2.MouseLeave

        '上記を一旦持ち上げたあと

        If (maderad.checked = False) Then

            Call setup()

        ElseIf (maderad.checked = True) Then

            ' Reset first, because it replaces space1 and clears checked; mousup then draws the
            ' selected look and sets checked True again.
            Call setup()
            maderad.mousup(space1, 8, 8)
        End If

    End Sub

End Class
