<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucZeileEdit
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucZeileEdit))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgLeistungen = New TORTERIO.TORTERIO_DataGridView()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbPreis = New System.Windows.Forms.TextBox()
        Me.cmbLeistung = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAnsprech = New System.Windows.Forms.TextBox()
        Me.cmdPers = New System.Windows.Forms.Button()
        Me.dgAufstellung = New TORTERIO.TORTERIO_DataGridView()
        Me.colAssigned = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colFill = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdAddRoom = New System.Windows.Forms.Button()
        Me.cmdDeleteRoom = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdZuweisen = New System.Windows.Forms.Button()
        Me.cmdDelRaumzuweisung = New System.Windows.Forms.Button()
        Me.cmdOpenPlan = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabAllgemein = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbNamen = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.tbRaumzuweisung = New System.Windows.Forms.TextBox()
        Me.lbWirtschaftskoerper = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbRaumtypen = New System.Windows.Forms.ComboBox()
        Me.tabAusstattung = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tabAufstellung = New System.Windows.Forms.TabPage()
        Me.dgAusgabe = New TORTERIO.ADGV.AdvancedDataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbObergruppen = New System.Windows.Forms.ComboBox()
        CType(Me.dgLeistungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgAufstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabAllgemein.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.tabAusstattung.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabAufstellung.SuspendLayout()
        CType(Me.dgAusgabe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgLeistungen
        '
        Me.dgLeistungen.AllowUserToAddRows = False
        Me.dgLeistungen.AllowUserToDeleteRows = False
        Me.dgLeistungen.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        Me.dgLeistungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgLeistungen.BackgroundColor = System.Drawing.Color.White
        Me.dgLeistungen.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLeistungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgLeistungen, 2)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLeistungen.EnableHeadersVisualStyles = False
        Me.dgLeistungen.Location = New System.Drawing.Point(6, 45)
        Me.dgLeistungen.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.dgLeistungen.MultiSelect = False
        Me.dgLeistungen.Name = "dgLeistungen"
        Me.dgLeistungen.RowHeadersWidth = 25
        Me.dgLeistungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgLeistungen.ShowEditingIcon = False
        Me.dgLeistungen.Size = New System.Drawing.Size(436, 156)
        Me.dgLeistungen.TabIndex = 37
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(153, 3)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(133, 23)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = "Ausstattung hinzufügen"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 34)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Raumpreis (€)"
        Me.Label4.Visible = False
        '
        'tbPreis
        '
        Me.tbPreis.Location = New System.Drawing.Point(3, 50)
        Me.tbPreis.MaxLength = 10
        Me.tbPreis.Name = "tbPreis"
        Me.tbPreis.Size = New System.Drawing.Size(26, 20)
        Me.tbPreis.TabIndex = 43
        Me.tbPreis.Visible = False
        '
        'cmbLeistung
        '
        Me.cmbLeistung.FormattingEnabled = True
        Me.cmbLeistung.Location = New System.Drawing.Point(3, 3)
        Me.cmbLeistung.Name = "cmbLeistung"
        Me.cmbLeistung.Size = New System.Drawing.Size(144, 21)
        Me.cmbLeistung.TabIndex = 44
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 113)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 8, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Ansprechperson"
        '
        'txtAnsprech
        '
        Me.txtAnsprech.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnsprech.Location = New System.Drawing.Point(113, 110)
        Me.txtAnsprech.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtAnsprech.MaxLength = 10
        Me.txtAnsprech.Name = "txtAnsprech"
        Me.txtAnsprech.ReadOnly = True
        Me.txtAnsprech.Size = New System.Drawing.Size(224, 20)
        Me.txtAnsprech.TabIndex = 43
        '
        'cmdPers
        '
        Me.cmdPers.BackgroundImage = Global.GarlaRen.My.Resources.Resources.Person
        Me.cmdPers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPers.Location = New System.Drawing.Point(343, 108)
        Me.cmdPers.Name = "cmdPers"
        Me.cmdPers.Size = New System.Drawing.Size(26, 23)
        Me.cmdPers.TabIndex = 45
        Me.cmdPers.UseVisualStyleBackColor = True
        '
        'dgAufstellung
        '
        Me.dgAufstellung.AllowUserToAddRows = False
        Me.dgAufstellung.AllowUserToDeleteRows = False
        Me.dgAufstellung.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Cornsilk
        Me.dgAufstellung.BackgroundColor = System.Drawing.Color.White
        Me.dgAufstellung.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAufstellung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAufstellung.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAssigned, Me.colName, Me.colAnzahl, Me.colImage, Me.colFill})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgAufstellung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgAufstellung.EnableHeadersVisualStyles = False
        Me.dgAufstellung.Location = New System.Drawing.Point(3, 3)
        Me.dgAufstellung.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.dgAufstellung.MultiSelect = False
        Me.dgAufstellung.Name = "dgAufstellung"
        Me.dgAufstellung.RowHeadersWidth = 25
        Me.dgAufstellung.RowTemplate.Height = 35
        Me.dgAufstellung.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgAufstellung.ShowEditingIcon = False
        Me.dgAufstellung.Size = New System.Drawing.Size(448, 201)
        Me.dgAufstellung.TabIndex = 37
        '
        'colAssigned
        '
        Me.colAssigned.DataPropertyName = "IsAssigned"
        Me.colAssigned.HeaderText = ""
        Me.colAssigned.Name = "colAssigned"
        Me.colAssigned.Width = 20
        '
        'colName
        '
        Me.colName.DataPropertyName = "ItemName"
        Me.colName.HeaderText = "Bezeichnung"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colAnzahl
        '
        Me.colAnzahl.DataPropertyName = "maxanzahlsitzplaetze"
        Me.colAnzahl.HeaderText = "Sitzplätze"
        Me.colAnzahl.Name = "colAnzahl"
        '
        'colImage
        '
        Me.colImage.DataPropertyName = "Image"
        Me.colImage.HeaderText = ""
        Me.colImage.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.colImage.Name = "colImage"
        Me.colImage.ReadOnly = True
        '
        'colFill
        '
        Me.colFill.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFill.HeaderText = ""
        Me.colFill.Name = "colFill"
        '
        'cmdAddRoom
        '
        Me.cmdAddRoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddRoom.BackgroundImage = Global.GarlaRen.My.Resources.Resources.add
        Me.cmdAddRoom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdAddRoom.Location = New System.Drawing.Point(430, 3)
        Me.cmdAddRoom.Name = "cmdAddRoom"
        Me.cmdAddRoom.Size = New System.Drawing.Size(22, 21)
        Me.cmdAddRoom.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.cmdAddRoom, "Neuer Raum")
        Me.cmdAddRoom.UseVisualStyleBackColor = True
        '
        'cmdDeleteRoom
        '
        Me.cmdDeleteRoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteRoom.BackgroundImage = Global.GarlaRen.My.Resources.Resources.i_del
        Me.cmdDeleteRoom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDeleteRoom.Location = New System.Drawing.Point(402, 3)
        Me.cmdDeleteRoom.Name = "cmdDeleteRoom"
        Me.cmdDeleteRoom.Size = New System.Drawing.Size(22, 21)
        Me.cmdDeleteRoom.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.cmdDeleteRoom, "Ausgewählten Raum löschen")
        Me.cmdDeleteRoom.UseVisualStyleBackColor = True
        '
        'cmdZuweisen
        '
        Me.cmdZuweisen.Image = Global.GarlaRen.My.Resources.Resources.verschieben
        Me.cmdZuweisen.Location = New System.Drawing.Point(3, 3)
        Me.cmdZuweisen.Name = "cmdZuweisen"
        Me.cmdZuweisen.Size = New System.Drawing.Size(26, 23)
        Me.cmdZuweisen.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.cmdZuweisen, "selektierten Raum (Plan) zuweisen")
        Me.cmdZuweisen.UseVisualStyleBackColor = True
        '
        'cmdDelRaumzuweisung
        '
        Me.cmdDelRaumzuweisung.Image = CType(resources.GetObject("cmdDelRaumzuweisung.Image"), System.Drawing.Image)
        Me.cmdDelRaumzuweisung.Location = New System.Drawing.Point(35, 3)
        Me.cmdDelRaumzuweisung.Name = "cmdDelRaumzuweisung"
        Me.cmdDelRaumzuweisung.Size = New System.Drawing.Size(26, 23)
        Me.cmdDelRaumzuweisung.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.cmdDelRaumzuweisung, "Raumzuweisung entfernen")
        Me.cmdDelRaumzuweisung.UseVisualStyleBackColor = True
        '
        'cmdOpenPlan
        '
        Me.cmdOpenPlan.Image = CType(resources.GetObject("cmdOpenPlan.Image"), System.Drawing.Image)
        Me.cmdOpenPlan.Location = New System.Drawing.Point(67, 3)
        Me.cmdOpenPlan.Name = "cmdOpenPlan"
        Me.cmdOpenPlan.Size = New System.Drawing.Size(26, 23)
        Me.cmdOpenPlan.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.cmdOpenPlan, "Zoom zu Raum")
        Me.cmdOpenPlan.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabAllgemein)
        Me.TabControl1.Controls.Add(Me.tabAusstattung)
        Me.TabControl1.Controls.Add(Me.tabAufstellung)
        Me.TabControl1.Location = New System.Drawing.Point(3, 249)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(462, 233)
        Me.TabControl1.TabIndex = 46
        '
        'tabAllgemein
        '
        Me.tabAllgemein.Controls.Add(Me.TableLayoutPanel2)
        Me.tabAllgemein.Location = New System.Drawing.Point(4, 22)
        Me.tabAllgemein.Name = "tabAllgemein"
        Me.tabAllgemein.Size = New System.Drawing.Size(454, 207)
        Me.tabAllgemein.TabIndex = 2
        Me.tabAllgemein.Text = "Allgemein"
        Me.tabAllgemein.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.32628!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.67372!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 113.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel1, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtAnsprech, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdPers, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.tbNamen, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel2, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbRaumtypen, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbObergruppen, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(454, 207)
        Me.TableLayoutPanel2.TabIndex = 44
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 150)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Raumzuweisung"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdZuweisen)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdDelRaumzuweisung)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdOpenPlan)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel1.Controls.Add(Me.tbPreis)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(343, 143)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(103, 60)
        Me.FlowLayoutPanel1.TabIndex = 47
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 40)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Namen"
        '
        'tbNamen
        '
        Me.tbNamen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNamen.Location = New System.Drawing.Point(113, 38)
        Me.tbNamen.Name = "tbNamen"
        Me.tbNamen.Size = New System.Drawing.Size(224, 20)
        Me.tbNamen.TabIndex = 48
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.tbRaumzuweisung)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbWirtschaftskoerper)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(113, 143)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(224, 61)
        Me.FlowLayoutPanel2.TabIndex = 49
        '
        'tbRaumzuweisung
        '
        Me.tbRaumzuweisung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRaumzuweisung.Location = New System.Drawing.Point(3, 7)
        Me.tbRaumzuweisung.Margin = New System.Windows.Forms.Padding(3, 7, 3, 3)
        Me.tbRaumzuweisung.MaxLength = 10
        Me.tbRaumzuweisung.Name = "tbRaumzuweisung"
        Me.tbRaumzuweisung.ReadOnly = True
        Me.tbRaumzuweisung.Size = New System.Drawing.Size(214, 20)
        Me.tbRaumzuweisung.TabIndex = 43
        '
        'lbWirtschaftskoerper
        '
        Me.lbWirtschaftskoerper.AutoSize = True
        Me.lbWirtschaftskoerper.Location = New System.Drawing.Point(3, 35)
        Me.lbWirtschaftskoerper.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbWirtschaftskoerper.Name = "lbWirtschaftskoerper"
        Me.lbWirtschaftskoerper.Size = New System.Drawing.Size(0, 13)
        Me.lbWirtschaftskoerper.TabIndex = 44
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 78)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 8, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Raumtyp"
        '
        'cmbRaumtypen
        '
        Me.cmbRaumtypen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRaumtypen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRaumtypen.FormattingEnabled = True
        Me.cmbRaumtypen.Location = New System.Drawing.Point(113, 73)
        Me.cmbRaumtypen.Name = "cmbRaumtypen"
        Me.cmbRaumtypen.Size = New System.Drawing.Size(224, 21)
        Me.cmbRaumtypen.TabIndex = 50
        '
        'tabAusstattung
        '
        Me.tabAusstattung.Controls.Add(Me.TableLayoutPanel1)
        Me.tabAusstattung.Location = New System.Drawing.Point(4, 22)
        Me.tabAusstattung.Name = "tabAusstattung"
        Me.tabAusstattung.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAusstattung.Size = New System.Drawing.Size(454, 207)
        Me.tabAusstattung.TabIndex = 0
        Me.tabAusstattung.Text = "Ausstattung"
        Me.tabAusstattung.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmbLeistung, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgLeistungen, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAdd, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(448, 201)
        Me.TableLayoutPanel1.TabIndex = 45
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Location = New System.Drawing.Point(3, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(442, 3)
        Me.Panel1.TabIndex = 45
        '
        'tabAufstellung
        '
        Me.tabAufstellung.Controls.Add(Me.dgAufstellung)
        Me.tabAufstellung.Location = New System.Drawing.Point(4, 22)
        Me.tabAufstellung.Name = "tabAufstellung"
        Me.tabAufstellung.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAufstellung.Size = New System.Drawing.Size(454, 207)
        Me.tabAufstellung.TabIndex = 1
        Me.tabAufstellung.Text = "Aufstellungsvarianten"
        Me.tabAufstellung.UseVisualStyleBackColor = True
        '
        'dgAusgabe
        '
        Me.dgAusgabe.AllowUserToAddRows = False
        Me.dgAusgabe.AllowUserToDeleteRows = False
        Me.dgAusgabe.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Cornsilk
        Me.dgAusgabe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAusgabe.BackgroundColor = System.Drawing.Color.White
        Me.dgAusgabe.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAusgabe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAusgabe.DefaultCellBehavior = CType(4, TORTERIO.ADGV.ADGVColumnHeaderCellBehavior)
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgAusgabe.DefaultDateTimeGrouping = CType(6, TORTERIO.ADGV.ADGVFilterMenuDateTimeGrouping)
        Me.dgAusgabe.EnableHeadersVisualStyles = False
        Me.dgAusgabe.Location = New System.Drawing.Point(10, 27)
        Me.dgAusgabe.Margin = New System.Windows.Forms.Padding(0)
        Me.dgAusgabe.MultiSelect = False
        Me.dgAusgabe.Name = "dgAusgabe"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAusgabe.RowHeadersWidth = 25
        Me.dgAusgabe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAusgabe.ShowEditingIcon = False
        Me.dgAusgabe.Size = New System.Drawing.Size(448, 219)
        Me.dgAusgabe.TabIndex = 47
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Obergruppen"
        '
        'cmbObergruppen
        '
        Me.cmbObergruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbObergruppen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbObergruppen.FormattingEnabled = True
        Me.cmbObergruppen.Location = New System.Drawing.Point(113, 3)
        Me.cmbObergruppen.Name = "cmbObergruppen"
        Me.cmbObergruppen.Size = New System.Drawing.Size(224, 21)
        Me.cmbObergruppen.TabIndex = 50
        '
        'ucZeileEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.dgAusgabe)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdDeleteRoom)
        Me.Controls.Add(Me.cmdAddRoom)
        Me.Name = "ucZeileEdit"
        Me.Size = New System.Drawing.Size(468, 485)
        CType(Me.dgLeistungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgAufstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabAllgemein.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.tabAusstattung.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tabAufstellung.ResumeLayout(False)
        CType(Me.dgAusgabe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgLeistungen As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbPreis As System.Windows.Forms.TextBox
    Friend WithEvents cmbLeistung As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAnsprech As System.Windows.Forms.TextBox
    Friend WithEvents cmdPers As System.Windows.Forms.Button
    Friend WithEvents dgAufstellung As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents cmdAddRoom As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdDeleteRoom As System.Windows.Forms.Button
    Friend WithEvents colAssigned As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colFill As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabAusstattung As System.Windows.Forms.TabPage
    Friend WithEvents tabAufstellung As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgAusgabe As TORTERIO.ADGV.AdvancedDataGridView
    Friend WithEvents tabAllgemein As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbRaumzuweisung As System.Windows.Forms.TextBox
    Friend WithEvents cmdZuweisen As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cmdDelRaumzuweisung As System.Windows.Forms.Button
    Friend WithEvents cmdOpenPlan As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbNamen As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbWirtschaftskoerper As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbRaumtypen As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbObergruppen As System.Windows.Forms.ComboBox

End Class
