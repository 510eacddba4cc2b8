''' <summary>
''' Main window: shows the colour picked in the Magnifier (Form3) and opens it.
''' </summary>
Public Class Form1

    Public AppTitle As String = "Colour Picker"
    ' False until Form1_Load has read the settings.
    Public pReady As Boolean = False

    'Form Contoroll-----------------------------------------------------------------
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = AppTitle
        B02_Read.ReadSettings()
        pReady = True
    End Sub

    '打开放大镜
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Form3Box1 is "0" once the Magnifier has closed; it then opens at the bounds stored at that close.
        If Form3Box1.Text = "0" Then
            Form3.StartPosition = FormStartPosition.Manual
            Form3.SetBounds(Form3LBox1.Text, Form3TBox1.Text, Form3WBox1.Text, Form3HBox1.Text)
        End If
        Form3.Show()
    End Sub
End Class
