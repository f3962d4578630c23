' Shows the upper groups from T_TP_OGROUP in a grid where the user can rename, add and delete
' them. Loading builds the grid columns first and then binds a fresh query result held in m_dt,
' which is the same table that saving later walks. Cell edits enable the save button, and saving
' sends each modified row to DBLayer.UpdateOgrp. Adding and deleting write to the database right
' away and then reload, which replaces m_dt with a new table.
Imports TORTERIO
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Public Class FOgrpAddEdit

    Private m_ds As TORTERIODataSource
    Private m_dt As DataTable

    Sub New(ByVal ds As TORTERIODataSource)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_ds = ds
        ' With auto generation off, the grid shows only the columns added in LoadStruktur.
        dgStammdaten.AutoGenerateColumns = False

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub FOgrpAddEdit_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' The columns must exist before LoadDaten binds the table, or the grid would have
            ' nothing to show.
            LoadStruktur()
            LoadDaten()
        Catch ex As Exception
            LogHandler.ShowError(GetType(FOgrpAddEdit), "Fehler beim Laden", ex)
        End Try
    End Sub

    Private Sub LoadStruktur()
        Try
            FMCommon.AddTextboxColumnToDG(dgStammdaten, "colOgrp", "Obergruppe", "ogrpname", 150, 150, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(dgStammdaten, "colAutoID", "ID", "autoid", 10, 50, DataGridViewAutoSizeColumnsMode.None, True, False, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddDeleteColumnToDG(dgStammdaten)
        Catch ex As Exception
            LogHandler.ShowError(GetType(FOgrpAddEdit), "Fehler beim Laden der Struktur", ex)
        End Try
    End Sub

    Private Sub LoadDaten()
        Try
            Dim query As String = "select * from T_TP_OGROUP order by ogrpname"
            m_dt = m_ds.RunQuery(query)
            dgStammdaten.DataSource = m_dt
        Catch ex As Exception
            LogHandler.ShowError(GetType(FOgrpAddEdit), "Fehler beim Laden der Daten", ex)
        End Try
    End Sub

    Private Sub dgStammdaten_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStammdaten.CellContentClick
        Try
            ' A row index of -1 is the header row, so only clicks on real rows in the delete
            ' column go on.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso dgStammdaten.Columns(e.ColumnIndex).Name = "colDelete" Then
                If MsgBox("Wollen Sie den Eintrag wirklich löschen?" & Chr(13) & Chr(10) & "Alle zugehörigen Daten werden gelöscht.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim query As String
                    ' The key is read from the hidden ID grid cell of the clicked row.
                    Dim autoId As Long = CLng(dgStammdaten.Rows(e.RowIndex).Cells("colAutoID").Value)
                    ' Deletion runs from the deepest level upwards: first the points of the
                    ' group's items, then the items, then the group itself.
                    query = "delete from t_tp_items_points where itemrefid in (select autoid from t_tp_items where ogroupid=" & autoId & ")"
                    m_ds.ExcecuteNonQuery(query)
                    query = "delete from t_tp_items where ogroupid=" & autoId
                    m_ds.ExcecuteNonQuery(query)
                    query = "delete from t_tp_ogroup where autoid=" & autoId
                    m_ds.ExcecuteNonQuery(query)
                    MsgBox("Löschen erfolgreich", MsgBoxStyle.Information)
                    ' Reloading rebuilds the grid from the database, so any unsaved edits in the
                    ' old table are no longer in m_dt.
                    LoadDaten()
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FOgrpAddEdit), "Fehler", ex)
        End Try
    End Sub

    Private Sub dgStammdaten_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStammdaten.CellValueChanged
        ' The button stays enabled until a save finishes without error.
        cmdSave.Enabled = True
    End Sub

    Private Sub Speichern()
        Try
            ' Only rows in the Modified state are sent, and rows that are unchanged, added or
            ' deleted are skipped.
            For Each row As DataRow In m_dt.Rows
                If row.RowState = DataRowState.Modified Then
                    Call DBLayer.UpdateOgrp(m_ds, row)
                End If
            Next
            MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
            cmdSave.Enabled = False
        Catch ex As Exception
            LogHandler.ShowError(GetType(FOgrpAddEdit), "Fehler beim Speichern", ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Speichern()
    End Sub

    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        Try
            ' An empty text box adds nothing, but text made only of spaces is still inserted.
            If tbOgrp.Text <> String.Empty Then
                DBLayer.InsertOgrp(m_ds, tbOgrp.Text)
                LoadDaten()
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FOgrpAddEdit), "Fehler beim Hinzufügen " & ex.Message, ex)
        End Try
    End Sub

End Class
