Imports System.Reflection
Imports System.Threading
Imports MyApp1.My

' The default forms are shared state: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own default forms (My.Forms) as the program joins them. Each test starts a new
''' Form1, as the start does, and closes what it opened.
''' </summary>
Friend Module UI

    Sub Run(ByVal body As Action(Of MyApp1.Form1))
        ' Assigning Nothing to the default-instance property disposes any earlier Form1, so the
        ' read on the next line builds a new one and each test gets its own Load.
        MyProject.Forms.Form1 = Nothing
        Dim f1 As MyApp1.Form1 = MyProject.Forms.Form1
        ' Showing the form raises Form1_Load, which reads settings.txt and only then sets pReady.
        f1.Show()
        ' Lets the load and first paint messages run before the test body touches the form.
        Pump(100)
        Try
            body(f1)
        Finally
            ' Some tests change set005, and RuleTests expects any value other than "1" to make
            ' Form3 ask before closing, so it is put back before the forms are dropped.
            MyApp1.B02_Read.set005 = "1"
            MyProject.Forms.Form3 = Nothing
            MyProject.Forms.Form1 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Waits ms milliseconds of clock time while handling window messages on this thread, so timers
    ''' such as the fade-in and paints can run; the 10 ms sleep keeps the loop from spinning, giving
    ''' about 40 rounds for Pump(400).
    ''' </summary>
    Sub Pump(ByVal ms As Integer)
        Dim t As Date = Now.AddMilliseconds(ms)
        Do While Now < t
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' A window of one colour away from the program's windows, with the cursor on it.
    Function Swatch(ByVal c As Color) As Form
        ' The 100 by 100 borderless window at (700, 500) has its centre at (750, 550), where the
        ' cursor is then put; Pump(200) gives it time to paint before anything samples the screen.
        Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .BackColor = c, .ShowInTaskbar = False,
                                .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(700, 500, 100, 100)}
        f.Show()
        Cursor.Position = New Point(750, 550)
        Pump(200)
        Return f
    End Function

    ' A click in the Magnifier with the cursor on a window of colour c, which then closes.
    Sub PickFromSwatch(ByVal c As Color)
        Dim sw As Form = Swatch(c)
        ClickMagnifier()
        sw.Close()
    End Sub

    ' A click on the Magnifier's picture, through the control's own MouseClick event.
    Sub ClickMagnifier()
        ' OnMouseClick is protected on Control, so it is invoked by reflection to raise
        ' PictureBoxX's MouseClick without moving the mouse off the swatch; the tests expect the
        ' colour from the cursor's screen position, not from these 0, 0 coordinates.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(
            MyProject.Forms.Form3.PictureBoxX, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub
End Module

Public Class UserFlowTests

    <Fact>
    Public Sub StartReadsTheSettingsBeforeReady()
        ' Blanking set011 first means the check below passes only if Load read settings.txt again
        ' and found set011 = "1" there.
        MyApp1.B02_Read.set011 = ""
        MyProject.Forms.Form1 = Nothing
        Assert.False(MyProject.Forms.Form1.pReady)
        UI.Run(Sub(f1)
                   Assert.True(f1.pReady)
                   Assert.Equal(f1.AppTitle, f1.Text)
                   Assert.Equal("1", MyApp1.B02_Read.set011)
               End Sub)
    End Sub

    <Fact>
    Public Sub ButtonOpensTheMagnifierFadingIn()
        UI.Run(Sub(f1)
                   f1.Button1.PerformClick()
                   Dim f3 As MyApp1.Form3 = MyProject.Forms.Form3
                   ' Just after opening, Opacity is 0; by Pump(400) it must reach 1, and Form3Box1
                   ' must already read "1" for open.
                   Assert.Equal(0.0, f3.Opacity)
                   Assert.Equal("Magnifier", f3.Text)
                   Assert.Equal("1", f1.Form3Box1.Text)
                   UI.Pump(400)
                   Assert.Equal(1.0, f3.Opacity)
               End Sub)
    End Sub

    <Fact>
    Public Sub MagnifierShowsTheScreenAndAClickOnItPicksThatColour()
        UI.Run(Sub(f1)
                   f1.Button1.PerformClick()
                   Dim f3 As MyApp1.Form3 = MyProject.Forms.Form3
                   Dim sw As Form = UI.Swatch(Color.FromArgb(0, 128, 255))
                   Dim img As Bitmap = f3.PictureBoxX.Image
                   ' The centre pixel of the magnifier's image must equal the swatch colour under
                   ' the cursor.
                   Assert.Equal(Color.FromArgb(0, 128, 255).ToArgb, img.GetPixel(img.Width \ 2, img.Height \ 2).ToArgb)
                   ' With the cursor on the magnifier and the swatch gone, the same Image object
                   ' must remain, and the click must still give the swatch's #0080FF.
                   Cursor.Position = f3.PictureBoxX.PointToScreen(New Point(120, 120))
                   sw.Close()
                   UI.Pump(200)
                   Assert.Same(img, f3.PictureBoxX.Image)
                   UI.ClickMagnifier()
                   Assert.Equal("#0080FF", f1.HexBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickPicksTheColourUnderTheCursor()
        UI.Run(Sub(f1)
                   f1.Button1.PerformClick()
                   ' After a pick, the earlier colour is expected in ColorBox2 and the new one in
                   ' ColorBox1.
                   f1.ColorBox1.BackColor = Color.Blue
                   UI.PickFromSwatch(Color.FromArgb(255, 128, 0))
                   Assert.Equal(Color.FromArgb(255, 128, 0).ToArgb, f1.ColorBox1.BackColor.ToArgb)
                   Assert.Equal(Color.Blue, f1.ColorBox2.BackColor)
                   Assert.Equal("#FF8000", f1.HexBox1.Text)
                   Assert.Equal("(255, 128, 0)", f1.RGBBox1.Text)
                   ' For (255, 128, 0): max 255, min 0, so H = 60 × 128 / 255 = 30.117, shown as
                   ' 30.12; S = (255 − 0) / 255 = 100.00 and V = 255 / 255 = 100.00.
                   Assert.Equal("(30.12, 100.00, 100.00)", f1.HSVBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseStoresTheBoundsAndTheNextOpenRestoresThem()
        UI.Run(Sub(f1)
                   ' "1" lets Close go through without the prompt.
                   MyApp1.B02_Read.set005 = "1"
                   f1.Button1.PerformClick()
                   Dim f3 As MyApp1.Form3 = MyProject.Forms.Form3
                   f3.Location = New Point(300, 200)
                   UI.Pump(100)
                   Dim b As Rectangle = f3.Bounds
                   ' Closing must dispose Form3, set Form3Box1 to "0" and store its bounds in the
                   ' four boxes; Button1 then passes those boxes to SetBounds, so the new Form3
                   ' gets the same rectangle.
                   f3.Close()
                   Assert.True(f3.IsDisposed)
                   Assert.Equal("0", f1.Form3Box1.Text)
                   Assert.Equal({CStr(b.Left), CStr(b.Top), CStr(b.Width), CStr(b.Height)},
                                {f1.Form3LBox1.Text, f1.Form3TBox1.Text, f1.Form3WBox1.Text, f1.Form3HBox1.Text})
                   f1.Button1.PerformClick()
                   UI.Pump(100)
                   Assert.Equal(b, MyProject.Forms.Form3.Bounds)
                   Assert.Equal("1", f1.Form3Box1.Text)
               End Sub)
    End Sub
End Class

Public Class RuleTests

    <Theory>
    <InlineData(DialogResult.No, True)>
    <InlineData(DialogResult.Yes, False)>
    Public Sub CloseAsksUnlessSet005Is1(ByVal answer As DialogResult, ByVal open As Boolean)
        UI.Run(Sub(f1)
                   f1.Button1.PerformClick()
                   Dim f3 As MyApp1.Form3 = MyProject.Forms.Form3
                   UI.Pump(100)
                   Dim asked As String = ""
                   ' The timer ticks on the UI thread while Close waits on the prompt, finds the
                   ' window titled "Confirm Closing" and answers it; No keeps Form3 open, Yes lets
                   ' it close.
                   Dim t As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                   AddHandler t.Tick, Sub()
                                          For Each f As Form In Application.OpenForms
                                              If f.Text = "Confirm Closing" Then
                                                  asked = f.Text
                                                  f.DialogResult = answer
                                                  Exit For
                                              End If
                                          Next
                                      End Sub
                   f3.Close()
                   t.Dispose()
                   Assert.Equal("Confirm Closing", asked)
                   Assert.Equal(open, Not f3.IsDisposed)
                   Assert.Equal(If(open, "1", "0"), f1.Form3Box1.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' set006 "1" drops the "#"; set011 and set012 choose the bracket style, with 9 giving the same
    ''' text as 3. Grey 128 gives V = 128 / 255 = 50.20 and black gives all zeros.
    ''' </summary>
    <Theory>
    <InlineData(255, 128, 0, "1", "1", "1", "FF8000", "(255, 128, 0)", "(30.12, 100.00, 100.00)")>
    <InlineData(255, 128, 0, "0", "2", "2", "#FF8000", "RGB(255, 128, 0)", "HSV(30.12, 100.00, 100.00)")>
    <InlineData(255, 128, 0, "0", "3", "3", "#FF8000", "255, 128, 0", "30.12, 100.00, 100.00")>
    <InlineData(255, 128, 0, "0", "9", "9", "#FF8000", "255, 128, 0", "30.12, 100.00, 100.00")>
    <InlineData(128, 128, 128, "0", "1", "1", "#808080", "(128, 128, 128)", "(0.00, 0.00, 50.20)")>
    <InlineData(0, 0, 0, "0", "1", "1", "#000000", "(0, 0, 0)", "(0.00, 0.00, 0.00)")>
    Public Sub PickedColourIsShownInTheChosenFormats(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer,
            ByVal set006 As String, ByVal set011 As String, ByVal set012 As String,
            ByVal hex As String, ByVal rgb As String, ByVal hsv As String)
        UI.Run(Sub(f1)
                   MyApp1.B02_Read.set006 = set006
                   MyApp1.B02_Read.set011 = set011
                   MyApp1.B02_Read.set012 = set012
                   f1.Button1.PerformClick()
                   UI.PickFromSwatch(Color.FromArgb(r, g, b))
                   Assert.Equal({hex, rgb, hsv}, {f1.HexBox1.Text, f1.RGBBox1.Text, f1.HSVBox1.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub NothingIsPickedBeforeReady()
        UI.Run(Sub(f1)
                   f1.Button1.PerformClick()
                   ' With pReady back at False, a pick must leave HexBox1 empty.
                   f1.pReady = False
                   UI.PickFromSwatch(Color.Red)
                   Assert.Equal("", f1.HexBox1.Text)
               End Sub)
    End Sub
End Class
