' Edits one item of an organisational group: its type, price, contact person(s), its services and
' its assigned layout variants. Loading cascades: choosing a group fills the item combo, and
' choosing an item reloads the grids, price and contact through LoadDaten. Adding or deleting a
' service writes to the database at once, while edits to service text, type, price, contact and
' variant ticks wait for Speichern. cmdSave.Enabled doubles as the unsaved-changes flag: change
' handlers set it, loading and a successful save clear it, and closing asks for confirmation while
' it is set.
Imports TORTERIO.XMLStructure
Imports TORTERIO
Imports TORTERIO.BLL
Imports TORTERIO.BLL.Persons

Public Class FZeileEdit
    ''' <summary>
    ''' Data source behind every query, insert, update and delete in this form, also handed to
    ''' DBLayer and the person selector.
    ''' </summary>
    Private m_ds As TORTERIODataSource

    ''' <summary>
    ''' Service rows of the selected item, bound to dgLeistungen; each LoadDaten replaces it, and
    ''' Speichern writes back only its rows in Modified state.
    ''' </summary>
    Private m_dt As DataTable

    ''' <summary>
    ''' Group preselected when the form loads; later changes of cmbOgrp do not update it.
    ''' </summary>
    Private m_OgrpID As Integer

    ''' <summary>
    ''' Contact PNR string of the current item, taken from the item row or from the person selector
    ''' and written back by Speichern; PNRs2Names splits it on ";".
    ''' </summary>
    Private m_PersPNR As String

    Public Sub New(ds As TORTERIODataSource, OgrpID As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_ds = ds

        m_OgrpID = OgrpID

        ' Both grids show only columns that are added explicitly, not one column per table column.
        dgLeistungen.AutoGenerateColumns = False
        dgAufstellung.AutoGenerateColumns = False

    End Sub
    ''' <summary>
    ''' Order matters: the room types load first, so setting the group, which fills the room list,
    ''' loads that room's data and selects its type.
    ''' </summary>
    Private Sub fZeileEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadZimmertypen()
            LoadComboOgrp()
            ' Grid columns are created only here, after the group and item combos have already run
            ' LoadDaten once.
            LoadStruktur()
            ' Runs again now that the columns exist, rebinding the loaded tables to the grids.
            LoadDaten()
            LoadComboLeistung()
            ' Loading sets the price and the type, which fires the change handlers that enable
            ' saving, so the flag is cleared last.
            cmdSave.Enabled = False
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' The bound names namederleistung, bemerkung and autoid match the t_tp_items_leistung columns
    ''' that Speichern and the delete handler read.
    ''' </summary>
    Private Sub LoadStruktur()
        Try
            Call FMCommon.AddTextboxColumnToDG(dgLeistungen, "colLeistung", "Leistung", "namederleistung", 10, 150, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            Call FMCommon.AddTextboxColumnToDG(dgLeistungen, "colBemerkung", "Bemerkung", "bemerkung", 10, 150, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            Call FMCommon.AddTextboxColumnToDG(dgLeistungen, "colLeistungsID", "ID", "autoid", 10, 50, DataGridViewAutoSizeColumnsMode.None, False, False, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            ' The ID column stays hidden but keeps each row's autoid so the delete handler can
            ' address the record.
            dgLeistungen.Columns.Item("colLeistungsID").Visible = False
            Call FMCommon.AddDeleteColumnToDG(dgLeistungen)

        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Struktur", ex)
        End Try
    End Sub
    Private Sub LoadDaten()
        Try
            Dim Sql As String = "select * from t_tp_items_leistung where itemrefid=@itemrefid"

            ' Reloading replaces m_dt with fresh rows, so service edits not yet saved in the grid
            ' are dropped.
            m_dt = m_ds.RunQuery(Sql, New System.Data.Common.DbParameter() {m_ds.GetNewParameter("@itemrefid", cmbZeile.SelectedValue)})
            dgLeistungen.DataSource = m_dt

            ' load Aufstellungsvarianten selection
            Sql = "select vari.*, CONVERT(bit,ISNULL(asg.VARIANTE_ID,0)) as IsAssigned from [T_TP_AUFSTELLUNGSVARIANTEN] as vari" & ControlChars.NewLine
            ' The left join keeps every variant; a matching assignment row turns IsAssigned into
            ' 1, and no match gives NULL, which ISNULL makes 0.
            Sql &= "left join (select * from [T_TP_ITEMS_VARIANTEN] WHERE ITEM_ID = @itemid) as asg on vari.AutoID = asg.VARIANTE_ID" & ControlChars.NewLine
            Dim dtVar As DataTable = m_ds.RunQuery(Sql, New System.Data.Common.DbParameter() {m_ds.GetNewParameter("@itemid", cmbZeile.SelectedValue)})
            If Not dtVar.Columns.Contains("Image") Then
                dtVar.Columns.Add("Image", GetType(Bitmap))
            End If
            For Each row As DataRow In dtVar.Rows
                ' Only the five listed names get a picture; any other ItemName leaves Image empty.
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
            ' Marks the loaded rows and their pictures as unchanged, so the Original IsAssigned
            ' value is the stored one and Speichern sees only the user's ticks as modifications.
            dtVar.AcceptChanges()
            dgAufstellung.DataSource = dtVar

            tbPreis.Text = DBLayer.GetPreisByZimmerId(m_ds, cmbZeile.SelectedValue)
            Dim drZeile = DBLayer.GetRaumByID(m_ds, cmbZeile.SelectedValue)
            If drZeile IsNot Nothing Then
                m_PersPNR = drZeile("PNR").ToString
                'Setzen der Vorgabe in TextBox
                txtAnsprech.Text = TORTERIO.BLL.FMPerson.PNRs2Names(m_ds, m_PersPNR, ";")
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Daten" & ex.Message, ex)
        End Try
    End Sub
    Private Sub LoadZimmertypen()
        Try
            cmbZimmertyp.ValueMember = "autoid"
            cmbZimmertyp.DisplayMember = "typlang"
            cmbZimmertyp.DataSource = DBLayer.GetItemstypen(m_ds)


        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Raumtypen" & ex.Message, ex)
        End Try
    End Sub
    Private Sub LoadComboOgrp()
        Try
            cmbOgrp.DisplayMember = "OgrpName"
            cmbOgrp.ValueMember = "autoid"
            cmbOgrp.DataSource = DBLayer.GetAllOGroups(m_ds)
            ' Setting the value raises cmbOgrp's index change, which refills the item combo for
            ' this group.
            cmbOgrp.SelectedValue = m_OgrpID
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Combo ogrp " & ex.Message, ex)
        End Try
    End Sub
    Private Sub LoadComboZimmer()
        Try
            cmbZeile.ValueMember = "autoid"
            cmbZeile.DisplayMember = "itemname"
            cmbZeile.DataSource = DBLayer.GetItemsByOgrpid(m_ds, cmbOgrp.SelectedValue)
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Combo" & ex.Message, ex)
        End Try
    End Sub
    Private Sub LoadComboLeistung()
        Try
            Dim dt As DataTable = DBLayer.GetAlleLeistungen(m_ds)
            cmbLeistung.DisplayMember = "nameDerLeistung"
            ' The value is the service name itself, because a new service is stored by its text
            ' rather than by an ID.
            cmbLeistung.ValueMember = "namederleistung"
            cmbLeistung.DataSource = dt

        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim befüllen der Combo Leistung " & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgStammdaten_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgLeistungen.CellContentClick, dgAufstellung.CellContentClick
        Try
            ' Only a click on a data row (RowIndex -1 is the header) in the column named colDelete
            ' deletes anything.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso dgLeistungen.Columns(e.ColumnIndex).Name = "colDelete" Then
                If MsgBox("Wollen Sie die Leistung wirklich löschen? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Dim Sql As String = "delete from t_tp_items_leistung where autoid = @autoid"
                    ' The delete runs at once, without waiting for Speichern, using the hidden
                    ' autoid of the clicked row.
                    m_ds.ExcecuteNonQuery(Sql, New System.Data.Common.DbParameter() {m_ds.GetNewParameter("@autoid", dgLeistungen.Rows(e.RowIndex).Cells("colLeistungsID").Value)})
                    LoadDaten()
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler", ex)
        End Try
    End Sub

    Private Sub dgStammdaten_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgLeistungen.CellValueChanged, dgAufstellung.CellValueChanged
        ' Any committed cell change, including a variant tick in dgAufstellung, marks the form as
        ' having unsaved changes.
        cmdSave.Enabled = True
    End Sub
    Private Sub Speichern()
        Try
            Dim Sql As String = "update t_tp_items set itemtyp=@itemtyp,preis=@preis,PNR=@pnr where autoid=@autoid"
            ' The price goes out as text with commas turned into periods, so "12,50" is sent as
            ' "12.50".
            m_ds.ExcecuteNonQuery(Sql, New System.Data.Common.DbParameter() {m_ds.GetNewParameter("@itemtyp", cmbZimmertyp.SelectedValue), m_ds.GetNewParameter("@preis", tbPreis.Text.Replace(",", ".")), m_ds.GetNewParameter("@pnr", m_PersPNR), m_ds.GetNewParameter("@autoid", cmbZeile.SelectedValue)})

            ' New and deleted services were already written directly, so only edited rows remain
            ' to update here.
            For Each row As DataRow In m_dt.Rows
                If row.RowState = DataRowState.Modified Then
                    Sql = "update t_tp_items_leistung set namederleistung=@namederleistung,bemerkung=@bemerkung" & ControlChars.NewLine

                    Sql &= " where autoid= @autoid"

                    ' ToString turns a DBNull remark into an empty string, so a missing remark is
                    ' saved as "".
                    m_ds.ExcecuteNonQuery(Sql, New System.Data.Common.DbParameter() {m_ds.GetNewParameter("@namederleistung", row("namederleistung").ToString), m_ds.GetNewParameter("@bemerkung", row("bemerkung").ToString), m_ds.GetNewParameter("@autoid", row("autoid"))})
                End If
            Next

            ' A ticked layout variant is assigned to the room, an unticked one removed.
            Dim dtVar As DataTable = dgAufstellung.DataSource
            For Each row As DataRow In dtVar.Rows
                ' A row ticked and then unticked again is Modified but has equal current and
                ' original values, so it sends no statement.
                If row.RowState = DataRowState.Modified AndAlso CBool(row("IsAssigned")) <> CBool(row("IsAssigned", DataRowVersion.Original)) Then
                    If CBool(row("IsAssigned")) Then
                        ' A new assignment starts with maxanzahlsitzplaetze 0.
                        Sql = "insert into T_TP_ITEMS_VARIANTEN (ITEM_ID, VARIANTE_ID, maxanzahlsitzplaetze) values (@itemid, @varianteid, 0)"
                    Else
                        Sql = "delete from T_TP_ITEMS_VARIANTEN where ITEM_ID = @itemid and VARIANTE_ID = @varianteid"
                    End If
                    m_ds.ExcecuteNonQuery(Sql, New System.Data.Common.DbParameter() {m_ds.GetNewParameter("@itemid", cmbZeile.SelectedValue), m_ds.GetNewParameter("@varianteid", row("AutoID"))})
                End If
            Next
            ' Resets the original values to the saved state, so a second save without further
            ' ticks sends nothing for the variants.
            dtVar.AcceptChanges()

            ' Reached only if no statement threw; after an exception, statements that already ran
            ' stay executed and cmdSave stays enabled.
            MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
            cmdSave.Enabled = False
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Speichern " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' A disabled save button means nothing is pending, so the form closes without asking.
        If cmdSave.Enabled = False Then
            Me.Close()
        Else

            If MsgBox("Änderungen wurde noch nicht gespeichert." + ControlChars.NewLine + "Trotzdem schließen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If


    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Speichern()
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            If cmbLeistung.Text <> String.Empty Then

                Dim Sql As String = "insert into t_tp_items_leistung (namederleistung,itemrefid) values " & ControlChars.NewLine

                Sql += "(@namederleistung,@itemrefid)"

                m_ds.ExcecuteNonQuery(Sql, New System.Data.Common.DbParameter() {m_ds.GetNewParameter("@namederleistung", cmbLeistung.Text), m_ds.GetNewParameter("@itemrefid", cmbZeile.SelectedValue)})

                ' Both the service combo and the service grid are reloaded after the insert.
                LoadComboLeistung()
                LoadDaten()
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Hinzufügen einer Leistung" & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmbOgrp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOgrp.SelectedIndexChanged
        LoadComboZimmer()
    End Sub

    Private Sub cmbZimmer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbZeile.SelectedIndexChanged
        ' LoadDaten sets the price text, and the type change below fires its own handler, and both
        ' enable saving.
        LoadDaten()
        Dim Itemtyp As Integer = DBLayer.GetItemTypByAutoid(m_ds, cmbZeile.SelectedValue)
        cmbZimmertyp.SelectedValue = Itemtyp
        ' Clearing the flag after both steps leaves a freshly selected item without pending
        ' changes.
        cmdSave.Enabled = False
    End Sub

    Private Sub cmbZimmertyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbZimmertyp.SelectedIndexChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub tbPreis_TextChanged(sender As Object, e As EventArgs) Handles tbPreis.TextChanged, txtAnsprech.TextChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub cmdPers_Click(sender As Object, e As EventArgs) Handles cmdPers.Click
        Dim SelectPers As New PersonSelector(m_PersPNR, 1, m_ds, "T_FMS_PERSON")
        SelectPers.ShowVirtuellePersonen = False
        ' The contact changes only when the selector returns OK; cancelling keeps the previous
        ' PNRs.
        If SelectPers.ShowSelector(Nothing) = System.Windows.Forms.DialogResult.OK Then
            m_PersPNR = SelectPers.PNRs
            txtAnsprech.Text = TORTERIO.BLL.FMPerson.PNRs2Names(m_ds, m_PersPNR, ";")
            cmdSave.Enabled = True
        End If
    End Sub
End Class
