' A magnifier window. A timer copies a 15 x 15 pixel square around the cursor and shows it
' enlarged. A click on the enlarged picture samples the screen pixel under the cursor and writes
' its colour to Form1 as hex, RGB and HSV text, using the helper functions below. B02_Read
' settings decide whether closing asks for confirmation and how each text is formatted. Opening
' and closing report to Form1 through its text boxes, and closing also passes the window bounds
' before fading out.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Windows.Forms
Imports System.Windows.Forms.ToolStripItem
Imports System.Resources
Imports System.Math
Public Class Form3

    'Form Contoroll-----------------------------------------------------------------
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '获取Formtitle
        Dim myAppTitle As String = "Magnifier"
        ' An empty title would fall back to Form1.AppTitle.
        If myAppTitle = "" Then
            Me.Text = Form1.AppTitle
        Else
            Me.Text = myAppTitle
        End If
        ' Form3Box1 tells Form1 whether this window is open: "1" here, "0" when it closes.
        Form1.Form3Box1.Text = "1"
    End Sub
    Private Sub Form3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.Form3Box1.Text = "0"
        ' Bounds are written as text before the fade, so Form1 keeps the last position and size.
        Form1.Form3LBox1.Text = Me.Left
        Form1.Form3TBox1.Text = Me.Top
        Form1.Form3WBox1.Text = Me.Width
        Form1.Form3HBox1.Text = Me.Height

        '透明渐变关闭窗口
        Me.FadeInTimer.Enabled = False
        ' Fades out from 1.0 to 0.1 in 10 steps, 5 ms each. FadeInTimer is stopped first so the fade-in
        ' cannot raise Opacity again.
        For op As Integer = 100 To 10 Step -10
            Me.Opacity = op / 100
            Me.Refresh()
            Thread.Sleep(5)
        Next
    End Sub
    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs before FormClosed, so cancelling here also skips the bound saving and
        ' fade-out; confirmation is skipped only when set005 is "1".
        If B02_Read.set005 <> "1" Then
            If MessageBox.Show("Close the window?", "Confirm Closing", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub FadeInTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FadeInTimer.Tick
        ' Starting from 0, four ticks reach full opacity and the timer stops itself.
        Me.Opacity += 0.25   '透明度渐变25%
        If Me.Opacity >= 1 Then
            Me.FadeInTimer.Enabled = False
        End If
    End Sub
    '放大显示鼠标周围的屏幕
    Private Sub MagnifierTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagnifierTimer.Tick
        ' While the cursor is inside, the picture stays, so that a click picks the colour shown.
        If Me.Bounds.Contains(MousePosition) Then
            Exit Sub
        End If
        ' A 15 x 15 square around the cursor, kept on the screen, each screen pixel drawn as a sharp block.
        Dim vs As Rectangle = SystemInformation.VirtualScreen
        ' Clamping keeps the square on the virtual screen; Right and Bottom are exclusive, hence
        ' minus 15. For a 1920-wide screen at 0 and cursor X 1915: Max(1908, 0) = 1908, Min(1908,
        ' 1905) = 1905.
        Dim x As Integer = Min(Max(MousePosition.X - 7, vs.Left), vs.Right - 15)
        Dim y As Integer = Min(Max(MousePosition.Y - 7, vs.Top), vs.Bottom - 15)
        Dim src As New Bitmap(15, 15)
        Dim g As Graphics = Graphics.FromImage(src)
        g.CopyFromScreen(New Point(x, y), New Point(0, 0), src.Size)
        g.Dispose()
        Dim bmp As New Bitmap(PictureBoxX.Width, PictureBoxX.Height)
        g = Graphics.FromImage(bmp)
        g.InterpolationMode = InterpolationMode.NearestNeighbor
        ' Half offset lines the pixel grid up with the target, so edge blocks are not drawn half
        ' as wide as the others.
        g.PixelOffsetMode = PixelOffsetMode.Half
        g.DrawImage(src, New Rectangle(0, 0, bmp.Width, bmp.Height))
        g.Dispose()
        src.Dispose()
        ' The old image is disposed only after the new one is assigned, so the picture box never
        ' holds a disposed bitmap.
        Dim old As Image = PictureBoxX.Image
        PictureBoxX.Image = bmp
        If old IsNot Nothing Then
            old.Dispose()
        End If
    End Sub
    Private Sub MenuItems1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItems1.Tick

    End Sub


    'AddFunction
    '输入颜色来取得声明RGB值、HSV值
    Private Function GetRGBr(ByVal myColor As Color) As String
        ' Components are returned as decimal text from 0 to 255, as are the G and B versions.
        Dim r As String = myColor.R.ToString
        Return r
    End Function
    Private Function GetRGBg(ByVal myColor As Color) As String
        Dim r As String = myColor.G.ToString
        Return r
    End Function
    Private Function GetRGBb(ByVal myColor As Color) As String
        Dim r As String = myColor.B.ToString
        Return r
    End Function
    ''' <summary>
    ''' These use the HSL-based Color methods: hue in degrees, while saturation and brightness run
    ''' from 0 to 1, unlike xGetHSV's 0 to 100.
    ''' </summary>
    Private Function GetHSBh(ByVal myColor As Color) As String
        Dim r As String = myColor.GetHue.ToString
        Return r
    End Function
    Private Function GetHSBs(ByVal myColor As Color) As String
        Dim r As String = myColor.GetSaturation.ToString
        Return r
    End Function
    Private Function GetHSBb(ByVal myColor As Color) As String
        Dim r As String = myColor.GetBrightness.ToString
        Return r
    End Function
    ''' <summary>
    ''' Returns hue in degrees from 0 to below 360, then saturation and value from 0 to 100. Integer
    ''' operands divided with / give Doubles, so nothing is truncated.
    ''' </summary>
    Private Function xGetHSV(ByVal myColor As Color) As Double()
        Dim Cr As Integer = myColor.R
        Dim Cg As Integer = myColor.G
        Dim Cb As Integer = myColor.B

        Dim List As New List(Of Integer)
        List.Add(Cr)
        List.Add(Cg)
        List.Add(Cb)
        Dim Max As Integer = List.Max
        Dim Min As Integer = List.Min

        Dim Ch As Double
        ' Example (255, 128, 0): red is the maximum and Min is 0, so Ch = 60 * 128 / 255 = 30.12.
        If Max = Cr Then
            Ch = 60 * (Cg - Cb) / (Max - Min)
        ElseIf Max = Cg Then
            Ch = 60 * (Cb - Cr) / (Max - Min) + 120
        ElseIf Max = Cb Then
            Ch = 60 * (Cr - Cg) / (Max - Min) + 240
        End If
        ' For a grey, Max = Min makes 0 / 0 give NaN. NaN fails both comparisons, so the Else
        ' branch sets hue 0. A negative hue, such as -30.12 for (255, 0, 128), becomes 329.88.
        If Ch < 0 Then
            Ch = Ch + 360
        ElseIf Ch >= 0 Then
            Ch = Ch
        Else
            Ch = 0
        End If

        ' For black, Max is 0 and this is NaN, which falls to the Else branch and becomes 0. For
        ' (255, 128, 0) it is 100.
        Dim Cs As Double = (Max - Min) * 100 / Max
        If Cs >= 0 Then
            Cs = Cs
        Else
            Cs = 0
        End If

        Dim Cv As Double = Max * 100 / 255
        If Cv >= 0 Then
            Cv = Cv
        Else
            Cv = 0
        End If
        Return {Ch, Cs, Cv}
    End Function


    'Coding--------------------------------------------------------------------------
    '鼠标点击采色
    Private Sub PictureBoxX_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxX.MouseClick
        ' Clicks are ignored until Form1 sets pReady.
        If Form1.pReady = False Then
            Exit Sub
        End If
        '采色并存入1x1的Bitmap
        Dim bmp As New Bitmap(1, 1)
        Dim g As Graphics = Graphics.FromImage(bmp)
        ' The cursor is over the frozen enlarged picture, so this reads the enlarged pixel the
        ' user clicked.
        g.CopyFromScreen(MousePosition, New Point(0, 0), bmp.Size)
        Dim myC = bmp.GetPixel(0, 0)
        g.Dispose()
        bmp.Dispose()
        '移动色块
        Form1.ColorBox2.BackColor = Form1.ColorBox1.BackColor
        Form1.ColorBox1.BackColor = myC
        ' Any exception is swallowed, so boxes filled before it keep their new text.
        Try
            '输出颜色信息
            If B02_Read.set006 = "1" Then
                ' ToHtml gives "#RRGGBB" for a sampled colour; set006 "1" drops the "#".
                Form1.HexBox1.Text = Replace(System.Drawing.ColorTranslator.ToHtml(myC), "#", "")
            Else
                Form1.HexBox1.Text = System.Drawing.ColorTranslator.ToHtml(myC)
            End If
            ' Format "1" adds parentheses and "2" adds an "RGB" prefix; anything else is bare,
            ' e.g. "255, 128, 0".
            If B02_Read.set011 = "1" Then       'RGB输出格式
                Form1.RGBBox1.Text = "(" & GetRGBr(myC) & ", " & GetRGBg(myC) & ", " & GetRGBb(myC) & ")"
            ElseIf B02_Read.set011 = "2" Then
                Form1.RGBBox1.Text = "RGB(" & GetRGBr(myC) & ", " & GetRGBg(myC) & ", " & GetRGBb(myC) & ")"
            ElseIf B02_Read.set011 = "3" Then
                Form1.RGBBox1.Text = GetRGBr(myC) & ", " & GetRGBg(myC) & ", " & GetRGBb(myC)
            Else
                Form1.RGBBox1.Text = GetRGBr(myC) & ", " & GetRGBg(myC) & ", " & GetRGBb(myC)
            End If
            Dim myHSV As Double() = xGetHSV(myC)        'HSV输出格式
            ' Each HSV value has two decimals, e.g. "30.12, 100.00, 100.00" for (255, 128, 0).
            ' Format codes match the RGB ones.
            If B02_Read.set012 = "1" Then
                Form1.HSVBox1.Text = "(" & myHSV(0).ToString("0.00") & ", " & myHSV(1).ToString("0.00") & ", " & myHSV(2).ToString("0.00") & ")"
            ElseIf B02_Read.set012 = "2" Then
                Form1.HSVBox1.Text = "HSV(" & myHSV(0).ToString("0.00") & ", " & myHSV(1).ToString("0.00") & ", " & myHSV(2).ToString("0.00") & ")"
            ElseIf B02_Read.set012 = "3" Then
                Form1.HSVBox1.Text = myHSV(0).ToString("0.00") & ", " & myHSV(1).ToString("0.00") & ", " & myHSV(2).ToString("0.00")
            Else
                Form1.HSVBox1.Text = myHSV(0).ToString("0.00") & ", " & myHSV(1).ToString("0.00") & ", " & myHSV(2).ToString("0.00")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
