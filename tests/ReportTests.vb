' The reports of a group and range, opened from the plug-in's header, read from the cells that the
' Excel stand-in kept.
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly g As New TestGroup
    ''' <summary>
    ''' Neither room has a plan room; the rooms differ only by name.
    ''' </summary>
    Private ReadOnly r1 As Integer = g.AddRoom("R1", Nothing)
    Private ReadOnly r2 As Integer = g.AddRoom("R2", Nothing)

    Public Sub Dispose() Implements IDisposable.Dispose
        g.Dispose()
    End Sub

    ''' <summary>Clicks Reports in the header, lets act work in FReports (each message answered OK), closes it; returns the messages.</summary>
    Private Shared Function Report(t As TestHost, act As Action(Of FReports), messages As Integer) As List(Of String)
        ' FReports opens modally, so the first handler gets it, runs act and closes it; the OK
        ' answers queued next go to the message boxes act raises.
        Dim d = New Dialogs().Then(Sub(f)
                                       act(CType(f, FReports))
                                       f.Close()
                                   End Sub)
        For i = 1 To messages
            d.Answer(DialogResult.OK)
        Next
        ' The header control in panTop must be the only one, and its only button opens the
        ' reports.
        Dim header = t.Main.panTop.Controls.OfType(Of TORTERIO.PlugInLib.ucHeader)().Single()
        Return d.Run(Sub() header.Controls.OfType(Of Button)().Single().PerformClick())
    End Function

    Private Shared Function Cell(row As Integer, col As Integer) As Excel.Range
        ' Row and column count from A1 on the first worksheet, starting at 1.
        Return Excel.Application.Running.Worksheets(1).Range("A1").Cells(row, col)
    End Function

    <Fact>
    Public Sub OverviewShowsTheGroupsRoomsAndEachBookingOnItsDays()
        g.AddBooking(r2, "Gast", Today.AddDays(1), Today.AddDays(3))
        Using t = g.Open()
            Dim opened As Object() = Nothing
            Report(t, Sub(f)
                          ' The values are captured inside the handler because the form is closed
                          ' before Report returns.
                          opened = {f.cmbObergruppe.SelectedValue, f.dtpVon.Value.Date, f.dtpBis.Value.Date, f.cmbZimmerauswahl.Enabled}
                          f.cmdStart.PerformClick()
                      End Sub, 1)
            ' The defaults are expected to be the open group, two days back to seven days ahead,
            ' and a disabled room list for the overview.
            Assert.Equal({g.Id, Today.AddDays(-2), Today.AddDays(7), False}, opened)
            Assert.Equal({"Raum", "Raumbeschreibung", Today.AddDays(-2).ToShortDateString()}, {Cell(2, 1).Value2, Cell(2, 2).Value2, Cell(2, 3).Value2})
            Assert.Equal({"R1", "Einzelzimmer (EZ)", "R2"}, {Cell(3, 1).Value2, Cell(3, 2).Value2, Cell(4, 1).Value2})
            Dim days = Enumerable.Range(0, 10)
            ' Day i has its header in column 3 + 2i and its cell in column 4 + 2i; with a start
            ' two days back, a booking from tomorrow to midnight three days ahead marks the days
            ' at index 3 and 4 but not its last day.
            Assert.Equal("---xx-----", String.Concat(days.Select(Function(i) If(Cell(4, 4 + 2 * i).Value2 = "Gast", "x", "-"))))
            Assert.Equal("----------", String.Concat(days.Select(Function(i) If(Cell(3, 4 + 2 * i).Value2 Is Nothing, "-", "x"))))
        End Using
    End Sub

    <Theory>
    <InlineData("2025-03-07 00:00", "2025-03-09 00:00", "-xx---")>
    <InlineData("2025-03-07 15:00", "2025-03-09 09:00", "--xx--")>
    Public Sub OverviewRunsFromVonToBisShadesWeekendsAndMarksDaysTheBookingEndsAfter(start As String, ende As String, marked As String)
        g.AddBooking(r1, "Gast", CDate(start), CDate(ende))
        Using t = g.Open()
            Report(t, Sub(f)
                          f.dtpVon.Value = #3/6/2025#
                          f.dtpBis.Value = #3/10/2025#
                          f.cmdStart.PerformClick()
                      End Sub, 1)
            Dim days = Enumerable.Range(0, 6)
            ' Appending "" turns a missing value into an empty text, so the sixth column, past the
            ' end of the range, compares as "".
            Assert.Equal({"06.03.2025", "07.03.2025", "08.03.2025", "09.03.2025", "10.03.2025", ""}, days.Select(Function(i) Cell(2, 3 + 2 * i).Value2 & ""))
            ' Theme colour 10 marks the shaded columns, expected on the third and fourth days.
            Assert.Equal("--xx--", String.Concat(days.Select(Function(i) If(Cell(2, 3 + 2 * i).Interior.ThemeColor = 10, "x", "-"))))
            ' In both cases a day is expected to be marked when the booking already runs at its
            ' midnight, so a 15:00 start leaves that day unmarked, while a 09:00 end marks its own
            ' day.
            Assert.Equal(marked, String.Concat(days.Select(Function(i) If(Cell(3, 4 + 2 * i).Value2 = "Gast", "x", "-"))))
        End Using
    End Sub

    <Fact>
    Public Sub DetailListsTheRoomsBookingsInTheRangeOrSaysThereAreNone()
        g.AddBooking(r1, "Gast", Today.AddHours(15), Today.AddDays(2).AddHours(9))
        g.AddBooking(r1, "Über das Ende", Today.AddDays(6), Today.AddDays(9))
        g.AddBooking(r1, "Danach", Today.AddDays(8), Today.AddDays(9))
        ' This host is opened without a group, so the group is picked inside the form and the room
        ' list must follow it.
        Using t As New TestHost
            Dim rooms As String() = Nothing, enabled As Boolean
            Dim shown = Report(t, Sub(f)
                                      f.cmbObergruppe.SelectedValue = g.Id
                                      rooms = f.cmbZimmerauswahl.Items.Cast(Of DataRowView)().Select(Function(r) r("itemname").ToString()).ToArray()
                                      f.cmbReports.SelectedIndex = 1
                                      enabled = f.cmbZimmerauswahl.Enabled
                                      f.cmbZimmerauswahl.SelectedValue = r1
                                      f.cmdStart.PerformClick()
                                      f.cmbZimmerauswahl.SelectedValue = r2
                                      f.cmdStart.PerformClick()
                                  End Sub, 2)
            Assert.Equal({"R1", "R2"}, rooms)
            Assert.True(enabled)
            ' The first text is the FReports form's title; the R2 run shows only the no-entry
            ' message, so the cells still hold R1's report.
            Assert.Equal({"Report erfolgreich", "Zu diesem Zimmer gibt es keinen Eintrag"}, shown.Skip(1))
            Assert.Equal({"Raum:", "R1"}, {Cell(1, 1).Value2, Cell(1, 2).Value2})
            Assert.Equal(Today.ToShortDateString() & "|" & Today.AddDays(2).ToShortDateString() & "|Gast|0664 1|gast@example.org|Hund|spät|3|2|1",
                         String.Join("|", Enumerable.Range(1, 10).Select(Function(c) Cell(3, c).Value2)))
            ' Row 4 holds the booking that runs past the range's end, and the one starting after
            ' the end is left out, which leaves row 5 empty.
            Assert.Equal({"Über das Ende", Nothing}, {Cell(4, 3).Value2, Cell(5, 1).Value2})
        End Using
    End Sub

End Class
