' The chart's jobs (view, context menu, status, drag) on a group of their own with two rooms.
Imports System.Reflection
Imports CarolLib

''' <summary>
''' Each test gets a fresh instance, because xUnit builds one per test, so the group, rooms and host
''' made here serve that test alone and Dispose clears them afterwards.
''' </summary>
Public Class ChartTests
    Implements IDisposable

    Private ReadOnly t As TestHost
    Private ReadOnly gid, roomA, roomB As Integer
    ''' <summary>
    ''' Day1 is midnight of tomorrow, fixed when the instance is built, so a booking from Day1 on
    ''' lies wholly in the future when the chart loads it.
    ''' </summary>
    Private ReadOnly Day1 As Date = Today.AddDays(1)

    Public Sub New()
        ' The group and both rooms are inserted before the host is created, so the new group is
        ' already among the groups the host lists when it opens.
        gid = CInt(TestHost.Scalar("insert into t_tp_ogroup (ogrpname) values ('Zz Chart') returning autoid"))
        ' The item types 1 and 2 give the row titles ending in EZ and DZ that
        ' ChangingTheGroupShowsItsRoomsAndBookings expects.
        roomA = CInt(TestHost.Scalar("insert into t_tp_items (ogroupid, itemname, itemtyp) values (" & gid & ", 'Raum A', 1) returning autoid"))
        roomB = CInt(TestHost.Scalar("insert into t_tp_items (ogroupid, itemname, itemtyp) values (" & gid & ", 'Raum B', 2) returning autoid"))
        t = New TestHost
        ' Act queues no answers, so any dialog raised by switching the group fails the test.
        Act(Sub() t.Main.cmbOGrp.SelectedValue = gid)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The host is closed before the rows go, and the deletes then run from bookings to rooms
        ' to group, since bookings point at rooms through itemrefid and rooms at the group through
        ' ogroupid.
        t.Dispose()
        ' The settings row with chuid -1 is the one that
        ' SwitchingTheViewChangesLabelAndReadsThatLevelsSettings inserts.
        TestHost.Scalar("delete from t_tp_items_points where itemrefid in (" & roomA & "," & roomB & ");" &
                        "delete from t_tp_items where ogroupid = " & gid & "; delete from t_tp_ogroup where autoid = " & gid & ";" &
                        "delete from t_tp_einstellungen where chuid = -1")
    End Sub

    Private Function Book(room As Integer, start As Date, [end] As Date, status As Integer) As Integer
        ' Times are written as literal text cut to the minute, so seconds are dropped; the new
        ' autoid comes back through "returning autoid" for later status and delete checks.
        Return CInt(TestHost.Scalar(String.Format("insert into t_tp_items_points (itemrefid, pointname, starttime, endtime, status) " &
                                                  "values ({0}, 'Gast', '{1:yyyy-MM-dd HH:mm}', '{2:yyyy-MM-dd HH:mm}', {3}) returning autoid", room, start, [end], status)))
    End Function

    Private Sub Reload()
        Act(Sub() t.Main.cmdReload.PerformClick())
    End Sub

    ''' <summary>Chart position of a time (x) in a row (y, its middle).</summary>
    Private Function At(time As Date, row As Integer) As Point
        Dim c = t.Chart
        ' Row height is the visible height below the header and above the horizontal scrollbar,
        ' integer-divided by RowPageSize; for example, 500 minus a 50 header minus a 17 scrollbar
        ' over 2 rows gives 433 \ 2 = 216.
        Dim rowH = (c.ClientSize.Height - GanttPlanner.HeaderHeight - SystemInformation.HorizontalScrollBarHeight) \ c.RowPageSize
        ' Month view counts whole days from the start's midnight; other views count half hours
        ' from the start floored to a half hour, so a start of 09:40 floors to 09:30 and 10:15
        ' lands 1.5 columns in.
        Dim col = If(c.ZoomLevel = GanttPlanner.ZoomLevels.Month, (time - c.StartTime.Date).TotalDays,
                     (time - c.StartTime.Date.AddMinutes(Math.Floor(c.StartTime.TimeOfDay.TotalMinutes / 30) * 30)).TotalMinutes / 30)
        ' X adds the room column's LeftWidth to the column offset, rounded, and Y is the middle of
        ' the row, so a click there falls inside that row's bar.
        Return New Point(c.LeftWidth + CInt(col * c.HalfHourWidth), GanttPlanner.HeaderHeight + row * rowH + rowH \ 2)
    End Function

    Private Sub RightClick(p As Point)
        ' Down and Up use the right button so nothing is dragged, and only the Click runs under
        ' Act, where a dialog it raises fails the test.
        t.Mouse("Down", p.X, p.Y, MouseButtons.Right)
        t.Mouse("Up", p.X, p.Y, MouseButtons.Right)
        Act(Sub() t.Mouse("Click", p.X, p.Y, MouseButtons.Right))
    End Sub

    Private Function Status(id As Integer) As Integer
        ' This reads the stored status from the database, while the asserts on t.Rows() check the
        ' chart's own copy.
        Return CInt(TestHost.Scalar("select status from t_tp_items_points where autoid = " & id))
    End Function

    <Fact>
    Public Sub ChangingTheGroupShowsItsRoomsAndBookings()
        ' Only room B gets a booking, so the counts per row must come out as 0 and 1 in room
        ' order.
        Book(roomB, Day1, Day1.AddDays(2), 0)
        Reload()
        Assert.Equal("Zz Chart", t.Main.cmbOGrp.Text)
        Assert.Equal({"Raum A    EZ", "Raum B    DZ"}, t.Rows().Select(Function(r) r.GroupTitle).ToArray())
        Assert.Equal({0, 1}, t.Rows().Select(Function(r) r.Count).ToArray())
    End Sub

    <Fact>
    Public Sub MonthYearAndTodayMoveTheStart()
        ' Index 2 of the month list gives March, and the year box then moves that start to the
        ' next year while keeping the month.
        Act(Sub() t.Main.cmbMonate.SelectedIndex = 2)
        Assert.Equal(New Date(Now.Year, 3, 1), t.Chart.StartTime)
        Act(Sub() t.Main.tbJahr.Value = Now.Year + 1)
        Assert.Equal(New Date(Now.Year + 1, 3, 1), t.Chart.StartTime)
        Act(Sub() t.Main.cmdToday.PerformClick())
        ' The Today button puts the start three days before now; the check allows one minute,
        ' because Now moves on between the click and the assert.
        Assert.InRange(t.Chart.StartTime, Now.AddDays(-3).AddMinutes(-1), Now.AddDays(-3))
        Assert.Equal(0, t.Chart.HScrollValue)
    End Sub

    <Theory>
    <InlineData("reload")>
    <InlineData("timer")>
    Public Sub ReloadAndTimerReadNewBookings(how As String)
        Book(roomA, Day1, Day1.AddDays(2), 0)
        If how = "reload" Then
            Reload()
        Else
            ' The timer path checks the 600000 ms interval and that the timer runs, then calls the
            ' protected Timer.OnTick by reflection to raise Tick at once instead of waiting.
            Assert.Equal(600000, t.Main.Timer1.Interval)
            Assert.True(t.Main.Timer1.Enabled)
            Act(Sub() GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t.Main.Timer1, {EventArgs.Empty}))
        End If
        Assert.Equal("Gast", t.Rows()(0).Single().Title)
    End Sub

    <Fact>
    Public Sub ColoursOffDrawsEveryBarWithStatusZero()
        ' The booking spans today with status 2, so only the chkFarben setting decides whether the
        ' chart's bar reports 0 or 2.
        Book(roomA, Today.AddDays(-1), Day1, 2)
        Reload()
        Act(Sub() t.Main.chkFarben.Checked = False)
        Assert.Equal(0, t.Rows()(0).Single().Status)
        Act(Sub() t.Main.chkFarben.Checked = True)
        Assert.Equal(2, t.Rows()(0).Single().Status)
    End Sub

    <Fact>
    Public Sub SwitchingTheViewChangesLabelAndReadsThatLevelsSettings()
        ' The row stores settings for zoom level 1, and clicking cmdChange from the starting view
        ' is expected to give the day view that uses those values.
        TestHost.Scalar("insert into t_tp_einstellungen (zoomlevel, zoomfaktorzimmer, zoomfaktortage, anzeigemonate, breitezimmerspalte, chuid) values (1, 1, 20, 2, 150, -1)")
        Act(Sub() t.Main.cmdChange.PerformClick())
        Assert.Equal(GanttPlanner.ZoomLevels.Day, t.Chart.ZoomLevel)
        Assert.Equal("Tagesansicht", t.Main.lblAnsichtName.Text)
        ' HalfHourWidth 20, LeftWidth 150 and RowPageSize 1 come from the inserted row, and
        ' TotalHour 62 is expected with anzeigemonate 2.
        Assert.Equal({20, 150, 62, 1}, {t.Chart.HalfHourWidth, t.Chart.LeftWidth, t.Chart.TotalHour, t.Chart.RowPageSize})
        Act(Sub() t.Main.cmdChange.PerformClick())
        Assert.Equal("Monatsansicht", t.Main.lblAnsichtName.Text)
        ' Back in month view the widths and page size differ from the inserted row, so that row
        ' does not carry over to the other level.
        Assert.Equal({9, 155, 2}, {t.Chart.HalfHourWidth, t.Chart.TotalHour, t.Chart.RowPageSize})
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub RightClickEnablesTheEntriesForABarOrOnlyAdding(onBar As Boolean)
        Book(roomA, Day1, Day1.AddDays(2), 0)
        Reload()
        ' The booking runs from Day1 for two days, so Day1 plus 1 hits its bar and Day1 plus 5
        ' hits an empty cell in the same row.
        RightClick(At(Day1.AddDays(If(onBar, 1, 5)), 0))
        Dim m = t.Main
        Assert.True(m.cmsPoints.Visible)
        Assert.Equal({True, onBar, onBar, onBar, onBar, onBar},
                     {m.cmsAdd.Enabled, m.cmsBearbeiten.Enabled, m.cmsDelete.Enabled, m.cmsAngekommen.Enabled, m.cmsNichtangekommen.Enabled, m.cmsAbgereist.Enabled})
        ' The menu is closed so it does not stay open after the test.
        m.cmsPoints.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheBooking()
        Dim id = Book(roomA, Day1, Day1.AddDays(2), 0)
        Reload()
        RightClick(At(Day1.AddDays(1), 0))
        ' The single Yes answers the confirmation; any further dialog, or none at all, fails
        ' inside Run.
        Dim shown = New Dialogs().Answer(DialogResult.Yes).Run(Sub() t.Main.cmsDelete.PerformClick())
        Assert.Equal({"Wollen Sie den Eintrag wirklich löschen?"}, shown)
        Assert.Equal(0L, CLng(TestHost.Scalar("select count(*) from t_tp_items_points where autoid = " & id)))
        Assert.Empty(t.Rows()(0))
    End Sub

    <Theory>
    <InlineData(0, 2)>
    <InlineData(1, 5)>
    <InlineData(2, 6)>
    Public Sub ArrivedNotYetAndDepartedSetTheStatus(entry As Integer, expected As Integer)
        ' The booking runs from yesterday to two days after Day1, so clicking at Day1 always lands
        ' on it, and it has already begun for the status entries.
        Dim id = Book(roomA, Today.AddDays(-1), Day1.AddDays(1), 0)
        Reload()
        RightClick(At(Day1, 0))
        ' The entries 0, 1 and 2 are cmsAngekommen, cmsNichtangekommen and cmsAbgereist, expected
        ' to leave status 2, 5 and 6 both in the table and on the bar.
        Dim item = {t.Main.cmsAngekommen, t.Main.cmsNichtangekommen, t.Main.cmsAbgereist}(entry)
        Act(Sub() item.PerformClick())
        t.Main.cmsPoints.Close()
        Assert.Equal(expected, Status(id))
        Assert.Equal(expected, t.Rows()(0).Single().Status)
    End Sub

    <Fact>
    Public Sub EachLoadResetsFutureBookingsNotArrived()
        ' After one load, the future booking with status 6 must read 5, while the arrived future
        ' one (2) and the past one (6) keep their values.
        Dim future = Book(roomA, Day1, Day1.AddDays(1), 6)
        Dim arrived = Book(roomA, Day1.AddDays(2), Day1.AddDays(3), 2)
        Dim past = Book(roomB, Today.AddDays(-2), Today.AddDays(-1), 6)
        Reload()
        Assert.Equal({5, 2, 6}, {Status(future), Status(arrived), Status(past)})
    End Sub

    ''' <summary>In day view (half-hour columns) a booking of 10:00 to 12:00 tomorrow is dragged on or
    ''' its end pulled; saved with the stored times of day and the end at least on the next day.</summary>
    <Theory>
    <InlineData(False, 49, 1, DialogResult.Yes, 1, 1, 2)>
    <InlineData(False, 49, 1, DialogResult.No, 0, 0, 0)>
    <InlineData(True, 2, 0, DialogResult.Yes, 0, 0, 1)>
    Public Sub DraggingAsksThenSavesOrSnapsBack(grabEnd As Boolean, cols As Integer, rows As Integer, answer As DialogResult,
                                                room As Integer, startDays As Integer, endDays As Integer)
        Dim start = Day1.AddHours(10)
        Dim id = Book(roomA, start, start.AddHours(2), 0)
        ' One click on cmdChange switches to the day view, so a column is half an hour wide.
        Act(Sub() t.Main.cmdChange.PerformClick())
        ' A grab on the end sits 2 px left of the bar's right edge, and a grab on the body sits 3
        ' px right of its start, so both fall inside the bar.
        Dim from = If(grabEnd, At(start.AddHours(2), 0) + New Size(-2, 0), At(start, 0) + New Size(3, 0))
        ' The drop is cols half-hour widths to the right and rows row heights down; since from is
        ' at the middle of row 0, At(start, 1).Y minus from.Y is one row height.
        Dim [to] = from + New Size(cols * t.Chart.HalfHourWidth, rows * (At(start, 1).Y - from.Y))
        t.Mouse("Down", from.X, from.Y)
        t.Mouse("Move", [to].X, [to].Y)
        ' Only the Up runs under Run, because the confirmation opens on release; with No, the
        ' stored values stay as booked.
        Dim shown = New Dialogs().Answer(answer).Run(Sub() t.Mouse("Up", [to].X, [to].Y))
        Assert.Equal({"Wollen Sie die Reservierung wirklich ändern?"}, shown)
        Dim saved = TestHost.Ds.RunQuery("select itemrefid, starttime, endtime from t_tp_items_points where autoid = " & id).Rows(0)
        ' With 49 columns (24 h 30 min) and one row down, the booking must move to room B with
        ' start and end exactly one day later at the same times; pulling the end by 2 columns must
        ' still store the end a whole day later.
        Assert.Equal({If(room = 0, roomA, roomB), start.AddDays(startDays), start.AddDays(endDays).AddHours(2)},
                     {CInt(saved("itemrefid")), saved("starttime"), saved("endtime")})
        ' The index room picks the chart row (0 for room A, 1 for room B) where the moved bar must
        ' now start.
        Assert.Equal(start.AddDays(startDays), t.Rows()(room).Single().StartTime)
    End Sub

End Class
