<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTimeSpanAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTimeSpanAdd))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.tbZeitspanne = New System.Windows.Forms.TextBox()
        Me.dtpAbreise = New System.Windows.Forms.DateTimePicker()
        Me.dtpAnreise = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbBemerkung = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RadKeine = New System.Windows.Forms.RadioButton()
        Me.RadHP = New System.Windows.Forms.RadioButton()
        Me.RadFruehstueck = New System.Windows.Forms.RadioButton()
        Me.RadVP = New System.Windows.Forms.RadioButton()
        Me.radAI = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbPreis = New System.Windows.Forms.TextBox()
        Me.dtpBezahlt = New System.Windows.Forms.DateTimePicker()
        Me.tbBezahlt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbAnMin = New System.Windows.Forms.ComboBox()
        Me.cbAnH = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbNacht = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbAnzahl = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tbMehrfachzuweisungen = New System.Windows.Forms.TextBox()
        Me.llMehrfachzuweisung = New System.Windows.Forms.LinkLabel()
        Me.tbTel = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbKinder = New System.Windows.Forms.NumericUpDown()
        Me.tbErwachsene = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbSonstiges = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.dgLeistungen = New TORTERIO.TORTERIO_DataGridView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.UcRaumreservierung1 = New GarlaRen.ucRaumreservierung()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.tbNacht, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAnzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.tbKinder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbErwachsene, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dgLeistungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Image = My.Resources.Resources.icon_save
        Me.cmdAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd.Location = New System.Drawing.Point(33, 12)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(159, 23)
        Me.cmdAdd.TabIndex = 0
        Me.cmdAdd.Text = "Reservierung hinzufügen"
        Me.cmdAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(202, 12)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'tbZeitspanne
        '
        Me.tbZeitspanne.Location = New System.Drawing.Point(81, 22)
        Me.tbZeitspanne.MaxLength = 500
        Me.tbZeitspanne.Multiline = True
        Me.tbZeitspanne.Name = "tbZeitspanne"
        Me.tbZeitspanne.Size = New System.Drawing.Size(510, 64)
        Me.tbZeitspanne.TabIndex = 0
        '
        'dtpAbreise
        '
        Me.dtpAbreise.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAbreise.Location = New System.Drawing.Point(58, 120)
        Me.dtpAbreise.Name = "dtpAbreise"
        Me.dtpAbreise.Size = New System.Drawing.Size(92, 20)
        Me.dtpAbreise.TabIndex = 2
        '
        'dtpAnreise
        '
        Me.dtpAnreise.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAnreise.Location = New System.Drawing.Point(58, 97)
        Me.dtpAnreise.Name = "dtpAnreise"
        Me.dtpAnreise.Size = New System.Drawing.Size(92, 20)
        Me.dtpAnreise.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Abreise"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Anreise"
        '
        'tbBemerkung
        '
        Me.tbBemerkung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBemerkung.Location = New System.Drawing.Point(3, 16)
        Me.tbBemerkung.MaxLength = 1000
        Me.tbBemerkung.Multiline = True
        Me.tbBemerkung.Name = "tbBemerkung"
        Me.tbBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbBemerkung.Size = New System.Drawing.Size(594, 63)
        Me.tbBemerkung.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Bezeichnung"
        '
        'RadKeine
        '
        Me.RadKeine.AutoSize = True
        Me.RadKeine.Location = New System.Drawing.Point(15, 19)
        Me.RadKeine.Name = "RadKeine"
        Me.RadKeine.Size = New System.Drawing.Size(52, 17)
        Me.RadKeine.TabIndex = 0
        Me.RadKeine.Text = "Keine"
        Me.RadKeine.UseVisualStyleBackColor = True
        '
        'RadHP
        '
        Me.RadHP.AutoSize = True
        Me.RadHP.Location = New System.Drawing.Point(188, 19)
        Me.RadHP.Name = "RadHP"
        Me.RadHP.Size = New System.Drawing.Size(84, 17)
        Me.RadHP.TabIndex = 2
        Me.RadHP.Text = "Halbpension"
        Me.RadHP.UseVisualStyleBackColor = True
        '
        'RadFruehstueck
        '
        Me.RadFruehstueck.AutoSize = True
        Me.RadFruehstueck.Checked = True
        Me.RadFruehstueck.Location = New System.Drawing.Point(100, 19)
        Me.RadFruehstueck.Name = "RadFruehstueck"
        Me.RadFruehstueck.Size = New System.Drawing.Size(72, 17)
        Me.RadFruehstueck.TabIndex = 1
        Me.RadFruehstueck.TabStop = True
        Me.RadFruehstueck.Text = "Frühstück"
        Me.RadFruehstueck.UseVisualStyleBackColor = True
        '
        'RadVP
        '
        Me.RadVP.AutoSize = True
        Me.RadVP.Location = New System.Drawing.Point(278, 19)
        Me.RadVP.Name = "RadVP"
        Me.RadVP.Size = New System.Drawing.Size(79, 17)
        Me.RadVP.TabIndex = 3
        Me.RadVP.Text = "Vollpension"
        Me.RadVP.UseVisualStyleBackColor = True
        '
        'radAI
        '
        Me.radAI.AutoSize = True
        Me.radAI.Location = New System.Drawing.Point(363, 19)
        Me.radAI.Name = "radAI"
        Me.radAI.Size = New System.Drawing.Size(81, 17)
        Me.radAI.TabIndex = 4
        Me.radAI.Text = "All-Inclusive"
        Me.radAI.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadKeine)
        Me.GroupBox1.Controls.Add(Me.RadVP)
        Me.GroupBox1.Controls.Add(Me.radAI)
        Me.GroupBox1.Controls.Add(Me.RadFruehstueck)
        Me.GroupBox1.Controls.Add(Me.RadHP)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 321)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 41)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Verpflegung"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.tbPreis)
        Me.GroupBox2.Controls.Add(Me.dtpBezahlt)
        Me.GroupBox2.Controls.Add(Me.tbBezahlt)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cbAnMin)
        Me.GroupBox2.Controls.Add(Me.cbAnH)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.tbNacht)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.tbZeitspanne)
        Me.GroupBox2.Controls.Add(Me.dtpAnreise)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dtpAbreise)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(600, 175)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Grunddaten"
        '
        'tbPreis
        '
        Me.tbPreis.Location = New System.Drawing.Point(74, 147)
        Me.tbPreis.MaxLength = 50
        Me.tbPreis.Name = "tbPreis"
        Me.tbPreis.Size = New System.Drawing.Size(76, 20)
        Me.tbPreis.TabIndex = 6
        '
        'dtpBezahlt
        '
        Me.dtpBezahlt.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpBezahlt.Location = New System.Drawing.Point(514, 147)
        Me.dtpBezahlt.Name = "dtpBezahlt"
        Me.dtpBezahlt.Size = New System.Drawing.Size(79, 20)
        Me.dtpBezahlt.TabIndex = 8
        '
        'tbBezahlt
        '
        Me.tbBezahlt.Location = New System.Drawing.Point(232, 147)
        Me.tbBezahlt.MaxLength = 250
        Me.tbBezahlt.Name = "tbBezahlt"
        Me.tbBezahlt.Size = New System.Drawing.Size(276, 20)
        Me.tbBezahlt.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(166, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Bezahlt bei"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Preis (€)"
        '
        'cbAnMin
        '
        Me.cbAnMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnMin.FormattingEnabled = True
        Me.cbAnMin.Location = New System.Drawing.Point(362, 96)
        Me.cbAnMin.Name = "cbAnMin"
        Me.cbAnMin.Size = New System.Drawing.Size(48, 21)
        Me.cbAnMin.TabIndex = 4
        '
        'cbAnH
        '
        Me.cbAnH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnH.FormattingEnabled = True
        Me.cbAnH.Location = New System.Drawing.Point(309, 96)
        Me.cbAnH.Name = "cbAnH"
        Me.cbAnH.Size = New System.Drawing.Size(46, 21)
        Me.cbAnH.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(229, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Ankunftszeit"
        '
        'tbNacht
        '
        Me.tbNacht.Location = New System.Drawing.Point(309, 119)
        Me.tbNacht.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbNacht.Name = "tbNacht"
        Me.tbNacht.Size = New System.Drawing.Size(46, 20)
        Me.tbNacht.TabIndex = 5
        Me.tbNacht.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(229, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Nächtigungen"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(304, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Anzahl"
        '
        'tbAnzahl
        '
        Me.tbAnzahl.Enabled = False
        Me.tbAnzahl.Location = New System.Drawing.Point(349, 19)
        Me.tbAnzahl.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbAnzahl.Name = "tbAnzahl"
        Me.tbAnzahl.Size = New System.Drawing.Size(45, 20)
        Me.tbAnzahl.TabIndex = 2
        Me.tbAnzahl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.tbMehrfachzuweisungen)
        Me.GroupBox3.Controls.Add(Me.llMehrfachzuweisung)
        Me.GroupBox3.Controls.Add(Me.tbTel)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.tbEmail)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.tbKinder)
        Me.GroupBox3.Controls.Add(Me.tbErwachsene)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.tbAnzahl)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 187)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(600, 128)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Personen"
        '
        'tbMehrfachzuweisungen
        '
        Me.tbMehrfachzuweisungen.BackColor = System.Drawing.SystemColors.Window
        Me.tbMehrfachzuweisungen.Location = New System.Drawing.Point(126, 74)
        Me.tbMehrfachzuweisungen.Multiline = True
        Me.tbMehrfachzuweisungen.Name = "tbMehrfachzuweisungen"
        Me.tbMehrfachzuweisungen.ReadOnly = True
        Me.tbMehrfachzuweisungen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbMehrfachzuweisungen.Size = New System.Drawing.Size(348, 46)
        Me.tbMehrfachzuweisungen.TabIndex = 5
        '
        'llMehrfachzuweisung
        '
        Me.llMehrfachzuweisung.AutoSize = True
        Me.llMehrfachzuweisung.Location = New System.Drawing.Point(6, 77)
        Me.llMehrfachzuweisung.Name = "llMehrfachzuweisung"
        Me.llMehrfachzuweisung.Size = New System.Drawing.Size(114, 13)
        Me.llMehrfachzuweisung.TabIndex = 29
        Me.llMehrfachzuweisung.TabStop = True
        Me.llMehrfachzuweisung.Text = "Mehrfachzuweisungen"
        '
        'tbTel
        '
        Me.tbTel.Location = New System.Drawing.Point(81, 48)
        Me.tbTel.MaxLength = 50
        Me.tbTel.Name = "tbTel"
        Me.tbTel.Size = New System.Drawing.Size(183, 20)
        Me.tbTel.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Telefon"
        '
        'tbEmail
        '
        Me.tbEmail.Location = New System.Drawing.Point(349, 45)
        Me.tbEmail.MaxLength = 150
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(242, 20)
        Me.tbEmail.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(304, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Email"
        '
        'tbKinder
        '
        Me.tbKinder.Location = New System.Drawing.Point(208, 19)
        Me.tbKinder.Name = "tbKinder"
        Me.tbKinder.Size = New System.Drawing.Size(56, 20)
        Me.tbKinder.TabIndex = 1
        '
        'tbErwachsene
        '
        Me.tbErwachsene.Location = New System.Drawing.Point(81, 19)
        Me.tbErwachsene.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.tbErwachsene.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbErwachsene.Name = "tbErwachsene"
        Me.tbErwachsene.Size = New System.Drawing.Size(56, 20)
        Me.tbErwachsene.TabIndex = 0
        Me.tbErwachsene.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(160, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Kinder"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Erwachsene"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.tbBemerkung)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 368)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(600, 82)
        Me.GroupBox4.TabIndex = 29
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bemerkung"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbSonstiges)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 456)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(600, 83)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Sonstiges"
        '
        'tbSonstiges
        '
        Me.tbSonstiges.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSonstiges.Location = New System.Drawing.Point(3, 16)
        Me.tbSonstiges.MaxLength = 1000
        Me.tbSonstiges.Multiline = True
        Me.tbSonstiges.Name = "tbSonstiges"
        Me.tbSonstiges.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbSonstiges.Size = New System.Drawing.Size(594, 64)
        Me.tbSonstiges.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.64286!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.35714!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdClose, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAdd, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(341, 686)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(280, 38)
        Me.TableLayoutPanel1.TabIndex = 31
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.dgLeistungen)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 582)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(597, 98)
        Me.GroupBox6.TabIndex = 32
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Ausstattung im Raum"
        '
        'dgLeistungen
        '
        Me.dgLeistungen.AllowUserToAddRows = False
        Me.dgLeistungen.AllowUserToDeleteRows = False
        Me.dgLeistungen.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLeistungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgLeistungen.EnableHeadersVisualStyles = False
        Me.dgLeistungen.Location = New System.Drawing.Point(3, 16)
        Me.dgLeistungen.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.dgLeistungen.MultiSelect = False
        Me.dgLeistungen.Name = "dgLeistungen"
        Me.dgLeistungen.RowHeadersWidth = 25
        Me.dgLeistungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgLeistungen.ShowEditingIcon = False
        Me.dgLeistungen.Size = New System.Drawing.Size(591, 79)
        Me.dgLeistungen.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(632, 574)
        Me.TabControl1.TabIndex = 33
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(624, 548)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Grunddaten"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.UcRaumreservierung1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(624, 548)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Raumreservierung"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'UcRaumreservierung1
        '
        Me.UcRaumreservierung1.Data = Nothing
        Me.UcRaumreservierung1.DataSource = Nothing
        Me.UcRaumreservierung1.Location = New System.Drawing.Point(4, 7)
        Me.UcRaumreservierung1.Name = "UcRaumreservierung1"
        Me.UcRaumreservierung1.PersPNR = ""
        Me.UcRaumreservierung1.RaumID = 0
        Me.UcRaumreservierung1.Size = New System.Drawing.Size(615, 700)
        Me.UcRaumreservierung1.TabIndex = 0
        Me.UcRaumreservierung1.TeilnehmerPNR = ""
        '
        'FTimeSpanAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(639, 727)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FTimeSpanAdd"
        Me.Text = "FTimeSpanAdd"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.tbNacht, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAnzahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.tbKinder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbErwachsene, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.dgLeistungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents tbZeitspanne As System.Windows.Forms.TextBox
    Friend WithEvents dtpAbreise As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAnreise As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadKeine As System.Windows.Forms.RadioButton
    Friend WithEvents RadHP As System.Windows.Forms.RadioButton
    Friend WithEvents RadFruehstueck As System.Windows.Forms.RadioButton
    Friend WithEvents RadVP As System.Windows.Forms.RadioButton
    Friend WithEvents radAI As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbAnzahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbKinder As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbErwachsene As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tbSonstiges As System.Windows.Forms.TextBox
    Friend WithEvents tbNacht As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents dgLeistungen As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents cbAnMin As System.Windows.Forms.ComboBox
    Friend WithEvents cbAnH As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbTel As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbMehrfachzuweisungen As System.Windows.Forms.TextBox
    Friend WithEvents llMehrfachzuweisung As System.Windows.Forms.LinkLabel
    Friend WithEvents dtpBezahlt As System.Windows.Forms.DateTimePicker
    Friend WithEvents tbBezahlt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbPreis As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents UcRaumreservierung1 As GarlaRen.ucRaumreservierung
End Class
