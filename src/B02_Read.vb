''' <summary>
''' Settings module: holds the settings that Form3 reads and fills them from settings.txt, a file of
''' plain "set005=0" lines that ships beside the program.
''' </summary>
Module B02_Read

    Public set005 As String = ""
    Public set006 As String = ""
    Public set011 As String = ""
    Public set012 As String = ""

    '读取设置文件
    Public Sub ReadSettings()
        For Each line As String In IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "settings.txt"))
            Dim i As Integer = line.IndexOf("="c)
            If i > 0 Then
                Dim v As String = line.Substring(i + 1).Trim
                Select Case line.Substring(0, i).Trim
                    Case "set005"
                        set005 = v
                    Case "set006"
                        set006 = v
                    Case "set011"
                        set011 = v
                    Case "set012"
                        set012 = v
                End Select
            End If
        Next
    End Sub
End Module
