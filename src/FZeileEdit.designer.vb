<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FZeileEdit
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FZeileEdit))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmbZeile = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbZimmertyp = New System.Windows.Forms.ComboBox()
        Me.dgLeistungen = New TORTERIO.TORTERIO_DataGridView()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbOgrp = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbPreis = New System.Windows.Forms.TextBox()
        Me.cmbLeistung = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAnsprech = New System.Windows.Forms.TextBox()
        Me.cmdPers = New System.Windows.Forms.Button()
        Me.dgAufstellung = New TORTERIO.TORTERIO_DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.colAssigned = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colFill = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgLeistungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgAufstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 71.07143!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.92857!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdClose, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSave, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(141, 434)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(280, 32)
        Me.TableLayoutPanel1.TabIndex = 32
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(201, 6)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(76, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Image = My.Resources.Resources.icon_save
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(110, 6)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmbZeile
        '
        Me.cmbZeile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZeile.FormattingEnabled = True
        Me.cmbZeile.Location = New System.Drawing.Point(96, 36)
        Me.cmbZeile.Name = "cmbZeile"
        Me.cmbZeile.Size = New System.Drawing.Size(324, 21)
        Me.cmbZeile.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Raum"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Raumtyp"
        '
        'cmbZimmertyp
        '
        Me.cmbZimmertyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZimmertyp.FormattingEnabled = True
        Me.cmbZimmertyp.Location = New System.Drawing.Point(96, 63)
        Me.cmbZimmertyp.Name = "cmbZimmertyp"
        Me.cmbZimmertyp.Size = New System.Drawing.Size(324, 21)
        Me.cmbZimmertyp.TabIndex = 2
        '
        'dgLeistungen
        '
        Me.dgLeistungen.AllowUserToAddRows = False
        Me.dgLeistungen.AllowUserToDeleteRows = False
        Me.dgLeistungen.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Cornsilk
        Me.dgLeistungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLeistungen.BackgroundColor = System.Drawing.Color.White
        Me.dgLeistungen.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLeistungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLeistungen.EnableHeadersVisualStyles = False
        Me.dgLeistungen.Location = New System.Drawing.Point(15, 321)
        Me.dgLeistungen.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.dgLeistungen.MultiSelect = False
        Me.dgLeistungen.Name = "dgLeistungen"
        Me.dgLeistungen.RowHeadersWidth = 25
        Me.dgLeistungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgLeistungen.ShowEditingIcon = False
        Me.dgLeistungen.Size = New System.Drawing.Size(406, 110)
        Me.dgLeistungen.TabIndex = 37
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(287, 288)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(133, 23)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = "Leistung hinzufügen"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Obergruppe"
        '
        'cmbOgrp
        '
        Me.cmbOgrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOgrp.FormattingEnabled = True
        Me.cmbOgrp.Location = New System.Drawing.Point(96, 9)
        Me.cmbOgrp.Name = "cmbOgrp"
        Me.cmbOgrp.Size = New System.Drawing.Size(324, 21)
        Me.cmbOgrp.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel2.Location = New System.Drawing.Point(15, 315)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(403, 3)
        Me.Panel2.TabIndex = 42
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Raumpreis (€)"
        '
        'tbPreis
        '
        Me.tbPreis.Location = New System.Drawing.Point(96, 116)
        Me.tbPreis.MaxLength = 10
        Me.tbPreis.Name = "tbPreis"
        Me.tbPreis.Size = New System.Drawing.Size(100, 20)
        Me.tbPreis.TabIndex = 43
        '
        'cmbLeistung
        '
        Me.cmbLeistung.FormattingEnabled = True
        Me.cmbLeistung.Location = New System.Drawing.Point(15, 288)
        Me.cmbLeistung.Name = "cmbLeistung"
        Me.cmbLeistung.Size = New System.Drawing.Size(266, 21)
        Me.cmbLeistung.TabIndex = 44
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Ansprechperson"
        '
        'txtAnsprech
        '
        Me.txtAnsprech.Location = New System.Drawing.Point(96, 90)
        Me.txtAnsprech.MaxLength = 10
        Me.txtAnsprech.Name = "txtAnsprech"
        Me.txtAnsprech.ReadOnly = True
        Me.txtAnsprech.Size = New System.Drawing.Size(296, 20)
        Me.txtAnsprech.TabIndex = 43
        '
        'cmdPers
        '
        Me.cmdPers.BackgroundImage = My.Resources.Resources.Person
        Me.cmdPers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPers.Location = New System.Drawing.Point(398, 90)
        Me.cmdPers.Name = "cmdPers"
        Me.cmdPers.Size = New System.Drawing.Size(22, 20)
        Me.cmdPers.TabIndex = 45
        Me.cmdPers.UseVisualStyleBackColor = True
        '
        'dgAufstellung
        '
        Me.dgAufstellung.AllowUserToAddRows = False
        Me.dgAufstellung.AllowUserToDeleteRows = False
        Me.dgAufstellung.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Cornsilk
        Me.dgAufstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAufstellung.BackgroundColor = System.Drawing.Color.White
        Me.dgAufstellung.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAufstellung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAufstellung.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAssigned, Me.colName, Me.colImage, Me.colFill})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgAufstellung.EnableHeadersVisualStyles = False
        Me.dgAufstellung.Location = New System.Drawing.Point(15, 170)
        Me.dgAufstellung.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.dgAufstellung.MultiSelect = False
        Me.dgAufstellung.Name = "dgAufstellung"
        Me.dgAufstellung.RowHeadersWidth = 25
        Me.dgAufstellung.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgAufstellung.ShowEditingIcon = False
        Me.dgAufstellung.Size = New System.Drawing.Size(406, 109)
        Me.dgAufstellung.TabIndex = 37
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Aufstellungsvarianten"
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
        '
        'colImage
        '
        Me.colImage.DataPropertyName = "Image"
        Me.colImage.HeaderText = ""
        Me.colImage.Name = "colImage"
        '
        'colFill
        '
        Me.colFill.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFill.HeaderText = ""
        Me.colFill.Name = "colFill"
        '
        'FZeileEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(433, 478)
        Me.Controls.Add(Me.cmdPers)
        Me.Controls.Add(Me.cmbLeistung)
        Me.Controls.Add(Me.txtAnsprech)
        Me.Controls.Add(Me.tbPreis)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cmbOgrp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.dgAufstellung)
        Me.Controls.Add(Me.dgLeistungen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbZimmertyp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbZeile)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FZeileEdit"
        Me.Text = "Raum bearbeiten"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dgLeistungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgAufstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbZeile As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbZimmertyp As System.Windows.Forms.ComboBox
    Friend WithEvents dgLeistungen As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbOgrp As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbPreis As System.Windows.Forms.TextBox
    Friend WithEvents cmbLeistung As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAnsprech As System.Windows.Forms.TextBox
    Friend WithEvents cmdPers As System.Windows.Forms.Button
    Friend WithEvents dgAufstellung As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents colAssigned As DataGridViewCheckBoxColumn
    Friend WithEvents colName As DataGridViewTextBoxColumn
    Friend WithEvents colImage As DataGridViewImageColumn
    Friend WithEvents colFill As DataGridViewTextBoxColumn
End Class
