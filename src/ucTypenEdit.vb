' Shows the item types from DBLayer in a grid and lets the user edit cells, delete a row through
' the delete column, and add a new type by its short name. A data source must be set through the
' constructor or Initialize before Load, because Load builds the grid columns and then fetches
' data through it. m_dt is the table bound to the grid: saving walks its rows, and delete and add
' replace it by reloading. Any exception is reported through ShowError rather than rethrown.
Imports TORTERIO.LogHandler
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Public Class ucTypenEdit

    ''' <summary>
    ''' Data source handed to every DBLayer call; it stays Nothing when the parameterless
    ''' constructor is used and Initialize is never called.
    ''' </summary>
    Private m_ds As TORTERIODataSource
    ''' <summary>
    ''' Replaced on each LoadDaten, which discards any unsaved edits and the row states that
    ''' Speichern relies on.
    ''' </summary>
    Private m_dt As DataTable 'Datentabelle
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(ds As TORTERIODataSource)

        ' This call is required by the designer.
        InitializeComponent()

        Initialize(ds)

    End Sub

    Public Sub Initialize(ds As TORTERIODataSource)
        m_ds = ds
        ' Columns are defined in LoadStruktur, so automatic generation is off to keep the grid
        ' from adding its own columns for the table.
        dgTypen.AutoGenerateColumns = False
    End Sub
    Private Sub ucTypenEdit_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' In the designer no data source exists, so loading is skipped there.
        If Not Me.DesignMode Then
            Try
                ' Columns are added before the table is bound, so the bound data fills these
                ' predefined columns.
                LoadStruktur()
                LoadDaten()

            Catch ex As Exception
                ShowError(GetType(FTypenEdit), "Fehler beim Laden " & ex.Message, ex)
            End Try
        End If
    End Sub
    Private Sub LoadStruktur()
        Try
            'Strukturieren des Datagrids
            FMCommon.AddTextboxColumnToDG(dgTypen, "colAutoID", "ID", "autoid", 10, 50, DataGridViewAutoSizeColumnsMode.None, True, False)
            FMCommon.AddTextboxColumnToDG(dgTypen, "colTypKurz", "Typ Kurz", "typkurz", 50, 100, DataGridViewAutoSizeColumnsMode.None, False, True)
            FMCommon.AddTextboxColumnToDG(dgTypen, "colTypLang", "Typ Lang", "typlang", 250, 180, DataGridViewAutoSizeColumnsMode.Fill, False, True)
            FMCommon.AddTextboxColumnToDG(dgTypen, "colPersAnzahl", "Personenanzahl", "personenanzahl", 10, 100, DataGridViewAutoSizeColumnsMode.None, False, True)

            FMCommon.AddDeleteColumnToDG(dgTypen)

        Catch ex As Exception
            ShowError(GetType(FTypenEdit), "Fehler beim Laden der Struktur " & ex.Message, ex)
        End Try
    End Sub
    Private Sub LoadDaten()
        Try
            m_dt = DBLayer.GetItemstypen(m_ds)

            dgTypen.DataSource = m_dt
        Catch ex As Exception
            ShowError(GetType(FTypenEdit), "Fehler beim Laden der Daten " & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgTypen_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTypen.CellContentClick
        Try
            ' A click on a header gives index -1, so such clicks are ignored.
            If Not ((e.RowIndex < 0) Or (e.ColumnIndex < 0)) Then
                If dgTypen.Columns(e.ColumnIndex).Name = "colDelete" Then
                    If MsgBox("Wollen Sie den Typ wirklich löschen?", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
                        ' The row's ID is read from its cell, and the grid is reloaded only when
                        ' the delete reports success.
                        If DBLayer.DeleteZimmertypenByAutoid(m_ds, CInt(dgTypen.Rows(e.RowIndex).Cells("colAutoid").Value)) Then
                            LoadDaten()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ShowError(GetType(FTypenEdit), "Fehler" & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgTypen_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgTypen.CellValueChanged
    End Sub
    Friend Sub Speichern()
        Try
            For Each dr As DataRow In m_dt.Rows 'Alle Zeilen im Grid betrachten
                ' Only edited rows are sent; for example, with five rows and one edited cell,
                ' exactly one update call is made.
                If dr.RowState = DataRowState.Modified Then 'Wenn es sich um eine Veränderte Zeile handelt
                    DBLayer.UpdateZimmertypenByAutoid(m_ds, CInt(dr("autoid")), dr)
                End If
            Next
            MsgBox("Speichern erfolgreich", vbOKOnly + vbInformation)
        Catch ex As Exception
            ShowError(GetType(FTypenEdit), "Fehler beim Speichern " & ex.Message, ex)
        End Try
    End Sub
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs)
        Speichern()
    End Sub

    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        Try
            ' An empty short name does nothing and shows no message.
            If Not tbKurz.Text = String.Empty Then
                If DBLayer.InsertZimmertyp(m_ds, tbKurz.Text) Then
                    MsgBox("Speichern erfolgreich", vbOKOnly + vbInformation)
                    LoadDaten()
                End If
            End If
        Catch ex As Exception
            ShowError(GetType(FTypenEdit), "Fehler beim Hinzfügen eines Types " & ex.Message, ex)
        End Try
    End Sub

End Class
