' Lets the user pick a top group, a report type and a date span, then builds the chosen report in
' a new, visible Excel workbook through late-bound COM calls. On load the group list is filled and
' preset to the group passed to the constructor, and the report list is filled. Changing the group
' reloads the room list, and changing the report type switches the room list on or off. The start
' button runs either the day-by-day overview for all rooms of the group or the booking list for
' one room. Both reports read a sheet range into a 2-D array, fill it, format cells directly, and
' write the array back in one assignment at the end; every query goes through m_ds.
Imports TORTERIO.XMLStructure
Imports TORTERIO.Structures
Imports TORTERIO.LogHandler
Public Class FReports
    Private m_ds As TORTERIODataSource
    Private m_OgrpID As Integer


    ''' <summary>
    ''' Keeps the data source and the group to preselect; both are used later, when the Load handler
    ''' runs.
    ''' </summary>
    Sub New(ds As TORTERIODataSource, OgrpID As Integer)
        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.m_ds = ds
        Me.m_OgrpID = OgrpID
    End Sub

    ''' <summary>
    ''' Binding the group list and then setting SelectedValue can each raise SelectedIndexChanged,
    ''' which reloads the rooms, so the room list matches m_OgrpID before the reports are listed.
    ''' The default span of Now-2 to Now+7 days gives a DateDiff of 9, so the overview shows 10
    ''' days.
    ''' </summary>
    Private Sub FReports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadOgrps()
            cmbObergruppe.SelectedValue = m_OgrpID
            LoadReports()
            dtpVon.Value = Now.AddDays(-2)
            dtpBis.Value = Now.AddDays(7)

        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler beim Laden " & ex.Message, ex)
        End Try

    End Sub

    Private Sub LoadOgrps()
        Try
            cmbObergruppe.ValueMember = "autoid"
            cmbObergruppe.DisplayMember = "OgrpName"
            cmbObergruppe.DataSource = DBLayer.GetAllOGroups(m_ds)

        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler beim Laden der Obergruppen " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the rooms of the currently selected group; autoid becomes the SelectedValue that the
    ''' detail report passes to DBLayer.
    ''' </summary>
    Private Sub LoadZimmer()
        Try
            Dim dt As DataTable
            dt = DBLayer.GetItemsByOgrpid(m_ds, cmbObergruppe.SelectedValue)
            cmbZimmerauswahl.ValueMember = "autoid"
            cmbZimmerauswahl.DisplayMember = "itemname"
            cmbZimmerauswahl.DataSource = dt
        Catch ex As Exception
            ShowError(GetType(FReports), " " & ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the report choice in memory; its id column is the SelectedValue that the two
    ''' SelectedIndexChanged and Start handlers compare with EnumReport. The columns are added
    ''' without a type, so the ids are stored as strings.
    ''' </summary>
    Private Sub LoadReports()
        Try
            Dim dt As New DataTable
            dt.Columns.Add("id")
            dt.Columns.Add("Anzeige")

            Dim dr As DataRow
            dr = dt.NewRow
            dr("id") = 1
            dr("anzeige") = "Übersichtsreport"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr("id") = 2
            dr("anzeige") = "Detailreport"
            dt.Rows.Add(dr)

            cmbReports.ValueMember = "id"
            cmbReports.DisplayMember = "Anzeige"
            cmbReports.DataSource = dt
        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler beim Laden der Berichte " & ex.Message, ex)

        End Try
    End Sub

    Private Sub cmbObergruppe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbObergruppe.SelectedIndexChanged
        Try
            LoadZimmer()
        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler " & ex.Message, ex)

        End Try
    End Sub

    ''' <summary>
    ''' The overview covers every room of the group, so the room choice only matters, and is only
    ''' enabled, for the detail report.
    ''' </summary>
    Private Sub cmbReports_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbReports.SelectedIndexChanged
        Try
            If cmbReports.SelectedValue = EnumReport.Gesamtuebersicht Then
                cmbZimmerauswahl.Enabled = False
            ElseIf cmbReports.SelectedValue = EnumReport.DetailReport Then
                cmbZimmerauswahl.Enabled = True
            End If

        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler " & ex.Message, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Has no handler of its own for errors; each report method catches and reports its own
    ''' exceptions.
    ''' </summary>
    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        If cmbReports.SelectedValue = EnumReport.Gesamtuebersicht Then
            ReportGesamtuebersicht()
        ElseIf cmbReports.SelectedValue = EnumReport.DetailReport Then

            ReportDetailansicht()

        End If

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Lays out the group as a grid: header in row 2, one room per row from row 3 (A = item name, B
    ''' = type), then two columns per day starting at C. indexDict maps each item's autoid to its
    ''' sheet row, so each booking of a day can be placed on its room's row.
    ''' </summary>
    Private Sub ReportGesamtuebersicht()

        Try
            Dim dt As DataTable
            dt = DBLayer.GetItemsByOgrpid(m_ds, cmbObergruppe.SelectedValue)
            If dt.Rows.Count > 0 Then
                Dim xlapp As Object
                Dim xlworkbook As Object
                Dim xlSheet As Object
                Dim xlrange As Object
                xlapp = CreateObject("Excel.Application")
                xlapp.Visible = True
                xlapp.Workbooks.Add()
                xlworkbook = xlapp.Workbooks(1)
                xlSheet = xlapp.Worksheets(1)
                xlSheet.Select()
                xlrange = xlSheet.Range("A1")

                Dim row As Integer = 2
                Dim column As Integer = 1
                Dim maxcol As String = "BZ"
                Dim realrow As Integer = row
                Dim realcol As Integer = column
                Dim alldata As System.Array
                Dim indexDict As New Dictionary(Of Integer, Integer)
                alldata = xlSheet.UsedRange.Value2
                ' Value2 of a multi-cell range is a 1-based 2-D array, here 78 columns (A to BZ)
                ' by the room count plus 10 rows. Day i writes its date at column 3+2i, so at most
                ' 38 days fit; a longer span raises an index error that ends in the catch below.
                alldata = xlSheet.Range("A1:" & maxcol & dt.Rows.Count + 10 & "").Value2
                ' idxrow and idxcol are passed by value, so the header call leaves realrow at 2,
                ' and the next line moves to the first room row.
                UeberschriftGesamtuebersicht(alldata, realrow, realcol)
                realrow = realrow + 1
                For Each dr As DataRow In dt.Rows
                    realcol = column
                    alldata(realrow, realcol) = dr("itemname").ToString
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("typ").ToString
                    realcol = realcol + 1
                    ' Add throws on a duplicate autoid, which aborts the report through the catch.
                    indexDict.Add(CInt(dr("autoid")), realrow)

                    realrow = realrow + 1

                Next
                realrow = row
                realcol = column + 2
                ' Covers rows 1 and 2 of A:BZ, since Excel orders the corners itself, and sets
                ' them to text so the date strings written to row 2 stay as typed.
                xlSheet.Range("A" & row & ":" & maxcol & "1").NumberFormat = "@"

                Dim vondwoche As Date
                Dim von As Date = Me.dtpVon.Value
                Dim bis As Date = Me.dtpBis.Value

                Dim daydiff As Integer
                daydiff = DateDiff(DateInterval.Day, von, bis)

                ' For example, 1st to 3rd gives daydiff 2, three days in columns C:D, E:F and G:H,
                ' and realcol ends at 9.
                For i = 0 To daydiff
                    vondwoche = von.AddDays(i)

                    ' Only the day's two header cells in row 2 are shaded; the booking rows are
                    ' not.
                    If ISWeekend(vondwoche) = True Then
                        xlrange = xlSheet.Range("A1")
                        Dim x1 = xlrange.Cells(realrow, realcol)
                        Dim y1 = xlrange.Cells(realrow, realcol + 1)
                        xlrange = xlSheet.Range(x1, y1)
                        xlrange.Interior.ThemeColor = 10
                        xlrange.Interior.TintAndShade = 0.599993896298105

                    End If
                    alldata(realrow, realcol) = vondwoche.ToShortDateString
                    Dim strsql As String

                    strsql = "select * from T_TP_ITEMS_POINTS" & vbCrLf

                    ' A booking counts for a day when it starts on or before that day and ends
                    ' after it, so the end day itself is not included. The day is put into the SQL
                    ' as text and parsed by SQL Server with style 103 (dd/mm/yyyy).
                    strsql &= " where convert(datetime,StartTime,103)<=convert(datetime,'" & vondwoche.Date & "',103) and  convert(datetime,endTime,103)>convert(datetime,'" & vondwoche.Date & "',103)" & vbCrLf
                    strsql &= " and itemrefid in (select autoid from t_tp_items where ogroupid=" & cmbObergruppe.SelectedValue & ")"
                    Dim dtpoint As DataTable = m_ds.RunQuery(strsql)
                    If dtpoint.Rows.Count > 0 Then
                        For Each ptdr As DataRow In dtpoint.Rows

                            xlrange = xlSheet.Range("A1")
                            ' The dictionary lookup throws if a booking's itemrefid has no row in
                            ' dt; each booking's name goes into a merged two-cell block starting
                            ' one column right of the day's date column.
                            Dim x = xlrange.Cells(indexDict(ptdr("itemrefid")), realcol + 1)
                            Dim y = xlrange.Cells(indexDict(ptdr("itemrefid")), realcol + 2)
                            xlrange = xlSheet.Range(x, y)
                            xlrange.Interior.ThemeColor = 7
                            xlrange.mergecells = True
                            xlrange.Font.Size = 9
                            alldata(indexDict(ptdr("itemrefid")), realcol + 1) = ptdr("pointname").ToString
                        Next
                    End If
                    realcol = realcol + 2
                Next
                ' Merges, centres (-4108 is the Excel centre constant) and bolds 49 fixed header
                ' pairs, C:D through CU:CV, whatever the number of days.
                For iCol As Integer = column + 2 To 100 Step 2

                    xlrange = xlSheet.Range("A1")
                    Dim xzelle = xlrange.Cells(row, iCol)
                    Dim yzelle = xlrange.Cells(row, iCol + 1)
                    xlrange = xlSheet.Range(xzelle, yzelle)
                    xlrange.MergeCells = True
                    xlrange.HorizontalAlignment = -4108
                    xlrange.Font.Bold = True

                Next

                xlrange = xlSheet.Range("A1")
                Dim startzelle = xlrange.Cells(row, 1)
                ' The border runs from A2 down to the last room row and across to column realcol,
                ' one past the last day's pair.
                Dim endzelle = xlrange.Cells(dt.Rows.Count + row, realcol)
                xlrange = xlSheet.Range(startzelle, endzelle)
                umrahmen(xlrange, 2, True)
                ' Writing the array back last puts all text in one transfer; earlier formatting
                ' and merges were applied to the cells directly.
                xlSheet.Range("A1:" & maxcol & dt.Rows.Count + 10 & "").Value2 = alldata
                xlSheet.Columns("A:B").EntireColumn.AutoFit
                xlSheet.Columns("C:" & maxcol & "").Columnwidth = 5
                MsgBox("Report erfolgreich", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler beim Bericht Gesamtuebersicht " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills only the two fixed column titles; the date titles are written by the day loop in
    ''' ReportGesamtuebersicht.
    ''' </summary>
    Private Sub UeberschriftGesamtuebersicht(ByRef x As Array, idxrow As Integer, idxcol As Integer)
        Try
            x(idxrow, idxcol) = "Raum"
            idxcol += 1
            x(idxrow, idxcol) = "Raumbeschreibung"
            idxcol += 1

        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler beim Ausgeben der Überschrift " & ex.Message, ex)


        End Try
    End Sub

    ''' <summary>
    ''' Lists the bookings of the selected room between the two picked dates, one per row from row 3
    ''' across columns A to J. The date filter is applied by DBLayer; the item name of the first
    ''' result row is used as the room title.
    ''' </summary>
    Private Sub ReportDetailansicht()
        Try
            Dim dt As DataTable
            dt = DBLayer.GetItemByItemRefIDAndDatum(m_ds, cmbZimmerauswahl.SelectedValue, dtpVon.Value, dtpBis.Value)
            If dt.Rows.Count > 0 Then
                Dim xlapp As Object
                Dim xlworkbook As Object
                Dim xlSheet As Object
                Dim xlrange As Object
                xlapp = CreateObject("Excel.Application")
                xlapp.Visible = True
                xlapp.Workbooks.Add()
                xlworkbook = xlapp.Workbooks(1)
                xlSheet = xlapp.Worksheets(1)
                xlSheet.Select()
                xlrange = xlSheet.Range("A1")

                Dim row As Integer = 2
                Dim column As Integer = 1
                Dim maxcol As String = "Z"
                Dim realrow As Integer = row
                Dim realcol As Integer = column
                Dim alldata As System.Array
                alldata = xlSheet.UsedRange.Value2
                ' The 26-column array (A to Z) leaves room for the 10 fields written per booking.
                alldata = xlSheet.Range("A1:" & maxcol & dt.Rows.Count + 10 & "").Value2
                UeberschriftDetailReport(alldata, realrow, realcol, dt.Rows(0)("itemname"))
                realrow = realrow + 1
                For Each dr As DataRow In dt.Rows
                    realcol = column

                    Dim von As Date = dr("starttime")
                    Dim bis As Date = dr("endtime")
                    alldata(realrow, realcol) = von.ToShortDateString
                    realcol = realcol + 1
                    alldata(realrow, realcol) = bis.ToShortDateString
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("pointname")
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("telefon")
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("email")
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("sonstiges")
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("bemerkung")
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("persanzahl")
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("persanzahlerw")
                    realcol = realcol + 1
                    alldata(realrow, realcol) = dr("persanzahlkinder")
                    realcol = realcol + 1

                    realrow = realrow + 1
                Next
                realrow = row
                realcol = column

                xlrange = xlSheet.Range("A1")
                ' Bolds the room title in row 1 and the column titles in row 2.
                xlSheet.Range("A1:" & maxcol & "2").Font.Bold = True


                xlSheet.Range("A1:" & maxcol & dt.Rows.Count + 10 & "").Value2 = alldata
                xlSheet.Columns("A:Z").EntireColumn.AutoFit
                MsgBox("Report erfolgreich", MsgBoxStyle.Information)
            Else
                ' Shown when the query returns no rows, so Excel is not started for an empty
                ' report.
                MsgBox("Zu diesem Zimmer gibt es keinen Eintrag", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler beim Bericht Gesamtuebersicht " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Row 1 is written at fixed cells (A1 label, B1 room name), while the column titles go in the
    ''' caller's header row, starting at its column, in the same order as the fields in the data
    ''' loop.
    ''' </summary>
    Private Sub UeberschriftDetailReport(ByRef x As Array, idxrow As Integer, idxcol As Integer, Zimmerbeschr As String)
        Try
            x(1, 1) = "Raum:"
            x(1, 2) = Zimmerbeschr
            x(idxrow, idxcol) = "Datum Von"
            idxcol += 1
            x(idxrow, idxcol) = "Datum Bis"
            idxcol += 1
            x(idxrow, idxcol) = "Reservierung"
            idxcol += 1
            x(idxrow, idxcol) = "Telefon"
            idxcol += 1
            x(idxrow, idxcol) = "Email"
            idxcol += 1
            x(idxrow, idxcol) = "Sonstiges"
            idxcol += 1
            x(idxrow, idxcol) = "Bemerkung"
            idxcol += 1
            x(idxrow, idxcol) = "Personenanzahl"
            idxcol += 1
            x(idxrow, idxcol) = "PersAnzahlErw"
            idxcol += 1
            x(idxrow, idxcol) = "PersAnzahlKinder"
            idxcol += 1




        Catch ex As Exception
            ShowError(GetType(FReports), "Fehler " & ex.Message, ex)

        End Try

    End Sub
    'Umrahmung der Zelle
    Private Sub umrahmen(xlzelle As Object, tweight As Integer, Innenraender As Boolean)
        ' Errors here are shown in a message box and not rethrown, so a border failure does not
        ' stop the report from being written.
        Try
            xlzelle.Borders(7).ColorIndex = 1 'links
            xlzelle.Borders(7).LineStyle = 1
            xlzelle.Borders(7).Weight = tweight
            xlzelle.Borders(10).ColorIndex = 1 'oben
            xlzelle.Borders(10).LineStyle = 1
            xlzelle.Borders(10).Weight = tweight
            xlzelle.Borders(8).ColorIndex = 1 'unten
            xlzelle.Borders(8).LineStyle = 1
            xlzelle.Borders(8).Weight = tweight
            xlzelle.Borders(9).ColorIndex = 1 'rechts
            xlzelle.Borders(9).LineStyle = 1
            xlzelle.Borders(9).Weight = tweight
            If Innenraender Then
                'Vertikale Innenraender
                xlzelle.Borders(12).LineStyle = 1
                xlzelle.Borders(12).Weight = tweight
                'Horizontale Innenraender
                xlzelle.Borders(11).LineStyle = 1
                xlzelle.Borders(11).Weight = tweight
            End If

        Catch ex As Exception
            MsgBox("Fehler beim Umrahmen. " & ex.Message, MsgBoxStyle.Critical)

        End Try


    End Sub

    ''' <summary>
    ''' Weekday counts from Sunday = 1 to Saturday = 7, and only 1 and 7 leave remainder 1 when
    ''' divided by 6 (7 Mod 6 = 1, while Monday to Friday give 2, 3, 4, 5, 0), so the function is
    ''' true for Saturday and Sunday only.
    ''' </summary>
    Function ISWeekend(Datum As Date) As Boolean
        Return (Weekday(Datum) Mod 6) = 1
    End Function


End Class
