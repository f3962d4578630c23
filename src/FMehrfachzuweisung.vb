' A dialog lists the rooms of one group in a grid with checkboxes, pre-checks rooms already
' assigned, and keeps a running total of their persons in lbCnt. When it closes, the caller reads
' p_ZimmerIDs: it holds the checked rooms after Add and is empty after a confirmed Close.
Imports System.Windows.Forms

Public Class FMehrfachzuweisung

    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_OgrpId As Integer
    ''' <summary>
    ''' Result for the caller, keyed by the row's autoid with the room name as value, filled only
    ''' when the form closes.
    ''' </summary>
    Public p_ZimmerIDs As New Dictionary(Of String, String)
    ''' <summary>
    ''' Holds the running sum. Each click reloads it from lbCnt, so the label is the real store of
    ''' the total.
    ''' </summary>
    Private tCnt As Integer = 0


    Public Sub New(ds As TORTERIO.XMLStructure.TORTERIODataSource, OgrpId As Integer, Zimmerids As Dictionary(Of String, String))

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ds = ds
        m_OgrpId = OgrpId
        ' Only the columns added in LoadStruktur appear, each bound through its data property
        ' name.
        dgZimmer.AutoGenerateColumns = False
        ' The columns must exist before binding, and the rows must exist before the pre-check loop
        ' below can find them.
        LoadStruktur()
        LoadDaten()
        'bereits belegte Zimmer vormarkieren
        If Zimmerids IsNot Nothing AndAlso Zimmerids.Count > 0 Then
            ' Sums the person counts of the pre-checked rows, e.g. rooms with 2 and 3 persons give
            ' 5, which later clicks add to or subtract from.
            Dim cnt As Integer = 0
            For Each dgr As DataGridViewRow In dgZimmer.Rows
                If Zimmerids.ContainsKey(CStr(dgr.Cells("colautoid").Value)) Then
                    dgr.Cells("colChk").Value = True
                    cnt += dgr.Cells("colPersCnt").Value
                End If
            Next
            lbCnt.Text = cnt
        End If


    End Sub
    ''' <summary>
    ''' Column names set here are the keys other methods use to read cells.
    ''' </summary>
    Private Sub LoadStruktur()
        Try
            TORTERIO.BLL.FMCommon.AddCheckboxColumnToDG(dgZimmer, "colChk", "", "chkcnt", 25, DataGridViewAutoSizeColumnsMode.None, False, True, False)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgZimmer, "colItemname", "Raum", "itemname", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgZimmer, "colPersCnt", "Personen", "personenanzahl", 10, 80, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgZimmer, "colItemtyp", "Raumtyp", "typ", 10, 250, DataGridViewAutoSizeColumnsMode.Fill, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgZimmer, "colautoID", "ID", "autoid", 10, 50, DataGridViewAutoSizeColumnsMode.None, True, False, "", DataGridViewContentAlignment.MiddleLeft, Nothing)

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Struktur", ex)
        End Try
    End Sub
    Private Sub LoadDaten()
        Try
            ' If loading fails, the error is shown and the grid stays empty.
            dgZimmer.DataSource = DBLayer.GetItemsByOgrpid(m_ds, m_OgrpId)
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FZeileEdit), "Fehler beim Laden der Daten" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        If MsgBox("Achtung über den Schließen Button werden die Zuweisungen gelöscht!" & vbNewLine _
               & "Wollen Sie wirklich schließen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
            ' Clearing tells the caller nothing was chosen.
            p_ZimmerIDs.Clear()
            Me.Close()
        End If
    End Sub


    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            ' The result is rebuilt from the current checks, so unchecked pre-assigned rooms drop
            ' out.
            p_ZimmerIDs.Clear()
            For Each dgr As DataGridViewRow In Me.dgZimmer.Rows
                If Not IsDBNull(dgr.Cells("colChk").Value) AndAlso dgr.Cells("colChk").Value = 1 Then
                    p_ZimmerIDs.Add(dgr.Cells("colAutoID").Value, dgr.Cells("colItemname").Value)
                End If
            Next
            Me.Close()
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FMehrfachzuweisung), "Fehler beim Zuweisen " & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgZimmer_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgZimmer.CellContentClick
        Try
            tCnt = CInt(lbCnt.Text)
            If dgZimmer.Columns(e.ColumnIndex).Name = "colChk" Then
                ' CellContentClick fires before the value is committed, so EditedFormattedValue
                ' gives the new state. For example, a total of 5 plus a checked 4-person room
                ' gives 9, and unchecking it gives 5 again.
                If DirectCast(dgZimmer.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewCheckBoxCell).EditedFormattedValue = True Then
                    tCnt += dgZimmer.Rows(e.RowIndex).Cells("colPersCnt").Value
                Else
                    tCnt -= dgZimmer.Rows(e.RowIndex).Cells("colPersCnt").Value
                End If
                lbCnt.Text = tCnt

            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FMehrfachzuweisung), "Fehler beim Aufsummieren " & ex.Message, ex)
        End Try
    End Sub
End Class
