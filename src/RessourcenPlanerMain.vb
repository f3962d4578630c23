' Shows bookings as a Gantt chart with one row per item of the group chosen in cmbOGrp, and lets
' the user add, move, edit, delete and re-status bookings and link rows to elements selected in
' the host graphic. Every change ends in ReloadGantt, which empties the two row caches and calls
' LoadGantt. LoadGantt first re-derives statuses in the database, then builds one AppointmentGroup
' per row and hangs each booking under its row; the chart pulls that list through
' ResolveAppointments. View settings are read per zoom level in LoadDivDaten, and the settings
' windows can override them live through AnsichtAnpassen. A timer repeats the reload every ten
' minutes.
Imports CarolLib
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure
Imports TORTERIO.LogHandler
Imports TORTERIO.BLL.DRARALIO
Imports TORTERIO.TORTERIOCollections
Imports TORTERIO.SQL
Imports System.Data.SqlClient
Imports System.Data.Common

<PlugInInfo("RessourcenPlaner", True, "RessourcenPlaner", False)> _
<SecurityInfo("RessourcenPlaner")> _
Public Class RessourcenPlanerMain
    Inherits AbstractPlugInUC

    Private m_ds As TORTERIODataSource
    Private m_ReportWindows As New Dictionary(Of Guid, FReports)
    Private m_SecPolicy As DRARALIOSecurityPolicy
    Private m_TrackValue As Integer
    ''' <summary>
    ''' Row list handed by reference to the chart in ResolveAppointments, so clearing and refilling
    ''' it changes what the chart draws on its next paint without rebinding.
    ''' </summary>
    Dim ListAppointmentGroups As New List(Of AppointmentGroup)
    ''' <summary>
    ''' Maps each row's autoid to its RKV_ID as text; an empty string means no element is assigned,
    ''' because DBNull.ToString yields an empty string. LoadGantt fills it with Dictionary.Add, so
    ''' it must be empty before each load or a repeated autoid throws.
    ''' </summary>
    Dim m_AppointmentGroupsAssigns As New Dictionary(Of Integer, String)
    Private tFormEinstellungen As FEinstellungen
    ''' <summary>
    ''' Holds only the most recently opened FVerwaltung, since each open replaces it;
    ''' AnsichtAnpassen reads its settings control when called without a source.
    ''' </summary>
    Private FormVerwaltung As FVerwaltung

    ''' <summary>
    ''' Key under which the inherited security policy is looked up in the constructor.
    ''' </summary>
    Public Const ProvidedName As String = "RessourcenPlaner"
    ''' <summary>
    ''' Row label used in the titles of the row and booking dialogs.
    ''' </summary>
    Public Const constNameFuerZeile As String = "Raum"

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        m_SecPolicy = DRARALIOSecurityProvider.GetInheritedSecPolicy(ProvidedName)
        m_ds = XMLStructure.XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)

        ' 600000 ms is ten minutes between automatic reloads in Timer1_Tick.
        Timer1.Interval = 600000
        Timer1.Start()

        ' chkFarben has no Handles clause, so this is its only subscription; toggling it reloads
        ' so that statuses are shown or replaced by the default colour.
        AddHandler chkFarben.CheckedChanged, AddressOf chkFarben_CheckedChanged

        ' Hinzufügen von Initialisierungen nach dem InitializeComponent()-Aufruf.

    End Sub

    Private Sub RessourcenPlanerMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Runs the combo fill and the first LoadGantt directly, because both caches start
            ' empty; all later loads go through ReloadGantt.
            LoadHeader()
            Umbeschriftungen()

            'Daten holen und ins Control Laden
            LoadComboOgrp()
            LoadGantt()
            ' Attached only after the combo is bound and the first load has run, so binding the
            ' DataSource cannot trigger a second load during start-up.
            AddHandler cmbOGrp.SelectedValueChanged, AddressOf cmbOGrp_SelectedValueChanged
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Laden " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadHeader()
        Dim uc As New ucHeader
        panTop.Controls.Add(uc)
        uc.Title = "Ressourcen Planer"
        uc.ShowReports = True
        ' The header's report button opens the report dialog for the current group.
        AddHandler uc.ReportClicked, AddressOf cmdReport_Click
        uc.Dock = DockStyle.Fill
    End Sub

    Private Sub LoadComboOgrp()
        Try
            cmbOGrp.DisplayMember = "OgrpName"
            cmbOGrp.ValueMember = "autoid"
            ' The combo's value is the group autoid that LoadGantt passes as @ogrpid and that the
            ' dialogs receive as their group.
            cmbOGrp.DataSource = DBLayer.GetAllOGroups(m_ds)

        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Laden der Combo " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadDivDaten()
        Try
            ' Setting the year raises tbJahr_ValueChanged, which moves StartTime to the first of
            ' the shown month; the StartTime assignment further down runs afterwards and wins.
            tbJahr.Value() = Now.Year()
            ' The handler is removed while the index is set, so that setting it does not jump the
            ' view to the first of the month. Removing first and adding again also keeps exactly
            ' one subscription across repeated calls, and this is the only place where the month
            ' combo gets its handler.
            RemoveHandler cmbMonate.SelectedIndexChanged, AddressOf cmbMonate_SelectedIndexChanged
            cmbMonate.SelectedIndex() = Now.Month - 1
            AddHandler cmbMonate.SelectedIndexChanged, AddressOf cmbMonate_SelectedIndexChanged
            GanttPlanner1.StartTime = System.DateTime.Now
            GanttPlanner1.HScrollValue = 0
            GanttPlanner1.HalfHourWidth = 9
            GanttPlanner1.AllowInplaceEditing = True
            GanttPlanner1.AllowDragStatus = CarolLib.GanttPlanner.DragType.Time Or CarolLib.GanttPlanner.DragType.Group
            GanttPlanner1.AllowResizeStatus = CarolLib.GanttPlanner.ResizeType.Time Or CarolLib.GanttPlanner.ResizeType.Group
            ' Default span that the stored settings replace when a settings row exists for the
            ' current zoom level.
            GanttPlanner1.TotalHour = 155
            GanttPlanner1.EnableTooltip = True


            ' Settings are stored per zoom level, so switching zoom in cmdChange_Click loads a
            ' different row here.
            Dim dt As DataTable = DBLayer.GetGanttEinstellungen(m_ds, GanttPlanner1.ZoomLevel)

            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                ' The stored month count is scaled by 31 into TotalHour; for example, 3 months
                ' gives 93. AnsichtAnpassen uses the same factor.
                GanttPlanner1.TotalHour = dr("anzeigemonate") * 31
                ' Overrides the page size that LoadGantt derived from the row count, still capped
                ' at 30 by Zeilenanzeige.
                Zeilenanzeige(dr("zoomfaktorzimmer"))
                GanttPlanner1.HalfHourWidth = dr("zoomfaktortage")
                GanttPlanner1.LeftWidth = dr("BreiteZimmerspalte")

            End If
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Laden der Daten." & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the chart data for the selected group. It adds to ListAppointmentGroups and
    ''' m_AppointmentGroupsAssigns without clearing them, so every call after the first must come
    ''' through ReloadGantt. When the group has no rows, both caches are cleared and view settings
    ''' are left untouched.
    ''' </summary>
    Private Sub LoadGantt()
        Dim strSQL As String
        Dim dt As DataTable
        Dim dtP As DataTable
        Try
            ' Runs before reading, so that statuses loaded below already reflect the update made
            ' against the server clock.
            SetStatus()
            strSQL = "select * from t_tp_items " & vbNewLine
            strSQL = strSQL & "left join t_tp_items_typ on itemtyp = t_tp_items_typ.autoid" & vbNewLine
            strSQL = strSQL & " where ogroupid = @ogrpid"

            ' With no group selected the parameter is DBNull, and the query then returns no rows,
            ' so the empty branch below clears the chart.
            dt = m_ds.RunQuery(strSQL, New DbParameter() {m_ds.GetNewParameter("@ogrpid", IIf(cmbOGrp.SelectedValue Is Nothing, DBNull.Value, cmbOGrp.SelectedValue))})

            If dt.Rows.Count > 0 Then
                Zeilenanzeige(dt.Rows.Count)

                For Each dr As DataRow In dt.Rows
                    Dim aptGrp As New AppointmentGroup
                    ' The row title joins the item name with its type abbreviation from
                    ' t_tp_items_typ, which is why editing types in cmsEditTypen_Click reloads.
                    aptGrp.GroupTitle = dr("itemname") & "    " & dr("typkurz").ToString()
                    aptGrp.GroupId = dr("autoid")
                    ListAppointmentGroups.Add(aptGrp)
                    ' A NULL RKV_ID becomes an empty string here, which CanAssignRoom reads as
                    ' unassigned.
                    m_AppointmentGroupsAssigns.Add(dr("autoid"), dr("RKV_ID").ToString())
                Next

                ' Reads the bookings of every group; a booking whose itemrefid matches no row of
                ' the current group finds no target in the loop below and is dropped.
                strSQL = "select * from t_tp_items_points"
                dtP = m_ds.RunQuery(strSQL)

                For Each drP As DataRow In dtP.Rows
                    Dim a As New Appointment

                    a.Title = drP("pointname").ToString()
                    If GanttPlanner1.ZoomLevel = CarolLib.GanttPlanner.ZoomLevels.Month Then
                        a.StartTime = CDate(drP("starttime").ToString())
                        a.EndTime = CDate(drP("endtime").ToString())
                        ' In month view a booking shorter than one hour is stretched to one hour,
                        ' so it stays visible; for example, 10:00 to 10:30 becomes 10:00 to 11:00.
                        ' An end before the start also gives a negative difference and is
                        ' stretched.
                        If DateAndTime.DateDiff(DateInterval.Hour, a.StartTime, a.EndTime) < 1 Then
                            a.EndTime = a.StartTime.AddHours(1)
                        End If
                    Else
                        a.StartTime = CDate(drP("starttime").ToString())
                        a.EndTime = CDate(drP("endtime").ToString())
                    End If

                    a.AutoID = CInt(drP("autoid").ToString())
                    a.Bemerkung = drP("Bemerkung").ToString()
                    a.Telefon = drP("telefon").ToString()
                    a.GroupId = drP("itemrefid")
                    ' With colours off, every booking gets the default status, so status colouring
                    ' is lost while the stored status stays unchanged.
                    If chkFarben.Checked = True Then
                        a.Status = drP("status")
                    Else
                        a.Status = EnumStatus.Default_
                    End If
                    ' Linear search for the booking's row; the first group with a matching GroupId
                    ' receives it.
                    For Each item As AppointmentGroup In ListAppointmentGroups
                        If item.GroupId = drP("itemrefid") Then
                            item.Add(a)
                            Exit For
                        End If
                    Next
                    GanttPlanner1.Invalidate()
                Next

                ' Reapplies view defaults and stored settings after every successful load, so the
                ' view returns to the current month and the stored zoom on each reload, including
                ' timer reloads.
                LoadDivDaten()
            Else
                ListAppointmentGroups.Clear()
                m_AppointmentGroupsAssigns.Clear()
                GanttPlanner1.Invalidate()

            End If
            If GanttPlanner1.ZoomLevel = CarolLib.GanttPlanner.ZoomLevels.Month Then
                lblAnsichtName.Text = "Monatsansicht"
            ElseIf GanttPlanner1.ZoomLevel = CarolLib.GanttPlanner.ZoomLevels.Day Then
                lblAnsichtName.Text = "Tagesansicht"
            End If
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Laden des controls" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Single entry point for refreshing the chart: it empties both caches so that LoadGantt can
    ''' refill them without duplicate keys.
    ''' </summary>
    Private Sub ReloadGantt()
        'Datenbind
        ListAppointmentGroups.Clear()
        m_AppointmentGroupsAssigns.Clear()
        LoadGantt()

    End Sub

    Private Sub Umbeschriftungen()
    End Sub

    ''' <summary>
    ''' Sets every booking that starts after the database server's current time to Reserviert,
    ''' unless it is already Angekommen. Bookings that have already started keep whatever status
    ''' they have.
    ''' </summary>
    Private Sub SetStatus()
        Try
            Dim strSQL As String = ""

            strSQL = "update T_TP_ITEMS_POINTS set status= " & EnumStatus.Reserviert & vbNewLine
            strSQL = strSQL & "where GETDATE() < StartTime and status <>" & EnumStatus.Angekommen & vbNewLine

            m_ds.ExcecuteNonQuery(strSQL)
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), " Fehler beim Setzen eines Status " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdAddTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTime.Click
        Try
            AddReservierung()


        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Hinzufügen einer Zeitspanne. " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReload.Click
        ReloadGantt()
    End Sub


    Private Sub cmbOGrp_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ReloadGantt()
    End Sub

    Dim tCurrentAppointment As Appointment = New Appointment
    Dim m_movePoint As Boolean = False
    Private m_EnumStatus As EnumStatus

    ''' <summary>
    ''' Records the dragged booking and flags that a move happened during the current mouse press;
    ''' MouseUp acts on this flag.
    ''' </summary>
    Private Sub GanttPlanner1_AppoinmentMove(sender As Object, e As AppointmentEventArgs) Handles GanttPlanner1.AppoinmentMove
        Try
            tCurrentAppointment = e.Appointment
            m_movePoint = True
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), " " & ex.Message, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Each press starts with the flag cleared, so a plain click never triggers the save in
    ''' MouseUp.
    ''' </summary>
    Private Sub GanttPlanner1_MouseDown(sender As Object, e As MouseEventArgs) Handles GanttPlanner1.MouseDown
        m_movePoint = False
    End Sub

    ''' <summary>
    ''' Saves a drag only when a move was flagged since the last MouseDown. The dragged dates are
    ''' kept, but the times of day are restored from the stored record with seconds set to zero. The
    ''' reload at the end runs whether or not the user confirms, so a refused move snaps back to the
    ''' stored state.
    ''' </summary>
    Private Sub GanttPlanner1_MouseUp(sender As Object, e As MouseEventArgs) Handles GanttPlanner1.MouseUp
        If m_movePoint Then
            If MsgBox("Wollen Sie die Reservierung wirklich ändern?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim strSQL As String
                strSQL = "select starttime,endtime from t_tp_items_points where autoid=" & tCurrentAppointment.AutoID
                Dim dtDates As DataTable = m_ds.RunQuery(strSQL)
                If dtDates.Rows.Count > 0 Then
                    Dim db_st As DateTime = dtDates.Rows(0)("starttime")
                    Dim act_st As DateTime = tCurrentAppointment.StartTime
                    ' Takes the date from the drag and the hour and minute from the database; for
                    ' example, a stored 14:30 start dragged onto day D at 09:17 becomes D 14:30.
                    Dim neua_st As DateTime = New DateTime(act_st.Year, act_st.Month, act_st.Day, db_st.Hour, db_st.Minute, 0)

                    tCurrentAppointment.StartTime = neua_st


                    Dim db_et As DateTime = dtDates.Rows(0)("Endtime")
                    Dim act_et As DateTime = tCurrentAppointment.EndTime

                    ' When the dragged end falls on the same date as the dragged start, the end is
                    ' moved one day later; with a stored end of 11:00, a drag ending on D gives
                    ' D+1 11:00.
                    If act_et.Date = act_st.Date Then
                        act_et = act_et.AddDays(1)
                    End If

                    Dim neua_et As DateTime = New DateTime(act_et.Year, act_et.Month, act_et.Day, db_et.Hour, db_et.Minute, 0)

                    tCurrentAppointment.EndTime = neua_et
                End If

                ' The update also writes itemrefid, because drags between rows are allowed, and it
                ' stamps the current user and time. If the stored row was not found above, the
                ' dragged times are written unchanged.
                Dim upd As New TORTERIO.BLL.InsertUpateManager(m_ds, "t_tp_items_points")
                upd.AddDataParameter("starttime", tCurrentAppointment.StartTime)
                upd.AddDataParameter("endtime", tCurrentAppointment.EndTime)
                upd.AddDataParameter("itemrefid", tCurrentAppointment.GroupId)
                upd.AddDataParameter("chuid", DRARALIOSecurityProvider.CurrentUser.ID)
                upd.AddDataParameter("chdat", Now)
                upd.AddWhereParameter("autoid", tCurrentAppointment.AutoID)

                upd.PerformUpdate()
            End If
            ReloadGantt()
        End If

    End Sub

    Private Sub chkFarben_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ReloadGantt()
    End Sub


    Private Sub GanttPlanner1_ResolveAppointments(sender As Object, e As ResolveAppointmentsEventArgs) Handles GanttPlanner1.ResolveAppointments
        ' The chart asks for its rows through this event; it gets the live list, not a copy.
        e.AppointmentGroups = ListAppointmentGroups
    End Sub

    ''' <summary>
    ''' Sets the number of rows per page to the given count, capped at 30; for example, 12 gives 12
    ''' and 45 gives 30.
    ''' </summary>
    Private Sub Zeilenanzeige(ByVal Anzahl As Integer)
        Try
            If Anzahl <= 30 Then
                GanttPlanner1.RowPageSize = Anzahl

            Else
                GanttPlanner1.RowPageSize = 30
            End If

        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler bei der Zeilenanzeige. " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the add dialog for the selected time range and row. It does nothing when
    ''' SelectedGroupId is -1, and it reloads after the dialog closes whatever the result.
    ''' </summary>
    Private Sub AddReservierung()
        Dim formAdd As FTimeSpanAdd

        Try
            If GanttPlanner1.SelectedGroupId <> -1 Then
                formAdd = New FTimeSpanAdd(m_ds, GanttPlanner1.SelectionStart, GanttPlanner1.SelectionEnd, GanttPlanner1.SelectedGroupId, EnumAddEdit.Neu, cmbOGrp.SelectedValue, Nothing)
                formAdd.StartPosition = FormStartPosition.CenterParent
                formAdd.Text = "Zeitspanne hinzufügen (Zimmer " & DBLayer.GetItemsNameByAutoID(m_ds, GanttPlanner1.SelectionGroup) & ")"
                formAdd.ShowDialog()
                ReloadGantt()
            End If

        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), " " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdVerwaltung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerwaltung.Click
        ' The toolbar button and the context menu item share the same handler path.
        cmsShowVerwaltung.PerformClick()
    End Sub

    Private Sub Add_Zeile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAdd_Zeile.Click
        Dim formAddZeil As FZeileAdd
        formAddZeil = New FZeileAdd(m_ds, CInt(cmbOGrp.SelectedValue))
        formAddZeil.StartPosition = FormStartPosition.CenterParent
        formAddZeil.Text = constNameFuerZeile & " hinzufügen"

        ' Reloads only when the dialog returns OK, then disposes the dialog explicitly because
        ' ShowDialog does not dispose it.
        If formAddZeil.ShowDialog() = DialogResult.OK Then
            ReloadGantt()
        End If
        formAddZeil.Dispose()
    End Sub

    Private Sub del_Zeile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsdel_Zeile.Click
        Dim formDelZeil As FZeileDel
        Try
            formDelZeil = New FZeileDel(m_ds, CInt(cmbOGrp.SelectedValue))
            formDelZeil.StartPosition = FormStartPosition.CenterParent

            ' Reloads after the dialog whatever its result, as the edit dialog below also does.
            formDelZeil.ShowDialog()
            ReloadGantt()

        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Löschen einer Zeile. " & ex.Message, ex)
        End Try
    End Sub

    Private Sub EditZeile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsEditZeile.Click
        Dim formEditZeile As FZeileEdit
        Try
            formEditZeile = New FZeileEdit(m_ds, CInt(cmbOGrp.SelectedValue))
            formEditZeile.StartPosition = FormStartPosition.CenterParent
            formEditZeile.Text = constNameFuerZeile & " bearbeiten "

            formEditZeile.ShowDialog()
            ReloadGantt()
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Bearbeiten einer Zeile " & ex.Message, ex)
        End Try
    End Sub

    Private Sub OgroupEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OgroupEdit.Click
        Try
            Dim formOgrp As New FOgrpAddEdit(m_ds)
            formOgrp.StartPosition = FormStartPosition.CenterParent
            formOgrp.ShowDialog()
            ' Rebinds the group combo so that added or renamed groups appear; the chart itself is
            ' not reloaded here.
            LoadComboOgrp()
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Bearbeiten der Obergruppen." & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmsEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsEinstellungen.Click
        Try

            ' Opens the settings window without blocking, seeded with the chart's current values.
            ' Each setting event passes the window itself as the source, so AnsichtAnpassen reads
            ' from that window.
            tFormEinstellungen = New FEinstellungen(m_ds, GanttPlanner1.TotalHour, GanttPlanner1.RowPageSize, GanttPlanner1.HalfHourWidth, GanttPlanner1.LeftWidth, GanttPlanner1.ZoomLevel)
            tFormEinstellungen.StartPosition = FormStartPosition.CenterParent
            AddHandler tFormEinstellungen.ev_MonatsanzeigeChanged, Sub(quelle, args) AnsichtAnpassen(quelle)
            AddHandler tFormEinstellungen.ev_AnzeigeProSeite, Sub(quelle, args) AnsichtAnpassen(quelle)
            AddHandler tFormEinstellungen.ev_ZoomFaktor, Sub(quelle, args) AnsichtAnpassen(quelle)
            AddHandler tFormEinstellungen.ev_BreiteZimmerspalte, Sub(quelle, args) AnsichtAnpassen(quelle)
            tFormEinstellungen.Show()
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler bei den Einstellungen " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies view settings from a source object through late-bound property access, so the source
    ''' only needs properties named pMonate, pAnzeigeProSeite, pZoomfaktor and pBreiteZimmerspalte.
    ''' Months are scaled by 31 as in LoadDivDaten. The data is not reloaded.
    ''' </summary>
    Private Sub AnsichtAnpassen(Optional ByVal quelle As Object = Nothing)
        Try
            ' The settings come from the FEinstellungen that raised the event, else from Verwaltung.
            If quelle Is Nothing Then quelle = FormVerwaltung.UcEinstellungen1
            GanttPlanner1.TotalHour = quelle.pMonate * 31
            Zeilenanzeige(quelle.pAnzeigeProSeite)
            GanttPlanner1.HalfHourWidth = quelle.pZoomfaktor
            GanttPlanner1.LeftWidth = quelle.pBreiteZimmerspalte

        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Darstellen " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Right click first disables every booking action and shows the menu, then enables add always
    ''' and the other five actions only when a booking is selected.
    ''' </summary>
    Private Sub GanttPlanner1_MouseClick(sender As Object, e As MouseEventArgs) Handles GanttPlanner1.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Right Then
            cmsAdd.Enabled = False
            cmsBearbeiten.Enabled = False
            cmsDelete.Enabled = False
            cmsAngekommen.Enabled = False
            cmsNichtangekommen.Enabled = False
            cmsAbgereist.Enabled = False

            cmsPoints.Show(sender, e.Location.X, e.Location.Y)

            If GanttPlanner1.SelectedAppointment IsNot Nothing Then
                cmsAdd.Enabled = True
                cmsBearbeiten.Enabled = True
                cmsDelete.Enabled = True
                cmsAngekommen.Enabled = True
                cmsNichtangekommen.Enabled = True
                cmsAbgereist.Enabled = True
            Else
                cmsAdd.Enabled = True
            End If
        End If
    End Sub

    Private Sub cmsBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsBearbeiten.Click
        Dim actApp As Appointment
        Dim formBearb As FTimeSpanAdd

        actApp = GanttPlanner1.SelectedAppointment
        If actApp IsNot Nothing Then

            ' Opens the shared add/edit dialog in edit mode with the selected booking's times and
            ' row, and the booking itself as the last argument.
            formBearb = New FTimeSpanAdd(m_ds, actApp.StartTime, actApp.EndTime, actApp.GroupId, EnumAddEdit.Bearbeiten, cmbOGrp.SelectedValue, actApp)
            formBearb.StartPosition = FormStartPosition.CenterParent
            formBearb.Text = "Zeitspanne bearbeiten (" & constNameFuerZeile & " " & DBLayer.GetItemsNameByItemsAutoID(m_ds, actApp.AutoID) & ")"
            formBearb.ShowDialog()
            ReloadGantt()
        End If


    End Sub

    Private Sub cmsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsDelete.Click
        Try
            If MsgBox("Wollen Sie den Eintrag wirklich löschen?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Reloads only when the delete reports success.
                If DBLayer.DeleteItemsByAutoid(m_ds, GanttPlanner1.SelectedAppointment.AutoID) = True Then
                    ReloadGantt()
                End If

            End If
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Löschen " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAdd.Click, cmsAdd2.Click
        Try
            AddReservierung()
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), " " & ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' These three handlers differ only in the status they write: Angekommen here, Reserviert for
    ''' "not arrived" and Appeared for "departed". Each one reloads so that the new colour shows.
    ''' </summary>
    Private Sub cmsAngekommen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAngekommen.Click
        Try
            If GanttPlanner1.SelectedAppointment IsNot Nothing Then
                DBLayer.UpdateStatusByAutoid(m_ds, EnumStatus.Angekommen, GanttPlanner1.SelectedAppointment.AutoID)
                ReloadGantt()
            End If
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Status setzen " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmsNichtangekommen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsNichtangekommen.Click
        Try
            If GanttPlanner1.SelectedAppointment IsNot Nothing Then
                ' Reserviert is also what SetStatus writes for future bookings that are not
                ' Angekommen.
                DBLayer.UpdateStatusByAutoid(m_ds, EnumStatus.Reserviert, GanttPlanner1.SelectedAppointment.AutoID)
                ReloadGantt()
            End If
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Status setzen " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmsAbgereist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAbgereist.Click
        Try
            If GanttPlanner1.SelectedAppointment IsNot Nothing Then
                DBLayer.UpdateStatusByAutoid(m_ds, EnumStatus.Appeared, GanttPlanner1.SelectedAppointment.AutoID)
                ReloadGantt()
            End If
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Status setzen " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmsEditTypen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsEditTypen.Click
        Try
            Dim uc As New FTypenEdit(m_ds)
            uc.StartPosition = FormStartPosition.CenterParent
            uc.ShowDialog()
            ReloadGantt()
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Editieren der Raumtypen " & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdReport_Click(sender As System.Object, e As System.EventArgs)
        Dim formRep As FReports

        Try

            ' Opens the report dialog modally for the current group; nothing is reloaded
            ' afterwards.
            formRep = New FReports(m_ds, cmbOGrp.SelectedValue)
            formRep.StartPosition = FormStartPosition.CenterParent
            formRep.ShowDialog()

        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Reportfenster " & ex.Message, ex)
        End Try
    End Sub

    Private Sub TestdatenEintragenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TestdatenEintragenToolStripMenuItem.Click
    End Sub

    Private Sub tbJahr_ValueChanged(sender As Object, e As EventArgs) Handles tbJahr.ValueChanged
        ' Reuses the month handler so that a year change jumps to the first of the shown month in
        ' the new year.
        cmbMonate_SelectedIndexChanged(Me, Nothing)
    End Sub

    Private Sub cmdToday_Click(sender As Object, e As EventArgs) Handles cmdToday.Click
        ' Starts the view three days before now, so the days just past stay visible.
        GanttPlanner1.StartTime = Now.AddDays(-3)
        GanttPlanner1.HScrollValue = 0
    End Sub

    ''' <summary>
    ''' Maps the month name shown in the combo to the first of that month in the year from tbJahr
    ''' and scrolls the chart there. If the text matches none of the names, tmpDate keeps its
    ''' default value, the first of January of year 1, and StartTime gets that value.
    ''' </summary>
    Private Sub cmbMonate_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim tmpDate As System.DateTime
        Try
            If cmbMonate.Text = "Jänner" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 1, 1)

            ElseIf cmbMonate.Text = "Februar" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 2, 1)

            ElseIf cmbMonate.Text = "März" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 3, 1)

            ElseIf cmbMonate.Text = "April" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 4, 1)

            ElseIf cmbMonate.Text = "Mai" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 5, 1)

            ElseIf cmbMonate.Text = "Juni" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 6, 1)

            ElseIf cmbMonate.Text = "Juli" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 7, 1)

            ElseIf cmbMonate.Text = "August" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 8, 1)

            ElseIf cmbMonate.Text = "September" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 9, 1)

            ElseIf cmbMonate.Text = "Oktober" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 10, 1)

            ElseIf cmbMonate.Text = "November" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 11, 1)

            ElseIf cmbMonate.Text = "Dezember" Then
                tmpDate = New DateTime(Convert.ToInt32(tbJahr.Value), 12, 1)
            End If
            GanttPlanner1.StartTime = tmpDate
            GanttPlanner1.HScrollValue = 0
        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler beim Selektieren des Monats " & ex.Message, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Periodic refresh, which also reruns SetStatus so that statuses follow the passing time.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ReloadGantt()
    End Sub

    ''' <summary>
    ''' Toggles between day and month view. The reload is needed because the minimum-duration rule,
    ''' the stored settings and the view label all depend on the zoom level.
    ''' </summary>
    Private Sub cmdChange_Click(sender As Object, e As EventArgs) Handles cmdChange.Click

        If GanttPlanner1.ZoomLevel = CarolLib.GanttPlanner.ZoomLevels.Day Then
            GanttPlanner1.ZoomLevel = CarolLib.GanttPlanner.ZoomLevels.Month
        ElseIf GanttPlanner1.ZoomLevel = CarolLib.GanttPlanner.ZoomLevels.Month Then
            GanttPlanner1.ZoomLevel = CarolLib.GanttPlanner.ZoomLevels.Day
        End If
        ReloadGantt()
    End Sub

    ''' <summary>
    ''' Called by the plug-in host when the selection in the graphic changes, which can change
    ''' whether a row may be linked.
    ''' </summary>
    Public Overrides Sub SelectedGraphElementsChanged(Elements As TORTERIOHashArrayList)
        CanAssignRoom()
    End Sub

    Private Sub GanttPlanner1_SelectionChanged(sender As Object, e As EventArgs) Handles GanttPlanner1.SelectionChanged
        CanAssignRoom()
    End Sub


    ''' <summary>
    ''' Recomputes the link menu items. Unlink is enabled when the selected row already has a
    ''' non-empty RKV_ID. Link is enabled only when the row has none, exactly one element from the
    ''' resource selection of type ISHGBase is selected, and that element's RKVId is not already
    ''' linked to another row.
    ''' </summary>
    Private Sub CanAssignRoom()
        cmsAssignRoom.Enabled = False
        cmsDeleteAssign.Enabled = False

        If GanttPlanner1.SelectedAppointment IsNot Nothing Then
            If GanttPlanner1.SelectedAppointmentGroup IsNot Nothing Then
                If Me.m_AppointmentGroupsAssigns.ContainsKey(GanttPlanner1.SelectedAppointmentGroup.GroupId) Then
                    If Me.m_AppointmentGroupsAssigns.Item(GanttPlanner1.SelectedAppointmentGroup.GroupId) <> String.Empty Then
                        cmsDeleteAssign.Enabled = True
                    Else
                        Dim myItems As ArrayList = TORTERIO.BLL.Common.ObjectKeyProvider.GetFromSelectionByGewerkId(TORTERIO.BLL.Common.ObjectKeyProvider.GewerkIds.Ressourcen)
                        If myItems IsNot Nothing AndAlso myItems.Count = 1 AndAlso TypeOf myItems(0) Is TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.ISHGBase Then
                            Dim pRKVID As Object = DirectCast(myItems(0), TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.ISHGBase).RKVId

                            ' prüfe ob diese ID schon in der Liste hinterlegt ist (es kann immer nur eine RID zugewiesen werden)
                            If Not Me.m_AppointmentGroupsAssigns.ContainsValue(pRKVID) Then
                                cmsAssignRoom.Enabled = True
                            End If

                        End If

                    End If

                End If

            End If


        End If

    End Sub


    Private Sub cmsAssignRoom_Click(sender As Object, e As EventArgs) Handles cmsAssignRoom.Click
        Dim myItems As ArrayList = TORTERIO.BLL.Common.ObjectKeyProvider.GetFromSelectionByGewerkId(TORTERIO.BLL.Common.ObjectKeyProvider.GewerkIds.Ressourcen)
        If myItems IsNot Nothing AndAlso myItems.Count = 1 AndAlso TypeOf myItems(0) Is TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.ISHGBase Then
            Dim pRKVID As Object = DirectCast(myItems(0), TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.ISHGBase).RKVId
            ' Writes the link to the database and updates the cache directly, so no reload is
            ' needed; the following CanAssignRoom call then enables unlink instead of link.
            DBLayer.AssignRoom(m_ds, Me.GanttPlanner1.SelectedAppointmentGroup.GroupId, pRKVID)
            Me.m_AppointmentGroupsAssigns.Item(Me.GanttPlanner1.SelectedAppointmentGroup.GroupId) = pRKVID
        End If

        ' zulezt, buttons deaktivieren
        Me.CanAssignRoom()
    End Sub

    Private Sub cmsDeleteAssign_Click(sender As Object, e As EventArgs) Handles cmsDeleteAssign.Click
        DBLayer.DeleteAssignedRoom(m_ds, Me.GanttPlanner1.SelectedAppointmentGroup.GroupId)
        ' Writes an empty string, the same value LoadGantt stores for a row without a link, so
        ' link becomes possible again.
        Me.m_AppointmentGroupsAssigns.Item(Me.GanttPlanner1.SelectedAppointmentGroup.GroupId) = String.Empty
        Me.CanAssignRoom()
    End Sub


    Private Sub cmsShowVerwaltung_Click(sender As Object, e As EventArgs) Handles cmsShowVerwaltung.Click
        Try
            ' Opens the management window without blocking, with False as the last argument;
            ' cmdAddRAum_Click opens the same window with True. Closing it reloads the chart, and
            ' its settings events apply the view through FormVerwaltung.
            FormVerwaltung = New FVerwaltung(m_ds, cmbOGrp.SelectedValue, GanttPlanner1.TotalHour, GanttPlanner1.RowPageSize, GanttPlanner1.HalfHourWidth, GanttPlanner1.LeftWidth, GanttPlanner1.ZoomLevel, False)
            FormVerwaltung.StartPosition = FormStartPosition.CenterScreen
            AddHandler FormVerwaltung.FormClosed, Sub() ReloadGantt()
            AddHandler FormVerwaltung.UcEinstellungen1.ev_MonatsanzeigeChanged, Sub() AnsichtAnpassen()
            AddHandler FormVerwaltung.UcEinstellungen1.ev_AnzeigeProSeite, Sub() AnsichtAnpassen()
            AddHandler FormVerwaltung.UcEinstellungen1.ev_ZoomFaktor, Sub() AnsichtAnpassen()
            AddHandler FormVerwaltung.UcEinstellungen1.ev_BreiteZimmerspalte, Sub() AnsichtAnpassen()
            FormVerwaltung.Show()

        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), "Fehler bei den Einstellungen " & ex.Message, ex)
        End Try

    End Sub

    Private Sub ZoomToRaumToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZoomToRaumToolStripMenuItem.Click
        Dim tItemId As Integer = GanttPlanner1.SelectedGroupId
        Dim strSQL As String

        ' Reads the stored link of the selected row; appending an empty string turns a NULL rkv_id
        ' into an empty string.
        strSQL = "select * from T_TP_ITEMS where autoid = " & tItemId
        Dim dt As DataTable = m_ds.RunQuery(strSQL)


        If dt.Rows.Count > 0 Then
            Dim RKVID As String = dt.Rows(0).Item("rkv_id") & ""
            If RKVID <> String.Empty Then
                ' Asks the host to zoom to the linked element in the Ressourcen discipline; a row
                ' without a link only gets a message.
                TORTERIO.BLL.FMCommon.ZoomToElement(RKVID, TORTERIO.PlugInLib.PlugInManager.Instance, "Ressourcen")

            Else
                MsgBox("Keine Raumzuweisung vorhanden", MsgBoxStyle.Information)
            End If

        End If
    End Sub

    Private Sub cmdAddRAum_Click(sender As Object, e As EventArgs) Handles cmdAddRAum.Click
        Try

            FormVerwaltung = New FVerwaltung(m_ds, cmbOGrp.SelectedValue, GanttPlanner1.TotalHour, GanttPlanner1.RowPageSize, GanttPlanner1.HalfHourWidth, GanttPlanner1.LeftWidth, GanttPlanner1.ZoomLevel, True)
            FormVerwaltung.StartPosition = FormStartPosition.CenterScreen
            AddHandler FormVerwaltung.FormClosed, Sub() ReloadGantt()
            AddHandler FormVerwaltung.UcEinstellungen1.ev_MonatsanzeigeChanged, Sub() AnsichtAnpassen()
            AddHandler FormVerwaltung.UcEinstellungen1.ev_AnzeigeProSeite, Sub() AnsichtAnpassen()
            AddHandler FormVerwaltung.UcEinstellungen1.ev_ZoomFaktor, Sub() AnsichtAnpassen()
            AddHandler FormVerwaltung.UcEinstellungen1.ev_BreiteZimmerspalte, Sub() AnsichtAnpassen()
            FormVerwaltung.Show()

        Catch ex As Exception
            ShowError(GetType(RessourcenPlanerMain), " " & vbNewLine & ex.Message, ex)
        End Try

    End Sub
End Class
