' A settings dialog for the Gantt planner view. The constructor seeds four numeric controls from
' the caller's values, fills the arrival and departure hour and minute combos, and loads stored
' times for the given zoom level. Each numeric control's ValueChanged handler copies the control
' value into its property and raises a matching event, so a listener can apply changes while the
' dialog is still open. Save writes every value, plus both times, back for the same zoom level.
Imports GarlaRen.DBLayer
Imports TORTERIO.LogHandler
Imports CarolLib.GanttPlanner
Imports System.Data
Imports TORTERIO.BLL.FMCommon
Imports TORTERIO.XMLStructure

Public Class FEinstellungen


    Private m_ds As TORTERIODataSource

    ''' <summary>
    ''' These events pass Me and Nothing as arguments, so a listener reads the new value from the
    ''' matching p property of the sender.
    ''' </summary>
    Public Event ev_MonatsanzeigeChanged As EventHandler
    Public Event ev_AnzeigeProSeite As EventHandler
    Public Event ev_ZoomFaktor As EventHandler
    Public Event ev_BreiteZimmerspalte As EventHandler

    Private m_Monate As Integer
    Public Property pMonate() As Integer
        Get
            Return m_Monate
        End Get
        Set(ByVal Value As Integer)
            m_Monate = Value
        End Set
    End Property

    Private m_AnzeigeProSeite As Integer
    Public Property pAnzeigeProSeite() As Integer
        Get
            Return m_AnzeigeProSeite
        End Get
        Set(ByVal Value As Integer)
            m_AnzeigeProSeite = Value
        End Set
    End Property

    Private m_Zoomfaktor As Integer
    Public Property pZoomfaktor() As Integer
        Get
            Return m_Zoomfaktor
        End Get
        Set(ByVal Value As Integer)
            m_Zoomfaktor = Value
        End Set
    End Property

    Private m_BreiteZimmerSpalte As Integer
    Public Property pBreiteZimmerspalte() As Integer
        Get
            Return m_BreiteZimmerSpalte
        End Get
        Set(ByVal Value As Integer)
            m_BreiteZimmerSpalte = Value
        End Set
    End Property
    ''' <summary>
    ''' This is fixed at construction and picks which settings are loaded and saved.
    ''' </summary>
    Private m_ZoomLevel As ZoomLevels

    Public Sub New(ByVal ds As TORTERIODataSource, ByVal Anzeigemonate As Integer, ByVal ZoomfaktorZimmer As Integer, ByVal ZoomfaktorTage As Integer, ByVal LeftWidth As Integer, ByVal zoomLevel As ZoomLevels)
        Try
            ' Dieser Aufruf ist für den Designer erforderlich.
            InitializeComponent()

            ' These assignments fire the ValueChanged handlers before the caller can subscribe, so
            ' those events go unheard. A value equal to the designer default fires nothing; its
            ' property keeps that default, set when InitializeComponent assigned it.
            NUpDownZoomfaktorTage.Value = ZoomfaktorTage
            NupDownEintraegeZimmer.Value = ZoomfaktorZimmer
            ' The / operator gives a fractional result, so 93 gives 3 while 100 gives about 3.23.
            ' A value outside the control's Minimum or Maximum throws, and the Catch below then
            ' skips the remaining setup.
            NUpDownTage.Value = Anzeigemonate / 31
            tbBreiteZimmerspalte.Value = LeftWidth
            m_ZoomLevel = zoomLevel

            ' Initialisierungen nach dem Aufruf InitializeComponent() hinzufügen.
            m_ds = ds

            LoadCombo()


            ' Only the first row is read. With no rows, the combos keep whatever LoadCombo left
            ' selected.
            Dim dTable As DataTable = GetGanttEinstellungen(m_ds, m_ZoomLevel)
            If dTable.Rows.Count > 0 Then
                Dim Row As DataRow = dTable.Rows(0)
                Dim Zeit As Date = Row.Item("ankunftszeit")
                ' The hour list runs from 1 to 24, so midnight shows as 24.
                cbAnH.Text = If(Zeit.Hour = 0, 24, Zeit.Hour)
                cbAnMin.Text = Zeit.Minute

                Zeit = Row.Item("abreisezeit")
                cbAbH.Text = If(Zeit.Hour = 0, 24, Zeit.Hour)
                cbAbMin.Text = Zeit.Minute
            End If
        Catch ex As Exception
            ' The dialog is still created after an error, with setup stopped at the failing step.
            ShowError(GetType(FEinstellungen), " " & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This runs before the constructor sets the combos' Text, so that text is applied to lists
    ''' that are already bound.
    ''' </summary>
    Private Sub LoadCombo()
        Try
            cbAnH.DisplayMember = "Stunde"
            cbAnH.DataSource = GetStunden(1, 24)

            cbAnMin.DisplayMember = "Minuten"
            cbAnMin.DataSource = GetMinuten(0, 45, 15)

            cbAbH.DisplayMember = "Stunde"
            cbAbH.DataSource = GetStunden(1, 24)

            cbAbMin.DisplayMember = "Minuten"
            cbAbMin.DataSource = GetMinuten(0, 45, 15)
        Catch ex As Exception
            ShowError(GetType(FEinstellungen), "Fehler beim Befüllen der Combos " & ex.Message, ex)
        End Try


    End Sub


    Private Sub NUpDownTage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUpDownTage.ValueChanged

        ' This stores the control's count, not the caller's Anzeigemonate. The implicit
        ' Decimal-to-Integer conversion rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
        pMonate = NUpDownTage.Value

        RaiseEvent ev_MonatsanzeigeChanged(Me, Nothing)
    End Sub

    Private Sub NupDownEintraege_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NupDownEintraegeZimmer.ValueChanged
        pAnzeigeProSeite = NupDownEintraegeZimmer.Value

        RaiseEvent ev_AnzeigeProSeite(Me, Nothing)
    End Sub

    Private Sub NUpDownZoomfaktorTage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUpDownZoomfaktorTage.ValueChanged
        pZoomfaktor = NUpDownZoomfaktorTage.Value

        RaiseEvent ev_ZoomFaktor(Me, Nothing)
    End Sub

    Private Sub tbBreiteZimmerspalte_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBreiteZimmerspalte.ValueChanged
        pBreiteZimmerspalte = tbBreiteZimmerspalte.Value

        RaiseEvent ev_BreiteZimmerspalte(Me, Nothing)
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' This closes the dialog without saving. Values already signalled through the events are
        ' not reverted here.
        Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try


            'Zeit: hour 24 is 00:00 of the next day
            Dim Ankunft As Date = Now.Date.AddHours(cbAnH.Text).AddMinutes(cbAnMin.Text)
            Dim Abreise As Date = Now.Date.AddHours(cbAbH.Text).AddMinutes(cbAbMin.Text)


            'Speichern
            If SaveGanttEinstellungen(m_ds, NupDownEintraegeZimmer.Value, NUpDownZoomfaktorTage.Value, NUpDownTage.Value, Ankunft, Abreise, tbBreiteZimmerspalte.Value, m_ZoomLevel) Then
                MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ShowError(GetType(FEinstellungen), "Fehler beim Speichern der Einstellungen " & ex.Message, ex)
        End Try

    End Sub

End Class
