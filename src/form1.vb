' Shows the schedule entries saved for one day as a list, and lets the user open, add and delete
' them. Each day has its own folder under Date in the current directory. shownFolder holds the
' folder on screen, and each menu that switches day sets it and then calls list_load to rebuild
' the list from that folder's .mfs files. An entry is an INI-style .mfs file read through the
' Windows profile-string API, plus a text body whose name is the .mfs name with .mfd appended.
' Opening an entry fills Form2, and other menus hand off to the newsc and selecttime dialogs.
Imports System.IO
Public Class Form1
    ''' <summary>
    ''' The three day folders are built once, when the form is created, and are not recomputed
    ''' later. The format gives an unpadded month and a two-digit day, so only the day is
    ''' zero-padded in a folder name.
    ''' </summary>
    Private today As String = My.Computer.FileSystem.CurrentDirectory & "\Date\" & System.DateTime.Today.ToString("yyyy-M-dd") & "\"
    Private nextday As String = My.Computer.FileSystem.CurrentDirectory & "\Date\" & System.DateTime.Today.AddDays(1).ToString("yyyy-M-dd") & "\"
    Private yesterday As String = My.Computer.FileSystem.CurrentDirectory & "\Date\" & System.DateTime.Today.AddDays(-1).ToString("yyyy-M-dd") & "\"
    ''' <summary>
    ''' This is the folder currently shown. File paths are built by appending names straight onto
    ''' shownFolder.
    ''' </summary>
    Public shownFolder As String = today


    ''' <summary>
    ''' The ANSI (A) entry points are used, so strings are marshalled as ANSI text.
    ''' </summary>
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" _
    (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" _
    (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefValue As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads one key from an INI file into a buffer of 255 spaces. The API writes the value
    ''' followed by a null character, and the result is cut just before the first null. Values
    ''' longer than 254 characters come back truncated, and a missing key or file yields DefValue.
    ''' </summary>
    Function IniFileRead(ByVal SecName As String, ByVal KeyName As String, ByVal DefValue As String, ByVal Filename As String) As String
        Dim ret As String
        ret = Space(255)
        GetPrivateProfileString(SecName, KeyName, DefValue, ret, Len(ret), Filename)
        Return Microsoft.VisualBasic.Left(ret, InStr(ret, Chr(0)) - 1)
    End Function
    ''' <summary>
    ''' Thin wrapper whose API return code is ignored.
    ''' </summary>
    Sub IniFileWrite(ByVal SecName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        WritePrivateProfileString(SecName, KeyName, Param, Filename)
    End Sub

    ''' <summary>
    ''' Rebuilds ListBox1 from the .mfs files in shownFolder, one line per file, by routing the
    ''' names through TextBox1 and a temporary list.txt. Each path is followed by a newline, so the
    ''' last ReadLine ends at the final entry and no blank item is added. An empty folder leaves the
    ''' list empty. list.txt does not match *.mfs, so it never appears in the list itself.
    ''' </summary>
    Sub list_load()
        Dim sr As StreamReader
        Dim s As String = String.Empty
        For Each f As String In Directory.GetFiles(shownFolder, "*.mfs")
            s += f & Environment.NewLine
        Next
        ' A missing folder throws above, before the shown list is cleared.
        ListBox1.Items.Clear()
        TextBox1.Text = ""
        TextBox1.Text = s
        ' Removing the folder prefix leaves bare file names in the list. Opening and deleting add
        ' shownFolder back in front.
        TextBox1.Text = TextBox1.Text.Replace(shownFolder, "")
        My.Computer.FileSystem.WriteAllText(shownFolder & "list.txt", _
                    TextBox1.Text, False, System.Text.Encoding.Default)

        Dim fileName As String = shownFolder & "list.txt"
        sr = New System.IO.StreamReader( _
            fileName, System.Text.Encoding.Default)

        'ファイルを1行ずつ読み込む
        Dim line As String
        Do While sr.Peek() >= 0
            line = sr.ReadLine()
            ListBox1.Items.Add(line)
        Loop

        '閉じる
        sr.Close()
        ' Deleting the temporary file is best-effort: a failure is ignored, and the items already
        ' added stay in the list.
        Try
            My.Computer.FileSystem.DeleteFile( _
             shownFolder & "list.txt" _
            )
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Creates today's folder if it is missing before the first listing, so list_load does not
    ''' throw on start. CreateDirectory also creates the Date folder when that is absent.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Computer.FileSystem.DirectoryExists(today) Then

        Else
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.CurrentDirectory & "\Date\" & System.DateTime.Today.ToString("yyyy-M-dd") & "\") Then

            Else

                '今日の日付のフォルダーが存在しない場合
                'dateというフォルダがない場合はフォルダーを作成する 
                My.Computer.FileSystem.CreateDirectory( _
                    today)

            End If
        End If
        ' The title uses slashes, while the folder names use hyphens.
        Me.Text = System.DateTime.Today.ToString("yyyy/M/dd")
        list_load()
    End Sub


    Private Sub listbox_wclick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Try

            ' The selected item is a bare .mfs file name, so shownFolder is put back in front of
            ' it. For an entry a.mfs, the body is read from a.mfs.mfd. Any failure, including no
            ' selection, is swallowed: fields already filled stay filled and Form2 is not shown.
            Form2.TextBox1.Text = IniFileRead("seting", "day", "", shownFolder & ListBox1.SelectedItem)
            Form2.TextBox2.Text = IniFileRead("seting", "sub", "", shownFolder & ListBox1.SelectedItem)
            Form2.TextBox4.Text = IniFileRead("seting", "time", "", shownFolder & ListBox1.SelectedItem)
            Form2.TextBox3.Text = My.Computer.FileSystem.ReadAllText(shownFolder & ListBox1.SelectedItem & ".mfd", System.Text.Encoding.Default)
            Form2.Text = Form2.TextBox2.Text
            Form2.Show()
            Form2.Activate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns to today's folder and creates it if needed, so this menu can always list.
    ''' </summary>
    Private Sub 今日の日程ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 今日の日程ToolStripMenuItem.Click

        shownFolder = today
        If My.Computer.FileSystem.DirectoryExists(shownFolder) Then

        Else

            '今日の日付のフォルダーが存在しない場合
            'dateというフォルダがない場合はフォルダーを作成する 
            My.Computer.FileSystem.CreateDirectory( _
                shownFolder)
        End If

        Me.Text = System.DateTime.Today.ToString("yyyy/M/dd")
        list_load()
    End Sub

    Private Sub 昨日の日程ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 昨日の日程ToolStripMenuItem.Click
        ' previous lets the catch put shownFolder back, so later actions still work on the folder
        ' whose list is on screen.
        Dim previous As String = shownFolder
        Try
            ' No folder is created here. If it is missing, list_load throws and the previous list,
            ' title and folder stay.
            shownFolder = yesterday

            list_load()
            ' The title is set only after a successful load.
            Me.Text = System.DateTime.Today.AddDays(-1).ToString("yyyy/M/dd")
        Catch ex As Exception
            shownFolder = previous
        End Try
    End Sub
    Private Sub 明日の日程ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 明日の日程ToolStripMenuItem.Click
        ' shownFolder is set before the checks so that the creating branch creates the nextday
        ' folder.
        shownFolder = nextday
        If My.Computer.FileSystem.DirectoryExists(nextday) Then
            shownFolder = nextday
        Else
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.CurrentDirectory & "\Date\" & System.DateTime.Today.AddDays(1).ToString("yyyy-0MM-d") & "\") Then
                shownFolder = My.Computer.FileSystem.CurrentDirectory & "\Date\" & System.DateTime.Today.AddDays(1).ToString("yyyy-0MM-d") & "\"
            Else

                '明日の日付のフォルダーが存在しない場合
                'dateというフォルダがない場合はフォルダーを作成する 
                My.Computer.FileSystem.CreateDirectory( _
                    shownFolder)

            End If

        End If
        Me.Text = System.DateTime.Today.AddDays(1).ToString("yyyy/M/dd")
        list_load()
    End Sub

    Private Sub 日付指定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 日付指定ToolStripMenuItem.Click
        ' The list is not reloaded here after the dialog closes.
        selecttime.ShowDialog()
    End Sub

    Private Sub 新しいスケジュールToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新しいスケジュールToolStripMenuItem.Click
        ' The list is reloaded only when the dialog returns OK.
        If newsc.ShowDialog = Windows.Forms.DialogResult.OK Then
            list_load()
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Activate()
    End Sub

    Private Sub 予定の削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 予定の削除ToolStripMenuItem.Click
        ' With nothing selected, SelectedItem is Nothing, which VB compares as equal to an empty
        ' string, so nothing happens.
        If ListBox1.SelectedItem = "" Then

        Else
            Dim result As DialogResult = _
            MessageBox.Show(ListBox1.SelectedItem & "を削除します" & vbCrLf & _
                        "この操作は元に戻せませんが実行しますか", _
                        "削除確認", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Exclamation)
            If result = Windows.Forms.DialogResult.Yes Then
                Try
                    ' The entry is deleted before its body. The list is reloaded even if a delete
                    ' fails.
                    My.Computer.FileSystem.DeleteFile( _
                     shownFolder & ListBox1.SelectedItem _
                    )
                    ' If the first delete throws, this one is not attempted.
                    My.Computer.FileSystem.DeleteFile( _
                    shownFolder & ListBox1.SelectedItem & ".mfd" _
                   )
                Catch ex As Exception

                End Try
                list_load()




            End If
        End If

    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub 常に手前に表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 常に手前に表示ToolStripMenuItem.Click
        ' The menu check mark is kept equal to TopMost, and each click flips both.
        If 常に手前に表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = False
            常に手前に表示ToolStripMenuItem.Checked = False
        ElseIf 常に手前に表示ToolStripMenuItem.Checked = False Then
            Me.TopMost = True
            常に手前に表示ToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        MessageBox.Show("mf_scheduler" & vbCrLf & "Ver1.0.1" & vbCrLf & "作者：サンプル作者" & vbCrLf & "http://scheduler.example", _
                "バージョン情報", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
    End Sub

    Private Sub 予定の再読み込みToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 予定の再読み込みToolStripMenuItem.Click
        ' Rereads shownFolder from disk, so entries added or removed outside the program show up.
        list_load()
    End Sub


    ''' <summary>
    ''' The context menu opens without any changes made here.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
End Class
