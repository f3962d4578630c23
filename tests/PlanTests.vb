' The plan link: a plan room assigned to a chart row, removed and zoomed to, from the chart's menu,
' the rooms tab of Verwaltung and FZeileAdd, with the plan selection set as the example host sets it.
Imports System.Reflection

''' <summary>
''' Field initializers run in order, so g exists before p1 and p2 are added to it; P1 carries a plan
''' room and P2 none.
''' </summary>
Public Class PlanTests
    Implements IDisposable

    Private ReadOnly g As New TestGroup
    Private ReadOnly p1 As Integer = g.AddRoom("P1", "100001-1-101")
    Private ReadOnly p2 As Integer = g.AddRoom("P2", Nothing)

    Public Sub New()
        ' Each room gets a booking so that ClickRow always finds a first bar in its row.
        g.AddBooking(p1, "Gast 1", Today.AddDays(1).AddHours(15), Today.AddDays(3).AddHours(9))
        g.AddBooking(p2, "Gast 2", Today.AddDays(1).AddHours(15), Today.AddDays(3).AddHours(9))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        g.Dispose()
    End Sub

    ''' <summary>Selects these rooms in the host's plan list, as a user does there.</summary>
    Friend Shared Sub SelectPlan(t As TestHost, ParamArray rkvIds As String())
        ' Every list item is set or cleared, so the call replaces the whole selection; ids that
        ' are not in the list select nothing.
        For i = 0 To t.Host.Plan.Items.Count - 1
            t.Host.Plan.SetSelected(i, rkvIds.Contains(t.Host.Plan.Items(i)("rkv_id").ToString()))
        Next
    End Sub

    Private Shared Function PlanSelection(t As TestHost) As String
        ' This returns the selected rows' rkv_id in list order, joined with commas, or an empty
        ' text when nothing is selected.
        Return String.Join(",", t.Host.Plan.SelectedItems.Cast(Of DataRowView)().Select(Function(r) r("rkv_id")))
    End Function

    ''' <summary>Clicks (right button, so nothing is dragged) on the room's bar, or beside it on an empty cell.</summary>
    Private Shared Sub ClickRow(t As TestHost, room As String, Optional onBar As Boolean = True)
        Dim rows = t.Rows()
        ' StartsWith is used because a row title carries the room type after the name.
        Dim row = rows.FindIndex(Function(r) r.GroupTitle.StartsWith(room))
        ' The chart's private BarRect gives the pixel rectangle of the row's first booking, so the
        ' click follows the bar wherever the chart draws it.
        Dim bar As Rectangle = t.Chart.GetType().GetMethod("BarRect", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t.Chart, {rows(row)(0), row})
        ' Off the bar, the click goes 20 px right of the bar's end, which stays in the same row.
        Dim x = If(onBar, bar.X + bar.Width \ 2, bar.Right + 20)
        t.Mouse("Down", x, bar.Y + bar.Height \ 2, MouseButtons.Right)
        t.Mouse("Up", x, bar.Y + bar.Height \ 2, MouseButtons.Right)
    End Sub

    <Fact>
    Public Sub ChartMenuAssignsTheSelectedPlanRoomAndRemovesIt()
        Using t = g.Open()
            SelectPlan(t, "100001-E-002")
            ClickRow(t, "P2")
            ' Assigning and then removing run on the same open menu, and the enabled states are
            ' expected to swap after each step.
            t.Main.cmsAssignRoom.PerformClick()
            Assert.Equal("100001-E-002", TestHost.Scalar("select rkv_id from t_tp_items where autoid = " & p2))
            Assert.True(t.Main.cmsDeleteAssign.Enabled)
            t.Main.cmsDeleteAssign.PerformClick()
            Assert.Equal(DBNull.Value, TestHost.Scalar("select rkv_id from t_tp_items where autoid = " & p2))
            Assert.True(t.Main.cmsAssignRoom.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Assign is expected only on a bar of a row without a plan room and with exactly one selected
    ''' plan room that no row holds yet; 100001-1-101 already belongs to P1, and only P1 can have
    ''' its room removed.
    ''' </summary>
    <Theory>
    <InlineData("P2", True, "100001-E-002", True, False)>
    <InlineData("P2", True, "", False, False)>
    <InlineData("P2", True, "100001-E-002,100002-1-110", False, False)>
    <InlineData("P2", True, "100001-1-101", False, False)>
    <InlineData("P2", False, "100001-E-002", False, False)>
    <InlineData("P1", True, "100001-E-002", False, True)>
    Public Sub AssignNeedsABookingOfARowWithoutRoomAndOneFreePlanRoom(room As String, onBar As Boolean, plan As String, assign As Boolean, remove As Boolean)
        Using t = g.Open()
            ClickRow(t, room, onBar)
            ' The selection is made after the click, so the asserts show that the menu's enabled
            ' states follow later selection changes.
            SelectPlan(t, plan.Split(","c))
            Assert.Equal({assign, remove}, {t.Main.cmsAssignRoom.Enabled, t.Main.cmsDeleteAssign.Enabled})
        End Using
    End Sub

    <Theory>
    <InlineData("P1", "100001-1-101", "")>
    <InlineData("P2", "100001-E-002", "Keine Raumzuweisung vorhanden")>
    Public Sub ZoomToRaumShowsTheRowsPlanRoom(room As String, plan As String, message As String)
        Using t = g.Open()
            SelectPlan(t, "100001-E-002")
            ClickRow(t, room)
            Dim d As New Dialogs
            ' An OK answer is queued only when a message is expected; for P1 any dialog would fail
            ' the test, because no answer waits for it.
            If message <> "" Then d.Answer(DialogResult.OK)
            Dim shown = d.Run(Sub() t.Main.ZoomToRaumToolStripMenuItem.PerformClick())
            Assert.Equal(message, String.Join("", shown))
            ' For P2 the selection made before the click stays, since there is no room to zoom to.
            Assert.Equal(plan, PlanSelection(t))
        End Using
    End Sub

    <Fact>
    Public Sub VerwaltungRoomsTabZoomsRemovesAssignsAndSaves()
        Using t = g.Open()
            t.Main.cmdVerwaltung.PerformClick()
            ' The admin form is not shown modally, so it is found in OpenForms after the click
            ' returns instead of through Dialogs.
            Dim f = Application.OpenForms.OfType(Of FVerwaltung)().Single()
            Dim uc = f.UcZeileEdit1
            Dim row = uc.dgAusgabe.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.DataBoundItem("itemid") = p1).Index
            ' The protected OnCellClick is called by reflection to raise CellClick on column 0 of
            ' P1's row, which fills the assignment box.
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(uc.dgAusgabe, {New DataGridViewCellEventArgs(0, row)})
            Assert.Equal("1.101", uc.tbRaumzuweisung.Text)
            uc.cmdOpenPlan.PerformClick()
            Assert.Equal("100001-1-101", PlanSelection(t))
            ' The Call keyword lets a method be invoked on a New expression as a statement.
            Call New Dialogs().Answer(DialogResult.Yes).Run(Sub() uc.cmdDelRaumzuweisung.PerformClick())
            Assert.Equal("", uc.tbRaumzuweisung.Text)
            SelectPlan(t, "100002-1-110")
            uc.cmdZuweisen.PerformClick()
            Assert.Equal({"1.110", "Schulungszentrum Parkweg 12"}, {uc.tbRaumzuweisung.Text, uc.lbWirtschaftskoerper.Text})
            ' Saving shows one message, answered OK, and the stored rkv_id is checked only after
            ' the form has closed.
            Call New Dialogs().Answer(DialogResult.OK).Run(Sub() f.cmdSave.PerformClick())
            f.Close()
            Assert.Equal("100002-1-110", TestHost.Scalar("select rkv_id from t_tp_items where autoid = " & p1))
        End Using
    End Sub

    <Fact>
    Public Sub NewRowAsksAndTakesTheSelectedPlanRoom()
        Using t = g.Open()
            SelectPlan(t, "100002-1-110")
            ' The handlers run in order: the FZeileAdd form gets the row name and Add, the
            ' question gets Yes, and the following message gets OK.
            Dim shown = New Dialogs().Then(Sub(f)
                                               CType(f, FZeileAdd).tbZeile.Text = "P3"
                                               CType(f, FZeileAdd).cmdAdd.PerformClick()
                                           End Sub).Answer(DialogResult.Yes).Answer(DialogResult.OK).Run(Sub() Call New FZeileAdd(TestHost.Ds, g.Id).ShowDialog())
            ' shown(0) is the FZeileAdd form's title, so the question is the second text.
            Assert.Equal("Es ist ein Raum selektiert. Wollen Sie diesen Raum zuweisen?", shown(1))
            Assert.Equal("100002-1-110", TestHost.Scalar("select rkv_id from t_tp_items where itemname = 'P3' and ogroupid = " & g.Id))
        End Using
    End Sub

End Class

''' <summary>A group of its own with rooms and bookings, made through SQL and removed again.</summary>
Public Class TestGroup
    Implements IDisposable

    ''' <summary>
    ''' The group is inserted when the object is built, before AddRoom or AddBooking can use its Id.
    ''' </summary>
    Public ReadOnly Id As Integer = Insert("insert into t_tp_ogroup (ogrpname) values ('Testgruppe') returning autoid")

    Private Shared Function Insert(sql As String, ParamArray values As Object()) As Integer
        ' Values become @p0, @p1 and so on by position; the result is the first column of the
        ' first returned row, which is the autoid.
        Return CInt(TestHost.Ds.RunQuery(sql, values.Select(Function(v, i) TestHost.Ds.GetNewParameter("@p" & i, v)).ToArray()).Rows(0)(0))
    End Function

    ''' <summary>A room of type 1 (Einzelzimmer) with this plan room (Nothing for none).</summary>
    Public Function AddRoom(name As String, rkvId As String) As Integer
        ' Each room gets type 1 and price 50; only the name and the plan room vary.
        Return Insert("insert into t_tp_items (ogroupid, itemname, itemtyp, preis, rkv_id) values (@p0, @p1, 1, 50, @p2) returning autoid", Id, name, rkvId)
    End Function

    Public Sub AddBooking(room As Integer, name As String, start As Date, ende As Date)
        ' Status is always 0, and the contact and person fields are fixed, so the detail report's
        ' row can be checked field by field.
        Insert("insert into t_tp_items_points (itemrefid, pointname, starttime, endtime, status, telefon, email, sonstiges, bemerkung, persanzahl, persanzahlerw, persanzahlkinder) " &
               "values (@p0, @p1, @p2, @p3, 0, '0664 1', 'gast@example.org', 'Hund', 'spät', 3, 2, 1) returning autoid", room, name, start, ende)
    End Sub

    ''' <summary>The host window showing this group.</summary>
    Public Function Open() As TestHost
        Dim t As New TestHost
        ' Open only selects the group; the caller disposes of the returned host.
        t.Main.cmbOGrp.SelectedValue = Id
        Return t
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The bookings are found through the group's rooms, so everything a test added goes with
        ' one parameter used in all three deletes.
        TestHost.Ds.ExcecuteNonQuery("delete from t_tp_items_points where itemrefid in (select autoid from t_tp_items where ogroupid = @g); " &
                                     "delete from t_tp_items where ogroupid = @g; delete from t_tp_ogroup where autoid = @g", TestHost.Ds.GetNewParameter("@g", Id))
    End Sub
End Class
