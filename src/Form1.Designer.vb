<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ColorBox1 = New System.Windows.Forms.PictureBox()
        Me.ColorBox2 = New System.Windows.Forms.PictureBox()
        Me.HexBox1 = New System.Windows.Forms.TextBox()
        Me.RGBBox1 = New System.Windows.Forms.TextBox()
        Me.HSVBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Form3Box1 = New System.Windows.Forms.TextBox()
        Me.Form3LBox1 = New System.Windows.Forms.TextBox()
        Me.Form3TBox1 = New System.Windows.Forms.TextBox()
        Me.Form3WBox1 = New System.Windows.Forms.TextBox()
        Me.Form3HBox1 = New System.Windows.Forms.TextBox()
        CType(Me.ColorBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ColorBox1
        '
        Me.ColorBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColorBox1.Location = New System.Drawing.Point(12, 12)
        Me.ColorBox1.Name = "ColorBox1"
        Me.ColorBox1.Size = New System.Drawing.Size(60, 60)
        Me.ColorBox1.TabIndex = 0
        Me.ColorBox1.TabStop = False
        '
        'ColorBox2
        '
        Me.ColorBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColorBox2.Location = New System.Drawing.Point(78, 12)
        Me.ColorBox2.Name = "ColorBox2"
        Me.ColorBox2.Size = New System.Drawing.Size(60, 60)
        Me.ColorBox2.TabIndex = 1
        Me.ColorBox2.TabStop = False
        '
        'HexBox1
        '
        Me.HexBox1.Location = New System.Drawing.Point(150, 12)
        Me.HexBox1.Name = "HexBox1"
        Me.HexBox1.Size = New System.Drawing.Size(150, 20)
        Me.HexBox1.TabIndex = 2
        '
        'RGBBox1
        '
        Me.RGBBox1.Location = New System.Drawing.Point(150, 38)
        Me.RGBBox1.Name = "RGBBox1"
        Me.RGBBox1.Size = New System.Drawing.Size(150, 20)
        Me.RGBBox1.TabIndex = 3
        '
        'HSVBox1
        '
        Me.HSVBox1.Location = New System.Drawing.Point(150, 64)
        Me.HSVBox1.Name = "HSVBox1"
        Me.HSVBox1.Size = New System.Drawing.Size(150, 20)
        Me.HSVBox1.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(126, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Magnifier"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form3Box1
        '
        Me.Form3Box1.Name = "Form3Box1"
        Me.Form3Box1.TabIndex = 6
        Me.Form3Box1.Visible = False
        '
        'Form3LBox1
        '
        Me.Form3LBox1.Name = "Form3LBox1"
        Me.Form3LBox1.TabIndex = 7
        Me.Form3LBox1.Visible = False
        '
        'Form3TBox1
        '
        Me.Form3TBox1.Name = "Form3TBox1"
        Me.Form3TBox1.TabIndex = 8
        Me.Form3TBox1.Visible = False
        '
        'Form3WBox1
        '
        Me.Form3WBox1.Name = "Form3WBox1"
        Me.Form3WBox1.TabIndex = 9
        Me.Form3WBox1.Visible = False
        '
        'Form3HBox1
        '
        Me.Form3HBox1.Name = "Form3HBox1"
        Me.Form3HBox1.TabIndex = 10
        Me.Form3HBox1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 125)
        Me.Controls.Add(Me.ColorBox1)
        Me.Controls.Add(Me.ColorBox2)
        Me.Controls.Add(Me.HexBox1)
        Me.Controls.Add(Me.RGBBox1)
        Me.Controls.Add(Me.HSVBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Form3Box1)
        Me.Controls.Add(Me.Form3LBox1)
        Me.Controls.Add(Me.Form3TBox1)
        Me.Controls.Add(Me.Form3WBox1)
        Me.Controls.Add(Me.Form3HBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        CType(Me.ColorBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ColorBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ColorBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents HexBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RGBBox1 As System.Windows.Forms.TextBox
    Friend WithEvents HSVBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Form3Box1 As System.Windows.Forms.TextBox
    Friend WithEvents Form3LBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Form3TBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Form3WBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Form3HBox1 As System.Windows.Forms.TextBox
End Class
