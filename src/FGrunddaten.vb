' Edits one appointment's record in a dialog. On load, the first row found for the appointment's
' AutoID fills text fields and two numeric fields. Save writes all five values back with an update
' keyed on the same AutoID, then closes the form. Errors in either step are passed to
' LogHandler.ShowError rather than thrown.
Imports CarolLib
Imports TORTERIO
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Public Class FGrunddaten

    Private m_ds As TORTERIODataSource
    Private m_Appointment As Appointment

    Sub New(ByVal ds As TORTERIODataSource, ByVal Appointment As Appointment)
        InitializeComponent()
        m_ds = ds
        m_Appointment = Appointment

    End Sub

    Private Sub FGrunddaten_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only the first row is used, and an empty result leaves every control at its designer
            ' default.
            Dim dt As DataTable = DBLayer.GetItemsByAutoid(m_ds, m_Appointment.AutoID)
            If dt.Rows.Count > 0 Then
                Dim row As DataRow = dt.Rows(0)
                tbBeschreibung.Text = row("pointname").ToString
                tbBemerkung.Text = row("bemerkung").ToString
                ' IsNumeric returns False for DBNull, so a null or non-numeric count shows as 1
                ' instead of failing in CDec.
                If Not IsNumeric(row("persanzahl")) Then
                    tbAnzahlPers.Value = 1
                Else
                    tbAnzahlPers.Value = CDec(row("PersAnzahl"))
                End If
                If Not IsNumeric(row("dauerTage")) Then
                    tbDauer.Value = 1
                Else
                    tbDauer.Value = CDec(row("dauerTage"))
                End If

                tbSonstiges.Text = row("sonstiges").ToString

            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FGrunddaten), "Fehler beim Laden der Daten " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            Dim IUM As New InsertUpateManager(m_ds, "T_TP_items_points")

            IUM.AddDataParameter("pointname", tbBeschreibung.Text)
            IUM.AddDataParameter("persanzahl", tbAnzahlPers.Value)
            IUM.AddDataParameter("dauertage", tbDauer.Value)
            IUM.AddDataParameter("sonstiges", tbSonstiges.Text)
            IUM.AddDataParameter("bemerkung", tbBemerkung.Text)
            ' The where clause on autoid limits the update to this appointment's row.
            IUM.AddWhereParameter("autoid", m_Appointment.AutoID)

            IUM.PerformUpdate()
            MsgBox("Update erfolgreich", MsgBoxStyle.Information)

            ' The form closes only after a successful update, so after an exception it stays open
            ' with the user's edits intact.
            Close()
        Catch ex As Exception
            LogHandler.ShowError(GetType(FGrunddaten), "Fehler beim Speichern " & ex.Message, ex)
        End Try
    End Sub
End Class
