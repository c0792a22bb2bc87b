''' <summary>
''' Checks Form1's main window: the day shown at start, moving between days from the menu, deleting
''' and reloading entries, the always-on-top toggle, saving the window's size and place to settings,
''' and the version box and quit item. After each action the test reads back two things: the title
''' in yyyy/M/dd form and the list through Listed. Day folders are filled beforehand with AddEntry
''' under the base class's fresh folder. Started must be called after that whenever the first list
''' has to include those entries.
''' </summary>
Public Class MainWindowTests
    Inherits SchedulerTest

    <Fact>
    Public Sub StartMakesTodaysFolderAndListsItsEntries()
        Dim today = DayFolder(Date.Today)
        Assert.Equal(Date.Today.ToString("yyyy/M/dd"), Started().Text)
        Assert.True(Directory.Exists(today))
        Assert.Empty(Listed())

        ' Dropping the default Form1 makes Started build and load a new one, so the entry added
        ' next is read at load.
        Forms.Form1 = Nothing
        AddEntry(today, "[09：30 ～] 会議.mfs")
        Started()
        Assert.Equal({"[09：30 ～] 会議.mfs"}, Listed())
    End Sub

    <Fact>
    Public Sub DayMenusListThatDayAndSetTheTitle()
        AddEntry(DayFolder(Date.Today.AddDays(-1)), "昨日.mfs")
        AddEntry(DayFolder(Date.Today), "今日.mfs")
        AddEntry(DayFolder(Date.Today.AddDays(1)), "明日.mfs")
        Dim main = Started()
        ' Today comes last, so the title and list end on the starting day after visiting the other
        ' two.
        For Each day In {Tuple.Create(main.昨日の日程ToolStripMenuItem, -1, "昨日.mfs"),
                         Tuple.Create(main.明日の日程ToolStripMenuItem, 1, "明日.mfs"),
                         Tuple.Create(main.今日の日程ToolStripMenuItem, 0, "今日.mfs")}
            day.Item1.PerformClick()
            Assert.Equal({day.Item3}, Listed())
            Assert.Equal(Date.Today.AddDays(day.Item2).ToString("yyyy/M/dd"), main.Text)
        Next
    End Sub

    <Fact>
    Public Sub TomorrowFallsBackToTheOtherFolderNameElseMakesItsOwn()
        ' Tomorrow's folder exists only under the second name pattern, yyyy-0MM-d.
        Dim other = DayFolder(Date.Today.AddDays(1), "yyyy-0MM-d")
        AddEntry(other, "明日.mfs")
        Dim main = Started()
        main.明日の日程ToolStripMenuItem.PerformClick()
        Assert.Equal({"明日.mfs"}, Listed())
        ' The menu lists the folder with the second name and makes no folder under the usual name.
        Assert.False(Directory.Exists(DayFolder(Date.Today.AddDays(1))))

        ' With neither folder present, the next click makes the usual folder, which is empty.
        Directory.Delete(other, True)
        main.明日の日程ToolStripMenuItem.PerformClick()
        Assert.True(Directory.Exists(DayFolder(Date.Today.AddDays(1))))
        Assert.Empty(Listed())
    End Sub

    <Fact>
    Public Sub YesterdayWithoutAFolderKeepsTheShownDay()
        AddEntry(DayFolder(Date.Today), "今日.mfs")
        Dim main = Started()
        ' Yesterday has no folder, so the menu keeps today in the title and list and makes no
        ' folder.
        main.昨日の日程ToolStripMenuItem.PerformClick()
        Assert.Equal({"今日.mfs"}, Listed())
        Assert.Equal(Date.Today.ToString("yyyy/M/dd"), main.Text)
        ' Reload reads the day still shown, which is today.
        main.予定の再読み込みToolStripMenuItem.PerformClick()
        Assert.Equal({"今日.mfs"}, Listed())
        Assert.False(Directory.Exists(DayFolder(Date.Today.AddDays(-1))))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedEntryAfterYesAndNothingWithoutSelection()
        Dim today = DayFolder(Date.Today)
        AddEntry(today, "a.mfs")
        AddEntry(today, "b.mfs")
        Dim main = Started()
        Dim asked = False
        ' With nothing selected the delete item must not ask. The No answer only closes a box if
        ' one does appear.
        Using OnModal(Sub(box)
                          asked = True
                          box.DialogResult = DialogResult.No
                      End Sub)
            main.予定の削除ToolStripMenuItem.PerformClick()
        End Using
        Assert.False(asked)

        ' The index is looked up through Listed, so the test does not depend on the list's order.
        main.ListBox1.SelectedIndex = Array.IndexOf(Listed(), "a.mfs")
        Using OnModal(Sub(box) box.DialogResult = DialogResult.Yes)
            main.予定の削除ToolStripMenuItem.PerformClick()
        End Using
        Assert.False(File.Exists(Path.Combine(today, "a.mfs")))
        ' Deleting an entry also removes its .mfd body.
        Assert.False(File.Exists(Path.Combine(today, "a.mfs.mfd")))
        Assert.Equal({"b.mfs"}, Listed())
    End Sub

    <Fact>
    Public Sub ReloadShowsAnEntryAddedOnDisk()
        Dim main = Started()
        AddEntry(DayFolder(Date.Today), "新.mfs")
        main.予定の再読み込みToolStripMenuItem.PerformClick()
        Assert.Equal({"新.mfs"}, Listed())
    End Sub

    <Fact>
    Public Sub AlwaysOnTopTogglesWithItsCheckMark()
        Dim main = Started()
        Dim item = main.常に手前に表示ToolStripMenuItem
        ' The window starts on top with the item checked, so the first click turns both off.
        item.PerformClick()
        Assert.False(main.TopMost Or item.Checked)
        item.PerformClick()
        Assert.True(main.TopMost And item.Checked)
    End Sub

    <Fact>
    Public Sub WindowSizeAndPlaceGoToTheSettings()
        Dim main = Started()
        ' Size and location go into the settings as soon as they change, without closing the
        ' window.
        main.ClientSize = New Size(320, 200)
        main.Location = New Point(30, 40)
        Assert.Equal(New Size(320, 200), スケジュール.My.MySettings.Default.formsize)
        Assert.Equal(New Point(30, 40), スケジュール.My.MySettings.Default.formloc)
    End Sub

    <Fact>
    Public Sub VersionShowsItsBoxAndQuitCloses()
        Dim main = Started()
        Dim shown As String = Nothing
        Using OnModal(Sub(box)
                          ' The box's own text is a field of the message box window.
                          shown = box.Text & String.Concat(box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                              Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) f.GetValue(box)))
                          box.DialogResult = DialogResult.OK
                      End Sub)
            main.バージョン情報ToolStripMenuItem.PerformClick()
        End Using
        Assert.StartsWith("バージョン情報", shown)
        Assert.Contains("Ver1.0.1", shown)

        main.終了ToolStripMenuItem.PerformClick()
        ' Quit disposes the window rather than only hiding it.
        Assert.True(main.IsDisposed)
    End Sub
End Class
