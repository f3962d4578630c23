<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucEinstellungen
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUpDownZoomfaktorTage = New System.Windows.Forms.NumericUpDown()
        Me.dtpTimespanVon = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NupDownEintraegeZimmer = New System.Windows.Forms.NumericUpDown()
        Me.lbTag = New System.Windows.Forms.Label()
        Me.NUpDownTage = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbAbH = New System.Windows.Forms.ComboBox()
        Me.cbAbMin = New System.Windows.Forms.ComboBox()
        Me.cbAnH = New System.Windows.Forms.ComboBox()
        Me.cbAnMin = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbBreiteZimmerspalte = New System.Windows.Forms.NumericUpDown()
        CType(Me.NUpDownZoomfaktorTage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NupDownEintraegeZimmer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUpDownTage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.tbBreiteZimmerspalte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 30)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Zoomfaktor für Tage"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 130)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Startdatum der Anzeige"
        '
        'NUpDownZoomfaktorTage
        '
        Me.NUpDownZoomfaktorTage.Location = New System.Drawing.Point(201, 28)
        Me.NUpDownZoomfaktorTage.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NUpDownZoomfaktorTage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUpDownZoomfaktorTage.Name = "NUpDownZoomfaktorTage"
        Me.NUpDownZoomfaktorTage.Size = New System.Drawing.Size(45, 20)
        Me.NUpDownZoomfaktorTage.TabIndex = 26
        Me.NUpDownZoomfaktorTage.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'dtpTimespanVon
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.dtpTimespanVon, 2)
        Me.dtpTimespanVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTimespanVon.Location = New System.Drawing.Point(201, 128)
        Me.dtpTimespanVon.Name = "dtpTimespanVon"
        Me.dtpTimespanVon.Size = New System.Drawing.Size(99, 20)
        Me.dtpTimespanVon.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Einträge pro Seite"
        '
        'NupDownEintraegeZimmer
        '
        Me.NupDownEintraegeZimmer.Location = New System.Drawing.Point(201, 3)
        Me.NupDownEintraegeZimmer.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NupDownEintraegeZimmer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NupDownEintraegeZimmer.Name = "NupDownEintraegeZimmer"
        Me.NupDownEintraegeZimmer.Size = New System.Drawing.Size(45, 20)
        Me.NupDownEintraegeZimmer.TabIndex = 23
        Me.NupDownEintraegeZimmer.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lbTag
        '
        Me.lbTag.AutoSize = True
        Me.lbTag.Location = New System.Drawing.Point(3, 55)
        Me.lbTag.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbTag.Name = "lbTag"
        Me.lbTag.Size = New System.Drawing.Size(168, 13)
        Me.lbTag.TabIndex = 22
        Me.lbTag.Text = "Wieviel Monate werden angezeigt"
        '
        'NUpDownTage
        '
        Me.NUpDownTage.Location = New System.Drawing.Point(201, 53)
        Me.NUpDownTage.Maximum = New Decimal(New Integer() {36, 0, 0, 0})
        Me.NUpDownTage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUpDownTage.Name = "NUpDownTage"
        Me.NUpDownTage.Size = New System.Drawing.Size(39, 20)
        Me.NUpDownTage.TabIndex = 21
        Me.NUpDownTage.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 198.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 141.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lbTag, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAbH, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAbMin, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAnH, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbAnMin, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpTimespanVon, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.NUpDownTage, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.NUpDownZoomfaktorTage, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.NupDownEintraegeZimmer, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tbBreiteZimmerspalte, 1, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(390, 179)
        Me.TableLayoutPanel1.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 80)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Ankunftszeit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 105)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Abreisezeit"
        '
        'cbAbH
        '
        Me.cbAbH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAbH.FormattingEnabled = True
        Me.cbAbH.Location = New System.Drawing.Point(201, 103)
        Me.cbAbH.Name = "cbAbH"
        Me.cbAbH.Size = New System.Drawing.Size(45, 21)
        Me.cbAbH.TabIndex = 31
        '
        'cbAbMin
        '
        Me.cbAbMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAbMin.FormattingEnabled = True
        Me.cbAbMin.Location = New System.Drawing.Point(252, 103)
        Me.cbAbMin.Name = "cbAbMin"
        Me.cbAbMin.Size = New System.Drawing.Size(49, 21)
        Me.cbAbMin.TabIndex = 32
        '
        'cbAnH
        '
        Me.cbAnH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnH.FormattingEnabled = True
        Me.cbAnH.Location = New System.Drawing.Point(201, 78)
        Me.cbAnH.Name = "cbAnH"
        Me.cbAnH.Size = New System.Drawing.Size(45, 21)
        Me.cbAnH.TabIndex = 33
        '
        'cbAnMin
        '
        Me.cbAnMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnMin.FormattingEnabled = True
        Me.cbAnMin.Location = New System.Drawing.Point(252, 78)
        Me.cbAnMin.Name = "cbAnMin"
        Me.cbAnMin.Size = New System.Drawing.Size(49, 21)
        Me.cbAnMin.TabIndex = 34
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 155)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Breite der Raumspalte"
        '
        'tbBreiteZimmerspalte
        '
        Me.tbBreiteZimmerspalte.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.tbBreiteZimmerspalte.Location = New System.Drawing.Point(201, 153)
        Me.tbBreiteZimmerspalte.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.tbBreiteZimmerspalte.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbBreiteZimmerspalte.Name = "tbBreiteZimmerspalte"
        Me.tbBreiteZimmerspalte.Size = New System.Drawing.Size(45, 20)
        Me.tbBreiteZimmerspalte.TabIndex = 36
        Me.tbBreiteZimmerspalte.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'ucEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "ucEinstellungen"
        Me.Size = New System.Drawing.Size(414, 186)
        CType(Me.NUpDownZoomfaktorTage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NupDownEintraegeZimmer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUpDownTage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.tbBreiteZimmerspalte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUpDownZoomfaktorTage As System.Windows.Forms.NumericUpDown
    Friend WithEvents dtpTimespanVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NupDownEintraegeZimmer As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbTag As System.Windows.Forms.Label
    Friend WithEvents NUpDownTage As System.Windows.Forms.NumericUpDown
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbAbH As System.Windows.Forms.ComboBox
    Friend WithEvents cbAbMin As System.Windows.Forms.ComboBox
    Friend WithEvents cbAnH As System.Windows.Forms.ComboBox
    Friend WithEvents cbAnMin As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbBreiteZimmerspalte As System.Windows.Forms.NumericUpDown

End Class
