<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RessourcenPlanerMain
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DrawTool1 As CarolLib.DrawTool = New CarolLib.DrawTool()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RessourcenPlanerMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GanttPlanner1 = New CarolLib.GanttPlanner()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.panRes = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.cmdAddRAum = New System.Windows.Forms.Button()
        Me.lblAnsichtName = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkFarben = New System.Windows.Forms.CheckBox()
        Me.cmdChange = New System.Windows.Forms.Button()
        Me.cmdReload = New System.Windows.Forms.Button()
        Me.cmdToday = New System.Windows.Forms.Button()
        Me.tbJahr = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbMonate = New System.Windows.Forms.ComboBox()
        Me.cmdVerwaltung = New System.Windows.Forms.Button()
        Me.cmsVerwaltung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsShowVerwaltung = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsAdd_Zeile = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsEditZeile = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsdel_Zeile = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsEinstellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.OgroupEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestdatenEintragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsEditTypen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbOGrp = New System.Windows.Forms.ComboBox()
        Me.cmdAddTime = New System.Windows.Forms.Button()
        Me.cmsAssignRoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsDeleteAssign = New System.Windows.Forms.ToolStripMenuItem()
        Me.hlp = New TORTERIO.BLL.TORTERIOHelpProvider()
        Me.cmsPoints = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsAngekommen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsNichtangekommen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsAbgereist = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmsAdd2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomToRaumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panMain.SuspendLayout()
        Me.panRes.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsVerwaltung.SuspendLayout()
        Me.cmsPoints.SuspendLayout()
        Me.SuspendLayout()
        '
        'GanttPlanner1
        '
        DrawTool1.GanttPlannerView = Me.GanttPlanner1
        Me.GanttPlanner1.ActiveTool = DrawTool1
        Me.GanttPlanner1.AppointmentParallel = 1
        Me.GanttPlanner1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GanttPlanner1.EnableTooltip = False
        Me.GanttPlanner1.HScrollValue = 0
        Me.GanttPlanner1.LeftWidth = 60
        Me.GanttPlanner1.Location = New System.Drawing.Point(0, 0)
        Me.GanttPlanner1.Name = "GanttPlanner1"
        Me.GanttPlanner1.RowPageSize = 5
        Me.GanttPlanner1.SelectedAppointment = Nothing
        Me.GanttPlanner1.SelectionEnd = New Date(CType(0, Long))
        Me.GanttPlanner1.SelectionGroup = 0
        Me.GanttPlanner1.SelectionStart = New Date(CType(0, Long))
        Me.GanttPlanner1.Size = New System.Drawing.Size(1245, 335)
        Me.GanttPlanner1.StartTime = New Date(CType(0, Long))
        Me.GanttPlanner1.TabIndex = 0
        Me.GanttPlanner1.Text = "GanttPlanner1"
        Me.GanttPlanner1.TotalMonth = 8
        Me.GanttPlanner1.ZoomLevel = CarolLib.GanttPlanner.ZoomLevels.Month
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.SystemColors.Window
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(1251, 60)
        Me.panTop.TabIndex = 0
        '
        'panMain
        '
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.BackColor = System.Drawing.SystemColors.Window
        Me.panMain.Controls.Add(Me.panRes)
        Me.panMain.Location = New System.Drawing.Point(3, 66)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(1245, 409)
        Me.panMain.TabIndex = 7
        '
        'panRes
        '
        Me.panRes.BackColor = System.Drawing.SystemColors.Window
        Me.panRes.Controls.Add(Me.SplitContainer1)
        Me.panRes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panRes.Location = New System.Drawing.Point(0, 0)
        Me.panRes.Name = "panRes"
        Me.panRes.Size = New System.Drawing.Size(1245, 409)
        Me.panRes.TabIndex = 49
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdAddRAum)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAnsichtName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkFarben)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdChange)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdReload)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdToday)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbJahr)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbMonate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdVerwaltung)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbOGrp)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdAddTime)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GanttPlanner1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1245, 409)
        Me.SplitContainer1.SplitterDistance = 70
        Me.SplitContainer1.TabIndex = 4
        '
        'cmdAddRAum
        '
        Me.cmdAddRAum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddRAum.Image = My.Resources.Resources.add
        Me.cmdAddRAum.Location = New System.Drawing.Point(1130, 7)
        Me.cmdAddRAum.Name = "cmdAddRAum"
        Me.cmdAddRAum.Size = New System.Drawing.Size(31, 23)
        Me.cmdAddRAum.TabIndex = 29
        Me.cmdAddRAum.UseVisualStyleBackColor = True
        '
        'lblAnsichtName
        '
        Me.lblAnsichtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnsichtName.AutoSize = True
        Me.lblAnsichtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnsichtName.Location = New System.Drawing.Point(846, 39)
        Me.lblAnsichtName.Name = "lblAnsichtName"
        Me.lblAnsichtName.Size = New System.Drawing.Size(99, 17)
        Me.lblAnsichtName.TabIndex = 28
        Me.lblAnsichtName.Text = "Monatsansicht"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 329.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox4, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(367, 9)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(532, 50)
        Me.TableLayoutPanel1.TabIndex = 27
        Me.TableLayoutPanel1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 19)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(3, 28)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 19)
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(180, 28)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 19)
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(180, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 19)
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "noch nicht Angekommen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(206, 5)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Angekommen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(206, 30)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Abgereist (Bezahlt)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 30)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Abgereist (Nicht Bezahlt)"
        '
        'chkFarben
        '
        Me.chkFarben.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFarben.AutoSize = True
        Me.chkFarben.Checked = True
        Me.chkFarben.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFarben.Location = New System.Drawing.Point(978, 11)
        Me.chkFarben.Name = "chkFarben"
        Me.chkFarben.Size = New System.Drawing.Size(146, 17)
        Me.chkFarben.TabIndex = 26
        Me.chkFarben.Text = "Färbung Ein/Ausschalten"
        Me.chkFarben.UseVisualStyleBackColor = True
        '
        'cmdChange
        '
        Me.cmdChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChange.Location = New System.Drawing.Point(951, 36)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.Size = New System.Drawing.Size(103, 23)
        Me.cmdChange.TabIndex = 25
        Me.cmdChange.Text = "Ansicht wechseln"
        Me.cmdChange.UseVisualStyleBackColor = True
        '
        'cmdReload
        '
        Me.cmdReload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReload.Image = CType(resources.GetObject("cmdReload.Image"), System.Drawing.Image)
        Me.cmdReload.Location = New System.Drawing.Point(1060, 36)
        Me.cmdReload.Name = "cmdReload"
        Me.cmdReload.Size = New System.Drawing.Size(34, 23)
        Me.cmdReload.TabIndex = 25
        Me.cmdReload.UseVisualStyleBackColor = True
        '
        'cmdToday
        '
        Me.cmdToday.Location = New System.Drawing.Point(7, 36)
        Me.cmdToday.Name = "cmdToday"
        Me.cmdToday.Size = New System.Drawing.Size(44, 23)
        Me.cmdToday.TabIndex = 24
        Me.cmdToday.Text = "Heute"
        Me.cmdToday.UseVisualStyleBackColor = True
        '
        'tbJahr
        '
        Me.tbJahr.Location = New System.Drawing.Point(90, 39)
        Me.tbJahr.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.tbJahr.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.tbJahr.Name = "tbJahr"
        Me.tbJahr.Size = New System.Drawing.Size(55, 20)
        Me.tbJahr.TabIndex = 23
        Me.tbJahr.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(57, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Jahr"
        '
        'cmbMonate
        '
        Me.cmbMonate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonate.FormattingEnabled = True
        Me.cmbMonate.Items.AddRange(New Object() {"Jänner", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"})
        Me.cmbMonate.Location = New System.Drawing.Point(151, 38)
        Me.cmbMonate.Name = "cmbMonate"
        Me.cmbMonate.Size = New System.Drawing.Size(210, 21)
        Me.cmbMonate.TabIndex = 21
        '
        'cmdVerwaltung
        '
        Me.cmdVerwaltung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVerwaltung.ContextMenuStrip = Me.cmsVerwaltung
        Me.cmdVerwaltung.Location = New System.Drawing.Point(1167, 7)
        Me.cmdVerwaltung.Name = "cmdVerwaltung"
        Me.cmdVerwaltung.Size = New System.Drawing.Size(75, 23)
        Me.cmdVerwaltung.TabIndex = 12
        Me.cmdVerwaltung.Text = "Verwaltung"
        Me.cmdVerwaltung.UseVisualStyleBackColor = True
        '
        'cmsVerwaltung
        '
        Me.cmsVerwaltung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsShowVerwaltung, Me.cmsAdd_Zeile, Me.cmsEditZeile, Me.cmsdel_Zeile, Me.cmsEinstellungen, Me.OgroupEdit, Me.TestdatenEintragenToolStripMenuItem, Me.cmsEditTypen})
        Me.cmsVerwaltung.Name = "ContextMenuStrip1"
        Me.cmsVerwaltung.Size = New System.Drawing.Size(205, 180)
        '
        'cmsShowVerwaltung
        '
        Me.cmsShowVerwaltung.Image = CType(resources.GetObject("cmsShowVerwaltung.Image"), System.Drawing.Image)
        Me.cmsShowVerwaltung.Name = "cmsShowVerwaltung"
        Me.cmsShowVerwaltung.Size = New System.Drawing.Size(204, 22)
        Me.cmsShowVerwaltung.Text = "Verwaltung"
        '
        'cmsAdd_Zeile
        '
        Me.cmsAdd_Zeile.Image = My.Resources.Resources.add
        Me.cmsAdd_Zeile.Name = "cmsAdd_Zeile"
        Me.cmsAdd_Zeile.Size = New System.Drawing.Size(204, 22)
        Me.cmsAdd_Zeile.Text = "Raum hinzufügen"
        Me.cmsAdd_Zeile.Visible = False
        '
        'cmsEditZeile
        '
        Me.cmsEditZeile.Image = My.Resources.Resources.i_edit
        Me.cmsEditZeile.Name = "cmsEditZeile"
        Me.cmsEditZeile.Size = New System.Drawing.Size(204, 22)
        Me.cmsEditZeile.Text = "Raum bearbeiten"
        Me.cmsEditZeile.Visible = False
        '
        'cmsdel_Zeile
        '
        Me.cmsdel_Zeile.Image = CType(resources.GetObject("cmsdel_Zeile.Image"), System.Drawing.Image)
        Me.cmsdel_Zeile.Name = "cmsdel_Zeile"
        Me.cmsdel_Zeile.Size = New System.Drawing.Size(204, 22)
        Me.cmsdel_Zeile.Text = "Raum löschen"
        Me.cmsdel_Zeile.Visible = False
        '
        'cmsEinstellungen
        '
        Me.cmsEinstellungen.Image = CType(resources.GetObject("cmsEinstellungen.Image"), System.Drawing.Image)
        Me.cmsEinstellungen.Name = "cmsEinstellungen"
        Me.cmsEinstellungen.Size = New System.Drawing.Size(204, 22)
        Me.cmsEinstellungen.Text = "Einstellungen"
        Me.cmsEinstellungen.Visible = False
        '
        'OgroupEdit
        '
        Me.OgroupEdit.Image = My.Resources.Resources.i_edit
        Me.OgroupEdit.Name = "OgroupEdit"
        Me.OgroupEdit.Size = New System.Drawing.Size(204, 22)
        Me.OgroupEdit.Text = "Obergruppen bearbeiten"
        Me.OgroupEdit.Visible = False
        '
        'TestdatenEintragenToolStripMenuItem
        '
        Me.TestdatenEintragenToolStripMenuItem.Name = "TestdatenEintragenToolStripMenuItem"
        Me.TestdatenEintragenToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.TestdatenEintragenToolStripMenuItem.Text = "Testdaten eintragen"
        Me.TestdatenEintragenToolStripMenuItem.Visible = False
        '
        'cmsEditTypen
        '
        Me.cmsEditTypen.Image = My.Resources.Resources.i_edit
        Me.cmsEditTypen.Name = "cmsEditTypen"
        Me.cmsEditTypen.Size = New System.Drawing.Size(204, 22)
        Me.cmsEditTypen.Text = "Raumtypen bearbeiten"
        Me.cmsEditTypen.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Obergruppe"
        '
        'cmbOGrp
        '
        Me.cmbOGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOGrp.FormattingEnabled = True
        Me.cmbOGrp.Location = New System.Drawing.Point(80, 9)
        Me.cmbOGrp.Name = "cmbOGrp"
        Me.cmbOGrp.Size = New System.Drawing.Size(281, 21)
        Me.cmbOGrp.TabIndex = 9
        '
        'cmdAddTime
        '
        Me.cmdAddTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddTime.Location = New System.Drawing.Point(1100, 36)
        Me.cmdAddTime.Name = "cmdAddTime"
        Me.cmdAddTime.Size = New System.Drawing.Size(142, 23)
        Me.cmdAddTime.TabIndex = 1
        Me.cmdAddTime.Text = "Zeitspanne hinzufügen"
        Me.cmdAddTime.UseVisualStyleBackColor = True
        '
        'cmsAssignRoom
        '
        Me.cmsAssignRoom.Name = "cmsAssignRoom"
        Me.cmsAssignRoom.Size = New System.Drawing.Size(234, 22)
        Me.cmsAssignRoom.Text = "Ausgewählten Raum zuweisen"
        '
        'cmsDeleteAssign
        '
        Me.cmsDeleteAssign.Name = "cmsDeleteAssign"
        Me.cmsDeleteAssign.Size = New System.Drawing.Size(234, 22)
        Me.cmsDeleteAssign.Text = "Raumzuweisung entfernen"
        '
        'cmsPoints
        '
        Me.cmsPoints.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsAngekommen, Me.cmsNichtangekommen, Me.cmsAbgereist, Me.ToolStripSeparator1, Me.cmsAdd2, Me.cmsAdd, Me.cmsBearbeiten, Me.cmsDelete, Me.ToolStripSeparator2, Me.cmsAssignRoom, Me.cmsDeleteAssign, Me.ZoomToRaumToolStripMenuItem})
        Me.cmsPoints.Name = "ContextMenuStrip1"
        Me.cmsPoints.Size = New System.Drawing.Size(235, 236)
        '
        'cmsAngekommen
        '
        Me.cmsAngekommen.Name = "cmsAngekommen"
        Me.cmsAngekommen.Size = New System.Drawing.Size(234, 22)
        Me.cmsAngekommen.Text = "Angekommen"
        '
        'cmsNichtangekommen
        '
        Me.cmsNichtangekommen.Name = "cmsNichtangekommen"
        Me.cmsNichtangekommen.Size = New System.Drawing.Size(234, 22)
        Me.cmsNichtangekommen.Text = "Noch nicht angekommen"
        '
        'cmsAbgereist
        '
        Me.cmsAbgereist.Name = "cmsAbgereist"
        Me.cmsAbgereist.Size = New System.Drawing.Size(234, 22)
        Me.cmsAbgereist.Text = "Abgereist"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(231, 6)
        '
        'cmsAdd2
        '
        Me.cmsAdd2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsAdd2.Name = "cmsAdd2"
        Me.cmsAdd2.Size = New System.Drawing.Size(234, 22)
        Me.cmsAdd2.Text = "Reservierung"
        '
        'cmsAdd
        '
        Me.cmsAdd.Name = "cmsAdd"
        Me.cmsAdd.Size = New System.Drawing.Size(234, 22)
        Me.cmsAdd.Text = "Hinzufügen"
        '
        'cmsBearbeiten
        '
        Me.cmsBearbeiten.Name = "cmsBearbeiten"
        Me.cmsBearbeiten.Size = New System.Drawing.Size(234, 22)
        Me.cmsBearbeiten.Text = "Bearbeiten"
        '
        'cmsDelete
        '
        Me.cmsDelete.Name = "cmsDelete"
        Me.cmsDelete.Size = New System.Drawing.Size(234, 22)
        Me.cmsDelete.Text = "Löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(231, 6)
        '
        'ZoomToRaumToolStripMenuItem
        '
        Me.ZoomToRaumToolStripMenuItem.Name = "ZoomToRaumToolStripMenuItem"
        Me.ZoomToRaumToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ZoomToRaumToolStripMenuItem.Text = "Zoom to Raum"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ObjektTYP"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Objekttyp"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Wirtschaftskoerper"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Wirtschaftseinheit"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.Width = 290
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Objekt_ID"
        DataGridViewCellStyle1.NullValue = "**ND**"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn3.HeaderText = "Objekt-ID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "OBJBEZ"
        DataGridViewCellStyle2.NullValue = "**ND**"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn4.HeaderText = "Obj. Bezeichnung"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 140
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "ADR"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Adresse"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.Width = 180
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = ""
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "auto_ID"
        Me.DataGridViewTextBoxColumn7.HeaderText = ""
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 20000
        '
        'RessourcenPlanerMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panMain)
        Me.Name = "RessourcenPlanerMain"
        Me.Size = New System.Drawing.Size(1251, 478)
        Me.panMain.ResumeLayout(False)
        Me.panRes.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbJahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsVerwaltung.ResumeLayout(False)
        Me.cmsPoints.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents cmsVerwaltung As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsAdd_Zeile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panRes As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdAddTime As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GanttPlanner1 As CarolLib.GanttPlanner
    Friend WithEvents cmbOGrp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdVerwaltung As System.Windows.Forms.Button
    Friend WithEvents OgroupEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestdatenEintragenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbMonate As System.Windows.Forms.ComboBox
    Friend WithEvents tbJahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdToday As System.Windows.Forms.Button
    Friend WithEvents cmsEinstellungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsPoints As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsdel_Zeile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsEditZeile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdReload As System.Windows.Forms.Button
    Friend WithEvents cmsAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsEditTypen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkFarben As System.Windows.Forms.CheckBox
    Friend WithEvents cmsAngekommen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsAdd2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsNichtangekommen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsAbgereist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdChange As System.Windows.Forms.Button
    Friend WithEvents cmsAssignRoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsDeleteAssign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsShowVerwaltung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAnsichtName As System.Windows.Forms.Label
    Friend WithEvents ZoomToRaumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdAddRAum As System.Windows.Forms.Button
    Friend WithEvents hlp As TORTERIO.BLL.TORTERIOHelpProvider

End Class
