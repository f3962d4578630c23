Imports TORTERIO
Imports TORTERIO.BLL
Imports TORTERIO.PlugInLib

''' <summary>
''' A user control for maintaining rooms (items). dgAusgabe lists every item. Clicking a row loads
''' that item's services, setup variants, price and header fields into the detail controls. Most
''' actions write to the database at once through m_ds. Header fields and edited services are
''' written only when Speichern runs.
''' </summary>
Public Class ucZeileEdit
    ''' <summary>
    ''' Data source behind every query and statement in this control; it must be set through the
    ''' constructor or Initialize before the Load event runs.
    ''' </summary>
    Private m_ds As XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' Services of the item shown last; it is replaced on every LoadDatenDetails, and Speichern
    ''' scans it for rows in the Modified state, so edits are lost when another room is clicked
    ''' before saving.
    ''' </summary>
    Private m_dt As DataTable
    ''' <summary>
    ''' Room list bound to dgAusgabe; LoadDatenRaum rebuilds it, which also resets the grid's
    ''' selection.
    ''' </summary>
    Private m_dt_Raum As DataTable
    ''' <summary>
    ''' Passed on only to FZeileAdd when a room is added.
    ''' </summary>
    Private m_OgrpID As Integer
    ''' <summary>
    ''' Contact person numbers of the current item, joined with ";" as PNRs2Names expects. They are
    ''' filled from the PNR column or the person selector and written back only by Speichern.
    ''' </summary>
    Private m_PersPNR As String


    ''' <summary>
    ''' Header text of the room column in dgAusgabe.
    ''' </summary>
    Public Const constNameFuerZeile As String = "Raum"

    ''' <summary>
    ''' When True, the Load handler opens the add-room dialog right after the initial data load.
    ''' </summary>
    Private m_OpenAdd As Boolean = False

    ''' <summary>
    ''' Category passed to the document dialog; together with DocWordId it forms the filter text
    ''' "5000,1;".
    ''' </summary>
    Public Const DocCatId As Integer = 5000
    Public Const DocWordId As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ds As XMLStructure.TORTERIODataSource, OgrpID As Integer, OpenAdd As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Initialize(ds, OgrpID, OpenAdd)
        m_OpenAdd = OpenAdd
    End Sub

    ''' <summary>
    ''' Public so an instance built with the parameterless constructor can be set up before it
    ''' loads. Turning off AutoGenerateColumns keeps only the columns added in code.
    ''' </summary>
    Public Sub Initialize(ds As XMLStructure.TORTERIODataSource, OgrpID As Integer, OpenAdd As Boolean)
        m_ds = ds
        m_OgrpID = OgrpID
        m_OpenAdd = OpenAdd
        dgLeistungen.AutoGenerateColumns = False
        dgAufstellung.AutoGenerateColumns = False

    End Sub

    ''' <summary>
    ''' Skipped in the designer because m_ds is not set there. The order matters: the combos must
    ''' have their DataSource before LoadDatenRaum may call LoadDatenDetails, because SelectedValue
    ''' only resolves against bound data.
    ''' </summary>
    Private Sub ucZeileEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            Try
                dgAusgabe.AutoGenerateColumns = False

                LoadStruktur()

                LoadComboLeistung()
                LoadComboRaumtypen()
                LoadComboObergruppen()

                LoadStrukturRaum()
                LoadDatenRaum()


                ' Runs after the room list exists, so a successful add can refresh it.
                If m_OpenAdd Then
                    AddRoom()
                End If

            Catch ex As Exception
                LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden" + ex.Message, ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The hidden ID column is what the delete handler reads to find the service row to remove.
    ''' </summary>
    Private Sub LoadStruktur()
        Try
            FMCommon.AddTextboxColumnToDG(dgLeistungen, "colLeistung", "Leistung", "namederleistung", 10, 150, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(dgLeistungen, "colBemerkung", "Bemerkung", "bemerkung", 10, 150, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(dgLeistungen, "colLeistungsID", "ID", "autoid", 10, 50, DataGridViewAutoSizeColumnsMode.None, False, False, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            dgLeistungen.Columns("colLeistungsID").Visible = False
            FMCommon.AddDeleteColumnToDG(dgLeistungen)
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Struktur", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads everything shown for one item: services into dgLeistungen, all setup variants with
    ''' this item's assignments into dgAufstellung, the price, and the header controls.
    ''' </summary>
    Private Sub LoadDatenDetails(ItemID As Integer)
        Try
            '======Load Leistungen
            Dim sqltxt As String = "select * from t_tp_items_leistung where itemrefid=" & ItemID
            m_dt = m_ds.RunQuery(sqltxt)
            dgLeistungen.DataSource = m_dt


            '======Load Varianten
            sqltxt = "select vari.*, CONVERT(bit,ISNULL(asg.VARIANTE_ID,0)) as IsAssigned, ISNULL(asg.maxanzahlsitzplaetze,0) as maxanzahlsitzplaetze from [T_TP_AUFSTELLUNGSVARIANTEN] as vari" & vbNewLine
            sqltxt &= "left join (select * from [T_TP_ITEMS_VARIANTEN] WHERE ITEM_ID = @itemid) as asg on vari.AutoID = asg.VARIANTE_ID" & vbNewLine
            Dim dt As DataTable = m_ds.RunQuery(sqltxt, New System.Data.Common.DbParameter() {m_ds.GetNewParameter("@itemid", ItemID)})

            ' Image is a client-side column only; it is filled from resources by matching
            ' ItemName, and other names keep DBNull.
            If Not dt.Columns.Contains("Image") Then
                dt.Columns.Add("Image", GetType(Bitmap))
            End If

            For Each row As DataRow In dt.Rows
                Select Case row("ItemName")
                    Case "Variante 1"
                        row("Image") = My.Resources.Var1
                    Case "Variante 2"
                        row("Image") = My.Resources.Var2
                    Case "Variante 3"
                        row("Image") = My.Resources.Var3
                    Case "Variante 4"
                        row("Image") = My.Resources.Var4
                    Case "Variante 5"
                        row("Image") = My.Resources.Var5
                End Select
            Next

            ' Commits the image assignments before the handler is attached, so neither they nor
            ' the commit itself trigger database writes.
            dt.AcceptChanges()
            ' Persists variant edits immediately and independently of Speichern. Any committed row
            ' change deletes this item's assignment for that variant and re-inserts it with the
            ' current seat count if IsAssigned is checked. Each load creates a new table whose
            ' handler captures its own ItemID.
            AddHandler dt.RowChanged, Sub(sender As Object, e As System.Data.DataRowChangeEventArgs)
                                          If e.Row IsNot Nothing Then
                                              'delete
                                              m_ds.ExcecuteNonQuery("DELETE FROM [T_TP_ITEMS_VARIANTEN] WHERE ITEM_ID = " & ItemID & " AND VARIANTE_ID = " & e.Row("AutoID"))

                                              If CBool(e.Row("IsAssigned")) Then
                                                  'insert
                                                  Dim sitzplaetze As Long = Convert.ToInt64(e.Row("maxanzahlsitzplaetze"), System.Globalization.CultureInfo.InvariantCulture)
                                                  m_ds.ExcecuteNonQuery("INSERT INTO [T_TP_ITEMS_VARIANTEN] (ITEM_ID, VARIANTE_ID, maxanzahlsitzplaetze) VALUES (" & ItemID & "," & e.Row("AutoID") & "," & sitzplaetze.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
                                              End If

                                          End If
                                      End Sub

            dgAufstellung.DataSource = dt


            '======Load Price
            tbPreis.Text = DBLayer.GetPreisByZimmerId(m_ds, ItemID)

            '===== Load Raumtyp/Obergruppe/Namen/Raumzuweisung
            sqltxt = "select item.*,grp.OgrpName" & vbNewLine
            sqltxt += " from t_tp_items as item left join T_TP_OGROUP grp on grp.AutoId = item.OgroupID where item.autoid =" & ItemID
            Dim dtKopf As DataTable = m_ds.RunQuery(sqltxt)
            ' The Tag of this combo carries the current item ID; Speichern uses it in its WHERE
            ' clause and the delete handler reloads with it. It is set even when the header query
            ' finds no row.
            cmbRaumtypen.Tag = ItemID
            ' Cleared first so values from the previously shown room do not remain when the item
            ' has no header row or no room assignment.
            tbRaumzuweisung.Text = ""
            tbRaumzuweisung.Tag = ""
            tbNamen.Text = ""
            lbWirtschaftskoerper.Text = ""
            If dtKopf.Rows.Count > 0 Then
                Dim rowKopf As DataRow = dtKopf.Rows(0)
                cmbRaumtypen.SelectedValue = rowKopf("itemtyp")
                cmbObergruppen.SelectedValue = rowKopf("Ogroupid")
                tbNamen.Text = rowKopf("itemname")

                m_PersPNR = rowKopf("PNR").ToString
                txtAnsprech.Text = FMPerson.PNRs2Names(m_ds, m_PersPNR, ";")

                ' An empty rkv_id skips the lookup, leaving Tag as "", which cmdOpenPlan treats as
                ' no assignment.
                If rowKopf("rkv_id").ToString <> String.Empty Then
                    Dim dtRaum = DBLayer.GetRaumInfobyRKVID(m_ds, rowKopf("rkv_id").ToString)
                    If dtRaum.Rows.Count > 0 Then
                        tbRaumzuweisung.Text = dtRaum.Rows(0)("Tuersnr")
                        ' Tag keeps the raw rkv_id for Speichern and cmdOpenPlan; Text shows only
                        ' the door number.
                        tbRaumzuweisung.Tag = rowKopf("rkv_id")

                        lbWirtschaftskoerper.Text = dtRaum.Rows(0)("wirtschaftskoerper").ToString & " " & dtRaum.Rows(0)("strasse") & " " & dtRaum.Rows(0)("hausnr")
                    End If
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Daten" + ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadComboLeistung()
        Try
            Dim dt As DataTable = DBLayer.GetAlleLeistungen(m_ds)
            cmbLeistung.DisplayMember = "nameDerLeistung"
            ' The value is the service name itself; cmdAdd inserts cmbLeistung.Text, so free text
            ' typed into the combo is accepted too.
            cmbLeistung.ValueMember = "namederleistung"
            cmbLeistung.DataSource = dt
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Befüllen der Combo Leistung " + ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadComboRaumtypen()
        Try

            Dim dt As DataTable = DBLayer.GetItemstypen(m_ds)
            cmbRaumtypen.DisplayMember = "typLang"
            cmbRaumtypen.ValueMember = "autoid"
            cmbRaumtypen.DataSource = dt
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Befüllen der Combo Raumtypen " + ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadComboObergruppen()
        Try

            Dim dt As DataTable = DBLayer.GetAllOGroups(m_ds)
            cmbObergruppen.DisplayMember = "ogrpname"
            cmbObergruppen.ValueMember = "autoid"
            cmbObergruppen.DataSource = dt
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Befüllen der Combo Obergruppen " + ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' DataPropertyName values match the aliases Raum, obergruppe and Raumtyp produced by the query
    ''' in LoadDatenRaum.
    ''' </summary>
    Private Sub LoadStrukturRaum()

        Try
            FMCommon.AddTextboxColumnToDG(dgAusgabe, "colObergruppe", "Obergruppe", "obergruppe", 10, 150, DataGridViewAutoSizeColumnsMode.Fill, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)

            FMCommon.AddTextboxColumnToDG(dgAusgabe, "colRaum", constNameFuerZeile, "raum", 10, 150, DataGridViewAutoSizeColumnsMode.Fill, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(dgAusgabe, "colRaumtyp", "Raumtyp", "raumtyp", 10, 150, DataGridViewAutoSizeColumnsMode.Fill, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)

        Catch ex As Exception
            LogHandler.ShowError(GetType(ucZeileEdit), "Fehler beim Laden der Struktur " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads all items, not only those of m_OgrpID. The alias itemID is what the handlers read
    ''' through row("itemid"); DataRowView lookups by column name ignore case here.
    ''' </summary>
    Private Sub LoadDatenRaum()
        Try


            Dim sqltxt As String = ""
            sqltxt &= "Select item.ItemName As Raum,OgrpName As obergruppe,TypLang As Raumtyp ,item.autoid As itemID,ittyp.autoid As typAutoid,*" & vbNewLine
            sqltxt &= "from T_TP_ITEMS  item" & vbNewLine
            sqltxt &= "left join T_TP_OGROUP ogrp On item.OgroupID = ogrp.AutoId" & vbNewLine
            sqltxt &= "left join T_TP_ITEMS_TYP ittyp On ItTyp.AutoId = item.ItemTyp" & vbNewLine
            m_dt_Raum = m_ds.RunQuery(sqltxt)
            dgAusgabe.DataSource = m_dt_Raum

            ' After rebinding, the details follow the row the grid selects. With no selected row
            ' the detail controls keep their previous content.
            If dgAusgabe.SelectedRows.Count > 0 Then
                Dim row As DataRowView = dgAusgabe.SelectedRows(0).DataBoundItem
                LoadDatenDetails(row("itemid"))
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(ucZeileEdit), "Fehler beim Laden der Daten(Räume) " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both grids, but only a click in a column named colDelete acts. The row to delete
    ''' is always read from dgLeistungen, and afterwards the item is reloaded through the ID kept in
    ''' cmbRaumtypen.Tag.
    ''' </summary>
    Private Sub dgStammdaten_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgLeistungen.CellContentClick, dgAufstellung.CellContentClick
        Try
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso sender.Columns(e.ColumnIndex).Name = "colDelete" Then
                If MsgBox("Wollen Sie die Leistung wirklich löschen? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Dim sqltxt As String = "delete from t_tp_items_leistung where autoid = " & dgLeistungen.Rows(e.RowIndex).Cells("colLeistungsID").Value
                    m_ds.ExcecuteNonQuery(sqltxt)
                    LoadDatenDetails(cmbRaumtypen.Tag)
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Left empty on purpose; variant changes are saved by the RowChanged handler attached in
    ''' LoadDatenDetails.
    ''' </summary>
    Private Sub dgAufstellung_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgAufstellung.CellValueChanged
        'Handling in Property Changed because of type change creation
    End Sub

    ''' <summary>
    ''' Called from outside the control. It writes the header fields for the item in
    ''' cmbRaumtypen.Tag, then every modified service row, then reloads the room list.
    ''' </summary>
    Friend Sub Speichern()
        Try
            '=== Allgemeine Daten
            Dim sqltxt As String = ""
            ' A decimal comma is turned into a point before the invariant parse, so "12,50"
            ' becomes 12.50. Text that still does not parse throws, and nothing is written.
            Dim preis As Decimal = Decimal.Parse(tbPreis.Text.Replace(",", "."), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture)
            ' Single quotes are doubled so names like O'Neil stay inside the SQL string literal.
            sqltxt = "update t_tp_items Set itemname='" & tbNamen.Text.Replace("'", "''") & "', preis=" & preis.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & vbNewLine
            ' An empty Tag writes an empty rkv_id, which is how a removed room assignment is
            ' stored.
            sqltxt &= "PNR ='" & Convert.ToString(m_PersPNR).Replace("'", "''") & "',rkv_id='" & Convert.ToString(tbRaumzuweisung.Tag).Replace("'", "''") & "'" & vbNewLine
            sqltxt &= ",itemtyp =" & cmbRaumtypen.SelectedValue & vbNewLine
            sqltxt &= ",ogroupid =" & cmbObergruppen.SelectedValue & vbNewLine
            sqltxt &= "where autoid = " & cmbRaumtypen.Tag
            m_ds.ExcecuteNonQuery(sqltxt)

            '===== Loistungen
            For Each row As DataRow In m_dt.Rows
                ' Only Modified rows are written. New services are inserted directly by cmdAdd,
                ' and deletions happen in the grid click handler.
                If row.RowState = DataRowState.Modified Then
                    sqltxt = "update t_tp_items_leistung set namederleistung='" & row("namederleistung").ToString.Replace("'", "''") & "',bemerkung='" & row("bemerkung").ToString.Replace("'", "''") & "'" & vbNewLine
                    sqltxt &= " where autoid= " & row("autoid")
                    m_ds.ExcecuteNonQuery(sqltxt)
                End If
            Next

            MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
            ' Reloading rebuilds m_dt through LoadDatenDetails, so the saved rows no longer count
            ' as modified.
            LoadDatenRaum()
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Speichern " + ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs)
        Speichern()
    End Sub

    ''' <summary>
    ''' Needs a selected room row; without one, SelectedRows(0) throws and the error is shown.
    ''' Afterwards the combo list and the item's details are reloaded.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            If cmbLeistung.Text <> String.Empty Then
                Dim row As DataRowView = dgAusgabe.SelectedRows(0).DataBoundItem
                Dim sqltxt As String = "insert into t_tp_items_leistung (namederleistung,itemrefid) values " & vbNewLine
                sqltxt &= "('" & cmbLeistung.Text.Replace("'", "''") & "'," & row("itemid") & ")"
                m_ds.ExcecuteNonQuery(sqltxt)
                LoadComboLeistung()
                LoadDatenDetails(row("itemid"))
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Hinzufügen einer Leistung" + ex.Message, ex)
        End Try
    End Sub

    '====================
    Private Sub cmbOgrp_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub cmbZimmer_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbZimmertyp_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub tbPreis_TextChanged(sender As Object, e As EventArgs) Handles tbPreis.TextChanged, tbRaumzuweisung.TextChanged, txtAnsprech.TextChanged
    End Sub

    ''' <summary>
    ''' The selector opens with the current numbers preselected; the chosen numbers replace
    ''' m_PersPNR and the display, and reach the database only through Speichern.
    ''' </summary>
    Private Sub cmdPers_Click(sender As Object, e As EventArgs) Handles cmdPers.Click
        Dim frm As New TORTERIO.BLL.Persons.PersonSelector(m_PersPNR, 1, m_ds, "T_FMS_PERSON")
        frm.ShowVirtuellePersonen = False

        If frm.ShowSelector(Nothing) = Windows.Forms.DialogResult.OK Then

            m_PersPNR = frm.PNRs
            txtAnsprech.Text = FMPerson.PNRs2Names(m_ds, m_PersPNR, ";")
        End If

    End Sub
    ''' <summary>
    ''' Removes the selected item and then its rows in t_tp_items_points, then refreshes the list.
    ''' </summary>
    Private Sub cmdDeleteRoom_Click(sender As Object, e As EventArgs) Handles cmdDeleteRoom.Click
        Try
            If MsgBox("Wollen Sie den Raum wirklich löschen? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim row As DataRowView = dgAusgabe.SelectedRows(0).DataBoundItem
                Dim sqltxt As String = "delete from t_tp_items where autoid=" & row("itemid")
                m_ds.ExcecuteNonQuery(sqltxt)

                sqltxt = "Delete from t_tp_items_points where itemrefid=" & row("itemid")
                m_ds.ExcecuteNonQuery(sqltxt)
                MsgBox("Löschen erfolgreich.", MsgBoxStyle.Information)
                LoadDatenRaum()
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileDel), "Fehler beim Löschen einer Zeile. " + ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdAddRoom_Click(sender As Object, e As EventArgs) Handles cmdAddRoom.Click
        AddRoom()
    End Sub

    ''' <summary>
    ''' Reloads the room list only when the dialog returns OK; the form is disposed in either case.
    ''' </summary>
    Private Sub AddRoom()
        Dim frm As New FZeileAdd(m_ds, m_OgrpID)
        frm.StartPosition = FormStartPosition.CenterParent
        frm.Text = "Raum hinzufügen"
        If frm.ShowDialog() = DialogResult.OK Then
            LoadDatenRaum()
        End If
        frm.Dispose()
    End Sub



    Private Sub dgAusgabe_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgAusgabe.CellClick
        ' A click on the header row has index -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataRowView = dgAusgabe.Rows(e.RowIndex).DataBoundItem
        LoadDatenDetails(row("itemid"))
    End Sub

    ''' <summary>
    ''' Takes the first ID of the current selection. A Nothing result clears the assignment; if the
    ''' lookup finds no room, the fields stay as they were. Either way it is saved only by
    ''' Speichern.
    ''' </summary>
    Private Sub cmdZuweisen_Click(sender As Object, e As EventArgs) Handles cmdZuweisen.Click

        Dim ids() = TORTERIO.BLL.Common.ObjectKeyProvider.GetRKVIds_FromCurrentSel_Arr("*")

        If ids IsNot Nothing Then
            Dim dt = DBLayer.GetRaumInfobyRKVID(m_ds, ids(0))
            If dt.Rows.Count > 0 Then
                tbRaumzuweisung.Text = dt.Rows(0)("Tuersnr")
                tbRaumzuweisung.Tag = ids(0)

                lbWirtschaftskoerper.Text = dt.Rows(0)("wirtschaftskoerper").ToString & " " & dt.Rows(0)("strasse") & " " & dt.Rows(0)("hausnr")
            End If
        Else
            tbRaumzuweisung.Text = ""
            tbRaumzuweisung.Tag = ""
            lbWirtschaftskoerper.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Clearing Tag makes Speichern store an empty rkv_id and disables cmdOpenPlan.
    ''' </summary>
    Private Sub cmdDelRaumzuweisung_Click(sender As Object, e As EventArgs) Handles cmdDelRaumzuweisung.Click
        If MsgBox("Wollen Sie die Raumzuweisung entfernen", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            tbRaumzuweisung.Text = ""
            tbRaumzuweisung.Tag = ""
        End If
    End Sub

    Private Sub cmdOpenPlan_Click(sender As Object, e As EventArgs) Handles cmdOpenPlan.Click
        If tbRaumzuweisung.Tag <> String.Empty Then
            FMCommon.ZoomToElement(tbRaumzuweisung.Tag, PlugInManager.Instance, "Ressourcen")
        End If
    End Sub

    ''' <summary>
    ''' Works only with exactly one selected room. The new document is keyed by the item ID as text
    ''' and typed as a room object before it is stored.
    ''' </summary>
    Private Sub cmdRoomImage_Click(sender As Object, e As EventArgs)

        Try
            If dgAusgabe.SelectedRows.Count = 1 Then
                Dim itemId As Object = DirectCast(dgAusgabe.SelectedRows(0).DataBoundItem, DataRowView)("itemid")

                Dim frm As New TORTERIO.BLL.Documents.FDocAdd(m_ds, PlugInManager.Instance.SecurityProvider.CurrentUser, DocCatId, DocCatId & "," & DocWordId & ";", "")
                If frm.ShowDialog() = DialogResult.OK Then
                    Dim doc = frm.Document

                    doc.KeyType = TORTERIO.BLL.Documents.DocumentHelper.DocumentKeyType.KeyText
                    doc.Key = itemId
                    doc.DataType = TORTERIO.BLL.Documents.DocumentHelper.DocumentDataType.RoomObject
                    TORTERIO.BLL.Documents.DocumentHelper.AddDocument(doc, m_ds, PlugInManager.Instance, PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
                End If

            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(ucZeileEdit), "Fehler beim hinzufügen eines Dokuments." & vbNewLine & ex.Message, ex)
        End Try

    End Sub

    Private Sub dgAusgabe_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgAusgabe.DataError
        ' Suppresses binding errors in the room grid instead of throwing them.
        e.ThrowException = False
    End Sub
End Class
