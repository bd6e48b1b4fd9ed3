Imports System.Reflection

Public Class Form1Tests
    ''' <summary>
    ''' Runs once, before the first test in the class creates any form.
    ''' </summary>
    Shared Sub New()
        ' Keep the pointer off the windows, where hovering the label would show the pressed face.
        Cursor.Position = New Point(Screen.PrimaryScreen.Bounds.Right - 1, Screen.PrimaryScreen.Bounds.Bottom - 1)
    End Sub

    ''' <summary>
    ''' Pumps the pending window messages once after showing the form, so its startup work has run
    ''' before a test reads the picture boxes.
    ''' </summary>
    Private Shared Function Shown() As Form1
        Dim form As New Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Calls a protected Control method such as OnMouseDown by name through reflection, which fires
    ''' the event without moving the real pointer.
    ''' </summary>
    Private Shared Sub Raise(control As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {e})
    End Sub

    Private Shared Sub Click(box As PictureBox, button As MouseButtons)
        ' One click at (10,10) with a wheel delta of zero; the same arguments serve both the down
        ' and up raises.
        Dim e As New MouseEventArgs(button, 1, 10, 10, 0)
        Raise(box, "OnMouseDown", e)
        Raise(box, "OnMouseUp", e)
    End Sub

    ' The faces come from JPEG files, so their colours are compared loosely.
    Private Shared Sub AssertFace(expected As Color, image As Image)
        ' The sum of the channel differences must stay under 12; for example, a face read as
        ' (245,250,255) against AliceBlue (240,248,255) gives 5+2+0=7 and passes.
        Dim face = CType(image, Bitmap).GetPixel(10, 10)
        Assert.True(Math.Abs(CInt(face.R) - expected.R) + Math.Abs(CInt(face.G) - expected.G) + Math.Abs(CInt(face.B) - expected.B) < 12,
                    $"expected {expected}, found {face}")
    End Sub

    <Fact>
    Public Sub ProgramShowsTheOffButtonAndItsLabelThenEndsWhenClosed()
        Dim form As Form1 = Nothing
        Dim face As Bitmap = Nothing, label As Bitmap = Nothing
        ' The program's own message loop raises Idle; the handler takes the first open form once,
        ' copies both images and closes the form so the loop can end, and the Nothing check stops
        ' later idle events from acting again.
        Dim closeIt As EventHandler =
            Sub()
                If form Is Nothing AndAlso Application.OpenForms.Count > 0 Then
                    form = CType(Application.OpenForms(0), Form1)
                    face = New Bitmap(form.PictureBox1.Image)
                    label = New Bitmap(form.PictureBox2.Image)
                    form.Close()
                End If
            End Sub
        AddHandler Application.Idle, closeIt
        Try
            ' Starts the program with an empty argument array; this returns only once closeIt has
            ' closed the form.
            GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Finally
            ' Removed in Finally so the handler cannot reach the forms of later tests, even if the
            ' program throws.
            RemoveHandler Application.Idle, closeIt
        End Try

        Assert.True(form.IsDisposed)
        Assert.Equal(New Rectangle(20, 100, 20, 20), form.PictureBox1.Bounds)
        Assert.Equal(New Rectangle(20, 95, 190, 30), form.PictureBox2.Bounds)
        AssertFace(Color.AliceBlue, face)
        ' Columns 0 and 3 must be exactly black by ARGB, unlike the loose check for the face.
        Assert.Equal(Color.Black.ToArgb(), face.GetPixel(0, 10).ToArgb())
        Assert.Equal(Color.Black.ToArgb(), face.GetPixel(3, 10).ToArgb())
        ' Passes if any of the 170 pixels from x=20 to 189 on row 15 is not fully transparent.
        Assert.Contains(True, From x In Enumerable.Range(20, 170) Select label.GetPixel(x, 15).A > 0)
    End Sub

    <Fact>
    Public Sub PressShowsPressedReleaseSelectsAndNextClickDeselects()
        Using form = Shown()
            Dim left As New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0)
            Raise(form.PictureBox1, "OnMouseDown", left)
            AssertFace(Color.LightGray, form.PictureBox1.Image)
            Raise(form.PictureBox1, "OnMouseUp", left)
            AssertFace(Color.DarkOrchid, form.PictureBox1.Image)
            Click(form.PictureBox1, MouseButtons.Left)
            AssertFace(Color.AliceBlue, form.PictureBox1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub RightClickLeavesTheUnselectedButton()
        Using form = Shown()
            Dim before = form.PictureBox1.Image
            Click(form.PictureBox1, MouseButtons.Right)
            ' Assert.Same requires the very same Image object, not just an identical picture.
            Assert.Same(before, form.PictureBox1.Image)
            AssertFace(Color.AliceBlue, form.PictureBox1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub HoveringTheLabelPressesAndLeavingRestoresTheState()
        Using form = Shown()
            Raise(form.PictureBox2, "OnMouseEnter", EventArgs.Empty)
            AssertFace(Color.LightGray, form.PictureBox1.Image)
            Raise(form.PictureBox2, "OnMouseLeave", EventArgs.Empty)
            AssertFace(Color.AliceBlue, form.PictureBox1.Image)

            ' Selects first, so leaving the label must restore the selected face rather than the
            ' unselected one.
            Click(form.PictureBox1, MouseButtons.Left)
            Raise(form.PictureBox2, "OnMouseEnter", EventArgs.Empty)
            AssertFace(Color.LightGray, form.PictureBox1.Image)
            Raise(form.PictureBox2, "OnMouseLeave", EventArgs.Empty)
            AssertFace(Color.DarkOrchid, form.PictureBox1.Image)
        End Using
    End Sub
End Class
