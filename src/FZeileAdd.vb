' A dialog that adds an item, named by the text box, under the group id given at construction.
' After the insert it can assign the first id from the current selection to the t_tp_items record
' with the highest autoid. Pressing Enter in the text box runs the same handler as the add button.
' On success it confirms, sets DialogResult to OK and closes. Errors are shown through the log
' handler.
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL.FMCommon
Imports TORTERIO.BLL.Common

Public Class FZeileAdd
    Private m_ds As TORTERIODataSource
    Private m_OgrpID As Integer

    Public Sub New(ByVal ds As TORTERIODataSource, ByVal OgrpID As Integer)
        InitializeComponent()
        m_ds = ds
        m_OgrpID = OgrpID
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            ' With empty text only a hint is shown and nothing is written.
            If tbZeile.Text <> String.Empty Then
                ' If InsertZeile returns False, the dialog stays open without any message.
                If DBLayer.InsertZeile(m_ds, m_OgrpID, tbZeile.Text) Then
                    'Raum Id holen
                    Dim arrIDS() As String = ObjectKeyProvider.GetRKVIds_FromCurrentSel_Arr("*")
                    ' Nothing is asked when the current selection yields no ids.
                    If arrIDS IsNot Nothing Then
                        Select Case MsgBox("Es ist ein Raum selektiert. Wollen Sie diesen Raum zuweisen?",
                               MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                            Case MsgBoxResult.Yes

                                ' The newly added record is taken to be the one with the highest
                                ' autoid in t_tp_items.
                                Dim lastid As Integer = GetMaxAutoIDFromTable(m_ds, "t_tp_items", "autoid")

                                'update for last inserted items
                                Dim sql As String = "update t_tp_items set rkv_id ='" & Replace(arrIDS(0), "'", "''") & "' where autoid=" & lastid

                                ' Single quotes in the id are doubled so it stays inside the SQL
                                ' string literal; only the first selected id is written.
                                m_ds.ExcecuteNonQuery(sql)
                        End Select
                    End If

                    MsgBox("Speichern erfolgreich.", MsgBoxStyle.Information)
                    ' A caller using ShowDialog sees OK only after a successful add.
                    DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            Else
                MsgBox("Textbox muss ausgfüllt werden", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FZeileAdd), "Fehler beim Hinzufügen." & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub tbZeile_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbZeile.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Nothing can be passed as event args because the click handler never reads them.
                Me.cmdAdd_Click(Me, Nothing)
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FZeileAdd), _
                       "Fehler beim Hinzufügen." & ex.Message, ex)

        End Try
        
    End Sub
End Class
