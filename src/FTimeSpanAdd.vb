' A form for creating or editing a reservation record in T_TP_ITEMS_POINTS for one room, or for
' several rooms at once. The constructor fills the date pickers, builds and loads the service grid
' and shows the room photo. The Load handler then fills the fields from the stored row when
' editing, or fills default arrival time and price when adding. The arrival picker, the departure
' picker and the nights field update each other through their change events. cmdAdd_Click checks
' the input and calls AddZeitraum once per target room, and AddZeitraum writes every field and
' registers an event for the saved record.
Imports CarolLib.GanttPlanner
Imports TORTERIO
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Imports TORTERIO.PM.Runtime.ClientInterface
Imports TORTERIO.BLL.PM.Parameters

Public Class FTimeSpanAdd
    ''' <summary>
    ''' Shared by all queries, by the reservation user control and by the save path.
    ''' </summary>
    Private m_ds As TORTERIODataSource
    ''' <summary>
    ''' ID of the room the reservation belongs to; used as the default target and to filter services
    ''' and the photo lookup.
    ''' </summary>
    Private m_RefID As Integer
    ''' <summary>
    ''' Chooses insert (Neu) or update (Bearbeiten) in AddZeitraum and the branch taken in the Load
    ''' handler.
    ''' </summary>
    Private m_Enum As EnumAddEdit
    ''' <summary>
    ''' Only used in edit mode, where its AutoID names the record to load and update.
    ''' </summary>
    Private m_Appointment As CarolLib.Appointment
    ''' <summary>
    ''' Passed on to the multi-assignment dialog.
    ''' </summary>
    Private m_OgrpID As Integer

    Public Const DocCatId As Integer = 5000
    Public Const DocWordIdRoom As Integer = 1
    Public Const DocWordIdVariante As Integer = 2

    Public Sub New(ByVal ds As TORTERIODataSource, ByVal StartDate As Date, ByVal EndDate As Date, ByVal RefID As Integer, _
                    ByVal tenum As EnumAddEdit, ByVal OgrpId As Integer, Optional ByVal tAppointment As CarolLib.Appointment = Nothing)

        ' Dieser Aufruf ist für den Designer erforderlich.
        Try
            InitializeComponent()

            ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
            m_RefID = RefID
            m_ds = ds
            UcRaumreservierung1.DataSource = m_ds

            m_Enum = tenum
            m_OgrpID = OgrpId
            m_Appointment = tAppointment
            dgLeistungen.AutoGenerateColumns = False
            ' Setting arrival first already fires dtpAnreise_ValueChanged, which moves departure
            ' to arrival plus the current nights; the departure value set below then overrides it.
            dtpAnreise.Value = StartDate
            AddHandler dtpAbreise.ValueChanged, AddressOf dtpAbreise_ValueChanged
            If StartDate.Date = EndDate.Date Then
                ' Default Abreise auf den 2 Tag wenn Ressource viertelstündlich ausgwählt wurde.
                ' Der Wert wird über das Ganttdiagramm gesteuert, wenn dort nur ein kurzer Zeitraum markiert wurde.
                dtpAbreise.Value = EndDate.AddDays(1)
            Else
                dtpAbreise.Value = EndDate
            End If

            ' The embedded reservation control starts with the same range as the form's own
            ' pickers.
            UcRaumreservierung1.dtpVon.Value = dtpAnreise.Value
            UcRaumreservierung1.dtpBis.Value = dtpAbreise.Value

            ' Order matters: the columns must exist before binding, because AutoGenerateColumns is
            ' off. m_Leistungen must also be loaded before the Load event, whose edit branch walks
            ' its rows.
            LoadStruktur()
            LoadDaten()
            tbZeitspanne.Select()
            LoadRoomImg()
        Catch ex As Exception
            LogHandler.ShowError(GetType(FTimeSpanAdd), "Fehler beim Laden. " & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the grid columns by hand; each one binds to a query column by name (autoid,
    ''' IsAssigned, namederleistung, bemerkung).
    ''' </summary>
    Private Sub LoadStruktur()
        Try
            FMCommon.AddTextboxColumnToDG(dgLeistungen, "colLeistungsID", "ID", "autoid", 10, 50, _
                                 DataGridViewAutoSizeColumnsMode.None, False, False, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddCheckboxColumnToDG(dgLeistungen, "colIsAssigned", "", "IsAssigned", 30, DataGridViewAutoSizeColumnsMode.None, _
                                           False, True, False)
            FMCommon.AddTextboxColumnToDG(dgLeistungen, "colLeistung", "Leistung", "namederleistung", 10, 150, _
                                 DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)

            FMCommon.AddTextboxColumnToDG(dgLeistungen, "colBemerkung", "Bemerkung", "bemerkung", 10, 150, _
                                 DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)

        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Struktur", ex)
        End Try
    End Sub

    Private m_Leistungen As DataTable
    Private Sub LoadDaten()
        Try
            ' The constant IsAssigned column gives the checkbox column an editable field that
            ' starts unchecked for every service. AddZeitraum later reads it to build the service
            ' list.
            Dim sqlstring As String =
                "select *,CONVERT(bit,0) as IsAssigned from t_tp_items_leistung where itemrefid=" & m_RefID

            m_Leistungen = m_ds.RunQuery(sqlstring)
            dgLeistungen.DataSource = m_Leistungen

        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Daten" & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadCombos()
        Try
            cbAnH.ValueMember = "Stunde"
            cbAnH.DataSource = FMCommon.GetStunden(1, 24)
            cbAnMin.ValueMember = "Minuten"
            cbAnMin.DataSource = FMCommon.GetMinuten(0, 45, 15)
        Catch ex As Exception
            LogHandler.ShowError(GetType(FTimeSpanAdd), " " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' In ticket mode (setting MitTicket) only the tab holding the reservation control stays;
    ''' otherwise that tab is removed and the plain form fields are used.
    ''' </summary>
    Private Sub FTimeSpanAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            If PropertyService.Get(Of Boolean)("RKVView.Raumreservierung.MitTicket", False) Then
                TabControl1.TabPages.Remove(TabPage1)
                TabPage2.Show()
            Else
                TabControl1.TabPages.Remove(TabPage2)
            End If

            ' The hour and minute combos must have their lists before the edit branch sets
            ' SelectedValue on them.
            LoadCombos()
            UcRaumreservierung1.RaumID = m_RefID

            If m_Enum = EnumAddEdit.Bearbeiten Then
                ' Rows(0) throws if the record no longer exists, so the catch below reports it and
                ' the fields stay partly filled.
                Dim MyRow As DataRow = DBLayer.GetItemsByAutoid(m_ds, m_Appointment.AutoID).Rows(0)
                tbZeitspanne.Text = MyRow("pointname").ToString
                dtpAnreise.Value = CDate(MyRow("starttime"))
                ' The combos carry the time of day, because AddZeitraum builds the start time from
                ' them and ignores the picker's time.
                cbAnH.SelectedValue = dtpAnreise.Value.Hour
                cbAnMin.SelectedValue = dtpAnreise.Value.Minute
                dtpAbreise.Value = CDate(MyRow("endtime"))

                ' Setting adults and children afterwards fires their change handlers, which
                ' overwrite this total with their sum.
                tbAnzahl.Value = CDec(MyRow("persAnzahl"))
                tbErwachsene.Value = CDec(MyRow("persAnzahlErw"))
                tbKinder.Value = CDec(MyRow("persAnzahlKinder"))
                tbBemerkung.Text = MyRow("Bemerkung").ToString
                tbSonstiges.Text = MyRow("sonstiges").ToString
                tbEmail.Text = MyRow("email").ToString
                tbTel.Text = MyRow("telefon").ToString
                tbPreis.Text = MyRow("preis").ToString
                ' The payment date is read only when a payer is stored, just as AddZeitraum writes
                ' it only when the payer box is filled.
                If MyRow("bezahltbei").ToString <> String.Empty Then
                    tbBezahlt.Text = MyRow("bezahltbei").ToString
                    dtpBezahlt.Value = CDate(MyRow("bezahltum").ToString)
                End If

                ' Matched without regard to case against the codes AddZeitraum writes (AI, Frueh,
                ' HP, VP, keine); any other value leaves the radio buttons as they are.
                If MyRow("Verpflegung").ToString.ToLower = "ai" Then
                    radAI.Checked = True
                ElseIf MyRow("Verpflegung").ToString.ToLower = "frueh" Then
                    RadFruehstueck.Checked = True
                ElseIf MyRow("Verpflegung").ToString.ToLower = "hp" Then
                    RadHP.Checked = True
                ElseIf MyRow("Verpflegung").ToString.ToLower = "vp" Then
                    RadVP.Checked = True
                ElseIf MyRow("Verpflegung").ToString.ToLower = "keine" Then
                    RadKeine.Checked = True
                End If

                cmdAdd.Text = "Reservierung speichern"
                ' Editing updates exactly one record by its AutoID, so assigning further rooms is
                ' turned off.
                llMehrfachzuweisung.Enabled = False

                If PropertyService.Get(Of Boolean)("RKVView.Raumreservierung.MitTicket", False) Then
                    UcRaumreservierung1.Data = MyRow
                End If
                ' LEISTUNGEN holds service IDs, each followed by ';'. For example, "3;15;" checked
                ' against service 5 fails both tests, so a bare Contains("5;") cannot match 15 by
                ' mistake. The first ID has no leading ';', which is why StartsWith is also
                ' tested.
                For Each dr As DataRow In m_Leistungen.Rows
                    If MyRow("LEISTUNGEN").ToString.Contains(";" & dr("AutoID").ToString & ";") OrElse
                       MyRow("LEISTUNGEN").ToString.StartsWith(dr("AutoID").ToString & ";") Then
                        dr("IsAssigned") = True
                    End If
                Next
            Else
                ' New reservation: arrival time defaults to the Gantt settings, and the price
                ' defaults to the room's price.
                Dim dt As DataTable = DBLayer.GetGanttEinstellungen(m_ds, ZoomLevels.halbe_Stunde)
                tbPreis.Text = DBLayer.GetPreisByZimmerId(m_ds, m_RefID)
                If dt.Rows.Count > 0 Then
                    Dim hour As Date = dt.Rows(0)("ankunftszeit")
                    ' The hour list runs 1 to 24, so a midnight arrival time is shown as 24.
                    ' AddZeitraum turns 24 back into 00:00 on the following day.
                    cbAnH.Text = If(hour.Hour = 0, 24, hour.Hour)
                    cbAnMin.Text = hour.Minute
                Else
                    ' Without a settings row the arrival defaults to 15:00; the minute combo keeps
                    ' its first entry.
                    cbAnH.Text = "15"
                End If
            End If
            tbZeitspanne.Focus()
        Catch ex As Exception
            LogHandler.ShowError(GetType(FTimeSpanAdd), "Fehler beim Laden des Formulars." & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the first file named after the room's rkv_id, with any extension, from the photo
    ''' folder set in the properties. Any failure here, such as a missing folder, is caught and
    ''' leaves no image.
    ''' </summary>
    Private Sub LoadRoomImg()
        Try
            Dim sql = "select * from T_TP_ITEMS where autoid = " & m_RefID

            Dim dt As DataTable = m_ds.RunQuery(sql)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)("rkv_id")) Then
                Dim rkvId As String = dt.Rows(0)("rkv_id")
                If rkvId <> String.Empty Then
                    Dim files() As String = System.IO.Directory.GetFiles(PropertyService.Get(Of String) _
                        ("RKVView.Ressourcenplaner.PfadFuerRaumfotos", "c:\temp"), rkvId & ".*")
                    If files.Length > 0 Then
                        ' A copy is shown, so the file is not kept open.
                        Using img As Image = Image.FromFile(files(0))
                            UcRaumreservierung1.pbRoomImg.Image = New Bitmap(img)
                        End Using
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves through AddZeitraum after the name check, the date-order check and, for new records,
    ''' the duplicate-name check, then closes the form once something was saved.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        Try
            Dim saved As Boolean = False
            If PropertyService.Get(Of Boolean)("RKVView.Raumreservierung.MitTicket", False) Then

                ' In ticket mode the control stores its input in its Data row first, and its name
                ' and times are copied into the form. AddZeitraum then takes start and end from
                ' that row, not from the pickers.
                UcRaumreservierung1.SaveData()
                tbZeitspanne.Text = UcRaumreservierung1.Data("PointName")
                dtpAnreise.Value = CDate(UcRaumreservierung1.Data("StartTime"))
                dtpAbreise.Value = CDate(UcRaumreservierung1.Data("EndTime"))

            End If


            If tbZeitspanne.Text <> String.Empty Then
                ' With several rooms assigned, one record is written per room key, and the
                ' date-order and duplicate checks are skipped. An empty selection saves for this
                ' room as without it.
                If tbMehrfachzuweisungen.Tag IsNot Nothing AndAlso CType(tbMehrfachzuweisungen.Tag, Dictionary(Of String, String)).Count > 0 Then

                    For Each refid As String In CType(tbMehrfachzuweisungen.Tag, Dictionary(Of String, String)).Keys
                        AddZeitraum(refid)
                        saved = True
                    Next

                Else

                    ' Compares the picker values only, while the saved times come from the combos
                    ' (arrival) and a fixed 09:00 (departure).
                    If dtpAnreise.Value < dtpAbreise.Value Then
                        If m_Enum = EnumAddEdit.Neu Then
                            ' Looks for a reservation with the same name, compared without case,
                            ' starting on the same calendar day in any room. Both dates are turned
                            ' into dd.mm.yyyy text, so the time of day is ignored.
                            Dim sql As String =
                                "select  pt.autoid,pt.StartTime,item.ItemName from t_tp_items_points pt " & vbCrLf
                            sql &= "left join T_TP_ITEMS item on item.AutoID = pt.ItemRefID" & vbCrLf
                            sql &= " where lower(pointname)='" & tbZeitspanne.Text.ToLower.Replace("'", "''") & "'" & vbCrLf
                            sql &=
                                "and CONVERT(nvarchar,starttime,104) = convert(nvarchar,convert(datetime,'" &
                                dtpAnreise.Value & "',103),104)" & vbCrLf

                            Dim dt As DataTable = m_ds.RunQuery(sql)

                            If dt.Rows.Count > 0 Then
                                ' Answering No saves nothing and leaves the form open without a
                                ' further message.
                                If MsgBox("Eine Reservierung auf diesen Namen ist bereits vorhanden." & vbCrLf &
                                          "Wollen Sie die Reservierung trotzdem speichern?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question,
                                          Nothing) = MsgBoxResult.Yes Then
                                    AddZeitraum(m_RefID)
                                    saved = True
                                End If
                            Else
                                AddZeitraum(m_RefID)
                                saved = True
                            End If

                        Else
                            AddZeitraum(m_RefID)
                            saved = True
                        End If
                    Else
                        MsgBox("Anreisedatum muss vor dem Abreisedatum sein.", MsgBoxStyle.Information, Nothing)
                    End If

                End If
                ' The form closes only after at least one AddZeitraum call.
                If saved Then
                    MsgBox("Speichern erfolgreich", MsgBoxStyle.Information, Nothing)
                    Me.Close()
                End If
            Else
                MsgBox("Bezeichnung muss ausgefüllt werden. ", MsgBoxStyle.Information, Nothing)
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(FTimeSpanAdd), "Fehler beim Speichern." & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one reservation record for the given room ID, inserting or updating as m_Enum says.
    ''' The ID is a string because the multi-assignment dictionary keys are strings; m_RefID is
    ''' converted on the call.
    ''' </summary>
    Private Sub AddZeitraum(ByVal refid As String)
        Try

            ' Checked services are stored as IDs, each followed by ';'. For example, services 3
            ' and 7 give "3;7;", the format the Load handler parses.
            Dim LeistungsRefIDs As String = ""
            For Each dr As DataRow In m_Leistungen.Rows
                If CBool(dr("IsAssigned")) Then
                    LeistungsRefIDs &= dr("AutoID").ToString & ";"
                End If
            Next

            ' The parameters only collect column values; the insert or update is chosen further
            ' down.
            Dim iup As New InsertUpateManager(m_ds, "T_TP_ITEMS_POINTS")
            iup.AddDataParameter("itemrefid", refid)
            iup.AddDataParameter("pointname", tbZeitspanne.Text)
            If PropertyService.Get(Of Boolean)("RKVView.Raumreservierung.MitTicket", False) Then


                iup.AddDataParameter("starttime", UcRaumreservierung1.Data("StartTime"))
                iup.AddDataParameter("endtime", UcRaumreservierung1.Data("EndTime"))
            Else
                Dim anreisedatum As Date
                ' Hour 24 means midnight at the start of the next day, and the minute combo is
                ' then ignored. For example, arrival on the 5th with hour 24 and minute 30 stores
                ' the 6th at 00:00.
                If cbAnH.SelectedValue = 24 Then
                    anreisedatum = dtpAnreise.Value.Date.AddDays(1)
                Else
                    anreisedatum = New Date(dtpAnreise.Value.Year, dtpAnreise.Value.Month, _
                                                            dtpAnreise.Value.Day, CInt(cbAnH.SelectedValue), _
                                                            CInt(cbAnMin.SelectedValue), 0)
                End If
                iup.AddDataParameter("starttime", anreisedatum)
                ' Departure always gets 09:00 on the picked day, whatever time the picker shows.
                Dim abreisedatum As Date = New Date(dtpAbreise.Value.Year, dtpAbreise.Value.Month, _
                                                       dtpAbreise.Value.Day, 9, 0, 0)
                iup.AddDataParameter("endtime", abreisedatum)

            End If

            ' If no radio button is checked, no Verpflegung value is written.
            If radAI.Checked Then
                iup.AddDataParameter("Verpflegung", "AI")
            ElseIf RadFruehstueck.Checked Then
                iup.AddDataParameter("Verpflegung", "Frueh")
            ElseIf RadHP.Checked Then
                iup.AddDataParameter("Verpflegung", "HP")
            ElseIf RadKeine.Checked Then
                iup.AddDataParameter("Verpflegung", "keine")
            ElseIf RadVP.Checked Then
                iup.AddDataParameter("Verpflegung", "VP")
            End If
            iup.AddDataParameter("persanzahl", tbAnzahl.Value)
            iup.AddDataParameter("persanzahlErw", tbErwachsene.Value)
            iup.AddDataParameter("persanzahlKinder", tbKinder.Value)
            iup.AddDataParameter("dauertage", tbNacht.Value)
            iup.AddDataParameter("bemerkung", tbBemerkung.Text)
            iup.AddDataParameter("sonstiges", tbSonstiges.Text)
            iup.AddDataParameter("email", tbEmail.Text)
            iup.AddDataParameter("telefon", tbTel.Text)
            iup.AddDataParameter("preis", tbPreis.Text)
            ' Status rules: a payer sets Default_, a new unpaid reservation gets DefaultGelb, and
            ' an edited unpaid one writes no status.
            If tbBezahlt.Text <> String.Empty Then
                iup.AddDataParameter("BezahltBei", tbBezahlt.Text)
                iup.AddDataParameter("bezahltUm", dtpBezahlt.Value)
                iup.AddDataParameter("status", EnumStatus.Default_)
            ElseIf m_Enum = EnumAddEdit.Neu Then
                iup.AddDataParameter("status", EnumStatus.DefaultGelb)
            End If
            ' Change user and date are written on every save; creation user and date only on
            ' insert.
            iup.AddDataParameter("chuid", DRARALIOSecurityProvider.CurrentUser.ID)
            iup.AddDataParameter("chdat", Now)
            iup.AddDataParameter("LEISTUNGEN", LeistungsRefIDs)

            ' The person, equipment and participant columns are written only when the reservation
            ' control holds a data row, as in ticket mode.
            If UcRaumreservierung1.Data IsNot Nothing Then

                iup.AddDataParameter("PERSON_PNR", UcRaumreservierung1.Data.Item("PERSON_PNR"))
                iup.AddDataParameter("PERSON_NAME", UcRaumreservierung1.Data.Item("PERSON_NAME"))
                iup.AddDataParameter("PERSON_TEL", UcRaumreservierung1.Data.Item("PERSON_TEL"))
                iup.AddDataParameter("PERSON_EMAIL", UcRaumreservierung1.Data.Item("PERSON_EMAIL"))

                iup.AddDataParameter("VARIANTE", UcRaumreservierung1.Data.Item("VARIANTE"))
                iup.AddDataParameter("AUSSTATTUNG_BEAMER", UcRaumreservierung1.Data.Item("AUSSTATTUNG_BEAMER"))

                iup.AddDataParameter("AUSSTATTUNG_MIKROFON", UcRaumreservierung1.Data.Item("AUSSTATTUNG_MIKROFON"))
                iup.AddDataParameter("AUSSTATTUNG_DURCHSAGEN", UcRaumreservierung1.Data.Item("AUSSTATTUNG_DURCHSAGEN"))
                iup.AddDataParameter("DSTNRZK", UcRaumreservierung1.Data.Item("DSTNRZK"))
                iup.AddDataParameter("KST", UcRaumreservierung1.Data.Item("KST"))

                iup.AddDataParameter("TEILNEHMER_PNR", UcRaumreservierung1.Data.Item("TEILNEHMER_PNR"))
                iup.AddDataParameter("TEILNEHMER_FIRMA", UcRaumreservierung1.Data.Item("TEILNEHMER_FIRMA"))
                iup.AddDataParameter("TEILNEHMER_NAME", UcRaumreservierung1.Data.Item("TEILNEHMER_NAME"))
                iup.AddDataParameter("TEILNEHMER_ANZAHL", UcRaumreservierung1.Data.Item("TEILNEHMER_ANZAHL"))

            End If

            ' Stays -1 if m_Enum is neither Neu nor Bearbeiten, and the event below is then
            ' created for -1.
            Dim newautoid As Integer = -1
            If m_Enum = EnumAddEdit.Neu Then
                iup.AddDataParameter("cruid", DRARALIOSecurityProvider.CurrentUser.ID)
                iup.AddDataParameter("crdat", Now)
                iup.PerformInsert()
                ' The new ID is read back as the highest AutoID created by the current user.
                newautoid =
                    m_ds.GetValue("SELECT max(AutoID) FROM T_TP_ITEMS_POINTS where cruid = " &
                                  DRARALIOSecurityProvider.CurrentUser.ID)
            ElseIf m_Enum = EnumAddEdit.Bearbeiten Then
                iup.AddWhereParameter("autoid", m_Appointment.AutoID)
                iup.PerformUpdate()
                newautoid = m_Appointment.AutoID
            End If
            ' Die PM-Events anlegen
            Dim pmAppointment As New TORTERIO.BLL.PM.Parameters.Appointment(newautoid)
            ' Registers an event for the saved record under the RessourcenPlaner/Appointment keys,
            ' with the record's ID and the current user.
            PMClient.CreateEventAbortExsisting(m_ds, "RessourcenPlaner", "Appointment", newautoid, pmAppointment,
                                               DRARALIOSecurityProvider.CurrentUser.ID)

        Catch ex As Exception
            LogHandler.ShowError(GetType(FTimeSpanAdd), "Fehler beim Hinzufügen " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The total count is always derived from adults plus children, so anything typed into it is
    ''' replaced on the next change.
    ''' </summary>
    Private Sub tbErwachsene_ValueChanged(sender As Object, e As EventArgs) Handles tbErwachsene.ValueChanged
        tbAnzahl.Value = tbErwachsene.Value + tbKinder.Value
    End Sub

    Private Sub tbKinder_ValueChanged(sender As Object, e As EventArgs) Handles tbKinder.ValueChanged
        tbAnzahl.Value = tbErwachsene.Value + tbKinder.Value
    End Sub

    ''' <summary>
    ''' Recounts nights from the calendar days, ignoring times. A later departure on the same day
    ''' gives 0 days and is counted as 1 night.
    ''' </summary>
    Private Sub dtpAbreise_ValueChanged(sender As Object, e As EventArgs)
        If dtpAbreise.Value > dtpAnreise.Value Then
            Dim CurTimeSpan As TimeSpan = dtpAbreise.Value.Date - dtpAnreise.Value.Date
            If CurTimeSpan.Days > 0 Then
                ' The nights are the calendar days between arrival and departure day. Example:
                ' arrival on the 1st at 10:00 and departure on the 4th at 09:00 give 3 nights.
                tbNacht.Value = CurTimeSpan.Days
            Else
                tbNacht.Value = 1
            End If
        Else
            ' Departure on or before arrival only raises this message; the value is not put back.
            MsgBox("Abreisetag darf nicht vor dem Anreisetag sein.", MsgBoxStyle.Information, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Keeps the number of nights by moving departure along, and departure also takes the arrival's
    ''' time of day. For example, 2 nights and arrival on the 10th at 15:00 give departure on the
    ''' 12th at 15:00. The departure and nights handlers then fire in turn and stop once the values
    ''' agree, because setting an unchanged value raises no event.
    ''' </summary>
    Private Sub dtpAnreise_ValueChanged(sender As Object, e As EventArgs) Handles dtpAnreise.ValueChanged
        Try
            dtpAbreise.Value = dtpAnreise.Value.AddDays(CDbl(tbNacht.Value))
        Catch ex As Exception
            LogHandler.ShowError(GetType(FTimeSpanAdd), "Fehler " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog opens with the current selection. Its result, a map from room ID to room name, is
    ''' stored in the text box's Tag for cmdAdd_Click. The names are shown as a list, each followed
    ''' by ", ".
    ''' </summary>
    Private Sub llMehrfachzuweisung_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles llMehrfachzuweisung.LinkClicked
        Try
            Dim MehrfachstellungenFrm As New FMehrfachzuweisung(m_ds, m_OgrpID, CType(tbMehrfachzuweisungen.Tag, Dictionary(Of String, String))) With {.StartPosition = FormStartPosition.CenterParent}
            MehrfachstellungenFrm.ShowDialog()
            Dim Reservierungen As Dictionary(Of String, String) = MehrfachstellungenFrm.p_ZimmerIDs
            tbMehrfachzuweisungen.Text = ""
            tbMehrfachzuweisungen.Tag = Reservierungen
            For Each Reservierung As String In Reservierungen.Values
                tbMehrfachzuweisungen.Text &= Reservierung & ", "
            Next

        Catch ex As Exception
            LogHandler.ShowError(GetType(FTimeSpanAdd), "Fehler bei einer Mehrfachzuweisung " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the nights moves departure to arrival plus that many days, keeping the arrival's
    ''' time of day.
    ''' </summary>
    Private Sub tbNacht_ValueChanged(sender As Object, e As EventArgs) Handles tbNacht.ValueChanged
        Try
            dtpAbreise.Value = dtpAnreise.Value.AddDays(CDbl(tbNacht.Value))
        Catch ex As Exception
            LogHandler.ShowError(GetType(FTimeSpanAdd), " " & ex.Message, ex)
        End Try
    End Sub
End Class
