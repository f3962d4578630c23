''' <summary>
''' A settings panel for a Gantt planner view: numeric controls hold the month count, entries per
''' page, day zoom and room column width, and combos hold arrival and departure times. Initialize
''' fills the controls from the caller's values, then loads saved times from DBLayer for one zoom
''' level. Each control change copies its value into a property and raises the matching event, so a
''' host can react. Speichern writes the current control values and both times back through DBLayer.
''' The parameterless constructor leaves the data source and zoom level unset, so Initialize must
''' run before Speichern.
''' </summary>
Public Class ucEinstellungen

    ''' <summary>
    ''' Set only in Initialize and passed to both DBLayer calls.
    ''' </summary>
    Dim m_ds As TORTERIO.XMLStructure.TORTERIODataSource

    Public Event ev_MonatsanzeigeChanged As EventHandler
    Public Event ev_AnzeigeProSeite As EventHandler
    Public Event ev_ZoomFaktor As EventHandler
    Public Event ev_BreiteZimmerspalte As EventHandler

    ''' <summary>
    ''' Backing fields are filled by the ValueChanged handlers; setting a property directly raises
    ''' no event.
    ''' </summary>
    Private m_Monate As Integer
    Private m_AnzeigeProSeite As Integer
    Private m_Zoomfaktor As Integer
    Private m_BreiteZimmerSpalte As Integer

    Public Property pMonate() As Integer
        Get
            Return m_Monate
        End Get
        Set(ByVal value As Integer)
            m_Monate = value
        End Set
    End Property

    Public Property pAnzeigeProSeite() As Integer
        Get
            Return m_AnzeigeProSeite
        End Get
        Set(ByVal value As Integer)
            m_AnzeigeProSeite = value
        End Set
    End Property

    Public Property pZoomfaktor() As Integer
        Get
            Return m_Zoomfaktor
        End Get
        Set(ByVal value As Integer)
            m_Zoomfaktor = value
        End Set
    End Property

    Public Property pBreiteZimmerspalte() As Integer
        Get
            Return m_BreiteZimmerSpalte
        End Get
        Set(ByVal value As Integer)
            m_BreiteZimmerSpalte = value
        End Set
    End Property

    ''' <summary>
    ''' Picks which stored settings row is loaded and which one is saved.
    ''' </summary>
    Private m_ZoomLevel As CarolLib.GanttPlanner.ZoomLevels

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before Initialize writes values
    ''' into them.
    ''' </summary>
    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal Anzeigemonate As Integer, ByVal ZoomfaktorZimmer As Integer, ByVal ZoomfaktorTage As Integer, ByVal LeftWidth As Integer, ByVal zoomLevel As CarolLib.GanttPlanner.ZoomLevels)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Initialize(ds, Anzeigemonate, ZoomfaktorZimmer, ZoomfaktorTage, LeftWidth, zoomLevel)
    End Sub

    Sub Initialize(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal Anzeigemonate As Integer, ByVal ZoomfaktorZimmer As Integer, ByVal ZoomfaktorTage As Integer, ByVal LeftWidth As Integer, ByVal zoomLevel As CarolLib.GanttPlanner.ZoomLevels)
        Try

            ' Setting Value can fire the ValueChanged handlers below, so the host may get events
            ' during setup. A value outside a control's Minimum and Maximum throws, and the catch
            ' logs it, skipping every later step.
            NUpDownZoomfaktorTage.Value = ZoomfaktorTage
            NupDownEintraegeZimmer.Value = ZoomfaktorZimmer
            ' `/` is floating division, so 93 gives 3 and 40 gives about 1.29; the handler later
            ' rounds that with Convert.ToInt32.
            NUpDownTage.Value = Anzeigemonate / 31
            tbBreiteZimmerspalte.Value = LeftWidth
            m_ZoomLevel = zoomLevel
            m_ds = ds

            ' The combos need their item lists before their Text is set from the saved row.
            LoadCombo()
            Dim ganttEinstellungen As DataTable = DBLayer.GetGanttEinstellungen(m_ds, m_ZoomLevel)
            ' With no saved row, the combos keep only what LoadCombo gave them.
            If ganttEinstellungen.Rows.Count > 0 Then
                Dim oRow As DataRow = ganttEinstellungen.Rows(0)
                Dim arrzeit As Date = CDate(oRow("ankunftszeit"))
                ' The hour list runs from 1 to 24, so midnight shows as 24.
                cbAnH.Text = If(arrzeit.Hour = 0, 24, arrzeit.Hour)
                cbAnMin.Text = arrzeit.Minute
                Dim abzeit As Date = CDate(oRow("abreisezeit"))
                cbAbH.Text = If(abzeit.Hour = 0, 24, abzeit.Hour)
                cbAbMin.Text = abzeit.Minute
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(ucEinstellungen), " " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadCombo()

        ' Skipped in the designer so the business layer is not called at design time.
        If DesignMode = False Then
            Try

                cbAnH.DisplayMember = "Stunde"
                ' Hours run from 1 to 24, which matches the midnight-as-24 mapping used when
                ' loading.
                cbAnH.DataSource = TORTERIO.BLL.FMCommon.GetStunden(1, 24)

                cbAnMin.DisplayMember = "Minuten"
                ' Minutes come from a range of 0 to 45 with a step argument of 15.
                cbAnMin.DataSource = TORTERIO.BLL.FMCommon.GetMinuten(0, 45, 15)

                cbAbH.DisplayMember = "Stunde"
                cbAbH.DataSource = TORTERIO.BLL.FMCommon.GetStunden(1, 24)

                cbAbMin.DisplayMember = "Minuten"
                cbAbMin.DataSource = TORTERIO.BLL.FMCommon.GetMinuten(0, 45, 15)

            Catch ex As Exception
                TORTERIO.LogHandler.ShowError(GetType(ucEinstellungen), "Fehler beim Befüllen der Combos " & ex.Message, ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Convert.ToInt32 on a Decimal rounds to the nearest integer with ties to even, so 2.5 becomes
    ''' 2 and 3.5 becomes 4.
    ''' </summary>
    Private Sub NUpDownTage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUpDownTage.ValueChanged
        pMonate = Convert.ToInt32(NUpDownTage.Value)
        ' The events carry no EventArgs, so handlers read the new value from the matching
        ' property.
        RaiseEvent ev_MonatsanzeigeChanged(Me, Nothing)
    End Sub

    Private Sub NupDownEintraege_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NupDownEintraegeZimmer.ValueChanged
        pAnzeigeProSeite = Convert.ToInt32(NupDownEintraegeZimmer.Value)
        RaiseEvent ev_AnzeigeProSeite(Me, Nothing)
    End Sub

    Private Sub NUpDownZoomfaktorTage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUpDownZoomfaktorTage.ValueChanged
        pZoomfaktor = Convert.ToInt32(NUpDownZoomfaktorTage.Value)
        RaiseEvent ev_ZoomFaktor(Me, Nothing)
    End Sub

    Private Sub tbBreiteZimmerspalte_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBreiteZimmerspalte.ValueChanged
        pBreiteZimmerspalte = Convert.ToInt32(tbBreiteZimmerspalte.Value)
        RaiseEvent ev_BreiteZimmerspalte(Me, Nothing)
    End Sub

    Friend Sub Speichern()
        Try
            ' Only hour and minute are kept; today's date fills the rest, and hour 24 is 00:00
            ' of the next day. An empty combo makes CInt throw; the error is logged and nothing
            ' is saved.
            Dim dateAn As DateTime = Now.Date.AddHours(CInt(cbAnH.Text)).AddMinutes(CInt(cbAnMin.Text))
            Dim dateAb As DateTime = Now.Date.AddHours(CInt(cbAbH.Text)).AddMinutes(CInt(cbAbMin.Text))

            ' Only a True result shows the confirmation. A False result shows nothing, and a
            ' thrown error is logged below.
            If DBLayer.SaveGanttEinstellungen(m_ds, Convert.ToInt32(NupDownEintraegeZimmer.Value), Convert.ToInt32(NUpDownZoomfaktorTage.Value), Convert.ToInt32(NUpDownTage.Value), dateAn, dateAb, Convert.ToInt32(tbBreiteZimmerspalte.Value), m_ZoomLevel) = True Then
                MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(ucEinstellungen), "Fehler beim Speichern der Einstellungen " & ex.Message, ex)
        End Try
    End Sub

End Class
