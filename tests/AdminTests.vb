' Administration: the Verwaltung window with its tabs, and the other public dialogs, opened as their
' callers open them. Each test makes its own rows (names starting with "T-"), removed afterwards.
Imports System.Reflection
Imports TORTERIO.BLL.Common

''' <summary>
''' xUnit builds a new instance for each test and calls Dispose after it. That cleanup also empties
''' t_tp_einstellungen completely, so every test starts with no saved settings rows, whatever an
''' earlier test saved.
''' </summary>
Public Class AdminTests
    Implements IDisposable

    ''' <summary>
    ''' The five layout variants are read from the grid's bound DataTable, not from its cells, and
    ''' each must carry a Bitmap in its Image column. The row inserted straight into t_tp_items
    ''' while the window is open can only reach the chart if closing Verwaltung reloads it, which is
    ''' what the last assertion checks.
    ''' </summary>
    <Fact>
    Public Sub VerwaltungShowsTheLayoutVariantsAndClosingReloadsTheChart()
        Using t As New TestHost
            Dim f = OpenVerwaltung(t)
            Dim variants = CType(f.dgAufstellung.DataSource, DataTable).Rows.Cast(Of DataRow)()
            Assert.Equal({"Variante 1", "Variante 2", "Variante 3", "Variante 4", "Variante 5"}, variants.Select(Function(r) r("itemname").ToString()))
            Assert.All(variants, Sub(r) Assert.IsType(Of Bitmap)(r("Image")))
            Sql("insert into t_tp_items (ogroupid, itemname, itemtyp) values (1, 'T-Neu', 1)")
            Act(Sub() f.Close())
            Assert.Contains("T-Neu    EZ", t.Rows().Select(Function(r) r.GroupTitle))
        End Using
    End Sub

    ''' <summary>
    ''' Runs once through the plus button and once through the context menu entry. Both paths must
    ''' ask for the name, refuse an empty one and save into group 2, the group chosen in cmbOGrp.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub NewRoomGoesIntoTheShownGroup(viaPlusButton As Boolean)
        ' CurrentSelection is a Shared list, so a selection left by an earlier test would still be
        ' set here; emptying it starts the test with nothing selected in the plan.
        ObjectKeyProvider.CurrentSelection.Clear()
        Using t As New TestHost
            Act(Sub() t.Main.cmbOGrp.SelectedValue = 2)
            ' The first click, with the text box still empty, raises the "Textbox muss ausgfüllt
            ' werden" message that the first OK answers. The second click, after the name is
            ' typed, saves and raises "Speichern erfolgreich.", answered by the second OK.
            Dim add = Sub(f As Form)
                          Dim z = CType(f, FZeileAdd)
                          z.cmdAdd.PerformClick()
                          z.tbZeile.Text = "T-Raum"
                          z.cmdAdd.PerformClick()
                      End Sub
            ' CObj gives both branches of If the type Object, so PerformClick is bound at run time
            ' on whichever opener is chosen.
            Dim opener As Object = If(viaPlusButton, CObj(t.Main.cmdAddRAum), t.Main.cmsAdd_Zeile)
            Dim shown = New Dialogs().Then(add).Answer(DialogResult.OK).Answer(DialogResult.OK).Run(Sub() opener.PerformClick())
            ' The list starts with the form handled by Then, followed by the two answered messages
            ' in the order the clicks raised them.
            Assert.Equal({"Raum hinzufügen", "Textbox muss ausgfüllt werden", "Speichern erfolgreich."}, shown)
            Assert.Equal(2, Sql("select ogroupid from t_tp_items where itemname = 'T-Raum'"))
            ' Only the plus button also leaves a Verwaltung window open, which must list the new
            ' room; it is closed before the chart check below.
            If viaPlusButton Then
                Dim f = Application.OpenForms.OfType(Of FVerwaltung)().Last()
                Assert.Contains("T-Raum", CType(f.UcZeileEdit1.dgAusgabe.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("raum").ToString()))
                Act(Sub() f.Close())
            End If
            Assert.Contains("T-Raum    EZ", t.Rows().Select(Function(r) r.GroupTitle))
        End Using
    End Sub

    ''' <summary>
    ''' Runs on the groups tab of Verwaltung and on the FOgrpAddEdit dialog. An Add click with the
    ''' name box still empty must leave the grid's row count unchanged.
    ''' </summary>
    <Theory>
    <InlineData("Verwaltung")>
    <InlineData("FOgrpAddEdit")>
    Public Sub GroupIsAddedAndRenamed(where As String)
        Using t As New TestHost
            Dim tab = Open(t, where, "tpOGroups")
            Dim dg = Find(Of DataGridView)(tab, "dgStammdaten")
            Dim count = dg.Rows.Count
            Act(Sub() Find(Of Button)(tab, "cmdAdd").PerformClick())
            Assert.Equal(count, dg.Rows.Count)
            Find(Of TextBox)(tab, "tbOgrp").Text = "T-Gruppe"
            Act(Sub() Find(Of Button)(tab, "cmdAdd").PerformClick())
            ' Edit puts the new name into the bound row only; the Save click below writes it and
            ' must show exactly one success message.
            Act(Sub() Edit(dg, RowOf(dg, "ogrpname", "T-Gruppe"), "colOgrp", "T-Umbenannt"))
            Assert.Equal({"Speichern erfolgreich"}, Act(Sub() Find(Of Button)(tab.FindForm(), "cmdSave").PerformClick(), DialogResult.OK))
            ' count(*) is bigint in PostgreSQL, so Sql returns a Long and the expected value must
            ' be 1L to compare equal.
            Assert.Equal(1L, Sql("select count(*) from t_tp_ogroup where ogrpname = 'T-Umbenannt'"))
            Act(Sub() tab.FindForm().Close())
        End Using
    End Sub

    ''' <summary>
    ''' The room gets an rkv_id so that its door number can be found in qrr_raum. The detail field
    ''' must show it, and the final select reads it back through the same rkv_id.
    ''' </summary>
    <Fact>
    Public Sub RoomIsLoadedAndSaved()
        Dim room = NewRoom("100002-1-110")
        Using t As New TestHost
            Dim f = OpenVerwaltung(t)
            Dim z = f.UcZeileEdit1
            Act(Sub() ClickRow(z.dgAusgabe, RowOf(z.dgAusgabe, "itemid", room)))
            Assert.Equal({"T-Gruppe", "T-Raum", "Einzelzimmer"}, z.dgAusgabe.CurrentRow.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.FormattedValue.ToString()))
            Assert.Equal({"T-Raum", "Einzelzimmer", "T-Gruppe", "1.110", "Schulungszentrum Parkweg 12"},
                         {z.tbNamen.Text, z.cmbRaumtypen.Text, z.cmbObergruppen.Text, z.tbRaumzuweisung.Text, z.lbWirtschaftskoerper.Text})
            z.tbNamen.Text = "T-Saal"
            z.cmbRaumtypen.SelectedValue = 3
            z.cmbObergruppen.SelectedValue = 2
            ' Then handles the form the click opens: it selects "P1002" in that form's single
            ' ListBox and closes the form with OK, so the person number is taken over and the
            ' matching name fills txtAnsprech.
            Call New Dialogs().Then(Sub(p)
                                   p.Controls.OfType(Of ListBox)().Single().SelectedValue = "P1002"
                                   p.DialogResult = DialogResult.OK
                               End Sub).Run(Sub() z.cmdPers.PerformClick())
            Assert.Equal("Huber Markus", z.txtAnsprech.Text)
            Act(Sub() f.cmdSave.PerformClick(), DialogResult.OK)
            ' Worked trace: name T-Saal, type 3 and group 2 as set above, then the person number
            ' followed by ";" as the person selector hands it back, then the door number of the
            ' room's rkv_id, all joined by spaces.
            Assert.Equal("T-Saal 3 2 P1002; 1.110", Sql("select itemname || ' ' || itemtyp || ' ' || ogroupid || ' ' || pnr || ' ' || (select tuersnr from qrr_raum q where q.rkv_id = i.rkv_id) from t_tp_items i where autoid = " & room))
            Act(Sub() f.Close())
        End Using
    End Sub

    ''' <summary>
    ''' The same service editor is reached in two ways: inside Verwaltung on the room's Ausstattung
    ''' tab, or as the FZeileEdit dialog opened for the room's group.
    ''' </summary>
    <Theory>
    <InlineData("Verwaltung")>
    <InlineData("FZeileEdit")>
    Public Sub ServicesAreAddedEditedAndDeleted(where As String)
        Dim room = NewRoom()
        Using t As New TestHost
            Dim place As Control
            If where = "Verwaltung" Then
                Dim z = OpenVerwaltung(t).UcZeileEdit1
                Act(Sub() ClickRow(z.dgAusgabe, RowOf(z.dgAusgabe, "itemid", room)))
                Act(Sub() z.TabControl1.SelectedTab = z.tabAusstattung)
                place = z
            Else
                ' FZeileEdit gets the room's group id, read from the database, as its second
                ' constructor argument. Its type box must show the type NewRoom gave.
                place = Open(t, where, Sql("select ogroupid from t_tp_items where autoid = " & room))
                Assert.Equal("Einzelzimmer", Find(Of ComboBox)(place, "cmbZimmertyp").Text)
            End If
            Dim combo = Find(Of ComboBox)(place, "cmbLeistung")
            Dim dg = Find(Of DataGridView)(place, "dgLeistungen")
            ' Typed text adds a new service name, while SelectedValue picks an entry of the
            ' combo's list; both go through the same Add button.
            combo.Text = "T-Minibar"
            Act(Sub() Find(Of Button)(place, "cmdAdd").PerformClick())
            combo.SelectedValue = "Sauna"
            Act(Sub() Find(Of Button)(place, "cmdAdd").PerformClick())
            ' Deleting the Sauna row asks once, is answered Yes, and must leave only the T-Minibar
            ' row.
            Assert.Equal({"Wollen Sie die Leistung wirklich löschen? "}, Act(Sub() ContentClick(dg, "colDelete", RowOf(dg, "namederleistung", "Sauna")), DialogResult.Yes))
            Assert.Equal(1, dg.Rows.Count)
            Act(Sub() Edit(dg, 0, "colBemerkung", "im Zimmer"))
            Act(Sub() Find(Of Button)(place.FindForm(), "cmdSave").PerformClick(), DialogResult.OK)
            ' The last part reads the room's itemtyp back, expected still 1 as NewRoom set it, so
            ' saving services must leave the room's type as it was.
            Assert.Equal("T-Minibar im Zimmer 1", Sql("select namederleistung || ' ' || bemerkung || ' ' || (select itemtyp from t_tp_items where autoid = itemrefid) from t_tp_items_leistung where itemrefid = " & room))
            Act(Sub() place.FindForm().Close())
        End Using
    End Sub

    ''' <summary>
    ''' Variants are written as soon as colAssigned changes, with no Save click. Ticking grid row 1
    ''' writes variant 2 with the 40 seats entered just before, giving "2:40". Unticking removes
    ''' that row, and string_agg over no rows gives NULL, hence DBNull.Value.
    ''' </summary>
    <Fact>
    Public Sub TickingALayoutVariantWritesItWithItsSeats()
        Dim room = NewRoom()
        Using t As New TestHost
            Dim f = OpenVerwaltung(t)
            Dim z = f.UcZeileEdit1
            Act(Sub() ClickRow(z.dgAusgabe, RowOf(z.dgAusgabe, "itemid", room)))
            Dim seats = "select string_agg(variante_id || ':' || maxanzahlsitzplaetze, ',') from t_tp_items_varianten where item_id = " & room
            ' The seat count is set before the tick, so the row written by the tick already
            ' carries it.
            Act(Sub() Edit(z.dgAufstellung, 1, "colAnzahl", 40))
            Act(Sub() Edit(z.dgAufstellung, 1, "colAssigned", True))
            Assert.Equal("2:40", Sql(seats))
            Act(Sub() Edit(z.dgAufstellung, 1, "colAssigned", False))
            Assert.Equal(DBNull.Value, Sql(seats))
            ' A click on the image cell of row 0 must show no message at all.
            Assert.Empty(Act(Sub() ContentClick(z.dgAufstellung, "colImage", 0)))
            Act(Sub() f.Close())
        End Using
    End Sub

    ''' <summary>
    ''' Here each pass ticks or unticks grid row 1 and then clicks Save. After the save the database
    ''' must hold variant 2, or no variant at all.
    ''' </summary>
    <Fact>
    Public Sub FZeileEditWritesTheTickedLayoutVariantsOnSave()
        Dim room = NewRoom()
        Using t As New TestHost
            Dim f = Open(t, "FZeileEdit", Sql("select ogroupid from t_tp_items where autoid = " & room))
            Dim dg = Find(Of DataGridView)(f, "dgAufstellung")
            Dim assigned = "select string_agg(variante_id::text, ',') from t_tp_items_varianten where item_id = " & room
            For Each ticked In {True, False}
                Act(Sub() Edit(dg, 1, "colAssigned", ticked))
                Act(Sub() Find(Of Button)(f, "cmdSave").PerformClick(), DialogResult.OK)
                ' CObj gives the two branches of If one common type, Object, since a String and
                ' DBNull.Value have none.
                Assert.Equal(If(ticked, CObj("2"), DBNull.Value), Sql(assigned))
            Next
            Act(Sub() f.FindForm().Close())
        End Using
    End Sub

    ''' <summary>
    ''' A type is added from its short name alone, with a success message. Its long name and person
    ''' count are then edited in the grid and written by Save.
    ''' </summary>
    <Theory>
    <InlineData("Verwaltung")>
    <InlineData("FTypenEdit")>
    Public Sub RoomTypeIsAddedAndEdited(where As String)
        Using t As New TestHost
            Dim tab = Open(t, where, "tpRoomTypes")
            Dim dg = Find(Of DataGridView)(tab, "dgTypen")
            Find(Of TextBox)(tab, "tbKurz").Text = "T-K"
            Assert.Equal({"Speichern erfolgreich"}, Act(Sub() Find(Of Button)(tab, "cmdAdd").PerformClick(), DialogResult.OK))
            Act(Sub() Edit(dg, RowOf(dg, "typkurz", "T-K"), "colTypLang", "T-Kabine"))
            Act(Sub() Edit(dg, RowOf(dg, "typkurz", "T-K"), "colPersAnzahl", 4))
            Act(Sub() Find(Of Button)(tab.FindForm(), "cmdSave").PerformClick(), DialogResult.OK)
            Assert.Equal("T-Kabine 4", Sql("select typlang || ' ' || personenanzahl from t_tp_items_typ where typkurz = 'T-K'"))
            Act(Sub() tab.FindForm().Close())
        End Using
    End Sub

    ''' <summary>An edit typed into a grid's first row is saved when Speichern is clicked, the click leaving the grid.</summary>
    <Fact>
    Public Sub AnEditInTheFirstRowIsSavedWhenTheClickOnSpeichernLeavesTheGrid()
        ' Both rows exist before the window opens, so row 0 of each grid is the row edited: the
        ' room's only service, and T-A, which the final select expects to be the first row of the
        ' types grid.
        Dim room = NewRoom()
        Sql("insert into t_tp_items_leistung (itemrefid, namederleistung) values (" & room & ", 'Parkplatz'); insert into t_tp_items_typ (typkurz, typlang) values ('T-A', '')")
        Using t As New TestHost
            Dim f = OpenVerwaltung(t)
            Dim z = f.UcZeileEdit1
            Act(Sub() ClickRow(z.dgAusgabe, RowOf(z.dgAusgabe, "itemid", room)))
            Act(Sub() z.TabControl1.SelectedTab = z.tabAusstattung)
            TypeAndSave(z.dgLeistungen, "colBemerkung", "neben Eingang")
            Act(Sub() f.TabControl1.SelectedTab = f.tpRoomTypes)
            TypeAndSave(f.UcTypenEdit1.dgTypen, "colPersAnzahl", "4")
            ' Both edits must have reached the database: the service remark and the person count
            ' of T-A.
            Assert.Equal("neben Eingang 4", Sql("select bemerkung || ' ' || (select personenanzahl from t_tp_items_typ where typkurz = 'T-A') from t_tp_items_leistung where itemrefid = " & room))
            Act(Sub() f.Close())
        End Using
    End Sub

    ''' <summary>
    ''' Unlike Edit, this leaves the typed text in the cell's editing control without committing it
    ''' to the row. Save therefore only sees it if moving the focus to the button ends the grid's
    ''' edit first.
    ''' </summary>
    Private Shared Sub TypeAndSave(dg As DataGridView, column As String, text As String)
        Dim save = Find(Of Button)(dg.FindForm(), "cmdSave")
        dg.Focus()
        dg.CurrentCell = dg.Rows(0).Cells(column)
        ' BeginEdit(True) opens the editor with its text selected, so EditingControl is set when
        ' the text is typed into it.
        dg.BeginEdit(True)
        dg.EditingControl.Text = text
        ' The focus is moved before the click because PerformClick alone does not move the focus,
        ' and leaving the grid is what has to commit the edit.
        Act(Sub()
                save.Focus()
                save.PerformClick()
            End Sub, DialogResult.OK)
    End Sub

    ''' <summary>
    ''' The four spin boxes must change the chart at once, before any save. The times and the Save
    ''' click then write one settings row.
    ''' </summary>
    <Theory>
    <InlineData("Verwaltung")>
    <InlineData("FEinstellungen")>
    Public Sub SettingsChangeTheChartAtOnceAndAreSaved(where As String)
        Using t As New TestHost
            Dim tab = Open(t, where, "tpSettings")
            Act(Sub()
                    Find(Of NumericUpDown)(tab, "NUpDownTage").Value = 2
                    Find(Of NumericUpDown)(tab, "NupDownEintraegeZimmer").Value = 2
                    Find(Of NumericUpDown)(tab, "NUpDownZoomfaktorTage").Value = 12
                    Find(Of NumericUpDown)(tab, "tbBreiteZimmerspalte").Value = 90
                End Sub)
            ' Worked values: 2 in NUpDownTage shows as TotalHour 62, while the other three pass
            ' through unchanged as row page size 2, zoom 12 and left width 90.
            Assert.Equal({62, 2, 12, 90}, {t.Chart.TotalHour, t.Chart.RowPageSize, t.Chart.HalfHourWidth, t.Chart.LeftWidth})
            Find(Of ComboBox)(tab, "cbAnH").Text = "14"
            Find(Of ComboBox)(tab, "cbAnMin").Text = "30"
            Find(Of ComboBox)(tab, "cbAbH").Text = "24"
            Act(Sub() Find(Of Button)(tab.FindForm(), "cmdSave").PerformClick(), DialogResult.OK)
            ' The columns come in select order: zoomlevel 0, then 2, 2, 12 and 90 from the spin
            ' boxes, then arrival 14:30 from the two combos, then the departure typed as hour 24,
            ' which is read back as 00:00.
            Assert.Equal("0 2 2 12 90 14:30 00:00", Sql("select zoomlevel || ' ' || anzeigemonate || ' ' || zoomfaktorzimmer || ' ' || zoomfaktortage || ' ' || breitezimmerspalte || to_char(ankunftszeit, ' HH24:MI') || to_char(abreisezeit, ' HH24:MI') from t_tp_einstellungen"))
            Act(Sub() tab.FindForm().Close())
        End Using
    End Sub

    ''' <summary>
    ''' cmdChange switches the chart's view level, and settings are stored per level. Values saved
    ''' at level 1 must not show after switching away, and must show again after switching back.
    ''' </summary>
    <Fact>
    Public Sub SettingsAreSavedAndReadPerViewLevel()
        Using t As New TestHost
            Act(Sub() t.Main.cmdChange.PerformClick())
            Dim f = OpenVerwaltung(t)
            Act(Sub() f.UcEinstellungen1.NUpDownTage.Value = 2)
            f.UcEinstellungen1.cbAnH.Text = "24"
            Act(Sub() f.TabControl1.SelectedTab = f.tpSettings)
            Act(Sub() f.cmdSave.PerformClick(), DialogResult.OK)
            Act(Sub() f.Close())
            ' Only the row for level 1 exists, since the cleanup after the previous test emptied
            ' t_tp_einstellungen.
            Assert.Equal("1", Sql("select string_agg(zoomlevel::text, ',') from t_tp_einstellungen"))
            Act(Sub() t.Main.cmdChange.PerformClick())
            ' After switching away, neither the chart nor the hour box shows the saved values (62
            ' and "24").
            Assert.Equal(155, t.Chart.TotalHour)
            f = OpenVerwaltung(t)
            Assert.Equal("1", f.UcEinstellungen1.cbAnH.Text)
            Act(Sub() f.Close())
            Act(Sub() t.Main.cmdChange.PerformClick())
            ' Back on level 1, the saved values apply again to the chart and the form.
            Assert.Equal(62, t.Chart.TotalHour)
            f = OpenVerwaltung(t)
            Assert.Equal("24", f.UcEinstellungen1.cbAnH.Text)
            Act(Sub() f.Close())
        End Using
    End Sub

    ''' <summary>
    ''' Answering No must delete nothing. Answering Yes and then OK must delete the group, its room
    ''' and the room's booking, with the confirmation and success messages shown in that order.
    ''' </summary>
    <Theory>
    <InlineData("Verwaltung")>
    <InlineData("FOgrpAddEdit")>
    Public Sub DeletingAGroupDeletesItsRoomsAndTheirBookings(where As String)
        Dim room = NewRoom()
        Dim group = Sql("select ogroupid from t_tp_items where autoid = " & room)
        Using t As New TestHost
            Dim tab = Open(t, where, "tpOGroups")
            Dim dg = Find(Of DataGridView)(tab, "dgStammdaten")
            Act(Sub() ContentClick(dg, "colDelete", RowOf(dg, "autoid", group)), DialogResult.No)
            Assert.Equal("1 1 1", Counts(room))
            Dim shown = Act(Sub() ContentClick(dg, "colDelete", RowOf(dg, "autoid", group)), DialogResult.Yes, DialogResult.OK)
            ' The confirmation text is two lines joined by vbCrLf, so the expected string must
            ' contain CR LF exactly there.
            Assert.Equal({"Wollen Sie den Eintrag wirklich löschen?" & vbCrLf & "Alle zugehörigen Daten werden gelöscht.", "Löschen erfolgreich"}, shown)
            Assert.Equal("0 0 0", Counts(room))
            Act(Sub() tab.FindForm().Close())
        End Using
    End Sub

    ''' <summary>
    ''' The room is deleted either from the Verwaltung room list or through the FZeileDel dialog for
    ''' its group. Either way the group stays while the room and its booking go, giving "1 0 0".
    ''' </summary>
    <Theory>
    <InlineData("Verwaltung")>
    <InlineData("FZeileDel")>
    Public Sub DeletingARoomDeletesItsBookings(where As String)
        Dim room = NewRoom()
        Using t As New TestHost
            Dim shown As List(Of String)
            If where = "Verwaltung" Then
                Dim z = OpenVerwaltung(t).UcZeileEdit1
                Act(Sub() ClickRow(z.dgAusgabe, RowOf(z.dgAusgabe, "itemid", room)))
                shown = Act(Sub() z.cmdDeleteRoom.PerformClick(), DialogResult.Yes, DialogResult.OK)
                ' First throws InvalidOperationException when no row matches, so this proves the
                ' room has left the grid.
                Assert.Throws(Of InvalidOperationException)(Function() RowOf(z.dgAusgabe, "itemid", room))
            Else
                Dim f = CType(Open(t, where, Sql("select ogroupid from t_tp_items where autoid = " & room)), FZeileDel)
                Assert.Equal("T-Raum", f.cmbZeile.Text)
                shown = Act(Sub() f.cmdDel.PerformClick(), DialogResult.Yes, DialogResult.OK)
                ' The group held only this room, so the dialog's room list must be empty
                ' afterwards.
                Assert.Equal(0, f.cmbZeile.Items.Count)
            End If
            Assert.Equal({"Wollen Sie den Raum wirklich löschen? ", "Löschen erfolgreich."}, shown)
            Assert.Equal("1 0 0", Counts(room))
            ' Closes every form the test opened except HostForm ones. ToList copies the list first
            ' because closing a form removes it from Application.OpenForms during the loop.
            For Each f In Application.OpenForms.OfType(Of Form)().Where(Function(x) TypeOf x IsNot HostForm).ToList()
                Act(Sub() f.Close())
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Four cases: Verwaltung and FTypenEdit, each with the type used by a room or not. A used type
    ''' is refused after the question, with a message answered OK; an unused one is deleted once Yes
    ''' is answered. The last message shown therefore differs between the two.
    ''' </summary>
    <Theory>
    <InlineData("Verwaltung", True)>
    <InlineData("Verwaltung", False)>
    <InlineData("FTypenEdit", True)>
    <InlineData("FTypenEdit", False)>
    Public Sub RoomTypeIsDeletedOnlyWhenNoRoomUsesIt(where As String, inUse As Boolean)
        ' The type gets a "T-" short name so that the cleanup removes it if it is left over.
        Dim type = Sql("insert into t_tp_items_typ (typkurz) values ('T-X') returning autoid")
        ' NewRoom is called only when inUse, and its room is switched to the new type.
        If inUse Then Sql("update t_tp_items set itemtyp = " & type & " where autoid = " & NewRoom())
        Using t As New TestHost
            Dim tab = Open(t, where, "tpRoomTypes")
            Dim dg = Find(Of DataGridView)(tab, "dgTypen")
            Dim answers = If(inUse, {DialogResult.Yes, DialogResult.OK}, {DialogResult.Yes})
            Dim shown = Act(Sub() ContentClick(dg, "colDelete", RowOf(dg, "autoid", type)), answers)
            Assert.Equal(If(inUse, "Typ kann nicht gelöscht werden, da noch eine Zuweisung vorhanden ist.", "Wollen Sie den Typ wirklich löschen?"), shown.Last())
            Assert.Equal(If(inUse, 1L, 0L), Sql("select count(*) from t_tp_items_typ where autoid = " & type))
            ' The grid must follow the database: one row with the type's id when the delete is
            ' refused, none when it goes through.
            Assert.Equal(If(inUse, 1, 0), dg.Rows.Cast(Of DataGridViewRow)().Count(Function(r) r.Cells("colAutoID").Value = type))
            Act(Sub() tab.FindForm().Close())
        End Using
    End Sub

    ''' <summary>
    ''' The booking comes from NewRoom and is first given known values. FGrunddaten is created
    ''' directly with an Appointment that holds the booking's id.
    ''' </summary>
    <Fact>
    Public Sub BasicDataOfABookingAreLoadedAndUpdated()
        Dim point = Sql("update t_tp_items_points set persanzahl = 2, dauertage = 3, sonstiges = 'Hund', bemerkung = 'spät' where itemrefid = " & NewRoom() & " returning autoid")
        Dim g As New FGrunddaten(TestHost.Ds, New CarolLib.Appointment With {.AutoID = point})
        Act(Sub() g.Show())
        Assert.Equal({"Gast", "2", "3", "Hund", "spät"}, {g.tbBeschreibung.Text, g.tbAnzahlPers.Value.ToString(), g.tbDauer.Value.ToString(), g.tbSonstiges.Text, g.tbBemerkung.Text})
        g.tbSonstiges.Text = "Katze"
        g.tbAnzahlPers.Value = 4
        Assert.Equal({"Update erfolgreich"}, Act(Sub() g.cmdSave.PerformClick(), DialogResult.OK))
        ' After the success message the form must have closed and disposed itself.
        Assert.True(g.IsDisposed)
        Assert.Equal("4 Katze", Sql("select persanzahl || ' ' || sonstiges from t_tp_items_points where autoid = " & point))
    End Sub

    ''' <summary>A group "T-Gruppe" of the test's own with one room "T-Raum" (type EZ) and one booking; returns the room's id.</summary>
    Private Shared Function NewRoom(Optional rkvId As String = "") As Integer
        ' Each call adds a new group named T-Gruppe. A test calling NewRoom twice would therefore
        ' hold two such groups, and Counts would no longer read 1 for the group.
        Dim group = Sql("insert into t_tp_ogroup (ogrpname) values ('T-Gruppe') returning autoid")
        ' itemtyp 1 is the type the tests read back as EZ or Einzelzimmer. rkvId goes into the SQL
        ' between quotes exactly as given.
        Dim room = Sql("insert into t_tp_items (ogroupid, itemname, itemtyp, preis, rkv_id) values (" & group & ", 'T-Raum', 1, 50, '" & rkvId & "') returning autoid")
        ' The booking's pointname Gast is what FGrunddaten is expected to show as its description;
        ' the booking runs one day from now.
        Sql("insert into t_tp_items_points (itemrefid, pointname, starttime, endtime, status) values (" & room & ", 'Gast', now(), now() + interval '1 day', 1)")
        Return room
    End Function

    ''' <summary>How many of the room's group, the room and its bookings are left.</summary>
    Private Shared Function Counts(room As Integer) As String
        ' Worked example: before any delete this reads "1 1 1", and after deleting only the room
        ' it reads "1 0 0". The group is counted by name, not by id.
        Return Sql("select (select count(*) from t_tp_ogroup where ogrpname = 'T-Gruppe') || ' ' || (select count(*) from t_tp_items where autoid = " & room & ") || ' ' || (select count(*) from t_tp_items_points where itemrefid = " & room & ")")
    End Function

    Private Shared Function Sql(text As String) As Object
        ' Returns whatever type the database gives, e.g. a Long for count(*), and DBNull.Value for
        ' a NULL result, which is what the assertions compare against.
        Return TestHost.Scalar(text)
    End Function

    ''' <summary>
    ''' Last picks the most recently opened FVerwaltung among the open forms.
    ''' </summary>
    Private Shared Function OpenVerwaltung(t As TestHost) As FVerwaltung
        Act(Sub() t.Main.cmdVerwaltung.PerformClick())
        Return Application.OpenForms.OfType(Of FVerwaltung)().Last()
    End Function

    ''' <summary>Opens Verwaltung with the named tab in front, or the dialog of that name with the data source (and the
    ''' group) as its caller does; returns the control that holds the job's controls.</summary>
    Private Shared Function Open(t As TestHost, where As String, tabOrGroup As Object) As Control
        ' The first two names open their windows from the main form. Any other name is looked up
        ' as a form type under GarlaRen, in the assembly of FVerwaltung.
        Select Case where
            Case "Verwaltung"
                Dim f = OpenVerwaltung(t)
                ' TabPages indexed by a string finds the page by its name, e.g. "tpSettings".
                Act(Sub() f.TabControl1.SelectedTab = f.TabControl1.TabPages(tabOrGroup))
                Return f.TabControl1.SelectedTab
            Case "FEinstellungen"
                Act(Sub() t.Main.cmsEinstellungen.PerformClick())
                Return Application.OpenForms.OfType(Of FEinstellungen)().Last()
        End Select
        Dim type = GetType(FVerwaltung).Assembly.GetType("GarlaRen." & where)
        ' A dialog whose first constructor takes one parameter gets only the data source.
        ' Otherwise tabOrGroup is passed as the second argument, which is the group id for
        ' FZeileEdit and FZeileDel here.
        Dim args = If(type.GetConstructors()(0).GetParameters().Length = 1, {TestHost.Ds}, {TestHost.Ds, tabOrGroup})
        Dim dialog = CType(Activator.CreateInstance(type, args), Form)
        Act(Sub() dialog.Show())
        Return dialog
    End Function

    Private Shared Function Find(Of T As Control)(root As Control, name As String) As T
        ' Searches all nested controls by name and takes the first one of the requested type.
        ' First throws when there is none, so the test fails at the lookup.
        Return root.Controls.Find(name, True).OfType(Of T)().First()
    End Function

    Private Shared Function RowOf(dg As DataGridView, field As String, value As Object) As Integer
        ' Both sides are compared as text, so an id read through Sql matches the bound value
        ' whatever numeric type each has. DataBoundItem is indexed by field name through late
        ' binding.
        Return dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.DataBoundItem(field).ToString() = value.ToString()).Index
    End Function

    ''' <summary>Types a value into a grid cell and leaves the row, as the user does.</summary>
    Private Shared Sub Edit(dg As DataGridView, row As Integer, column As String, value As Object)
        ' Setting the value only changes the row's pending edit. EndCurrentEdit on the data
        ' source's binding commits it to the DataTable, as leaving the row would.
        dg.CurrentCell = dg.Rows(row).Cells(column)
        dg.CurrentCell.Value = value
        dg.BindingContext(dg.DataSource).EndCurrentEdit()
    End Sub

    Private Shared Sub ClickRow(dg As DataGridView, row As Integer)
        ' Setting CurrentCell first makes the row current, as a real click would. OnCellClick is
        ' then invoked because the grid has no public member that raises CellClick.
        dg.CurrentCell = dg.Rows(row).Cells(0)
        Raise(dg, "OnCellClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    Private Shared Sub ContentClick(dg As DataGridView, column As String, row As Integer)
        ' The column is found by name for its index, and CellContentClick is raised the same way
        ' ClickRow raises CellClick.
        Raise(dg, "OnCellContentClick", New DataGridViewCellEventArgs(dg.Columns(column).Index, row))
    End Sub

    Private Shared Sub Raise(dg As DataGridView, method As String, e As DataGridViewCellEventArgs)
        ' The On methods are protected, so they are found with the NonPublic and Instance flags
        ' and invoked on the grid. Invoking them raises the event to the grid's handlers.
        GetType(DataGridView).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dg, {e})
    End Sub

    ''' <summary>
    ''' The child rows are deleted before t_tp_items because they are found through the items'
    ''' names. If the items went first, their bookings, services and variants would be left behind.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Sql("delete from t_tp_items_points where itemrefid in (select autoid from t_tp_items where itemname like 'T-%');" &
            "delete from t_tp_items_leistung where itemrefid in (select autoid from t_tp_items where itemname like 'T-%');" &
            "delete from t_tp_items_varianten where item_id in (select autoid from t_tp_items where itemname like 'T-%');" &
            "delete from t_tp_items where itemname like 'T-%'; delete from t_tp_ogroup where ogrpname like 'T-%';" &
            "delete from t_tp_items_typ where typkurz like 'T-%'; delete from t_tp_einstellungen")
    End Sub
End Class
