' Lists type records from the data source in a grid and lets the user edit, delete and add them.
' The constructor stores the data source and turns off automatic columns. On load, the grid
' columns are built first and the table is then fetched and bound, since the columns bind by data
' property name. Editing a cell enables the save button, and saving writes each modified row back
' one by one. Deletes and adds go straight to the database layer and then reload the table.
Imports System.Windows.Forms
Imports TORTERIO.BLL
Imports TORTERIO.XMLStructure
Imports TORTERIO

Public Class FTypenEdit
    ''' <summary>
    ''' Data source given by the caller and passed to every database call on this form.
    ''' </summary>
    Dim m_ds As TORTERIODataSource
    ''' <summary>
    ''' Table bound to the grid, replaced by a new one on each reload, so unsaved grid edits are
    ''' dropped when a delete or add reloads it.
    ''' </summary>
    Dim m_dt As DataTable

    Public Sub New(ds As TORTERIODataSource)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        m_ds = ds

        ' Ensures only the columns built in LoadStruktur appear, each bound through its data
        ' property name.
        dgTypen.AutoGenerateColumns = False

    End Sub

    Private Sub fTypenEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Columns must exist before binding, or the grid would show no bound columns.
            LoadStruktur()
            LoadDaten()
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FTypenEdit), "Fehler beim Laden " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadStruktur()
        Try
            ' Maps the autoid field, which the delete handler reads to identify the record.
            FMCommon.AddTextboxColumnToDG(dgTypen, "colAutoID", "ID", "autoid", 10, 50, DataGridViewAutoSizeColumnsMode.None, True, False, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(dgTypen, "colTypKurz", "Typ Kurz", "typkurz", 50, 100, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(dgTypen, "colTypLang", "Typ Lang", "typlang", 250, 180, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(dgTypen, "colPersAnzahl", "Personenanzahl", "personenanzahl", 10, 100, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            ' Adds the column named "colDelete" that the click handler checks for.
            FMCommon.AddDeleteColumnToDG(dgTypen)

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FTypenEdit), "Fehler beim Laden der Struktur " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadDaten()
        Try
            m_dt = DBLayer.GetItemstypen(m_ds)
            dgTypen.DataSource = m_dt
        Catch ex As Exception
            LogHandler.ShowError(GetType(FTypenEdit), "Fehler beim Laden der Daten " & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgTypen_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgTypen.CellContentClick
        Try
            ' Header clicks report an index of -1 and are ignored here.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                If dgTypen.Columns(e.ColumnIndex).Name = "colDelete" Then
                    If MsgBox("Wollen Sie den Typ wirklich löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ' The table is reloaded only when the delete call reports success.
                        If DBLayer.DeleteZimmertypenByAutoid(m_ds, CInt(dgTypen.Rows(e.RowIndex).Cells("colAutoid").Value)) Then
                            LoadDaten()
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(FTypenEdit), "Fehler" & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgTypen_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgTypen.CellValueChanged
        ' Any cell edit enables saving until a successful save disables it again.
        cmdSave.Enabled = True
    End Sub

    Private Sub Speichern()
        Try
            For Each row As DataRow In m_dt.Rows

                ' Only edited rows are written, each by its autoid; new or deleted rows in the
                ' table are not sent from here.
                If row.RowState = DataRowState.Modified Then
                    DBLayer.UpdateZimmertypenByAutoid(m_ds, CInt(row.Item("autoid")), row)
                End If

            Next
            MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
            cmdSave.Enabled = False
        Catch ex As Exception
            LogHandler.ShowError(GetType(FTypenEdit), "Fehler beim Speichern " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Speichern()
    End Sub

    Private Sub cmdAbschliessen_Click(sender As Object, e As EventArgs) Handles cmdAbschliessen.Click

    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            ' An empty short name does nothing, and only the short name is passed to the insert.
            If tbKurz.Text <> String.Empty Then
                If DBLayer.InsertZimmertyp(m_ds, tbKurz.Text) Then
                    MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
                    LoadDaten()
                End If
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(FTypenEdit), "Fehler beim Hinzfügen eines Types " & ex.Message, ex)
        End Try
    End Sub
End Class
