' Edits one room reservation held in a DataRow through a WinForms user control. Assigning Data
' copies the row's columns into the controls, and SaveData writes the controls back into that row,
' creating a row first when none was given. Assigning RaumID queries the layouts assigned to that
' room and shows only the matching layout radio buttons. The two person pickers keep their
' selected personnel numbers in PersPNR and TeilnehmerPNR, which SaveData then stores alongside
' the visible names.
Imports TORTERIO
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL

Public Class ucRaumreservierung

    ''' <summary>
    ''' Every query and BLL lookup in this control uses this source, so it must be assigned before
    ''' the control loads or any button is clicked.
    ''' </summary>
    Private _DataSource As TORTERIODataSource
    Public Property DataSource() As TORTERIO.XMLStructure.TORTERIODataSource
        Get
            Return _DataSource
        End Get
        Set(ByVal value As TORTERIO.XMLStructure.TORTERIODataSource)
            _DataSource = value
        End Set
    End Property
    ''' <summary>
    ''' Filled from the row or by the contact picker and written back by SaveData, since the text
    ''' boxes hold only names.
    ''' </summary>
    Public Property PersPNR As String = String.Empty
    Public Property TeilnehmerPNR As String = String.Empty

    Private m_Data As DataRow
    Public Property Data As DataRow
        Get
            Return m_Data
        End Get
        Set(value As DataRow)

            m_Data = value
            ' Assigning Nothing keeps the controls' current values, and SaveData then creates a
            ' new row.
            If Not value Is Nothing Then
                LoadData()
            End If
        End Set
    End Property

    Private m_RaumID As Integer
    Public Property RaumID As Integer
        Get
            Return m_RaumID
        End Get
        Set(value As Integer)
            m_RaumID = value
            ' Every assignment reruns the layout query, which shows only this room's layouts.
            LoadVarianten()
        End Set
    End Property

    Private Sub ucRaumreservierung_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The designer also raises Load, and the BLL call would need a live DataSource there.
        If Me.DesignMode = False Then
            LoadCombos()

        End If

    End Sub

    Private Sub LoadCombos()
        cmbFirma.DataSource = BLL.FMFirmen.GetFirmenListSimple(DataSource)
    End Sub

    Private Sub rbVar_Click(sender As Object, e As System.EventArgs) Handles rbVar1.Click, rbVar2.Click, rbVar3.Click, rbVar4.Click, rbVar5.Click

    End Sub

    Private Sub LoadVarianten()
        ' Hiding all five first means a room with no assigned layouts, or a RaumID of zero or
        ' less, shows no layout choices.
        For Each rb As RadioButton In {rbVar1, rbVar2, rbVar3, rbVar4, rbVar5}
            rb.Visible = False
        Next
        If RaumID > 0 Then

            ' ISNULL turns a missing join match into 0, and the bit conversion maps any non-zero
            ' VARIANTE_ID to 1, so IsAssigned is true exactly for layouts linked to this item.
            Dim query As String = "select vari.*, CONVERT(bit,ISNULL(asg.VARIANTE_ID,0)) as IsAssigned, ISNULL(asg.maxanzahlsitzplaetze,0) as maxanzahlsitzplaetze from [T_TP_AUFSTELLUNGSVARIANTEN] as vari" & vbCrLf
            query += "left join (select * from [T_TP_ITEMS_VARIANTEN] WHERE ITEM_ID = @itemid) as asg on vari.AutoID = asg.VARIANTE_ID" & vbCrLf
            Dim dt As DataTable = DataSource.RunQuery(query, DataSource.GetNewParameter("@itemid", RaumID))
            For Each dr As DataRow In dt.Rows

                If CBool(dr.Item("IsAssigned")) Then
                    ' Only the names "Variante 1" to "Variante 5" are mapped, so any other layout
                    ' name is ignored.
                    Select Case dr.Item("ItemName")
                        Case Is = "Variante 1"
                            rbVar1.Visible = True
                        Case Is = "Variante 2"
                            rbVar2.Visible = True
                        Case Is = "Variante 3"
                            rbVar3.Visible = True
                        Case Is = "Variante 4"
                            rbVar4.Visible = True
                        Case Is = "Variante 5"
                            rbVar5.Visible = True
                    End Select
                End If

            Next

        End If

    End Sub
    Private Sub LoadData()
        If Not m_Data Is Nothing Then
            txtBezeichnung.Text = m_Data.Item("PointName")
            dtpVon.Value = m_Data.Item("StartTime")
            dtpBis.Value = m_Data.Item("EndTime")
            Dim varInt As Integer = 0
            ' A DBNull or non-numeric VARIANTE leaves varInt at 0. For example, an empty value
            ' leaves no button checked after the reset below.
            Integer.TryParse(m_Data.Item("VARIANTE").ToString, varInt)
            ' Clearing first keeps a layout from a previously loaded row from staying selected.
            ' Visibility is untouched, so a checked layout may be hidden if it is not assigned to
            ' the current room.
            For Each rb As RadioButton In {rbVar1, rbVar2, rbVar3, rbVar4, rbVar5}
                rb.Checked = False
            Next
            Select Case varInt
                Case Is = 1
                    rbVar1.Checked = True
                Case Is = 2
                    rbVar2.Checked = True
                Case Is = 3
                    rbVar3.Checked = True
                Case Is = 4
                    rbVar4.Checked = True
                Case Is = 5
                    rbVar5.Checked = True
            End Select

            ' These rely on implicit conversion, so the columns must hold values convertible to
            ' the target types and not DBNull.
            chkBeamer.Checked = m_Data.Item("AUSSTATTUNG_BEAMER")
            chkMikrofon.Checked = m_Data.Item("AUSSTATTUNG_MIKROFON")
            chkDurchsagen.Checked = m_Data.Item("AUSSTATTUNG_DURCHSAGEN")

            txtPersName.Text = m_Data.Item("PERSON_NAME")
            txtPersTel.Text = m_Data.Item("PERSON_TEL")
            txtPersEmail.Text = m_Data.Item("PERSON_EMAIL")
            PersPNR = m_Data.Item("PERSON_PNR")
            TeilnehmerPNR = m_Data.Item("TEILNEHMER_PNR")

            txtTeilnehmer.Text = m_Data.Item("TEILNEHMER_NAME")
            Dim firm As Integer = 0
            ' A missing or unparsable company becomes 0, which selects no combo entry unless the
            ' company list has an ID of 0.
            Integer.TryParse(m_Data.Item("TEILNEHMER_FIRMA").ToString, firm)
            cmbFirma.SelectedValue = firm
            nudTeilnehmerAnzahl.Value = m_Data.Item("TEILNEHMER_ANZAHL")

        End If
    End Sub

    Public Sub SaveData()
        If m_Data Is Nothing Then
            ' Fetching by AutoID -1 serves only to obtain a table with the right schema. NewRow
            ' builds a row from it, and this code does not add that row to the table's Rows.
            Dim newTable As DataTable = DBLayer.GetItemsByAutoid(DataSource, -1)
            Dim newRow As DataRow = newTable.NewRow()
            m_Data = newRow
        End If

        m_Data.Item("PointName") = txtBezeichnung.Text
        m_Data.Item("StartTime") = dtpVon.Value
        m_Data.Item("EndTime") = dtpBis.Value
        ' With no layout checked, VARIANTE keeps its previous value, or its column default on a
        ' new row.
        If rbVar1.Checked Then
            m_Data.Item("VARIANTE") = 1
        ElseIf rbVar2.Checked Then
            m_Data.Item("VARIANTE") = 2
        ElseIf rbVar3.Checked Then
            m_Data.Item("VARIANTE") = 3
        ElseIf rbVar4.Checked Then
            m_Data.Item("VARIANTE") = 4
        ElseIf rbVar5.Checked Then
            m_Data.Item("VARIANTE") = 5
        End If

        m_Data.Item("AUSSTATTUNG_BEAMER") = chkBeamer.Checked
        m_Data.Item("AUSSTATTUNG_MIKROFON") = chkMikrofon.Checked
        m_Data.Item("AUSSTATTUNG_DURCHSAGEN") = chkDurchsagen.Checked

        m_Data.Item("PERSON_NAME") = txtPersName.Text
        m_Data.Item("PERSON_TEL") = txtPersTel.Text
        m_Data.Item("PERSON_EMAIL") = txtPersEmail.Text
        m_Data.Item("PERSON_PNR") = PersPNR
        m_Data.Item("TEILNEHMER_PNR") = TeilnehmerPNR

        m_Data.Item("TEILNEHMER_NAME") = txtTeilnehmer.Text
        ' This is the combo's ID column, or DBNull when no company is selected.
        m_Data.Item("TEILNEHMER_FIRMA") = If(cmbFirma.SelectedValue, DBNull.Value)
        ' The Decimal value of the spinner is stored, so the column must accept it.
        m_Data.Item("TEILNEHMER_ANZAHL") = nudTeilnehmerAnzahl.Value
    End Sub
  
    Private Sub cmdPers_Click(sender As System.Object, e As System.EventArgs) Handles cmdPers.Click
        ' The current PersPNR is passed so the picker can start from the existing contact.
        Dim ps As New BLL.Persons.PersonSelector(PersPNR, 1, DataSource, "T_FMS_PERSON")
        ps.ShowVirtuellePersonen = False
        If ps.ShowSelector(Nothing) = Windows.Forms.DialogResult.OK Then
            PersPNR = ps.PNRs
            txtPersName.Text = ps.Names
            ' Trailing semicolons are trimmed from the selected numbers before the lookup. The
            ' object is late-bound, so a missing column fails only at run time.
            Dim pers As Object = BLL.FMPerson.GetPersonErweitertByPNR(DataSource, PersPNR.TrimEnd(";"c))
            If Not pers Is Nothing Then
                ' The phone text joins HauptNrBez and Klappe with a space. For example, "0711" and
                ' "42" give "0711 42".
                txtPersTel.Text = pers.Item("HauptNrBez").ToString & " " & pers.Item("Klappe").ToString
                txtPersEmail.Text = pers.Item("Email").ToString
            End If

        End If
    End Sub

    Private Sub cmdTeilnehmer_Click(sender As System.Object, e As System.EventArgs) Handles cmdTeilnehmer.Click
        Dim ps As New BLL.Persons.PersonSelector(TeilnehmerPNR, 1, DataSource, "T_FMS_PERSON")
        ps.ShowVirtuellePersonen = False
        If ps.ShowSelector(Nothing) = Windows.Forms.DialogResult.OK Then
            ' Unlike the contact picker, this fills only the name, and the participant's number
            ' reaches the row only through SaveData.
            TeilnehmerPNR = ps.PNRs
            txtTeilnehmer.Text = ps.Names

        End If
    End Sub
End Class
