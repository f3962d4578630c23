<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGrunddaten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGrunddaten))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbAnzahlPers = New System.Windows.Forms.NumericUpDown()
        Me.tbDauer = New System.Windows.Forms.NumericUpDown()
        Me.tbBemerkung = New System.Windows.Forms.TextBox()
        Me.tbSonstiges = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbBeschreibung = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.tbAnzahlPers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDauer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Anzahl Personen"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbAnzahlPers, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbDauer, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbBemerkung, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbSonstiges, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbBeschreibung, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(490, 277)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 78)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Sonstiges"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 53)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Dauer (Tage)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 133)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Bemerkung"
        '
        'tbAnzahlPers
        '
        Me.tbAnzahlPers.Location = New System.Drawing.Point(123, 28)
        Me.tbAnzahlPers.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.tbAnzahlPers.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbAnzahlPers.Name = "tbAnzahlPers"
        Me.tbAnzahlPers.Size = New System.Drawing.Size(38, 20)
        Me.tbAnzahlPers.TabIndex = 1
        Me.tbAnzahlPers.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbDauer
        '
        Me.tbDauer.Location = New System.Drawing.Point(123, 53)
        Me.tbDauer.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.tbDauer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbDauer.Name = "tbDauer"
        Me.tbDauer.Size = New System.Drawing.Size(38, 20)
        Me.tbDauer.TabIndex = 2
        Me.tbDauer.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbBemerkung
        '
        Me.tbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbBemerkung.Location = New System.Drawing.Point(123, 133)
        Me.tbBemerkung.MaxLength = 250
        Me.tbBemerkung.Multiline = True
        Me.tbBemerkung.Name = "tbBemerkung"
        Me.tbBemerkung.Size = New System.Drawing.Size(364, 105)
        Me.tbBemerkung.TabIndex = 3
        '
        'tbSonstiges
        '
        Me.tbSonstiges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSonstiges.Location = New System.Drawing.Point(123, 78)
        Me.tbSonstiges.Multiline = True
        Me.tbSonstiges.Name = "tbSonstiges"
        Me.tbSonstiges.Size = New System.Drawing.Size(364, 49)
        Me.tbSonstiges.TabIndex = 4
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmdSave, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdClose, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(243, 244)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(244, 30)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.icon_save
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(3, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(147, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Reservierung speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(156, 3)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Abbrechen"
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Beschreibung"
        '
        'tbBeschreibung
        '
        Me.tbBeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbBeschreibung.Location = New System.Drawing.Point(123, 3)
        Me.tbBeschreibung.MaxLength = 200
        Me.tbBeschreibung.Name = "tbBeschreibung"
        Me.tbBeschreibung.Size = New System.Drawing.Size(364, 20)
        Me.tbBeschreibung.TabIndex = 6
        '
        'FGrunddaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(490, 277)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FGrunddaten"
        Me.Text = "Grunddaten Reservierung"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.tbAnzahlPers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDauer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbAnzahlPers As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbDauer As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents tbSonstiges As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbBeschreibung As System.Windows.Forms.TextBox
End Class
