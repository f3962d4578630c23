' Stand-in for the chart control library (namespace CarolLib): a small working Gantt chart with one
' row per AppointmentGroup and one bar per Appointment, written from the plug-in's calls.
Namespace CarolLib

    Public Class Appointment
        Public Property Title As String
        Public Property StartTime As DateTime
        Public Property EndTime As DateTime
        Public Property AutoID As Integer
        Public Property GroupId As Integer
        Public Property Status As Integer
        Public Property Bemerkung As String
        Public Property Telefon As String
    End Class

    ''' <summary>A chart row and its bars.</summary>
    Public Class AppointmentGroup
        Inherits List(Of Appointment)
        Public Property GroupTitle As String
        Public Property GroupId As Integer
    End Class

    Public Class AppointmentEventArgs
        Inherits EventArgs
        Public Property Appointment As Appointment
    End Class

    Public Class ResolveAppointmentsEventArgs
        Inherits EventArgs
        Public Property AppointmentGroups As List(Of AppointmentGroup)
    End Class

    Public Class DrawTool
        Public Property GanttPlannerView As GanttPlanner
    End Class

    Public Class GanttPlanner
        Inherits Control

        Public Enum ZoomLevels
            Month
            Day
            halbe_Stunde
        End Enum

        <Flags> Public Enum DragType
            None = 0
            Time = 1
            Group = 2
        End Enum

        <Flags> Public Enum ResizeType
            None = 0
            Time = 1
            Group = 2
        End Enum

        Public Const HeaderHeight As Integer = 32
        Private Shared ReadOnly StatusColors As Color() = {Color.LightSteelBlue, Color.IndianRed, Color.LightGreen, Color.Gold,
                                                          Color.Orange, Color.SkyBlue, Color.Silver}

        Public Event ResolveAppointments As EventHandler(Of ResolveAppointmentsEventArgs)
        Public Event AppoinmentMove As EventHandler(Of AppointmentEventArgs)
        Public Event SelectionChanged As EventHandler

        Public Property ActiveTool As DrawTool
        Public Property AppointmentParallel As Integer
        Public Property TotalMonth As Integer
        Public Property AllowInplaceEditing As Boolean
        Public Property AllowDragStatus As DragType
        Public Property AllowResizeStatus As ResizeType
        Public Property EnableTooltip As Boolean
        Public Property SelectedAppointment As Appointment
        Public Property SelectedAppointmentGroup As AppointmentGroup
        Public Property SelectionStart As DateTime
        Public Property SelectionEnd As DateTime
        ''' <summary>GroupId of the selected row.</summary>
        Public Property SelectionGroup As Integer
        ''' <summary>GroupId of the selected row, -1 when no row is selected.</summary>
        Public Property SelectedGroupId As Integer = -1

        Private ReadOnly vScroll As New VScrollBar With {.Dock = DockStyle.Right}
        Private ReadOnly hScroll As New HScrollBar With {.Dock = DockStyle.Bottom}
        Private ReadOnly tip As New ToolTip With {.ShowAlways = True}
        Private m_Groups As New List(Of AppointmentGroup)
        Private m_Drag As Appointment, m_Resize As Boolean, m_DragCol As Integer, m_DragRow As Integer
        Private m_SpanCol As Integer, m_Spanning As Boolean
        Private m_TipText As String
        Private Shared ReadOnly NoWrap As New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter}

        Public Sub New()
            DoubleBuffered = True
            Controls.Add(vScroll)
            Controls.Add(hScroll)
            AddHandler vScroll.ValueChanged, Sub() Invalidate()
            AddHandler hScroll.ValueChanged, Sub() Invalidate()
        End Sub

        Private m_StartTime As DateTime
        Public Property StartTime As DateTime
            Get
                Return m_StartTime
            End Get
            Set(value As DateTime)
                m_StartTime = value
                Invalidate()
            End Set
        End Property

        Public Property HScrollValue As Integer
            Get
                Return hScroll.Value
            End Get
            Set(value As Integer)
                hScroll.Value = Math.Max(0, Math.Min(value, hScroll.Maximum))
            End Set
        End Property

        Private m_ZoomLevel As ZoomLevels
        Public Property ZoomLevel As ZoomLevels
            Get
                Return m_ZoomLevel
            End Get
            Set(value As ZoomLevels)
                m_ZoomLevel = value
                UpdateScroll()
            End Set
        End Property

        Private m_TotalHour As Integer
        ''' <summary>Length of the axis: days in month view, hours in day view.</summary>
        Public Property TotalHour As Integer
            Get
                Return m_TotalHour
            End Get
            Set(value As Integer)
                m_TotalHour = value
                UpdateScroll()
            End Set
        End Property

        Private m_HalfHourWidth As Integer = 9
        ''' <summary>Width of one column in pixels.</summary>
        Public Property HalfHourWidth As Integer
            Get
                Return m_HalfHourWidth
            End Get
            Set(value As Integer)
                m_HalfHourWidth = Math.Max(1, value)
                Invalidate()
            End Set
        End Property

        Private m_LeftWidth As Integer = 60
        Public Property LeftWidth As Integer
            Get
                Return m_LeftWidth
            End Get
            Set(value As Integer)
                m_LeftWidth = value
                Invalidate()
            End Set
        End Property

        Private m_RowPageSize As Integer = 5
        ''' <summary>Rows that fill the height; more rows scroll.</summary>
        Public Property RowPageSize As Integer
            Get
                Return m_RowPageSize
            End Get
            Set(value As Integer)
                m_RowPageSize = Math.Max(1, value)
                UpdateScroll()
            End Set
        End Property

        ''' <summary>A column is a day in month view and half an hour otherwise.</summary>
        Private ReadOnly Property ColumnSpan As TimeSpan
            Get
                Return If(ZoomLevel = ZoomLevels.Month, TimeSpan.FromDays(1), TimeSpan.FromMinutes(30))
            End Get
        End Property

        Private ReadOnly Property TotalColumns As Integer
            Get
                Return If(ZoomLevel = ZoomLevels.Month, TotalHour, TotalHour * 2)
            End Get
        End Property

        ''' <summary>Start of the first visible column.</summary>
        Private ReadOnly Property ViewStart As DateTime
            Get
                Dim origin = If(ZoomLevel = ZoomLevels.Month, StartTime.Date,
                                StartTime.Date.AddMinutes(Math.Floor(StartTime.TimeOfDay.TotalMinutes / 30) * 30))
                Return origin.AddTicks(ColumnSpan.Ticks * HScrollValue)
            End Get
        End Property

        Private ReadOnly Property RowHeight As Integer
            Get
                Return Math.Max(12, (ClientSize.Height - HeaderHeight - hScroll.Height) \ RowPageSize)
            End Get
        End Property

        Private Sub UpdateScroll()
            hScroll.Maximum = Math.Max(0, TotalColumns)
            vScroll.Maximum = Math.Max(0, m_Groups.Count - 1)
            vScroll.LargeChange = RowPageSize
            Invalidate()
        End Sub

        Private Function ColumnAt(x As Integer) As Integer
            Return CInt(Math.Floor((x - LeftWidth) / HalfHourWidth))
        End Function

        Private Function TimeOfColumn(col As Integer) As DateTime
            Return ViewStart.AddTicks(ColumnSpan.Ticks * col)
        End Function

        Private Function XOf(t As DateTime) As Integer
            Return LeftWidth + CInt((t - ViewStart).Ticks / ColumnSpan.Ticks * HalfHourWidth)
        End Function

        ''' <summary>Index into the rows, -1 above or below them.</summary>
        Private Function RowAt(y As Integer) As Integer
            If y < HeaderHeight Then Return -1
            Dim r = (y - HeaderHeight) \ RowHeight + vScroll.Value
            Return If(r < m_Groups.Count, r, -1)
        End Function

        Private Function BarRect(a As Appointment, row As Integer) As Rectangle
            Dim top = HeaderHeight + (row - vScroll.Value) * RowHeight
            Dim x1 = XOf(a.StartTime), x2 = XOf(a.EndTime)
            Return New Rectangle(x1, top + 3, Math.Max(3, x2 - x1), RowHeight - 6)
        End Function

        Private Function HitBar(p As Point) As Appointment
            Dim row = RowAt(p.Y)
            If row < 0 OrElse p.X < LeftWidth Then Return Nothing
            Return m_Groups(row).LastOrDefault(Function(a) BarRect(a, row).Contains(p))
        End Function

        Private Sub Resolve()
            Dim e As New ResolveAppointmentsEventArgs With {.AppointmentGroups = New List(Of AppointmentGroup)}
            RaiseEvent ResolveAppointments(Me, e)
            m_Groups = If(e.AppointmentGroups, New List(Of AppointmentGroup))
            vScroll.Maximum = Math.Max(0, m_Groups.Count - 1)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Resolve()
            Dim g = e.Graphics
            Dim rowsBottom = ClientSize.Height - hScroll.Height
            Dim cols = Math.Min(TotalColumns - HScrollValue, (ClientSize.Width - LeftWidth) \ HalfHourWidth + 1)
            g.Clear(Color.White)
            For c = 0 To cols - 1
                Dim t = TimeOfColumn(c)
                Dim x = LeftWidth + c * HalfHourWidth
                If t.DayOfWeek = DayOfWeek.Saturday OrElse t.DayOfWeek = DayOfWeek.Sunday Then
                    g.FillRectangle(Brushes.WhiteSmoke, x, HeaderHeight, HalfHourWidth, rowsBottom - HeaderHeight)
                End If
                g.DrawLine(Pens.Gainsboro, x, HeaderHeight, x, rowsBottom)
                Dim label = If(ZoomLevel = ZoomLevels.Month, If(t.Day = 1 OrElse c = 0, t.ToString("MMM yy"), ""),
                               If(t.Minute = 0 AndAlso (t.Hour = 0 OrElse c = 0), t.ToString("dd.MM."), ""))
                If label <> "" Then g.DrawString(label, Font, Brushes.Black, x, 2)
                If HalfHourWidth >= 14 OrElse (If(ZoomLevel = ZoomLevels.Month, t.DayOfWeek = DayOfWeek.Monday, t.Minute = 0 AndAlso t.Hour Mod 3 = 0)) Then
                    g.DrawString(If(ZoomLevel = ZoomLevels.Month, t.Day.ToString(), t.ToString("H:mm")), Font, Brushes.Black, x, 16)
                End If
            Next
            If SelectedGroupId <> -1 AndAlso SelectedAppointment Is Nothing Then
                Dim row = m_Groups.FindIndex(Function(grp) grp.GroupId = SelectedGroupId)
                If row >= vScroll.Value Then
                    Dim x1 = XOf(SelectionStart)
                    g.FillRectangle(Brushes.LightBlue, x1, HeaderHeight + (row - vScroll.Value) * RowHeight, XOf(SelectionEnd) - x1, RowHeight)
                End If
            End If
            For row = vScroll.Value To m_Groups.Count - 1
                Dim top = HeaderHeight + (row - vScroll.Value) * RowHeight
                If top > rowsBottom Then Exit For
                g.DrawLine(Pens.Gainsboro, 0, top + RowHeight, ClientSize.Width, top + RowHeight)
                For Each a In m_Groups(row)
                    Dim r = BarRect(a, row)
                    Using b As New SolidBrush(StatusColors(Math.Abs(a.Status) Mod StatusColors.Length))
                        g.FillRectangle(b, r)
                    End Using
                    g.DrawRectangle(If(a Is SelectedAppointment, New Pen(Color.Black, 2), Pens.DimGray), r)
                    Dim textLeft = Math.Max(r.Left, LeftWidth)
                    If r.Right > textLeft Then g.DrawString(a.Title, Font, Brushes.Black, New Rectangle(textLeft, r.Top, r.Right - textLeft, r.Height), NoWrap)
                Next
            Next
            g.FillRectangle(SystemBrushes.Control, 0, 0, LeftWidth, rowsBottom)
            For row = vScroll.Value To m_Groups.Count - 1
                Dim top = HeaderHeight + (row - vScroll.Value) * RowHeight
                If top > rowsBottom Then Exit For
                g.DrawString(m_Groups(row).GroupTitle, Font, Brushes.Black, New RectangleF(2, top + 2, LeftWidth - 4, RowHeight - 4))
                g.DrawLine(Pens.Gray, 0, top + RowHeight, LeftWidth, top + RowHeight)
            Next
            g.DrawLine(Pens.Gray, 0, HeaderHeight, ClientSize.Width, HeaderHeight)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Resolve()
            Dim row = RowAt(e.Y)
            Dim col = ColumnAt(e.X)
            Dim bar = HitBar(e.Location)
            If bar IsNot Nothing Then
                SelectedAppointment = bar
                SelectedAppointmentGroup = m_Groups(row)
                SelectionGroup = m_Groups(row).GroupId
                SelectedGroupId = SelectionGroup
                If e.Button = MouseButtons.Left Then
                    m_Resize = AllowResizeStatus.HasFlag(ResizeType.Time) AndAlso e.X >= BarRect(bar, row).Right - 4
                    If m_Resize OrElse AllowDragStatus <> DragType.None Then m_Drag = bar
                    m_DragCol = col
                    m_DragRow = row
                End If
            ElseIf row >= 0 AndAlso col >= 0 Then
                Dim t = TimeOfColumn(col)
                Dim inSpan = m_Groups(row).GroupId = SelectedGroupId AndAlso t >= SelectionStart AndAlso t < SelectionEnd
                SelectedAppointment = Nothing
                SelectedAppointmentGroup = Nothing
                If e.Button = MouseButtons.Left OrElse Not inSpan Then
                    SelectionGroup = m_Groups(row).GroupId
                    SelectedGroupId = SelectionGroup
                    SelectionStart = t
                    SelectionEnd = TimeOfColumn(col + 1)
                    m_SpanCol = col
                    m_Spanning = e.Button = MouseButtons.Left
                End If
            Else
                SelectedAppointment = Nothing
                SelectedAppointmentGroup = Nothing
                SelectedGroupId = -1
            End If
            Invalidate()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim col = ColumnAt(e.X)
            Dim row = RowAt(e.Y)
            If m_Drag IsNot Nothing Then
                Dim shift = TimeSpan.FromTicks(ColumnSpan.Ticks * (col - m_DragCol))
                Dim moved = False
                If m_Resize Then
                    If shift <> TimeSpan.Zero AndAlso m_Drag.EndTime + shift > m_Drag.StartTime Then
                        m_Drag.EndTime += shift
                        moved = True
                    End If
                Else
                    If shift <> TimeSpan.Zero AndAlso AllowDragStatus.HasFlag(DragType.Time) Then
                        m_Drag.StartTime += shift
                        m_Drag.EndTime += shift
                        moved = True
                    End If
                    If row >= 0 AndAlso row <> m_DragRow AndAlso AllowDragStatus.HasFlag(DragType.Group) Then
                        m_Groups(m_DragRow).Remove(m_Drag)
                        m_Groups(row).Add(m_Drag)
                        m_Drag.GroupId = m_Groups(row).GroupId
                        SelectedAppointmentGroup = m_Groups(row)
                        m_DragRow = row
                        moved = True
                    End If
                End If
                If moved Then
                    m_DragCol = col
                    Invalidate()
                    RaiseEvent AppoinmentMove(Me, New AppointmentEventArgs With {.Appointment = m_Drag})
                End If
            ElseIf m_Spanning AndAlso col >= 0 Then
                SelectionStart = TimeOfColumn(Math.Min(col, m_SpanCol))
                SelectionEnd = TimeOfColumn(Math.Max(col, m_SpanCol) + 1)
                Invalidate()
            ElseIf EnableTooltip Then
                Dim bar = HitBar(e.Location)
                Dim text = If(bar Is Nothing, Nothing, bar.Title & vbCrLf & bar.StartTime.ToString("g") & " - " & bar.EndTime.ToString("g") &
                              If(String.IsNullOrEmpty(bar.Telefon), "", vbCrLf & bar.Telefon) & If(String.IsNullOrEmpty(bar.Bemerkung), "", vbCrLf & bar.Bemerkung))
                If text <> m_TipText Then
                    m_TipText = text
                    tip.SetToolTip(Me, text)
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            Dim spanned = m_Spanning
            m_Drag = Nothing
            m_Spanning = False
            If spanned Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            vScroll.Value = Math.Max(0, Math.Min(vScroll.Maximum, vScroll.Value - Math.Sign(e.Delta)))
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub
    End Class

End Namespace
