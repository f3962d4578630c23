' Hosts four editing user controls on tabs, hands each the same data source, and on Save saves
' only the control on the currently selected tab. On load it reads the arrangement variants table,
' attaches a picture to each row by its ItemName, and shows the table read-only in a grid.
Imports CarolLib.GanttPlanner
Imports TORTERIO.XMLStructure

Public Class FVerwaltung
  Private m_ds As TORTERIODataSource

  Public Sub New(ByVal ds As TORTERIODataSource, ByVal OgrpID As Integer, ByVal Anzeigemonate As Integer, ByVal ZoomfaktorZimmer As Integer, ByVal ZoomfaktorTage As Integer, ByVal LeftWidth As Integer, ByVal zoomLevel As ZoomLevels, ByVal OpenAdd As Boolean)
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    UcEinstellungen1.Initialize(ds, Anzeigemonate, ZoomfaktorZimmer, ZoomfaktorTage, LeftWidth, zoomLevel)
    UcOgrpAddEdit1.Initialize(ds)
    UcZeileEdit1.Initialize(ds, OgrpID, OpenAdd)
    UcTypenEdit1.Initialize(ds)

    ' Fügen Sie Initialisierungen unterhalb des Aufrufs InitializeComponent() hinzu.
    m_ds = ds
  End Sub

  Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
    Me.Close()
  End Sub

  Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
    ' Tabs are matched by Name, so a tab not listed here saves nothing, and edits on other tabs
    ' stay unsaved.
    Select Case TabControl1.SelectedTab.Name
      Case tpOGroups.Name
        UcOgrpAddEdit1.Speichern()
      Case tpRooms.Name
        UcZeileEdit1.Speichern()
      Case tpRoomTypes.Name
        UcTypenEdit1.Speichern()
      Case tpSettings.Name
        UcEinstellungen1.Speichern()
    End Select
  End Sub

  Private Sub FVerwaltung_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    Dim strSQLAuf As String
    strSQLAuf = "select vari.* from [T_TP_AUFSTELLUNGSVARIANTEN] as vari" & vbNewLine
    ' The grid shows only the columns defined for it, not every column the query returns.
    Me.dgAufstellung.AutoGenerateColumns = False
    Dim tAuf As DataTable = m_ds.RunQuery(strSQLAuf)
    If Not tAuf.Columns.Contains("Image") Then
      tAuf.Columns.Add("Image", GetType(System.Drawing.Bitmap))
    End If

    For Each row As DataRow In tAuf.Rows
      ' A row whose ItemName matches none of these five labels keeps an empty Image value.
      Select Case row.Item("ItemName")
        Case "Variante 1"
          row.Item("Image") = My.Resources.Var1
        Case "Variante 2"
          row.Item("Image") = My.Resources.Var2
        Case "Variante 3"
          row.Item("Image") = My.Resources.Var3
        Case "Variante 4"
          row.Item("Image") = My.Resources.Var4
        Case "Variante 5"
          row.Item("Image") = My.Resources.Var5
      End Select
    Next
    ' This marks the image assignments as unchanged, so the table does not report them as pending
    ' edits.
    tAuf.AcceptChanges()
    Me.dgAufstellung.DataSource = tAuf
    Me.dgAufstellung.ReadOnly = True
  End Sub
End Class
