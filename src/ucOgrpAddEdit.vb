' A user control lists the rows of T_TP_OGROUP in a grid by name, adds a new entry from a text
' box, saves edited names, and deletes an entry together with its dependent rows. Initialize must
' supply the data source before Load, because loading queries through it. Load builds the grid
' columns and then binds the query result to m_dt. Speichern walks that same m_dt, and add and
' delete reload it afterwards.
Imports System.Data.SqlClient
Imports PlugInLib

Public Class ucOgrpAddEdit
    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_dt As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ds As TORTERIO.XMLStructure.TORTERIODataSource)
        InitializeComponent()
        Initialize(ds)
    End Sub

    Public Sub Initialize(ds As TORTERIO.XMLStructure.TORTERIODataSource)
        m_ds = ds
        ' Only the columns added in LoadStruktur are shown, so other fields of the bound table
        ' stay hidden.
        Me.dgStammdaten.AutoGenerateColumns = False
    End Sub

    Private Sub ucOgrpAddEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.DesignMode = False Then
            Try

                ' Columns are created before binding so their data property names (ogrpname,
                ' autoid) attach to the table fields.
                LoadStruktur()
                LoadDaten()

            Catch ex As Exception
                TORTERIO.LogHandler.ShowError(GetType(ucOgrpAddEdit), "Fehler beim Laden", ex)
            End Try
        End If
    End Sub

    Private Sub LoadStruktur()
        Try
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(Me.dgStammdaten, "colOgrp", "Obergruppe", "ogrpname", 150, 150, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft)
            ' The delete handler reads the ID by the column name colAutoID, so renaming this
            ' column breaks deletion.
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(Me.dgStammdaten, "colAutoID", "ID", "autoid", 10, 50, DataGridViewAutoSizeColumnsMode.None, True, False, "", DataGridViewContentAlignment.MiddleLeft)
            TORTERIO.BLL.FMCommon.AddDeleteColumnToDG(Me.dgStammdaten)
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(ucOgrpAddEdit), "Fehler beim Laden der Struktur", ex)
        End Try
    End Sub

    Private Sub LoadDaten()
        Try
            Dim sSQL As String = "select * from T_TP_OGROUP order by ogrpname"
            ' Each reload replaces m_dt, so Speichern only sees edits made since the last load.
            m_dt = m_ds.RunQuery(sSQL)

            Me.dgStammdaten.DataSource = m_dt
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(ucOgrpAddEdit), "Fehler beim Laden der Daten", ex)
        End Try
    End Sub

    Private Sub dgStammdaten_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgStammdaten.CellContentClick
        Try
            ' Negative indexes come from header clicks and are skipped. Only clicks in the column
            ' named colDelete continue.
            If (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) AndAlso Me.dgStammdaten.Columns(e.ColumnIndex).Name = "colDelete" Then
                If MsgBox("Wollen Sie den Eintrag wirklich löschen?" & vbCrLf & "Alle zugehörigen Daten werden gelöscht.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    ' Dependents go first. Points whose items belong to the group are deleted,
                    ' then the items, then the group itself. For autoid 7, this removes the points
                    ' of every item with ogroupid=7.
                    Dim sSQL As String = "delete from t_tp_items_points where itemrefid in (select autoid from t_tp_items where ogroupid=" & Me.dgStammdaten.Rows(e.RowIndex).Cells("colAutoID").Value & ")"
                    m_ds.ExcecuteNonQuery(sSQL)
                    sSQL = "delete from t_tp_items where ogroupid=" & Me.dgStammdaten.Rows(e.RowIndex).Cells("colAutoID").Value
                    m_ds.ExcecuteNonQuery(sSQL)
                    sSQL = "delete from t_tp_ogroup where autoid=" & Me.dgStammdaten.Rows(e.RowIndex).Cells("colAutoID").Value
                    m_ds.ExcecuteNonQuery(sSQL)

                    MsgBox("Löschen erfolgreich", MsgBoxStyle.Information)
                    LoadDaten()
                End If
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(ucOgrpAddEdit), "Fehler", ex)
        End Try
    End Sub

    Private Sub dgStammdaten_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgStammdaten.CellValueChanged
    End Sub

    Friend Sub Speichern()
        Try
            For Each dr As DataRow In m_dt.Rows
                ' Only rows with state Modified are written. New entries are inserted by
                ' cmdAdd_Click instead.
                If dr.RowState = DataRowState.Modified Then
                    DBLayer.UpdateOgrp(m_ds, dr)
                End If
            Next
            ' The message also appears when no row was modified.
            MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(ucOgrpAddEdit), "Fehler beim Speichern", ex)
        End Try
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            ' An empty name is ignored, but whitespace-only text passes. The text box keeps its
            ' text after inserting.
            If tbOgrp.Text <> String.Empty Then
                DBLayer.InsertOgrp(m_ds, tbOgrp.Text)
                LoadDaten()
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(ucOgrpAddEdit), "Fehler beim Hinzufügen " & ex.Message, ex)
        End Try
    End Sub
End Class
