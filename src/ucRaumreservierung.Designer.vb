<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucRaumreservierung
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdPers = New System.Windows.Forms.Button
        Me.txtPersEmail = New System.Windows.Forms.TextBox
        Me.txtPersTel = New System.Windows.Forms.TextBox
        Me.txtPersName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dtpBis = New System.Windows.Forms.DateTimePicker
        Me.dtpVon = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtBezeichnung = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.rbVar1 = New System.Windows.Forms.RadioButton
        Me.rbVar2 = New System.Windows.Forms.RadioButton
        Me.rbVar3 = New System.Windows.Forms.RadioButton
        Me.rbVar4 = New System.Windows.Forms.RadioButton
        Me.rbVar5 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkDurchsagen = New System.Windows.Forms.CheckBox
        Me.chkMikrofon = New System.Windows.Forms.CheckBox
        Me.chkBeamer = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.nudTeilnehmerAnzahl = New System.Windows.Forms.NumericUpDown
        Me.cmbFirma = New System.Windows.Forms.ComboBox
        Me.cmdTeilnehmer = New System.Windows.Forms.Button
        Me.txtTeilnehmer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.pbRoomImg = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nudTeilnehmerAnzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRoomImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdPers)
        Me.GroupBox1.Controls.Add(Me.txtPersEmail)
        Me.GroupBox1.Controls.Add(Me.txtPersTel)
        Me.GroupBox1.Controls.Add(Me.txtPersName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 177)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(329, 106)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auftraggeber"
        '
        'cmdPers
        '
        Me.cmdPers.BackgroundImage = My.Resources.Resources.Person
        Me.cmdPers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPers.Location = New System.Drawing.Point(301, 19)
        Me.cmdPers.Name = "cmdPers"
        Me.cmdPers.Size = New System.Drawing.Size(22, 20)
        Me.cmdPers.TabIndex = 3
        Me.cmdPers.UseVisualStyleBackColor = True
        '
        'txtPersEmail
        '
        Me.txtPersEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPersEmail.Location = New System.Drawing.Point(79, 71)
        Me.txtPersEmail.Name = "txtPersEmail"
        Me.txtPersEmail.Size = New System.Drawing.Size(215, 20)
        Me.txtPersEmail.TabIndex = 2
        '
        'txtPersTel
        '
        Me.txtPersTel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPersTel.Location = New System.Drawing.Point(79, 45)
        Me.txtPersTel.Name = "txtPersTel"
        Me.txtPersTel.Size = New System.Drawing.Size(215, 20)
        Me.txtPersTel.TabIndex = 2
        '
        'txtPersName
        '
        Me.txtPersName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPersName.Location = New System.Drawing.Point(79, 19)
        Me.txtPersName.Name = "txtPersName"
        Me.txtPersName.Size = New System.Drawing.Size(215, 20)
        Me.txtPersName.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "E-Mail"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Tel-Nr."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dtpBis)
        Me.GroupBox2.Controls.Add(Me.dtpVon)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(329, 81)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zeitraum"
        '
        'dtpBis
        '
        Me.dtpBis.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.dtpBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBis.Location = New System.Drawing.Point(79, 45)
        Me.dtpBis.Name = "dtpBis"
        Me.dtpBis.Size = New System.Drawing.Size(122, 20)
        Me.dtpBis.TabIndex = 1
        '
        'dtpVon
        '
        Me.dtpVon.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.dtpVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVon.Location = New System.Drawing.Point(79, 19)
        Me.dtpVon.Name = "dtpVon"
        Me.dtpVon.Size = New System.Drawing.Size(122, 20)
        Me.dtpVon.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Von"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Bis"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtBezeichnung)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(606, 81)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bezeichnung bzw. Art der Veranstaltung"
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBezeichnung.Location = New System.Drawing.Point(6, 19)
        Me.txtBezeichnung.Multiline = True
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(594, 56)
        Me.txtBezeichnung.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox4.Location = New System.Drawing.Point(338, 289)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(268, 106)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Aufstellungsvarianten"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.rbVar1)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbVar2)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbVar3)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbVar4)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbVar5)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(262, 87)
        Me.FlowLayoutPanel1.TabIndex = 5
        '
        'rbVar1
        '
        Me.rbVar1.AutoSize = True
        Me.rbVar1.Image = My.Resources.Resources.Var1
        Me.rbVar1.Location = New System.Drawing.Point(3, 3)
        Me.rbVar1.Name = "rbVar1"
        Me.rbVar1.Size = New System.Drawing.Size(74, 50)
        Me.rbVar1.TabIndex = 0
        Me.rbVar1.TabStop = True
        Me.rbVar1.UseVisualStyleBackColor = True
        Me.rbVar1.Visible = False
        '
        'rbVar2
        '
        Me.rbVar2.AutoSize = True
        Me.rbVar2.Image = My.Resources.Resources.Var2
        Me.rbVar2.Location = New System.Drawing.Point(83, 3)
        Me.rbVar2.Name = "rbVar2"
        Me.rbVar2.Size = New System.Drawing.Size(74, 50)
        Me.rbVar2.TabIndex = 1
        Me.rbVar2.TabStop = True
        Me.rbVar2.UseVisualStyleBackColor = True
        Me.rbVar2.Visible = False
        '
        'rbVar3
        '
        Me.rbVar3.AutoSize = True
        Me.rbVar3.Image = My.Resources.Resources.Var3
        Me.rbVar3.Location = New System.Drawing.Point(163, 3)
        Me.rbVar3.Name = "rbVar3"
        Me.rbVar3.Size = New System.Drawing.Size(74, 50)
        Me.rbVar3.TabIndex = 2
        Me.rbVar3.TabStop = True
        Me.rbVar3.UseVisualStyleBackColor = True
        Me.rbVar3.Visible = False
        '
        'rbVar4
        '
        Me.rbVar4.AutoSize = True
        Me.rbVar4.Image = My.Resources.Resources.Var4
        Me.rbVar4.Location = New System.Drawing.Point(3, 59)
        Me.rbVar4.Name = "rbVar4"
        Me.rbVar4.Size = New System.Drawing.Size(74, 50)
        Me.rbVar4.TabIndex = 3
        Me.rbVar4.TabStop = True
        Me.rbVar4.UseVisualStyleBackColor = True
        Me.rbVar4.Visible = False
        '
        'rbVar5
        '
        Me.rbVar5.AutoSize = True
        Me.rbVar5.Image = My.Resources.Resources.Var5
        Me.rbVar5.Location = New System.Drawing.Point(83, 59)
        Me.rbVar5.Name = "rbVar5"
        Me.rbVar5.Size = New System.Drawing.Size(74, 50)
        Me.rbVar5.TabIndex = 4
        Me.rbVar5.TabStop = True
        Me.rbVar5.UseVisualStyleBackColor = True
        Me.rbVar5.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkDurchsagen)
        Me.GroupBox5.Controls.Add(Me.chkMikrofon)
        Me.GroupBox5.Controls.Add(Me.chkBeamer)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 401)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(270, 134)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ausstattung"
        Me.GroupBox5.Visible = False
        '
        'chkDurchsagen
        '
        Me.chkDurchsagen.AutoSize = True
        Me.chkDurchsagen.Location = New System.Drawing.Point(6, 65)
        Me.chkDurchsagen.Name = "chkDurchsagen"
        Me.chkDurchsagen.Size = New System.Drawing.Size(113, 17)
        Me.chkDurchsagen.TabIndex = 2
        Me.chkDurchsagen.Text = "keine Durchsagen"
        Me.chkDurchsagen.UseVisualStyleBackColor = True
        '
        'chkMikrofon
        '
        Me.chkMikrofon.AutoSize = True
        Me.chkMikrofon.Location = New System.Drawing.Point(6, 42)
        Me.chkMikrofon.Name = "chkMikrofon"
        Me.chkMikrofon.Size = New System.Drawing.Size(67, 17)
        Me.chkMikrofon.TabIndex = 1
        Me.chkMikrofon.Text = "Mikrofon"
        Me.chkMikrofon.UseVisualStyleBackColor = True
        '
        'chkBeamer
        '
        Me.chkBeamer.AutoSize = True
        Me.chkBeamer.Location = New System.Drawing.Point(6, 19)
        Me.chkBeamer.Name = "chkBeamer"
        Me.chkBeamer.Size = New System.Drawing.Size(62, 17)
        Me.chkBeamer.TabIndex = 0
        Me.chkBeamer.Text = "Beamer"
        Me.chkBeamer.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.nudTeilnehmerAnzahl)
        Me.GroupBox6.Controls.Add(Me.cmbFirma)
        Me.GroupBox6.Controls.Add(Me.cmdTeilnehmer)
        Me.GroupBox6.Controls.Add(Me.txtTeilnehmer)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 289)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(329, 106)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Teilnehmer"
        '
        'nudTeilnehmerAnzahl
        '
        Me.nudTeilnehmerAnzahl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.nudTeilnehmerAnzahl.Location = New System.Drawing.Point(79, 72)
        Me.nudTeilnehmerAnzahl.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudTeilnehmerAnzahl.Name = "nudTeilnehmerAnzahl"
        Me.nudTeilnehmerAnzahl.Size = New System.Drawing.Size(117, 20)
        Me.nudTeilnehmerAnzahl.TabIndex = 5
        '
        'cmbFirma
        '
        Me.cmbFirma.DisplayMember = "NAME"
        Me.cmbFirma.FormattingEnabled = True
        Me.cmbFirma.Location = New System.Drawing.Point(79, 19)
        Me.cmbFirma.Name = "cmbFirma"
        Me.cmbFirma.Size = New System.Drawing.Size(215, 21)
        Me.cmbFirma.TabIndex = 4
        Me.cmbFirma.ValueMember = "ID"
        '
        'cmdTeilnehmer
        '
        Me.cmdTeilnehmer.BackgroundImage = My.Resources.Resources.Person
        Me.cmdTeilnehmer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTeilnehmer.Location = New System.Drawing.Point(301, 45)
        Me.cmdTeilnehmer.Name = "cmdTeilnehmer"
        Me.cmdTeilnehmer.Size = New System.Drawing.Size(22, 20)
        Me.cmdTeilnehmer.TabIndex = 3
        Me.cmdTeilnehmer.UseVisualStyleBackColor = True
        '
        'txtTeilnehmer
        '
        Me.txtTeilnehmer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTeilnehmer.Location = New System.Drawing.Point(79, 45)
        Me.txtTeilnehmer.Name = "txtTeilnehmer"
        Me.txtTeilnehmer.Size = New System.Drawing.Size(215, 20)
        Me.txtTeilnehmer.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Anzahl"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Teilnehmer"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Firma"
        '
        'pbRoomImg
        '
        Me.pbRoomImg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbRoomImg.Location = New System.Drawing.Point(3, 16)
        Me.pbRoomImg.Name = "pbRoomImg"
        Me.pbRoomImg.Size = New System.Drawing.Size(265, 174)
        Me.pbRoomImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbRoomImg.TabIndex = 7
        Me.pbRoomImg.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.pbRoomImg)
        Me.GroupBox7.Location = New System.Drawing.Point(338, 90)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(271, 193)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Raumvorschau"
        '
        'ucRaumreservierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ucRaumreservierung"
        Me.Size = New System.Drawing.Size(615, 571)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.nudTeilnehmerAnzahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRoomImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPersEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPersTel As System.Windows.Forms.TextBox
    Friend WithEvents txtPersName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbVar5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbVar4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbVar3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbVar2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbVar1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDurchsagen As System.Windows.Forms.CheckBox
    Friend WithEvents chkMikrofon As System.Windows.Forms.CheckBox
    Friend WithEvents chkBeamer As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPers As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdTeilnehmer As System.Windows.Forms.Button
    Friend WithEvents txtTeilnehmer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbFirma As System.Windows.Forms.ComboBox
    Friend WithEvents nudTeilnehmerAnzahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pbRoomImg As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox

End Class
