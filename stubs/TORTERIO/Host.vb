' Stand-in for the host program's API that the plug-in calls: error log, settings, security,
' plug-in manager, the plan selection, common helpers, persons, firms and the PM client. A plain
' stand-in of the host, with only the members the plug-in uses.
Imports System.Configuration
Imports System.Data.Common
Imports TORTERIO.XMLStructure

Namespace TORTERIO

    Public Class LogHandler
        Public Shared Sub ShowError(source As Type, message As String, ex As Exception)
            Console.Error.WriteLine(source.Name & ": " & message & Environment.NewLine & ex?.ToString())
            MessageBox.Show(message, source.Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class

    ''' <summary>Host settings, read anew on each call from the appSettings of the running program's .config.</summary>
    Public Class PropertyService
        Public Shared Function [Get](Of T)(key As String, defaultValue As T) As T
            Dim file As New ExeConfigurationFileMap With {.ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile}
            Dim value = ConfigurationManager.OpenMappedExeConfiguration(file, ConfigurationUserLevel.None).AppSettings.Settings(key)?.Value
            If value Is Nothing Then Return defaultValue
            Return CType(Convert.ChangeType(value, GetType(T)), T)
        End Function
    End Class

End Namespace

Namespace TORTERIO.TORTERIOCollections
    Public Class TORTERIOHashArrayList
        Inherits ArrayList
    End Class
End Namespace

Namespace TORTERIO.BLL.DRARALIO

    Public Class DRARALIOUser
        Public Property ID As Integer = 1
    End Class

    Public Class DRARALIOSecurityPolicy
        Public Property Name As String
    End Class

    Public Class DRARALIOSecurityProvider
        Public Shared ReadOnly Property CurrentUser As New DRARALIOUser

        Public Shared Function GetInheritedSecPolicy(name As String) As DRARALIOSecurityPolicy
            Return New DRARALIOSecurityPolicy With {.Name = name}
        End Function
    End Class

End Namespace

Namespace TORTERIO.PlugInLib

    <AttributeUsage(AttributeTargets.Class)>
    Public Class PlugInInfoAttribute
        Inherits Attribute
        Public Sub New(name As String, visible As Boolean, title As String, singleInstance As Boolean)
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class SecurityInfoAttribute
        Inherits Attribute
        Public Sub New(name As String)
        End Sub
    End Class

    ''' <summary>Base of a plug-in control; the host calls SelectedGraphElementsChanged when its plan selection changes.</summary>
    Public Class AbstractPlugInUC
        Inherits UserControl
        Public Overridable Sub SelectedGraphElementsChanged(Elements As TORTERIOCollections.TORTERIOHashArrayList)
        End Sub
    End Class

    Public Class PlugInManager
        Public Shared ReadOnly Property Instance As New PlugInManager
        Public ReadOnly Property SecurityProvider As New BLL.DRARALIO.DRARALIOSecurityProvider
        ''' <summary>Raised when the plug-in asks the host to show an element of its plan.</summary>
        Public Event ZoomToElementRequested(rkvId As String)

        Friend Sub RequestZoom(rkvId As String)
            RaiseEvent ZoomToElementRequested(rkvId)
        End Sub
    End Class

    ''' <summary>The host's header bar: a title and a Reports button.</summary>
    Public Class ucHeader
        Inherits UserControl
        Private ReadOnly lblTitle As New Label With {.Dock = DockStyle.Fill, .Font = New Font("Arial", 12, FontStyle.Bold)}
        Private WithEvents cmdReports As New Button With {.Text = "Reports", .Dock = DockStyle.Right, .Visible = False}
        Public Event ReportClicked As EventHandler

        Public Sub New()
            Controls.Add(lblTitle)
            Controls.Add(cmdReports)
        End Sub

        Public Property Title As String
            Get
                Return lblTitle.Text
            End Get
            Set(value As String)
                lblTitle.Text = value
            End Set
        End Property

        Public Property ShowReports As Boolean
            Get
                Return cmdReports.Visible
            End Get
            Set(value As Boolean)
                cmdReports.Visible = value
            End Set
        End Property

        Private Sub cmdReports_Click(sender As Object, e As EventArgs) Handles cmdReports.Click
            RaiseEvent ReportClicked(Me, e)
        End Sub
    End Class

End Namespace

Namespace TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
    ''' <summary>An element of the host's plan; RKVId is its room in the building register.</summary>
    Public Class ISHGBase
        Public Property RKVId As String
    End Class
End Namespace

Namespace TORTERIO.BLL.Common

    ''' <summary>The host's current plan selection, set by the host.</summary>
    Public Class ObjectKeyProvider
        Public Enum GewerkIds
            Ressourcen = 1
        End Enum

        Public Shared Property CurrentSelection As New List(Of String)

        Public Shared Function GetFromSelectionByGewerkId(gewerk As GewerkIds) As ArrayList
            Return New ArrayList(CurrentSelection.Select(Function(id) New TORTERIO2DEngine.TORTERIOGraphObjects.ISHGBase With {.RKVId = id}).ToList())
        End Function

        ''' <summary>The RKV ids of the current selection, Nothing when nothing is selected.</summary>
        Public Shared Function GetRKVIds_FromCurrentSel_Arr(filter As String) As String()
            If CurrentSelection.Count = 0 Then Return Nothing
            Return CurrentSelection.ToArray()
        End Function
    End Class

End Namespace

Namespace TORTERIO.BLL

    Public Class FMCommon
        Public Shared Sub AddTextboxColumnToDG(dg As DataGridView, name As String, header As String, dataProperty As String,
                                               minWidth As Integer, width As Integer, autoSize As DataGridViewAutoSizeColumnsMode,
                                               [readOnly] As Boolean, visible As Boolean,
                                               Optional format As String = "",
                                               Optional alignment As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleLeft,
                                               Optional style As DataGridViewCellStyle = Nothing)
            Dim col As New DataGridViewTextBoxColumn
            AddColumn(dg, col, name, header, dataProperty, width, autoSize, [readOnly], visible)
            col.MinimumWidth = Math.Max(2, minWidth)
            col.DefaultCellStyle.Format = format
            col.DefaultCellStyle.Alignment = alignment
        End Sub

        Public Shared Sub AddCheckboxColumnToDG(dg As DataGridView, name As String, header As String, dataProperty As String,
                                                width As Integer, autoSize As DataGridViewAutoSizeColumnsMode,
                                                [readOnly] As Boolean, visible As Boolean, threeState As Boolean)
            Dim col As New DataGridViewCheckBoxColumn With {.CellTemplate = New NumberCheckBoxCell, .ThreeState = threeState}
            AddColumn(dg, col, name, header, dataProperty, width, autoSize, [readOnly], visible)
        End Sub

        ''' <summary>
        ''' A check box cell that shows and toggles a number bound to it as checked when not 0, as .NET
        ''' does; Mono's cell reads a number as neither, shows it unchecked and a click only checks it.
        ''' </summary>
        Private Class NumberCheckBoxCell
            Inherits DataGridViewCheckBoxCell

            ''' <summary>Mono's cell reads its edited value instead of the number once that is marked changed.</summary>
            Private Sub Sync(value As Object)
                If TypeOf value Is Integer AndAlso Not EditingCellValueChanged Then
                    EditingCellFormattedValue = CInt(value) <> 0
                    EditingCellValueChanged = True
                End If
            End Sub

            Protected Overrides Sub Paint(g As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer,
                                          state As DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String,
                                          style As DataGridViewCellStyle, border As DataGridViewAdvancedBorderStyle, parts As DataGridViewPaintParts)
                Sync(value)
                MyBase.Paint(g, clipBounds, cellBounds, rowIndex, state, value, formattedValue, errorText, style, border, parts)
            End Sub

            Protected Overrides Sub OnContentClick(e As DataGridViewCellEventArgs)
                Sync(Value)
                MyBase.OnContentClick(e)
            End Sub
        End Class

        ''' <summary>Adds a button column named colDelete.</summary>
        Public Shared Sub AddDeleteColumnToDG(dg As DataGridView)
            Dim col As New DataGridViewButtonColumn With {.Text = "X", .UseColumnTextForButtonValue = True}
            AddColumn(dg, col, "colDelete", "", "", 30, DataGridViewAutoSizeColumnsMode.None, False, True)
        End Sub

        Private Shared Sub AddColumn(dg As DataGridView, col As DataGridViewColumn, name As String, header As String, dataProperty As String,
                                     width As Integer, autoSize As DataGridViewAutoSizeColumnsMode, [readOnly] As Boolean, visible As Boolean)
            col.Name = name
            col.HeaderText = header
            col.DataPropertyName = dataProperty
            col.Width = width
            col.AutoSizeMode = CType(autoSize, DataGridViewAutoSizeColumnMode)
            col.ReadOnly = [readOnly]
            col.Visible = visible
            dg.Columns.Add(col)
        End Sub

        ''' <summary>Hours from..to as a table with the column Stunde.</summary>
        Public Shared Function GetStunden(von As Integer, bis As Integer) As DataTable
            Return Zahlen("Stunde", von, bis, 1)
        End Function

        ''' <summary>Minutes from..to in steps as a table with the column Minuten.</summary>
        Public Shared Function GetMinuten(von As Integer, bis As Integer, schritt As Integer) As DataTable
            Return Zahlen("Minuten", von, bis, schritt)
        End Function

        Private Shared Function Zahlen(spalte As String, von As Integer, bis As Integer, schritt As Integer) As DataTable
            Dim dt As New DataTable
            dt.Columns.Add(spalte, GetType(Integer))
            For i = von To bis Step schritt
                dt.Rows.Add(i)
            Next
            Return dt
        End Function

        Public Shared Function GetMaxAutoIDFromTable(ds As TORTERIODataSource, table As String, column As String) As Integer
            Return CInt(ds.GetValue("select max(" & column & ") from " & table))
        End Function

        ''' <summary>Asks the host to show the element in its plan.</summary>
        Public Shared Sub ZoomToElement(rkvId As String, manager As PlugInLib.PlugInManager, gewerk As String)
            manager.RequestZoom(rkvId)
        End Sub
    End Class

    Public Class FMPerson
        Public Shared Function PNRs2Names(ds As TORTERIODataSource, pnrs As String, separator As String) As String
            Dim names As New List(Of String)
            For Each pnr In If(pnrs, "").Split(New String() {separator}, StringSplitOptions.RemoveEmptyEntries)
                Dim row = GetPersonErweitertByPNR(ds, pnr)
                If row IsNot Nothing Then names.Add(row("name").ToString())
            Next
            Return String.Join(separator, names)
        End Function

        Public Shared Function GetPersonErweitertByPNR(ds As TORTERIODataSource, pnr As String) As DataRow
            Dim dt = ds.RunQuery("select * from T_FMS_PERSON where pnr = @pnr", ds.GetNewParameter("@pnr", pnr))
            Return If(dt.Rows.Count > 0, dt.Rows(0), Nothing)
        End Function
    End Class

    Public Class FMFirmen
        Public Shared Function GetFirmenListSimple(ds As TORTERIODataSource) As DataTable
            Return ds.RunQuery("select ID, NAME from T_FIRMEN order by NAME")
        End Function
    End Class

End Namespace

Namespace TORTERIO.BLL.PM.Parameters
    ''' <summary>Parameters of a booking's PM event.</summary>
    Public Class Appointment
        Public ReadOnly Property AutoID As Integer
        Public Sub New(autoId As Integer)
            Me.AutoID = autoId
        End Sub
    End Class
End Namespace

Namespace TORTERIO.PM.Runtime.ClientInterface
    ''' <summary>Records a PM event in T_PM_EVENT, replacing an earlier one for the same object.</summary>
    Public Class PMClient
        Public Shared Sub CreateEventAbortExsisting(ds As TORTERIODataSource, source As String, eventType As String, objectKey As Integer,
                                                    parameters As BLL.PM.Parameters.Appointment, userId As Integer)
            Dim keys = {ds.GetNewParameter("@src", source), ds.GetNewParameter("@typ", eventType), ds.GetNewParameter("@key", objectKey)}
            ds.ExcecuteNonQuery("delete from T_PM_EVENT where source = @src and eventtype = @typ and objectkey = @key", keys)
            ds.ExcecuteNonQuery("insert into T_PM_EVENT (source, eventtype, objectkey, appointmentid, cruid, crdat) values (@src, @typ, @key, @app, @uid, now())",
                                ds.GetNewParameter("@src", source), ds.GetNewParameter("@typ", eventType), ds.GetNewParameter("@key", objectKey),
                                ds.GetNewParameter("@app", parameters.AutoID), ds.GetNewParameter("@uid", userId))
        End Sub
    End Class
End Namespace
