<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVerwaltung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVerwaltung))
    Me.TabControl1 = New System.Windows.Forms.TabControl
    Me.tpRooms = New System.Windows.Forms.TabPage
    Me.UcZeileEdit1 = New ucZeileEdit
    Me.tpRoomTypes = New System.Windows.Forms.TabPage
    Me.UcTypenEdit1 = New ucTypenEdit
    Me.tpOGroups = New System.Windows.Forms.TabPage
    Me.UcOgrpAddEdit1 = New ucOgrpAddEdit
    Me.tpSettings = New System.Windows.Forms.TabPage
    Me.UcEinstellungen1 = New ucEinstellungen
    Me.TabPage1 = New System.Windows.Forms.TabPage
    Me.dgAufstellung = New TORTERIO.TORTERIO_DataGridView
    Me.cmdClose = New System.Windows.Forms.Button
    Me.cmdSave = New System.Windows.Forms.Button
    Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colImage = New System.Windows.Forms.DataGridViewImageColumn
    Me.colFill = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colAddVar = New System.Windows.Forms.DataGridViewImageColumn
    Me.colDelVar = New System.Windows.Forms.DataGridViewImageColumn
    Me.TabControl1.SuspendLayout()
    Me.tpRooms.SuspendLayout()
    Me.tpRoomTypes.SuspendLayout()
    Me.tpOGroups.SuspendLayout()
    Me.tpSettings.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    CType(Me.dgAufstellung, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'TabControl1
    '
    Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TabControl1.Controls.Add(Me.tpRooms)
    Me.TabControl1.Controls.Add(Me.tpRoomTypes)
    Me.TabControl1.Controls.Add(Me.tpOGroups)
    Me.TabControl1.Controls.Add(Me.tpSettings)
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Location = New System.Drawing.Point(0, 0)
    Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(677, 603)
    Me.TabControl1.TabIndex = 0
    '
    'tpRooms
    '
    Me.tpRooms.Controls.Add(Me.UcZeileEdit1)
    Me.tpRooms.Location = New System.Drawing.Point(4, 22)
    Me.tpRooms.Name = "tpRooms"
    Me.tpRooms.Padding = New System.Windows.Forms.Padding(3)
    Me.tpRooms.Size = New System.Drawing.Size(669, 577)
    Me.tpRooms.TabIndex = 0
    Me.tpRooms.Text = "Räume"
    Me.tpRooms.UseVisualStyleBackColor = True
    '
    'UcZeileEdit1
    '
    Me.UcZeileEdit1.BackColor = System.Drawing.SystemColors.Window
    Me.UcZeileEdit1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UcZeileEdit1.Location = New System.Drawing.Point(3, 3)
    Me.UcZeileEdit1.Name = "UcZeileEdit1"
    Me.UcZeileEdit1.Size = New System.Drawing.Size(663, 571)
    Me.UcZeileEdit1.TabIndex = 0
    '
    'tpRoomTypes
    '
    Me.tpRoomTypes.Controls.Add(Me.UcTypenEdit1)
    Me.tpRoomTypes.Location = New System.Drawing.Point(4, 22)
    Me.tpRoomTypes.Name = "tpRoomTypes"
    Me.tpRoomTypes.Padding = New System.Windows.Forms.Padding(3)
    Me.tpRoomTypes.Size = New System.Drawing.Size(669, 577)
    Me.tpRoomTypes.TabIndex = 1
    Me.tpRoomTypes.Text = "Raumtypen"
    Me.tpRoomTypes.UseVisualStyleBackColor = True
    '
    'UcTypenEdit1
    '
    Me.UcTypenEdit1.BackColor = System.Drawing.SystemColors.Window
    Me.UcTypenEdit1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UcTypenEdit1.Location = New System.Drawing.Point(3, 3)
    Me.UcTypenEdit1.Name = "UcTypenEdit1"
    Me.UcTypenEdit1.Size = New System.Drawing.Size(663, 571)
    Me.UcTypenEdit1.TabIndex = 0
    '
    'tpOGroups
    '
    Me.tpOGroups.Controls.Add(Me.UcOgrpAddEdit1)
    Me.tpOGroups.Location = New System.Drawing.Point(4, 22)
    Me.tpOGroups.Name = "tpOGroups"
    Me.tpOGroups.Padding = New System.Windows.Forms.Padding(3)
    Me.tpOGroups.Size = New System.Drawing.Size(669, 577)
    Me.tpOGroups.TabIndex = 2
    Me.tpOGroups.Text = "Obergruppen"
    Me.tpOGroups.UseVisualStyleBackColor = True
    '
    'UcOgrpAddEdit1
    '
    Me.UcOgrpAddEdit1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UcOgrpAddEdit1.Location = New System.Drawing.Point(3, 3)
    Me.UcOgrpAddEdit1.Name = "UcOgrpAddEdit1"
    Me.UcOgrpAddEdit1.Size = New System.Drawing.Size(663, 571)
    Me.UcOgrpAddEdit1.TabIndex = 0
    '
    'tpSettings
    '
    Me.tpSettings.Controls.Add(Me.UcEinstellungen1)
    Me.tpSettings.Location = New System.Drawing.Point(4, 22)
    Me.tpSettings.Name = "tpSettings"
    Me.tpSettings.Padding = New System.Windows.Forms.Padding(3)
    Me.tpSettings.Size = New System.Drawing.Size(669, 577)
    Me.tpSettings.TabIndex = 3
    Me.tpSettings.Text = "Einstellungen"
    Me.tpSettings.UseVisualStyleBackColor = True
    '
    'UcEinstellungen1
    '
    Me.UcEinstellungen1.BackColor = System.Drawing.SystemColors.Window
    Me.UcEinstellungen1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UcEinstellungen1.Location = New System.Drawing.Point(3, 3)
    Me.UcEinstellungen1.Name = "UcEinstellungen1"
    Me.UcEinstellungen1.pAnzeigeProSeite = 30
    Me.UcEinstellungen1.pBreiteZimmerspalte = 50
    Me.UcEinstellungen1.pMonate = 4
    Me.UcEinstellungen1.pZoomfaktor = 10
    Me.UcEinstellungen1.Size = New System.Drawing.Size(663, 571)
    Me.UcEinstellungen1.TabIndex = 0
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.dgAufstellung)
    Me.TabPage1.Location = New System.Drawing.Point(4, 22)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Size = New System.Drawing.Size(669, 577)
    Me.TabPage1.TabIndex = 4
    Me.TabPage1.Text = "Aufstellungvarianten"
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'dgAufstellung
    '
    Me.dgAufstellung.AllowUserToAddRows = False
    Me.dgAufstellung.AllowUserToDeleteRows = False
    Me.dgAufstellung.AllowUserToResizeRows = False
    DataGridViewCellStyle16.BackColor = System.Drawing.Color.Cornsilk
    Me.dgAufstellung.BackgroundColor = System.Drawing.Color.White
    Me.dgAufstellung.BorderStyle = System.Windows.Forms.BorderStyle.None
    DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
    DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
    DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgAufstellung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgAufstellung.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colImage, Me.colFill, Me.colAddVar, Me.colDelVar})
    DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Khaki
    DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgAufstellung.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgAufstellung.EnableHeadersVisualStyles = False
    Me.dgAufstellung.Location = New System.Drawing.Point(0, 0)
    Me.dgAufstellung.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
    Me.dgAufstellung.MultiSelect = False
    Me.dgAufstellung.Name = "dgAufstellung"
    Me.dgAufstellung.RowHeadersWidth = 25
    Me.dgAufstellung.RowTemplate.Height = 35
    Me.dgAufstellung.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    Me.dgAufstellung.ShowEditingIcon = False
    Me.dgAufstellung.Size = New System.Drawing.Size(669, 577)
    Me.dgAufstellung.TabIndex = 38
    '
    'cmdClose
    '
    Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
    Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdClose.Location = New System.Drawing.Point(589, 609)
    Me.cmdClose.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
    Me.cmdClose.Name = "cmdClose"
    Me.cmdClose.Size = New System.Drawing.Size(76, 23)
    Me.cmdClose.TabIndex = 2
    Me.cmdClose.Text = "Schließen"
    Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdClose.UseVisualStyleBackColor = True
    '
    'cmdSave
    '
    Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
    Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdSave.Location = New System.Drawing.Point(502, 609)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.Size = New System.Drawing.Size(81, 23)
    Me.cmdSave.TabIndex = 3
    Me.cmdSave.Text = "Speichern"
    Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cmdSave.UseVisualStyleBackColor = True
    '
    'colName
    '
    Me.colName.DataPropertyName = "ItemName"
    Me.colName.HeaderText = "Bezeichnung"
    Me.colName.Name = "colName"
    Me.colName.ReadOnly = True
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
    'colAddVar
    '
    Me.colAddVar.HeaderText = ""
    Me.colAddVar.Image = My.Resources.Resources.add
    Me.colAddVar.Name = "colAddVar"
    '
    'colDelVar
    '
    Me.colDelVar.HeaderText = ""
    Me.colDelVar.Image = My.Resources.Resources.i_del
    Me.colDelVar.Name = "colDelVar"
    '
    'FVerwaltung
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(677, 641)
    Me.Controls.Add(Me.cmdSave)
    Me.Controls.Add(Me.cmdClose)
    Me.Controls.Add(Me.TabControl1)
    Me.Name = "FVerwaltung"
    Me.Text = "Verwaltung"
    Me.TabControl1.ResumeLayout(False)
    Me.tpRooms.ResumeLayout(False)
    Me.tpRoomTypes.ResumeLayout(False)
    Me.tpOGroups.ResumeLayout(False)
    Me.tpSettings.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    CType(Me.dgAufstellung, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents tpRooms As System.Windows.Forms.TabPage
  Friend WithEvents tpRoomTypes As System.Windows.Forms.TabPage
  Friend WithEvents cmdClose As System.Windows.Forms.Button
  Friend WithEvents cmdSave As System.Windows.Forms.Button
  Friend WithEvents tpOGroups As System.Windows.Forms.TabPage
  Friend WithEvents tpSettings As System.Windows.Forms.TabPage
  Friend WithEvents UcZeileEdit1 As GarlaRen.ucZeileEdit
  Friend WithEvents UcTypenEdit1 As GarlaRen.ucTypenEdit
  Friend WithEvents UcOgrpAddEdit1 As GarlaRen.ucOgrpAddEdit
  Friend WithEvents UcEinstellungen1 As GarlaRen.ucEinstellungen
  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents dgAufstellung As TORTERIO.TORTERIO_DataGridView
  Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents colImage As System.Windows.Forms.DataGridViewImageColumn
  Friend WithEvents colFill As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents colAddVar As System.Windows.Forms.DataGridViewImageColumn
  Friend WithEvents colDelVar As System.Windows.Forms.DataGridViewImageColumn
End Class
