' Bookings: add, several rooms at once, edit, ticket mode and the rules they rest on, through the
' dialogs as the plug-in opens them. Rows a test adds are removed when it ends.
Imports System.Configuration
Imports System.Reflection

''' <summary>
''' xUnit builds a new instance for each test and calls Dispose after it, so m_Max is read again per
''' test and every test cleans up only rows numbered above its own starting point.
''' </summary>
Public Class BookingTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the highest booking autoid present when the test starts; coalesce makes it 0 on an
    ''' empty table. Rows the test body inserts itself (Edit, ticket and service tests) are written
    ''' after this runs, so they also land above it. Saved and Dispose both rely on new rows getting
    ''' a larger autoid than any existing one.
    ''' </summary>
    Private ReadOnly m_Max As Integer = CInt(TestHost.Scalar("select coalesce(max(autoid), 0) from t_tp_items_points"))

    Public Sub Dispose() Implements IDisposable.Dispose
        TestHost.Ds.ExcecuteNonQuery("delete from t_tp_items_points where autoid > " & m_Max)
        ' Events are keyed by the booking's autoid (the tests count them with objectkey = autoid),
        ' so the same threshold removes the events belonging to the removed bookings.
        TestHost.Ds.ExcecuteNonQuery("delete from t_pm_event where objectkey > " & m_Max)
    End Sub

    ''' <summary>Clicks a day cell of the chart (month view, column 0 is today).</summary>
    Shared Sub Pick(t As TestHost, row As Integer, col As Integer)
        ' RowHeight is not public, so it is read through reflection on the chart's runtime type.
        Dim h = CInt(t.Chart.GetType().GetProperty("RowHeight", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(t.Chart))
        ' x is the centre of column col and y the centre of row row, below the header. Say
        ' LeftWidth is 150 and HalfHourWidth is 24: col 10 gives x = 150 + 240 + 12 = 402.
        Dim x = t.Chart.LeftWidth + col * t.Chart.HalfHourWidth + t.Chart.HalfHourWidth \ 2, y = CarolLib.GanttPlanner.HeaderHeight + row * h + h \ 2
        ' A Down and an Up at the same point select the cell. The add and edit dialogs then start
        ' from it: Pick(t, 0, 10) leads to itemrefid 1 and day Today + 10 in the first test.
        t.Mouse("Down", x, y) : t.Mouse("Up", x, y)
    End Sub

    ''' <summary>Clicks a grid's check box as the mouse does.</summary>
    Shared Sub Tick(g As DataGridView, row As Integer, col As String)
        ' Focus comes first so the grid reacts to the mouse calls as the active control.
        g.Focus()
        ' r is the cell's rectangle in grid coordinates. c is the check box's bounds inside the
        ' cell, so adding them gives the check box centre.
        Dim r = g.GetCellDisplayRectangle(g.Columns(col).Index, row, False)
        Dim c = g.Rows(row).Cells(col).GetContentBounds(row)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + c.X + c.Width \ 2, r.Y + c.Y + c.Height \ 2, 0)
        For Each what In {"Down", "Up", "Click"}
            ' The protected OnMouseDown, OnMouseUp and OnMouseClick are invoked through
            ' reflection. Invoke dispatches virtually, so the grid's own overrides run and toggle
            ' the cell as a real click would. That is what makes the count label in
            ' FMehrfachzuweisung update below.
            GetType(Control).GetMethod("OnMouse" & what, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {e})
        Next
    End Sub

    ''' <summary>
    ''' Runs the action; the dialog it opens goes to handle and is closed after it, the dialogs
    ''' that follow get the answers in turn (a DialogResult or an Action(Of Form)).
    ''' </summary>
    Shared Function Open(Of T As Form)(action As Action, handle As Action(Of T), ParamArray answers As Object()) As List(Of String)
        ' Exceptions from the handlers are caught inside the dialogs and rethrown only after Run,
        ' so a failing line in a dialog fails the test without leaving that dialog open.
        Dim err As Exception = Nothing
        ' Wraps a handler so that a throw records the first exception (If keeps an earlier one)
        ' and closes the form, letting Run go on to the next dialog.
        Dim safe = Function(h As Action(Of Form)) New Action(Of Form)(
            Sub(f)
                Try
                    h(f)
                Catch ex As Exception
                    err = If(err, ex)
                    f.Close()
                End Try
            End Sub)
        ' The first dialog shown must be a T. If it is not, the CType throws inside safe and the
        ' test fails after Run. The form is closed once handle returns, whether or not handle
        ' clicked anything.
        Dim d = New Dialogs().Then(safe(Sub(f)
                                            handle(CType(f, T))
                                            f.Close()
                                        End Sub))
        For Each a In answers
            ' The answers are consumed in the order the dialogs appear: a DialogResult answers a
            ' message box directly, anything else must be an Action(Of Form). Any other type
            ' throws here, before Run starts.
            If TypeOf a Is DialogResult Then d.Answer(CType(a, DialogResult)) Else d.Then(safe(CType(a, Action(Of Form))))
        Next
        ' Run yields one string per dialog in the order they were shown: message boxes by their
        ' text, forms by their title (compare "Mehrfachzuweisung" and "Person auswählen" in the
        ' assertions). The first entry belongs to the T dialog and is dropped, so callers get only
        ' what followed, e.g. {"Speichern erfolgreich"}.
        Dim shown = d.Run(action)
        If err IsNot Nothing Then Throw err
        Return shown.Skip(1).ToList()
    End Function

    ''' <summary>
    ''' Opens the add dialog from the main form, lets fill set it up and then saves with cmdAdd. The
    ''' answers cover the dialogs the save raises.
    ''' </summary>
    Shared Function Add(t As TestHost, fill As Action(Of FTimeSpanAdd), ParamArray answers As Object()) As List(Of String)
        Return Open(Of FTimeSpanAdd)(Sub() t.Main.cmdAddTime.PerformClick(),
                                     Sub(a)
                                         fill(a)
                                         a.cmdAdd.PerformClick()
                                     End Sub, answers)
    End Function

    ''' <summary>Clicks the "Mehrfachzuweisungen" link.</summary>
    Shared Sub Link(a As FTimeSpanAdd)
        ' OnLinkClicked is protected. Raising it with the label's first link opens the
        ' several-rooms dialog, which the tests' answers then handle.
        a.llMehrfachzuweisung.GetType().GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(a.llMehrfachzuweisung, {New LinkLabelLinkClickedEventArgs(a.llMehrfachzuweisung.Links(0))})
    End Sub

    ''' <summary>
    ''' Returns only the rows this test added, in insertion order. cols is pasted into the SQL as a
    ''' column list, so Rows(0).ItemArray lines up with the names a test passes.
    ''' </summary>
    Function Saved(Optional cols As String = "*") As DataTable
        Return TestHost.Ds.RunQuery("select " & cols & " from t_tp_items_points where autoid > " & m_Max & " order by autoid")
    End Function

    ''' <summary>Changes a setting of the running program's .config and returns its former value.</summary>
    Shared Function Setting(key As String, value As String) As String
        ' Maps the AppDomain's own configuration file, so Save writes the file the running code
        ' reads its appSettings from.
        Dim c = ConfigurationManager.OpenMappedExeConfiguration(New ExeConfigurationFileMap With {
            .ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile}, ConfigurationUserLevel.None)
        ' Null when the key is absent. Passing that null back later removes the key again, which
        ' restores the absent state.
        Dim old = c.AppSettings.Settings(key)?.Value
        c.AppSettings.Settings.Remove(key)
        ' Remove followed by Add replaces the value. Removing a missing key does nothing, and a
        ' null value leaves the key removed.
        If value IsNot Nothing Then c.AppSettings.Settings.Add(key, value)
        c.Save()
        Return old
    End Function

    <Fact>
    Public Sub NewBookingIsSavedWithItsDetailsAndShownInTheChart()
        Using t As New TestHost
            ' Row 0 and column 10 give room itemrefid 1 and day Today + 10, as the row assertion
            ' below shows.
            Pick(t, 0, 10)
            ' Values are captured inside the dialog and asserted after Open returns, once every
            ' dialog is closed.
            Dim shownHour = "", price = "", status As Object = Nothing
            Dim msgs = Add(t, Sub(a)
                                  ' Read before any edit, so these are the defaults the dialog
                                  ' filled in: hour 15, price 45.
                                  shownHour = a.cbAnH.Text
                                  price = a.tbPreis.Text
                                  a.tbZeitspanne.Text = "Familie Gruber"
                                  a.cbAnMin.SelectedValue = 30
                                  ' With hour 15 and minute 30 the start is day + 15.5 h. Two
                                  ' nights put the end at day + 2 at 09:00.
                                  a.tbNacht.Value = 2
                                  a.tbErwachsene.Value = 2
                                  ' 2 adults + 1 child give persanzahl 3.
                                  a.tbKinder.Value = 1
                                  ' Grid row 1 is the service with id 2, stored as "2;".
                                  Tick(a.dgLeistungen, 1, "colIsAssigned")
                                  a.RadHP.Checked = True
                                  a.tbBezahlt.Text = "Rezeption"
                                  a.cmdAdd.Focus()
                              End Sub, New Action(Of Form)(Sub(f)
                                                               ' Runs while the success message is open, so status
                                                               ' is read from a row already written when the
                                                               ' message appears. With a payer entered, status is 0
                                                               ' (compare status 3 without a payer in the
                                                               ' arrival-hour test).
                                                               status = TestHost.Scalar("select status from t_tp_items_points where pointname = 'Familie Gruber'")
                                                               f.DialogResult = DialogResult.OK
                                                           End Sub))
            Assert.Equal({"Speichern erfolgreich"}, msgs)
            Assert.Equal(("15", "45"), (shownHour, price))
            Dim r = Saved().Rows.Cast(Of DataRow).Single()
            Dim day = Today.AddDays(10)
            Assert.Equal({1, day.AddHours(15.5), day.AddDays(2).AddHours(9), 3, 2, "2;", "HP", "45", "Rezeption", 0},
                         {r("itemrefid"), r("starttime"), r("endtime"), r("persanzahl"), r("dauertage"), r("leistungen"), r("verpflegung"), r("preis"), r("bezahltbei"), status})
            Assert.Contains("Familie Gruber", t.Rows()(0).Select(Function(b) b.Title))
            ' Saving a booking writes exactly one event for it.
            Assert.Equal(1L, TestHost.Scalar("select count(*) from t_pm_event where objectkey = " & r("autoid").ToString))
        End Using
    End Sub

    <Fact>
    Public Sub SeveralRoomsGetOneBookingEach()
        Using t As New TestHost
            ' Although row 2 is picked, the saved rows below are for rooms 1 and 2, the ones
            ' chosen in the dialog.
            Pick(t, 2, 20)
            Dim counts As New List(Of String), texts As New List(Of String)
            Dim msgs = Add(t, Sub(a)
                                  a.tbZeitspanne.Text = "Seminargruppe"
                                  Link(a)
                                  texts.Add(a.tbMehrfachzuweisungen.Text)
                                  Link(a)
                                  ' The link is clicked twice. The first dialog is closed and
                                  ' confirmed with Yes, so no rooms are assigned and the text
                                  ' stays "". The second ticks rows 0 and 1 and adds them, giving
                                  ' "Zimmer 1, Zimmer 2, ".
                                  texts.Add(a.tbMehrfachzuweisungen.Text)
                              End Sub,
                           New Action(Of Form)(Sub(f)
                                                   Dim m = CType(f, FMehrfachzuweisung)
                                                   ' Row 2 is ticked twice, so the last click unticks
                                                   ' it. The label reads 1, 3, 5, 3: row 0 adds 1, rows
                                                   ' 1 and 2 add 2 each, and unticking row 2 takes its
                                                   ' 2 off again.
                                                   For Each i In {0, 1, 2, 2}
                                                       Tick(m.dgZimmer, i, "colChk")
                                                       counts.Add(m.lbCnt.Text)
                                                   Next
                                                   ' Closing raises the "Achtung" question, which the
                                                   ' following DialogResult.Yes confirms.
                                                   m.cmdClose.PerformClick()
                                               End Sub), DialogResult.Yes,
                           New Action(Of Form)(Sub(f)
                                                   Dim m = CType(f, FMehrfachzuweisung)
                                                   Tick(m.dgZimmer, 0, "colChk")
                                                   Tick(m.dgZimmer, 1, "colChk")
                                                   m.cmdAdd.Focus()
                                                   m.cmdAdd.PerformClick()
                                               End Sub), DialogResult.OK)
            ' The order is first dialog, close question, second dialog, save message. The second
            ' dialog's add raises no message box of its own.
            Assert.Equal({"Mehrfachzuweisung", "Achtung über den Schließen Button werden die Zuweisungen gelöscht!" & vbNewLine & "Wollen Sie wirklich schließen?",
                          "Mehrfachzuweisung", "Speichern erfolgreich"}, msgs)
            Assert.Equal({"1", "3", "5", "3"}, counts)
            Assert.Equal({"", "Zimmer 1, Zimmer 2, "}, texts)
            ' One row for each chosen room, each with the booking's name.
            Assert.Equal({"1 Seminargruppe", "2 Seminargruppe"}, Saved("itemrefid, pointname").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub EditLoadsTheBookingAndUpdatesItsRow()
        ' Inserted after the constructor read m_Max, so id is above it and Dispose removes the
        ' row. It runs from Today + 10 at 14:00 to Today + 12 at 09:00, with status 3 and service
        ' "1;".
        Dim id = TestHost.Scalar("insert into t_tp_items_points (itemrefid, pointname, starttime, endtime, status, persanzahl, persanzahlerw, " &
            "persanzahlkinder, dauertage, preis, verpflegung, leistungen, bezahltbei, bezahltum) values (1, 'Herr Lang', current_date + 10 + time '14:00', " &
            "current_date + 12 + time '09:00', 3, 1, 1, 0, 2, '90', 'VP', '1;', 'Kasse', current_date) returning autoid")
        ' An event is added with the row, so the last assertion can show that editing does not add
        ' a second one.
        TestHost.Ds.ExcecuteNonQuery("insert into t_pm_event (source, eventtype, objectkey) values ('RessourcenPlaner', 'Appointment', " & id.ToString & ")")
        Using t As New TestHost
            ' Column 11 lies within the booking's days 10 to 12, so the context-menu edit opens
            ' this booking.
            Pick(t, 0, 11)
            Dim loaded = ""
            Dim msgs = Open(Of FTimeSpanAdd)(Sub() t.Main.cmsBearbeiten.PerformClick(),
                                             Sub(a)
                                                 ' Records what the edit dialog loaded: the title
                                                 ' with the room, name, hour, nights, meal plan,
                                                 ' payer, payment date, price, first service ticked
                                                 ' and whether the several-rooms link is enabled
                                                 ' (False when editing).
                                                 loaded = String.Join("|", a.Text, a.tbZeitspanne.Text, a.cbAnH.Text, a.tbNacht.Value, a.RadVP.Checked, a.tbBezahlt.Text, a.dtpBezahlt.Text,
                                                                      a.tbPreis.Text, a.dgLeistungen.Rows(0).Cells("colIsAssigned").Value, a.llMehrfachzuweisung.Enabled)
                                                 a.tbZeitspanne.Text = "Herr und Frau Lang"
                                                 a.tbErwachsene.Value = 2
                                                 a.cmdAdd.PerformClick()
                                             End Sub, DialogResult.OK)
            Assert.Equal({"Speichern erfolgreich"}, msgs)
            Assert.Equal("Zeitspanne bearbeiten (Raum Zimmer 1)|Herr Lang|14|2|True|Kasse|" & Today.ToShortDateString() & "|90|True|False", loaded)
            ' The same autoid shows the edit updated the row instead of adding one. 2 adults + 0
            ' children give persanzahl 2, and the untouched columns keep their stored values.
            Assert.Equal({id, "Herr und Frau Lang", 2, "VP", "1;", 2, Today.AddDays(10).AddHours(14), Today.AddDays(12).AddHours(9)},
                         Saved("autoid, pointname, persanzahl, verpflegung, leistungen, dauertage, starttime, endtime").Rows(0).ItemArray)
            Assert.Equal(1L, TestHost.Scalar("select count(*) from t_pm_event where objectkey = " & id.ToString))
        End Using
    End Sub

    <Fact>
    Public Sub TicketModeSavesAndLoadsTheTicketColumnsAndShowsTheRoomPhoto()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "garlaren-fotos")
        IO.Directory.CreateDirectory(dir)
        ' A 4×4 image saved into the photo folder. pbRoomImg being set below shows the dialog
        ' found it for the chosen room.
        Using b As New Bitmap(4, 4) : b.Save(IO.Path.Combine(dir, "100002-E-010.png")) : End Using
        Dim oldTicket = Setting("RKVView.Raumreservierung.MitTicket", "true")
        ' Both settings are switched on, and their former values are kept for the Finally block.
        Dim oldFotos = Setting("RKVView.Ressourcenplaner.PfadFuerRaumfotos", dir)
        Try
            Using t As New TestHost
                t.Main.cmbOGrp.SelectedValue = 2
                Pick(t, 0, 12)
                Dim shown = ""
                Dim msgs = Add(t, Sub(a)
                                      Dim u = a.UcRaumreservierung1
                                      ' Captures the tab titles (only "Raumreservierung"), whether
                                      ' the control and photo are shown, the visibility of the
                                      ' three variant buttons (the second is hidden) and the
                                      ' number of firms (2).
                                      shown = String.Join("|", String.Join(",", a.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text)),
                                                          u.Visible, u.pbRoomImg.Image IsNot Nothing, String.Join(",", {u.rbVar1, u.rbVar2, u.rbVar3}.Select(Function(r) r.Visible)),
                                                          u.cmbFirma.Items.Count)
                                      u.txtBezeichnung.Text = "Schulung"
                                      u.dtpVon.Value = Today.AddDays(12).AddHours(8)
                                      u.dtpBis.Value = Today.AddDays(14).AddHours(17)
                                      u.rbVar3.Checked = True
                                      u.cmbFirma.SelectedValue = 2
                                      u.nudTeilnehmerAnzahl.Value = 12
                                      ' Opens the person picker. The next Action picks "P1002" in
                                      ' its only ListBox, and the trailing OK answers the save
                                      ' message.
                                      u.cmdPers.PerformClick()
                                  End Sub, New Action(Of Form)(Sub(p)
                                                                   p.Controls.OfType(Of ListBox).Single().SelectedValue = "P1002"
                                                                   p.DialogResult = DialogResult.OK
                                                               End Sub), DialogResult.OK)
                Assert.Equal({"Person auswählen", "Speichern erfolgreich"}, msgs)
                Assert.Equal("Raumreservierung|True|True|True,False,True|2", shown)
                ' The person number is stored with a trailing semicolon, and the person's name and
                ' phone are filled in from the choice. rbVar3 stores variante 3.
                Assert.Equal({"Schulung", Today.AddDays(12).AddHours(8), Today.AddDays(14).AddHours(17), 3, "P1002;", "Huber Markus", "+43 1 4000 202", 2, 12},
                             Saved("pointname, starttime, endtime, variante, person_pnr, person_name, person_tel, teilnehmer_firma, teilnehmer_anzahl").Rows(0).ItemArray)
                Pick(t, 0, 12)
                ' Reopens the same booking with no answers. The handler only reads, and Open
                ' closes the dialog without saving.
                Open(Of FTimeSpanAdd)(Sub() t.Main.cmsBearbeiten.PerformClick(),
                                      Sub(a)
                                          Dim u = a.UcRaumreservierung1
                                          shown = String.Join("|", u.txtBezeichnung.Text, u.dtpBis.Value, u.rbVar3.Checked, u.cmbFirma.Text, u.nudTeilnehmerAnzahl.Value, u.txtPersEmail.Text)
                                      End Sub)
                ' The firm is shown by name for value 2, and the email is loaded although the test
                ' never set it.
                Assert.Equal("Schulung|" & Today.AddDays(14).AddHours(17) & "|True|Donau Technik KG|12|markus.huber@example.org", shown)
            End Using
        Finally
            ' Runs even when an assertion failed, so later tests see the settings and temp folder
            ' as before.
            Setting("RKVView.Raumreservierung.MitTicket", oldTicket)
            Setting("RKVView.Ressourcenplaner.PfadFuerRaumfotos", oldFotos)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub TicketModeEditsABookingSavedWithoutTicketData()
        Dim id = TestHost.Scalar("insert into t_tp_items_points (itemrefid, pointname, starttime, endtime, status, persanzahl, persanzahlerw, " &
            "persanzahlkinder, dauertage, leistungen) values (1, 'Frau Ott', current_date + 20 + time '15:00', current_date + 22 + time '09:00', 3, 1, 1, 0, 2, '1;') returning autoid")
        Dim oldTicket = Setting("RKVView.Raumreservierung.MitTicket", "true")
        Try
            Using t As New TestHost
                ' Column 21 lies within days 20 to 22 of this booking.
                Pick(t, 0, 21)
                Dim shown = ""
                Dim msgs = Open(Of FTimeSpanAdd)(Sub() t.Main.cmsBearbeiten.PerformClick(),
                                                 Sub(a)
                                                     shown = a.UcRaumreservierung1.txtBezeichnung.Text & "|" & a.UcRaumreservierung1.dtpBis.Value
                                                     a.cmdAdd.PerformClick()
                                                 End Sub, DialogResult.OK)
                Assert.Equal({"Speichern erfolgreich"}, msgs)
                Assert.Equal("Frau Ott|" & Today.AddDays(22).AddHours(9), shown)
                ' Times, nights and services survive the save, and teilnehmer_firma stays NULL.
                Assert.Equal({id, Today.AddDays(20).AddHours(15), Today.AddDays(22).AddHours(9), 2, "1;", DBNull.Value},
                             Saved("autoid, starttime, endtime, dauertage, leistungen, teilnehmer_firma").Rows(0).ItemArray)
            End Using
        Finally
            Setting("RKVView.Raumreservierung.MitTicket", oldTicket)
        End Try
    End Sub

    <Fact>
    Public Sub AClearedSeveralRoomsChoiceSavesForTheChartsRoom()
        Using t As New TestHost
            Pick(t, 0, 25)
            Dim msgs = Add(t, Sub(a)
                                  a.tbZeitspanne.Text = "Herr Berger"
                                  Link(a)
                              End Sub, New Action(Of Form)(Sub(f) CType(f, FMehrfachzuweisung).cmdClose.PerformClick()), DialogResult.Yes, DialogResult.OK)
            Assert.Equal({"Mehrfachzuweisung", "Achtung über den Schließen Button werden die Zuweisungen gelöscht!" & vbNewLine & "Wollen Sie wirklich schließen?", "Speichern erfolgreich"}, msgs)
            Assert.Equal({"1 Herr Berger"}, Saved("itemrefid, pointname").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    ''' <summary>The checks on saving: each shows its message and saves nothing; the duplicate check asks first.</summary>
    <Theory>
    <InlineData("", 1, "OK", "Bezeichnung muss ausgefüllt werden. ", 0)>
    <InlineData("Gast", 0, "OK,OK", "Abreisetag darf nicht vor dem Anreisetag sein.|Anreisedatum muss vor dem Abreisedatum sein.", 0)>
    <InlineData("herr novak", 1, "No", "Eine Reservierung auf diesen Namen ist bereits vorhanden.", 0)>
    <InlineData("Herr Novak", 1, "Yes,OK", "Eine Reservierung auf diesen Namen ist bereits vorhanden.|Speichern erfolgreich", 1)>
    Public Sub ChecksShowTheirMessagesAndSaveOnlyWhenPassed(name As String, days As Integer, answers As String, expected As String, rows As Integer)
        Using t As New TestHost
            Pick(t, 2, 3)
            Dim msgs = Add(t, Sub(a)
                                  a.tbZeitspanne.Text = name
                                  ' A days value of 0 puts departure on the arrival day, which
                                  ' raises both date messages.
                                  a.dtpAbreise.Value = a.dtpAnreise.Value.AddDays(days)
                              End Sub, answers.Split(","c).Select(Function(s) CObj([Enum].Parse(GetType(DialogResult), s))).ToArray())
            ' Only the text before the first carriage return is compared, so messages with more
            ' lines are matched by their first line.
            Assert.Equal(expected.Split("|"c), msgs.Select(Function(m) m.Split(ChrW(13))(0)))
            Assert.Equal(rows, Saved().Rows.Count)
        End Using
    End Sub

    ''' <summary>Moving the departure sets the nights (3 before) to the calendar days from arrival day to departure day, at least one; changed nights put the departure at arrival plus nights.</summary>
    <Theory>
    <InlineData(0, 96, 4, 96)>
    <InlineData(10, 71, 3, 71)>
    <InlineData(10, 2, 1, 24)>
    Public Sub DepartureSetsTheNights(arrivalHour As Integer, departureHours As Integer, nights As Integer, staysHours As Integer)
        Using t As New TestHost
            Pick(t, 2, 3)
            Dim got = ""
            Open(Of FTimeSpanAdd)(Sub() t.Main.cmdAddTime.PerformClick(),
                                  Sub(a)
                                      ' Arrival is midnight of the dialog's arrival day plus
                                      ' arrivalHour. Nights are then set to 3, so any other result
                                      ' comes from the departure change.
                                      Dim arrival = a.dtpAnreise.Value.Date.AddHours(arrivalHour)
                                      a.dtpAnreise.Value = arrival
                                      a.tbNacht.Value = 3
                                      ' 10:00 + 71 h is day 3 at 09:00, which is 3 calendar days,
                                      ' so 3 nights and the departure stays. 10:00 + 2 h is still
                                      ' day 0, raised to 1 night, which moves the departure to
                                      ' arrival + 24 h.
                                      a.dtpAbreise.Value = arrival.AddHours(departureHours)
                                      got = a.tbNacht.Value & " " & (a.dtpAbreise.Value - arrival).TotalHours
                                  End Sub)
            Assert.Equal(nights & " " & staysHours, got)
        End Using
    End Sub

    <Fact>
    Public Sub ArrivalHourComesFromTheSettingsAndHour24IsMidnightOfTheNextDayWithoutPayerStatus3()
        ' Only the time of ankunftszeit shows up in the dialog (14:45). The row is found again by
        ' zoomlevel 2 for cleanup.
        TestHost.Ds.ExcecuteNonQuery("insert into t_tp_einstellungen (zoomlevel, ankunftszeit) values (2, '2000-01-01 14:45')")
        Try
            Using t As New TestHost
                Pick(t, 2, 5)
                Dim shown = "", status As Object = Nothing
                Add(t, Sub(a)
                           shown = a.cbAnH.Text & ":" & a.cbAnMin.Text
                           a.tbZeitspanne.Text = "Spätankunft"
                           ' Column 5 is Today + 5, and hour 24 gives midnight at the start of
                           ' Today + 6.
                           a.cbAnH.SelectedValue = 24
                       End Sub, New Action(Of Form)(Sub(f)
                                                        ' Read while the success message is open. Without a
                                                        ' payer the row gets status 3.
                                                        status = TestHost.Scalar("select status from t_tp_items_points where pointname = 'Spätankunft'")
                                                        f.DialogResult = DialogResult.OK
                                                    End Sub))
                Assert.Equal("14:45", shown)
                Assert.Equal({Today.AddDays(6), 3}, {Saved("starttime").Rows(0)(0), status})
            End Using
        Finally
            TestHost.Ds.ExcecuteNonQuery("delete from t_tp_einstellungen where zoomlevel = 2")
        End Try
    End Sub

    ''' <summary>Editing ticks the services whose id stands in the stored "id;id;" and saves the ticked ones back in that form.</summary>
    <Theory>
    <InlineData("1;2;", "True,True", "1;2;")>
    <InlineData("12;2;", "False,True", "2;")>
    <InlineData("", "False,False", "")>
    Public Sub ServicesAreStoredAsIdsEachFollowedBySemicolon(stored As String, ticked As String, written As String)
        ' The stored services go in as a parameter, so the empty case stores an empty string, and
        ' that is what the test expects back.
        TestHost.Ds.ExcecuteNonQuery("insert into t_tp_items_points (itemrefid, pointname, starttime, endtime, status, persanzahl, persanzahlerw, " &
            "persanzahlkinder, dauertage, leistungen) values (1, 'Frau Ott', current_date + 20, current_date + 21, 3, 1, 1, 0, 1, @l)", TestHost.Ds.GetNewParameter("@l", stored))
        Using t As New TestHost
            ' Column 20 is the booking's first day.
            Pick(t, 0, 20)
            Dim got = ""
            Open(Of FTimeSpanAdd)(Sub() t.Main.cmsBearbeiten.PerformClick(),
                                  Sub(a)
                                      ' One value per grid row in grid order. "12;2;" ticks only
                                      ' the second row, so ids are matched whole: "12;" does not
                                      ' tick id 1, and saving writes back "2;".
                                      got = String.Join(",", a.dgLeistungen.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("colIsAssigned").Value))
                                      a.cmdAdd.PerformClick()
                                  End Sub, DialogResult.OK)
            Assert.Equal(ticked, got)
            Assert.Equal(written, Saved("leistungen").Rows(0)(0))
        End Using
    End Sub

End Class
