''' <summary>
''' Each test runs in a fresh current folder, as the program does from its data folder, and
''' drives the default forms; afterwards they are disposed so the next test starts anew.
''' </summary>
Public MustInherit Class SchedulerTest
    Implements IDisposable

    Protected ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly previous As String = Environment.CurrentDirectory

    Protected Sub New()
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
    End Sub

    Friend ReadOnly Property Forms As スケジュール.My.MyProject.MyForms
        Get
            Return スケジュール.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Form1 on screen, after its Load.</summary>
    Protected Function Started() As Form1
        Forms.Form1.Show()
        Return Forms.Form1
    End Function

    ''' <summary>The real path of a day's folder, in Form1's folder name format.</summary>
    Protected Function DayFolder(ByVal day As Date, Optional ByVal format As String = "yyyy-M-dd") As String
        Return Path.Combine(folder, "Date", day.ToString(format))
    End Function

    ''' <summary>An entry file and its body, as newsc leaves them.</summary>
    Protected Sub AddEntry(ByVal dayPath As String, ByVal name As String)
        Directory.CreateDirectory(dayPath)
        File.WriteAllText(Path.Combine(dayPath, name), "[seting]" & vbCrLf & "sub=" & name & vbCrLf)
        File.WriteAllText(Path.Combine(dayPath, name & ".mfd"), "本文")
    End Sub

    ''' <summary>Form1's list as bare names (Mono keeps a separator before each).</summary>
    Protected Function Listed() As String()
        Return Forms.Form1.ListBox1.Items.Cast(Of String).Select(Function(item) item.TrimStart("/"c, "\"c)).ToArray()
    End Function

    ''' <summary>Runs answer on the next modal window (a dialog or message box) once it shows,
    ''' until the returned timer is disposed.</summary>
    Protected Function OnModal(ByVal answer As Action(Of Form)) As Timer
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim modal = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If modal IsNot Nothing Then
                                       timer.Stop()
                                       answer(modal)
                                   End If
                               End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>新しい予定 from Form1's menu, filled in and saved in newsc.</summary>
    Protected Sub SaveEntry(ByVal day As Date, ByVal start As String, ByVal subject As String, ByVal body As String)
        Using OnModal(Sub(dialog)
                          Dim entry = DirectCast(dialog, newsc)
                          entry.DateTimePicker1.Value = day
                          entry.TextBox4.Text = start
                          entry.TextBox5.Text = "10:00"
                          entry.TextBox2.Text = subject
                          entry.TextBox3.Text = body
                          entry.Button1.PerformClick()
                      End Sub)
            Forms.Form1.新しいスケジュールToolStripMenuItem.PerformClick()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Form1 = Nothing
        Forms.Form2 = Nothing
        Forms.newsc = Nothing
        Forms.selecttime = Nothing
        Environment.CurrentDirectory = previous
        Directory.Delete(folder, True)
    End Sub
End Class
