' Stand-in for the host program's controls and dialogs that the plug-in's designers and code use:
' its DataGridViews, theme, help provider, person selector and document dialog.
Imports TORTERIO.XMLStructure

Namespace TORTERIO

    Public Class TORTERIO_DataGridView
        Inherits DataGridView

        ''' <summary>Leaving the grid hands the current row's finished edit to its data source, as on .NET.</summary>
        Protected Overrides Sub OnValidated(e As EventArgs)
            MyBase.OnValidated(e)
            If DataSource IsNot Nothing AndAlso BindingContext IsNot Nothing Then BindingContext(DataSource, DataMember).EndCurrentEdit()
        End Sub
    End Class

End Namespace

Namespace TORTERIO.ADGV

    Public Enum ADGVColumnHeaderCellBehavior
        SortingFiltering = 4
    End Enum

    Public Enum ADGVFilterMenuDateTimeGrouping
        Second = 6
    End Enum

    Public Class AdvancedDataGridView
        Inherits DataGridView
        Public Property DefaultCellBehavior As ADGVColumnHeaderCellBehavior
        Public Property DefaultDateTimeGrouping As ADGVFilterMenuDateTimeGrouping
    End Class

End Namespace

Namespace TORTERIO.TORTERIO_Theming
    Public Class Theming
        Public Shared ReadOnly Property CurrentTheme As New Theming
        Public ReadOnly Property AccentColor As Color = Color.SteelBlue
    End Class
End Namespace

Namespace TORTERIO.BLL

    Public Class TORTERIOHelpProvider
        Inherits HelpProvider
    End Class

End Namespace

Namespace TORTERIO.BLL.Persons

    ''' <summary>A small dialog listing T_FMS_PERSON; PNRs holds the chosen number followed by ";", Names the name as PNRs2Names gives it.</summary>
    Public Class PersonSelector
        Private ReadOnly m_ds As TORTERIODataSource
        Private ReadOnly m_Table As String
        Public Property ShowVirtuellePersonen As Boolean = True
        Public Property PNRs As String
        Public Property Names As String

        Public Sub New(pnrs As String, maxCount As Integer, ds As TORTERIODataSource, table As String)
            Me.PNRs = pnrs
            m_ds = ds
            m_Table = table
        End Sub

        Public Function ShowSelector(owner As IWin32Window) As DialogResult
            Using frm As New Form With {.Text = "Person auswählen", .Width = 360, .Height = 400, .StartPosition = FormStartPosition.CenterParent},
                  list As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "name", .ValueMember = "pnr"},
                  ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                list.DataSource = m_ds.RunQuery("select pnr, name from " & m_Table & " order by name")
                frm.Controls.Add(list)
                frm.Controls.Add(ok)
                frm.AcceptButton = ok
                Dim result = frm.ShowDialog(owner)
                If result = DialogResult.OK AndAlso list.SelectedValue IsNot Nothing Then
                    PNRs = list.SelectedValue.ToString() & ";"
                    Names = list.Text
                End If
                Return result
            End Using
        End Function
    End Class

End Namespace

Namespace TORTERIO.BLL.Documents

    Public Class Document
        Public Property KeyType As DocumentHelper.DocumentKeyType
        Public Property Key As Object
        Public Property DataType As DocumentHelper.DocumentDataType
    End Class

    Public Class DocumentHelper
        Public Enum DocumentKeyType
            KeyText = 1
        End Enum

        Public Enum DocumentDataType
            RoomObject = 1
        End Enum

        Public Shared Sub AddDocument(doc As Document, ds As TORTERIODataSource, manager As PlugInLib.PlugInManager, userId As Integer)
        End Sub
    End Class

    Public Class FDocAdd
        Inherits Form
        Public ReadOnly Property Document As New Document

        Public Sub New(ds As TORTERIODataSource, user As DRARALIO.DRARALIOUser, catId As Integer, words As String, text As String)
        End Sub
    End Class

End Namespace
