''' <summary>
''' Drives the scheduler's entry work through its default forms: saving an entry from newsc, writing
''' and reading entry files with IniFileWrite and IniFileRead, opening an entry into Form2, picking
''' a day with selecttime, and the body text menu. Each test gets a fresh current folder and fresh
''' forms from the base class, so tests can reuse the same day folders without seeing each other's
''' files. Modal dialogs are answered by OnModal's timer. It must be started before the click that
''' opens the dialog, because that click blocks until the dialog closes.
''' </summary>
Public Class EntryTests
    Inherits SchedulerTest

    <Fact>
    Public Sub NewEntryIsSavedInThePickedDaysFolderAndListed()
        Dim main = Started()
        ' Removing the folder that Started made checks that saving an entry creates its day folder
        ' again.
        Directory.Delete(DayFolder(Date.Today), True)
        SaveEntry(Date.Today, "09:30", "会議", "議題：予算" & vbCrLf & "場所：本社")
        ' The entry name is the start time with a full-width colon inside brackets, then the
        ' subject and .mfs. The body is kept next to it under the same name plus .mfd.
        Dim entry = Path.Combine(DayFolder(Date.Today), "[09：30 ～] 会議.mfs")
        ' The end time 10:00 is the value SaveEntry always puts in TextBox5. The day line uses the
        ' long Japanese date pattern with the weekday.
        Assert.Equal({"[seting]", "day=" & Date.Today.ToString("yyyy年 MM月 dd日 (ddd)"), "time=09:30～10:00", "sub=会議"},
                     File.ReadAllLines(entry))
        Assert.Equal("議題：予算" & vbCrLf & "場所：本社", File.ReadAllText(entry & ".mfd"))
        Assert.Equal({"[09：30 ～] 会議.mfs"}, Listed())
        ' The slash and backslash in the subject become underscores in the file name, giving
        ' 資料_案_2.mfs. The sub key still holds the subject unchanged. The body here is empty.
        SaveEntry(Date.Today, "11:00", "資料/案\2", "")
        Assert.Equal("資料/案\2", main.IniFileRead("seting", "sub", "", Path.Combine(DayFolder(Date.Today), "[11：00 ～] 資料_案_2.mfs")))
    End Sub

    <Fact>
    Public Sub ShortStartTimeIsTheFullHour()
        Dim entry = Forms.newsc
        ' Setting a full time first makes sure the labels really change when the text becomes a
        ' bare hour.
        entry.TextBox4.Text = "09:30"
        entry.TextBox4.Text = "9"
        Assert.Equal("9", entry.Label5.Text)
        Assert.Equal("00", entry.Label6.Text)
    End Sub

    <Fact>
    Public Sub IniFileReadReturnsWhatWasWrittenAndEmptyForAMissingKey()
        Dim main = Forms.Form1
        ' The file does not exist yet; the first write below creates it.
        Dim file = folder & "\[12：00 ～] 昼食.mfs"
        main.IniFileWrite("seting", "sub", "昼食", file)
        main.IniFileWrite("seting", "time", "12:00～13:00", file)
        ' Writing sub a second time replaces its value instead of adding another sub line.
        main.IniFileWrite("seting", "sub", "昼食会", file)
        Assert.Equal("昼食会", main.IniFileRead("seting", "sub", "", file))
        Assert.Equal("12:00～13:00", main.IniFileRead("seting", "time", "", file))
        ' A key that was never written reads back as empty.
        Assert.Equal("", main.IniFileRead("seting", "day", "", file))
    End Sub

    <Fact>
    Public Sub OpeningAnEntryShowsItInForm2UnlessItsBodyIsMissing()
        Dim main = Started()
        SaveEntry(Date.Today, "14:05", "来客", "山田様")
        main.ListBox1.SelectedIndex = 0
        DoubleClick(main.ListBox1)
        Dim view = Forms.Form2
        Assert.True(view.Visible)
        Assert.Equal("来客", view.Text)
        Assert.Equal(Date.Today.ToString("yyyy年 MM月 dd日 (ddd)"), view.TextBox1.Text)
        Assert.Equal("来客", view.TextBox2.Text)
        ' Only 14:05 comes from this entry; 10:00 is SaveEntry's fixed end time.
        Assert.Equal("14:05～10:00", view.TextBox4.Text)
        Assert.Equal("山田様", view.TextBox3.Text)

        ' Clearing the default Form2 makes the next access create a new form, so Visible reflects
        ' only the second open.
        Forms.Form2 = Nothing
        ' With its body file gone, the entry is not shown, and the new Form2 stays hidden.
        File.Delete(Path.Combine(DayFolder(Date.Today), "[14：05 ～] 来客.mfs.mfd"))
        DoubleClick(main.ListBox1)
        Assert.False(Forms.Form2.Visible)
    End Sub

    <Fact>
    Public Sub ChosenDateIsShownAndItsFolderMade()
        Dim main = Started()
        Dim planned = Date.Today.AddDays(10)
        ' The first day has a folder holding an entry; the day twenty days ahead has no folder at
        ' all.
        AddEntry(DayFolder(planned), "旅行.mfs")
        For Each day In {planned, Date.Today.AddDays(20)}
            ' The timer is started before the menu click, because the click shows selecttime
            ' modally until Button1 closes it.
            Using OnModal(Sub(dialog)
                              Dim pick = DirectCast(dialog, selecttime)
                              pick.MonthCalendar1.SetDate(day)
                              pick.Button1.PerformClick()
                          End Sub)
                main.日付指定ToolStripMenuItem.PerformClick()
            End Using
            ' The title uses the yyyy/M/dd pattern, while the day folder uses yyyy-M-dd.
            Assert.Equal(day.ToString("yyyy/M/dd"), main.Text)
        Next
        ' The missing folder was made when that day was chosen. The list is empty because the last
        ' day shown had no entries.
        Assert.True(Directory.Exists(DayFolder(Date.Today.AddDays(20))))
        Assert.Empty(Listed())
    End Sub

    <Fact>
    Public Sub BodyMenuTogglesWrapAndScrollBarsAndMovesTextThroughTheClipboard()
        Dim entry = Forms.newsc
        entry.Show()
        Dim body = entry.TextBox3
        entry.右端で折り返すToolStripMenuItem.PerformClick()
        ' The first click turns on both WordWrap and the check mark.
        Assert.True(body.WordWrap And entry.右端で折り返すToolStripMenuItem.Checked)
        entry.右端で折り返すToolStripMenuItem.PerformClick()
        Assert.False(body.WordWrap Or entry.右端で折り返すToolStripMenuItem.Checked)
        entry.スクロールバーToolStripMenuItem.PerformClick()
        entry.スクロールバーToolStripMenuItem.PerformClick()
        ' After two clicks there are no scroll bars and no check mark.
        Assert.Equal(ScrollBars.None, body.ScrollBars)
        Assert.False(entry.スクロールバーToolStripMenuItem.Checked)

        body.Text = "持ち物"
        body.SelectAll()
        ' Cut empties the body and leaves 持ち物 on the clipboard for the paste that follows.
        entry.切り取りToolStripMenuItem.PerformClick()
        Assert.Equal("", body.Text)
        entry.貼り付けToolStripMenuItem.PerformClick()
        body.SelectAll()
        entry.コピーToolStripMenuItem.PerformClick()
        ' Moving the caret to the end makes the second paste append, so the text appears twice.
        body.Select(body.TextLength, 0)
        entry.貼り付けToolStripMenuItem.PerformClick()
        Assert.Equal("持ち物持ち物", body.Text)
    End Sub

    ''' <summary>
    ''' Calls the protected Control.OnDoubleClick through reflection, which raises DoubleClick on
    ''' the currently selected item.
    ''' </summary>
    Private Sub DoubleClick(ByVal list As ListBox)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub
End Class
