''' <summary>
''' A dialog that lists the items of one group in a combo box and deletes the chosen one after
''' confirmation, together with its rows in t_tp_items_points. The combo is filled in the
''' constructor and again after each delete. SelectedValue supplies the autoid for both delete
''' statements. Errors are shown through the log handler.
''' </summary>
Public Class FZeileDel
    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_ogrpid As Integer

    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal ogrpid As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ds = ds
        m_ogrpid = ogrpid
        LoadCombo()

    End Sub
    

    Private Sub LoadCombo()
        Try
            Dim dt As DataTable = DBLayer.GetItemsByOgrpid(m_ds, m_ogrpid)

            ' ValueMember and DisplayMember are set before DataSource, so the combo binds with
            ' autoid as its value and itemname as its text.
            Me.cmbZeile.ValueMember = "autoid"
            Me.cmbZeile.DisplayMember = "itemname"
            Me.cmbZeile.DataSource = dt
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FZeileDel), _
            "Fehler beim Befüllen der Combo " & ex.Message, ex)
        End Try
    End Sub
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        Try
            Select Case MsgBox("Wollen Sie den Raum wirklich löschen? ", _
                                MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                Case MsgBoxResult.Yes
                    ' SelectedValue is the autoid of the chosen entry; the points that reference
                    ' it through itemrefid are removed by the next statement.
                    Dim strSQL As String = "delete from t_tp_items where autoid=" & Me.cmbZeile.SelectedValue
                    m_ds.ExcecuteNonQuery(strSQL)

                    'delete points also!
                    strSQL = "Delete from t_tp_items_points where itemrefid=" & Me.cmbZeile.SelectedValue

                    m_ds.ExcecuteNonQuery(strSQL)

                    MsgBox("Löschen erfolgreich.", MsgBoxStyle.Information)
                    ' Rebinding drops the deleted entry from the list, so selection moves to a
                    ' remaining item.
                    LoadCombo()
            End Select


        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FZeileDel), _
            "Fehler beim Löschen einer Zeile. " & ex.Message, ex)
        End Try

      
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
