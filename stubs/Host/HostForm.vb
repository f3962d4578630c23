' Stand-in for the host program: a window with the plug-in docked and, for the host's plan, a list
' of the register's rooms (qrr_raum). The list's selection is the host's current selection, and the
' plug-in hears of each change through SelectedGraphElementsChanged.
Imports System.Configuration
Imports TORTERIO.BLL.Common
Imports TORTERIO.PlugInLib

Public Class HostForm
    Inherits Form

    Public ReadOnly Plan As New ListBox With {.Dock = DockStyle.Fill, .SelectionMode = SelectionMode.MultiExtended, .IntegralHeight = False}
    Public ReadOnly PlugIn As New GarlaRen.RessourcenPlanerMain With {.Dock = DockStyle.Fill}

    <STAThread>
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New HostForm)
    End Sub

    Public Sub New()
        Text = "Facility Management"
        Size = New Size(1400, 800)
        Dim planPanel As New Panel With {.Dock = DockStyle.Left, .Width = 180}
        planPanel.Controls.Add(Plan)
        planPanel.Controls.Add(New Label With {.Text = "Plan", .Dock = DockStyle.Top})
        Controls.Add(PlugIn)
        Controls.Add(planPanel)
        Dim ds = TORTERIO.XMLStructure.XMLProject.ActiveProject.GetDataSource(ConfigurationManager.AppSettings("Host.DataSource"))
        Plan.DisplayMember = "tuersnr"
        ' Items, not DataSource: Mono's bound ListBox keeps reselecting the current row when cleared.
        Plan.Items.AddRange(ds.RunQuery("select rkv_id, tuersnr from qrr_raum order by tuersnr").DefaultView.Cast(Of Object)().ToArray())
        ObjectKeyProvider.CurrentSelection = New List(Of String)
        AddHandler Plan.SelectedIndexChanged, AddressOf Plan_SelectedIndexChanged
        AddHandler PlugInManager.Instance.ZoomToElementRequested, AddressOf ZoomToElement
    End Sub

    Private Sub Plan_SelectedIndexChanged(sender As Object, e As EventArgs)
        ObjectKeyProvider.CurrentSelection = Plan.SelectedItems.Cast(Of DataRowView)().Select(Function(r) r("rkv_id").ToString()).ToList()
        PlugIn.SelectedGraphElementsChanged(New TORTERIO.TORTERIOCollections.TORTERIOHashArrayList)
    End Sub

    ''' <summary>Shows the element in the plan: it becomes the only selected room.</summary>
    Private Sub ZoomToElement(rkvId As String)
        For i = 0 To Plan.Items.Count - 1
            Plan.SetSelected(i, Plan.Items(i)("rkv_id").ToString() = rkvId)
        Next
    End Sub
End Class
