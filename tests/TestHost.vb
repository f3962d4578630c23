' The tests' own helpers: the example host's window as the program opens it, the chart's rows and
' mouse, the data source, and the answers to the dialogs that a job shows.
Imports System.Reflection
Imports CarolLib
Imports TORTERIO.XMLStructure

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Public Class TestHost
    Implements IDisposable

    Public ReadOnly Host As New HostForm
    Public ReadOnly Shared Ds As TORTERIODataSource = XMLProject.ActiveProject.GetDataSource("RessourcenPlaner")

    Public Sub New()
        Host.Show()
        Application.DoEvents()
    End Sub

    Public ReadOnly Property Main As RessourcenPlanerMain
        Get
            Return Host.PlugIn
        End Get
    End Property

    Public ReadOnly Property Chart As GanttPlanner
        Get
            Return Host.PlugIn.GanttPlanner1
        End Get
    End Property

    ''' <summary>The chart's rows as it reads them from the plug-in.</summary>
    Public Function Rows() As List(Of AppointmentGroup)
        Chart.GetType().GetMethod("Resolve", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Chart, Nothing)
        Return CType(Chart.GetType().GetField("m_Groups", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Chart), List(Of AppointmentGroup))
    End Function

    ''' <summary>Sends a mouse event (Down, Move, Up, Click) to the chart as Windows Forms would.</summary>
    Public Sub Mouse(what As String, x As Integer, y As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Dim m = GetType(Control).GetMethod("OnMouse" & what, BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(Chart, {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    Public Shared Function Scalar(sql As String) As Object
        Return Ds.GetValue(sql)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Host.Close()
        Host.Dispose()
    End Sub
End Class

''' <summary>
''' Answers the modal dialogs that open while an action runs: each handler in turn gets the next new
''' dialog; a message box is answered with a DialogResult. A dialog without a handler is closed
''' and fails the test.
''' </summary>
Public Class Dialogs
    Private ReadOnly m_Handlers As New Queue(Of Action(Of Form))
    Public ReadOnly Shown As New List(Of String)

    Public Function Answer(result As DialogResult) As Dialogs
        m_Handlers.Enqueue(Sub(f) f.DialogResult = result)
        Return Me
    End Function

    Public Function [Then](handler As Action(Of Form)) As Dialogs
        m_Handlers.Enqueue(handler)
        Return Me
    End Function

    ''' <summary>Runs a user action; its message boxes get the answers in turn, and the dialogs' texts are returned.</summary>
    Public Shared Function Act(action As Action, ParamArray answers As DialogResult()) As List(Of String)
        Dim d As New Dialogs
        For Each a In answers
            d.Answer(a)
        Next
        Return d.Run(action)
    End Function

    ''' <summary>Runs the action, answers its dialogs and returns their texts (a message box's message, else the title).</summary>
    Public Function Run(action As Action) As List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim unexpected As String = Nothing
        Using t As New Timer With {.Interval = 30}
            AddHandler t.Tick,
                Sub()
                    Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso Not seen.Contains(x))
                    If f Is Nothing Then Return
                    seen.Add(f)
                    Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)
                    Shown.Add(If(text, f.Text).ToString())
                    If m_Handlers.Count = 0 Then
                        unexpected = Shown.Last()
                        f.BeginInvoke(Sub() f.DialogResult = DialogResult.Cancel)
                    Else
                        Dim handler = m_Handlers.Dequeue()
                        f.BeginInvoke(handler, f)
                    End If
                End Sub
            t.Start()
            action()
            Application.DoEvents()
        End Using
        Assert.True(unexpected Is Nothing, "unexpected dialog: " & unexpected)
        Assert.True(m_Handlers.Count = 0, "dialogs not shown: " & m_Handlers.Count)
        Return Shown
    End Function
End Class
