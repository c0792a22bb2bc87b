''' <summary>
''' A form for entering one dated entry with a subject, start and end times and body text, which
''' saves it to disk on Button1 and closes. task_save puts the files in a folder named from
''' DateTimePicker1's date. The date, time range and subject go as INI keys into a ".mfs" file
''' through Form1.IniFileWrite, and the body goes into a companion ".mfs.mfd" file. The file name is
''' built from Label5 and Label6, which the start-time box fills with the hour and minute, and from
''' the subject.
''' </summary>
Public Class newsc
    ''' <summary>
    ''' Starts as today's folder, with the month unpadded and the day padded ("yyyy-M-dd");
    ''' task_save rebuilds it from the picker's date before any use.
    ''' </summary>
    Dim filedrc As String = My.Computer.FileSystem.CurrentDirectory() & "\Date\" & Date.Today.ToString("yyyy-M-dd") & "\"


    Private Sub コピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles コピーToolStripMenuItem.Click
        TextBox3.Copy()
    End Sub
    Private Sub 切り取りToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 切り取りToolStripMenuItem.Click
        TextBox3.Cut()
    End Sub
    Private Sub 貼り付けToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 貼り付けToolStripMenuItem.Click
        TextBox3.Paste()
    End Sub
    Private Sub 右端で折り返すToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 右端で折り返すToolStripMenuItem.Click
        'ここからコンテキストメニュー
        Dim check As Boolean = 右端で折り返すToolStripMenuItem.Checked
        ' Reads the check state before flipping it, so wrapping and the check mark are switched
        ' together and stay in step.
        If check = True Then
            TextBox3.WordWrap = False
            右端で折り返すToolStripMenuItem.Checked = False

        ElseIf check = False Then
            TextBox3.WordWrap = True
            右端で折り返すToolStripMenuItem.Checked = True
        End If
    End Sub
    Private Sub スクロールバーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles スクロールバーToolStripMenuItem.Click
        Dim check As Boolean = スクロールバーToolStripMenuItem.Checked
        ' Same toggle pattern as word wrap: the check mark reflects whether both scroll bars are
        ' shown.
        If check = True Then
            TextBox3.ScrollBars = ScrollBars.None
            スクロールバーToolStripMenuItem.Checked = False
        ElseIf check = False Then
            TextBox3.ScrollBars = ScrollBars.Both
            スクロールバーToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)
    End Sub

    ''' <summary>
    ''' Resets every field when the form opens; the start and end boxes get "00:00" so they hold a
    ''' valid "H:mm" time.
    ''' </summary>
    Private Sub newsc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Date.Today.ToString("yyyy年 MM月 dd日(ddd)")
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = "00:00"
        TextBox5.Text = "00:00"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        task_save()
    End Sub
    Private Sub task_save()
        ' Recomputed on every save so that entries dated by the picker land in that day's folder
        ' rather than today's.
        filedrc = My.Computer.FileSystem.CurrentDirectory() & "\Date\" & DateTimePicker1.Value.ToString("yyyy-M-dd") & "\"
        ' The folder is created before any write so that all the writes below target an existing
        ' directory.
        If My.Computer.FileSystem.DirectoryExists(filedrc) = True Then
            '存在したら何もしない
        ElseIf My.Computer.FileSystem.DirectoryExists(filedrc) = False Then
            '存在しないなら

            My.Computer.FileSystem.CreateDirectory(filedrc)
        End If

        ' All three keys go under section "seting" in one file named from the start time and
        ' subject, e.g. "[09：30 ～] 会議.mfs". Characters that a file name cannot hold, and the
        ' "\" that these paths are built with, become "_" in the name.
        Dim subname As String = String.Join("_", TextBox2.Text.Split(IO.Path.GetInvalidFileNameChars())).Replace("\", "_")
        Form1.IniFileWrite("seting", "day", TextBox1.Text, filedrc & "[" & Label5.Text & "：" & Label6.Text & " ～] " & subname & ".mfs")
        Form1.IniFileWrite("seting", "time", TextBox4.Text & "～" & TextBox5.Text, filedrc & "[" & Label5.Text & "：" & Label6.Text & " ～] " & subname & ".mfs")
        Form1.IniFileWrite("seting", "sub", TextBox2.Text, filedrc & "[" & Label5.Text & "：" & Label6.Text & " ～] " & subname & ".mfs")
        ' The body file takes the INI file's full name plus ".mfd". Passing False overwrites any
        ' earlier body, and the text is encoded in the system's default code page.
        My.Computer.FileSystem.WriteAllText(filedrc & "[" & Label5.Text & "：" & Label6.Text & " ～] " & subname & ".mfs" & ".mfd", TextBox3.Text, False, System.Text.Encoding.Default)
        ' Setting OK before Close lets a caller that opened this form modally tell that the entry
        ' was saved.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Keeps TextBox1, which is saved as the "day" key, matched to the picked date.
        TextBox1.Text = DateTimePicker1.Value.ToString("yyyy年 MM月 dd日 (ddd)")
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Try
            ' Splits the start time "H:mm" at the colon into hour and minute, e.g. "09:30" gives
            ' "09" and "30", "9:30" gives "9" and "30", and "9" gives "9" and "00".
            Label5.Text = TextBox4.Text.Split(":"c)(0)
            Label6.Text = (TextBox4.Text & ":00").Split(":"c)(1)
        Catch ex As Exception

        End Try

    End Sub
End Class
