Public Class selecttime

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Form1 shows the picked day: the folder is named like today's and made if missing.
        Form1.shownFolder = My.Computer.FileSystem.CurrentDirectory & "\Date\" & MonthCalendar1.SelectionStart.ToString("yyyy-M-dd") & "\"
        If My.Computer.FileSystem.DirectoryExists(Form1.shownFolder) = False Then
            My.Computer.FileSystem.CreateDirectory(Form1.shownFolder)
        End If
        Form1.Text = MonthCalendar1.SelectionStart.ToString("yyyy/M/dd")
        Form1.list_load()
        Close()
    End Sub
End Class
