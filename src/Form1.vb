''' <summary>
''' Windows form whose buttons save the text box's contents to config.txt in the working directory
''' and then exit, delete that file, or exit immediately.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim writer As IO.StreamWriter

        ' False overwrites rather than appends, so config.txt holds only the latest entry.
        writer = My.Computer.FileSystem.OpenTextFileWriter("config.txt", False)
        writer.WriteLine(TextBox1.Text)
        writer.Close()
        MsgBox("Configuration Succesfull")
        End
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        IO.File.Delete("config.txt")
        MsgBox("Success!")
    End Sub
End Class
