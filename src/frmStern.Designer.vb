<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmStern
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public CommonDialogDateiOpen As System.Windows.Forms.OpenFileDialog
	Public CommonDialogDateiSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents cmdDatenLesen As System.Windows.Forms.Button
	Public WithEvents cmdDatenSpeichern As System.Windows.Forms.Button
	Public WithEvents fraSternDaten As System.Windows.Forms.GroupBox
	Public WithEvents TimerAufstart As System.Windows.Forms.Timer
	Public WithEvents cmdKurveAus As System.Windows.Forms.Button
	Public WithEvents picKurvenForm As System.Windows.Forms.PictureBox
	Public WithEvents lblKurvenWerte As System.Windows.Forms.Label
	Public WithEvents lblKurvenFormText As System.Windows.Forms.Label
	Public WithEvents lblTextAussen As System.Windows.Forms.Label
	Public WithEvents lblTextInnen As System.Windows.Forms.Label
	Public WithEvents fraKurvenForm As System.Windows.Forms.GroupBox
	Public WithEvents optSternformDreiD As System.Windows.Forms.RadioButton
	Public WithEvents optSternFormNormal As System.Windows.Forms.RadioButton
	Public WithEvents fraSternform As System.Windows.Forms.GroupBox
	Public WithEvents vsbYFaktor As System.Windows.Forms.VScrollBar
	Public WithEvents cmdSetFaktor As System.Windows.Forms.Button
	Public WithEvents lblYFaktor As System.Windows.Forms.Label
	Public WithEvents fraYFaktor As System.Windows.Forms.GroupBox
	Public WithEvents cmdRückstellen As System.Windows.Forms.Button
	Public WithEvents lblZiehen As System.Windows.Forms.Label
	Public WithEvents fraZiehen As System.Windows.Forms.GroupBox
	Public WithEvents chkZweiA4 As System.Windows.Forms.CheckBox
	Public WithEvents cmdBildSpeichern As System.Windows.Forms.Button
	Public WithEvents optStrichdickeDick As System.Windows.Forms.RadioButton
	Public WithEvents optStrichdickeDünn As System.Windows.Forms.RadioButton
	Public WithEvents FraOptionen As System.Windows.Forms.GroupBox
	Public WithEvents cmdBeenden As System.Windows.Forms.Button
	Public WithEvents cmdDrucken As System.Windows.Forms.Button
	Public WithEvents hsbInnen As System.Windows.Forms.HScrollBar
	Public WithEvents hsbAussen As System.Windows.Forms.HScrollBar
	Public WithEvents hsbAnzahl As System.Windows.Forms.HScrollBar
	Public WithEvents lblDateiName As System.Windows.Forms.Label
	Public WithEvents lblTest As System.Windows.Forms.Label
	Public WithEvents lblInnen As System.Windows.Forms.Label
	Public WithEvents lblAussen As System.Windows.Forms.Label
	Public WithEvents lblAnzahl As System.Windows.Forms.Label
	Public WithEvents lblInnenDurchmesser As System.Windows.Forms.Label
	Public WithEvents lblAussenDurchmesser As System.Windows.Forms.Label
	Public WithEvents lblAnzahlSpitzen As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStern))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.fraSternDaten = New System.Windows.Forms.GroupBox
		Me.cmdDatenLesen = New System.Windows.Forms.Button
		Me.cmdDatenSpeichern = New System.Windows.Forms.Button
		Me.fraKurvenForm = New System.Windows.Forms.GroupBox
		Me.cmdTest = New System.Windows.Forms.Button
		Me.cmdKurveAus = New System.Windows.Forms.Button
		Me.picKurvenForm = New System.Windows.Forms.PictureBox
		Me.lblKurvenWerte = New System.Windows.Forms.Label
		Me.lblKurvenFormText = New System.Windows.Forms.Label
		Me.lblTextAussen = New System.Windows.Forms.Label
		Me.lblTextInnen = New System.Windows.Forms.Label
		Me.lblTest = New System.Windows.Forms.Label
		Me.fraSternform = New System.Windows.Forms.GroupBox
		Me.optSternformDreiD = New System.Windows.Forms.RadioButton
		Me.optSternFormNormal = New System.Windows.Forms.RadioButton
		Me.fraYFaktor = New System.Windows.Forms.GroupBox
		Me.vsbYFaktor = New System.Windows.Forms.VScrollBar
		Me.cmdSetFaktor = New System.Windows.Forms.Button
		Me.lblYFaktor = New System.Windows.Forms.Label
		Me.lblZiehen = New System.Windows.Forms.Label
		Me.FraOptionen = New System.Windows.Forms.GroupBox
		Me.optStrichdickeDick = New System.Windows.Forms.RadioButton
		Me.optStrichdickeDünn = New System.Windows.Forms.RadioButton
		Me.cmdRückstellen = New System.Windows.Forms.Button
		Me.cmdDruckenVorschau = New System.Windows.Forms.Button
		Me.chkZweiA4 = New System.Windows.Forms.CheckBox
		Me.cmdBildSpeichern = New System.Windows.Forms.Button
		Me.cmdDrucken = New System.Windows.Forms.Button
		Me.CommonDialogDateiOpen = New System.Windows.Forms.OpenFileDialog
		Me.CommonDialogDateiSave = New System.Windows.Forms.SaveFileDialog
		Me.TimerAufstart = New System.Windows.Forms.Timer(Me.components)
		Me.fraZiehen = New System.Windows.Forms.GroupBox
		Me.hsbInnen = New System.Windows.Forms.HScrollBar
		Me.hsbAussen = New System.Windows.Forms.HScrollBar
		Me.hsbAnzahl = New System.Windows.Forms.HScrollBar
		Me.lblDateiName = New System.Windows.Forms.Label
		Me.lblInnen = New System.Windows.Forms.Label
		Me.lblAussen = New System.Windows.Forms.Label
		Me.lblAnzahl = New System.Windows.Forms.Label
		Me.lblInnenDurchmesser = New System.Windows.Forms.Label
		Me.lblAussenDurchmesser = New System.Windows.Forms.Label
		Me.lblAnzahlSpitzen = New System.Windows.Forms.Label
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.hsbRahmen = New System.Windows.Forms.HScrollBar
		Me.lblRahmen = New System.Windows.Forms.Label
		Me.fraRahmen = New System.Windows.Forms.GroupBox
		Me.chkRahmenQuadrat = New System.Windows.Forms.CheckBox
		Me.chkRahmenKreis = New System.Windows.Forms.CheckBox
		Me.TimerBedienung = New System.Windows.Forms.Timer(Me.components)
		Me.picStern = New System.Windows.Forms.PictureBox
		Me.cmdBeenden = New System.Windows.Forms.Button
		Me.gbxMassSchritte = New System.Windows.Forms.GroupBox
		Me.optMassSchritte01cm = New System.Windows.Forms.RadioButton
		Me.optMassSchritte05cm = New System.Windows.Forms.RadioButton
		Me.gbxAnzahlSterne = New System.Windows.Forms.GroupBox
		Me.chkAufeinander = New System.Windows.Forms.CheckBox
		Me.rbuAnzSterne6 = New System.Windows.Forms.RadioButton
		Me.rbuAnzSterne4 = New System.Windows.Forms.RadioButton
		Me.rbuAnzSterne2 = New System.Windows.Forms.RadioButton
		Me.rbuAnzSterne1 = New System.Windows.Forms.RadioButton
		Me.chkDatenBeschriftungAus = New System.Windows.Forms.CheckBox
		Me.lblZweiBlätter = New System.Windows.Forms.Label
		Me.chkPunktMitteAus = New System.Windows.Forms.CheckBox
		Me.fraSternDaten.SuspendLayout()
		Me.fraKurvenForm.SuspendLayout()
		CType(Me.picKurvenForm, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraSternform.SuspendLayout()
		Me.fraYFaktor.SuspendLayout()
		Me.FraOptionen.SuspendLayout()
		Me.fraZiehen.SuspendLayout()
		Me.fraRahmen.SuspendLayout()
		CType(Me.picStern, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbxMassSchritte.SuspendLayout()
		Me.gbxAnzahlSterne.SuspendLayout()
		Me.SuspendLayout()
		'
		'fraSternDaten
		'
		Me.fraSternDaten.BackColor = System.Drawing.SystemColors.Control
		Me.fraSternDaten.Controls.Add(Me.cmdDatenLesen)
		Me.fraSternDaten.Controls.Add(Me.cmdDatenSpeichern)
		Me.fraSternDaten.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraSternDaten.Location = New System.Drawing.Point(8, 472)
		Me.fraSternDaten.Margin = New System.Windows.Forms.Padding(4)
		Me.fraSternDaten.Name = "fraSternDaten"
		Me.fraSternDaten.Padding = New System.Windows.Forms.Padding(0)
		Me.fraSternDaten.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSternDaten.Size = New System.Drawing.Size(176, 59)
		Me.fraSternDaten.TabIndex = 38
		Me.fraSternDaten.TabStop = False
		Me.fraSternDaten.Text = "Stern-Daten (*)"
		Me.ToolTip1.SetToolTip(Me.fraSternDaten, "Die Sterndaten werden in einer stn-Datei gespeichert")
		'
		'cmdDatenLesen
		'
		Me.cmdDatenLesen.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDatenLesen.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDatenLesen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDatenLesen.Image = My.Resources.Resources.OPEN
		Me.cmdDatenLesen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdDatenLesen.Location = New System.Drawing.Point(96, 24)
		Me.cmdDatenLesen.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdDatenLesen.Name = "cmdDatenLesen"
		Me.cmdDatenLesen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDatenLesen.Size = New System.Drawing.Size(72, 29)
		Me.cmdDatenLesen.TabIndex = 40
		Me.cmdDatenLesen.Text = "Lesen"
		Me.cmdDatenLesen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ToolTip1.SetToolTip(Me.cmdDatenLesen, "Lesen der Stern-Daten (*.stn)")
		Me.cmdDatenLesen.UseVisualStyleBackColor = False
		'
		'cmdDatenSpeichern
		'
		Me.cmdDatenSpeichern.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDatenSpeichern.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDatenSpeichern.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDatenSpeichern.Image = My.Resources.Resources.DISK04
		Me.cmdDatenSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdDatenSpeichern.Location = New System.Drawing.Point(8, 24)
		Me.cmdDatenSpeichern.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdDatenSpeichern.Name = "cmdDatenSpeichern"
		Me.cmdDatenSpeichern.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDatenSpeichern.Size = New System.Drawing.Size(85, 29)
		Me.cmdDatenSpeichern.TabIndex = 39
		Me.cmdDatenSpeichern.Text = "Speichern"
		Me.cmdDatenSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ToolTip1.SetToolTip(Me.cmdDatenSpeichern, "Speichern der Stern-Daten (*.stn)")
		Me.cmdDatenSpeichern.UseVisualStyleBackColor = False
		'
		'fraKurvenForm
		'
		Me.fraKurvenForm.BackColor = System.Drawing.SystemColors.Control
		Me.fraKurvenForm.Controls.Add(Me.cmdTest)
		Me.fraKurvenForm.Controls.Add(Me.cmdKurveAus)
		Me.fraKurvenForm.Controls.Add(Me.picKurvenForm)
		Me.fraKurvenForm.Controls.Add(Me.lblKurvenWerte)
		Me.fraKurvenForm.Controls.Add(Me.lblKurvenFormText)
		Me.fraKurvenForm.Controls.Add(Me.lblTextAussen)
		Me.fraKurvenForm.Controls.Add(Me.lblTextInnen)
		Me.fraKurvenForm.Controls.Add(Me.lblTest)
		Me.fraKurvenForm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraKurvenForm.Location = New System.Drawing.Point(10, 535)
		Me.fraKurvenForm.Margin = New System.Windows.Forms.Padding(4)
		Me.fraKurvenForm.Name = "fraKurvenForm"
		Me.fraKurvenForm.Padding = New System.Windows.Forms.Padding(0)
		Me.fraKurvenForm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraKurvenForm.Size = New System.Drawing.Size(524, 130)
		Me.fraKurvenForm.TabIndex = 30
		Me.fraKurvenForm.TabStop = False
		Me.fraKurvenForm.Text = "Kurvenform"
		Me.ToolTip1.SetToolTip(Me.fraKurvenForm, "Eine Stern-Linie kann an 3 Punkten verbogen werden")
		'
		'cmdTest
		'
		Me.cmdTest.Location = New System.Drawing.Point(8, 48)
		Me.cmdTest.Name = "cmdTest"
		Me.cmdTest.Size = New System.Drawing.Size(40, 32)
		Me.cmdTest.TabIndex = 38
		Me.cmdTest.Text = "Test"
		Me.cmdTest.UseVisualStyleBackColor = True
		Me.cmdTest.Visible = False
		'
		'cmdKurveAus
		'
		Me.cmdKurveAus.BackColor = System.Drawing.SystemColors.Control
		Me.cmdKurveAus.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdKurveAus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdKurveAus.Location = New System.Drawing.Point(410, 55)
		Me.cmdKurveAus.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdKurveAus.Name = "cmdKurveAus"
		Me.cmdKurveAus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdKurveAus.Size = New System.Drawing.Size(94, 38)
		Me.cmdKurveAus.TabIndex = 35
		Me.cmdKurveAus.Text = "Kurve aus  (X)"
		Me.ToolTip1.SetToolTip(Me.cmdKurveAus, "Stern-Kurven ausschalten")
		Me.cmdKurveAus.UseVisualStyleBackColor = False
		'
		'picKurvenForm
		'
		Me.picKurvenForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.picKurvenForm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picKurvenForm.Cursor = System.Windows.Forms.Cursors.Default
		Me.picKurvenForm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picKurvenForm.Location = New System.Drawing.Point(112, 19)
		Me.picKurvenForm.Margin = New System.Windows.Forms.Padding(4)
		Me.picKurvenForm.Name = "picKurvenForm"
		Me.picKurvenForm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picKurvenForm.Size = New System.Drawing.Size(196, 74)
		Me.picKurvenForm.TabIndex = 31
		Me.picKurvenForm.TabStop = False
		'
		'lblKurvenWerte
		'
		Me.lblKurvenWerte.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblKurvenWerte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblKurvenWerte.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKurvenWerte.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblKurvenWerte.Location = New System.Drawing.Point(318, 19)
		Me.lblKurvenWerte.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblKurvenWerte.Name = "lblKurvenWerte"
		Me.lblKurvenWerte.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKurvenWerte.Size = New System.Drawing.Size(197, 20)
		Me.lblKurvenWerte.TabIndex = 37
		Me.lblKurvenWerte.Text = "Kurvenwerte"
		Me.ToolTip1.SetToolTip(Me.lblKurvenWerte, "Abweichung in cm")
		'
		'lblKurvenFormText
		'
		Me.lblKurvenFormText.BackColor = System.Drawing.SystemColors.Control
		Me.lblKurvenFormText.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKurvenFormText.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblKurvenFormText.Location = New System.Drawing.Point(16, 104)
		Me.lblKurvenFormText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblKurvenFormText.Name = "lblKurvenFormText"
		Me.lblKurvenFormText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKurvenFormText.Size = New System.Drawing.Size(496, 20)
		Me.lblKurvenFormText.TabIndex = 36
		'
		'lblTextAussen
		'
		Me.lblTextAussen.BackColor = System.Drawing.SystemColors.Control
		Me.lblTextAussen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTextAussen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblTextAussen.Location = New System.Drawing.Point(312, 48)
		Me.lblTextAussen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblTextAussen.Name = "lblTextAussen"
		Me.lblTextAussen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTextAussen.Size = New System.Drawing.Size(66, 38)
		Me.lblTextAussen.TabIndex = 33
		Me.lblTextAussen.Text = "Stern aussen"
		'
		'lblTextInnen
		'
		Me.lblTextInnen.BackColor = System.Drawing.SystemColors.Control
		Me.lblTextInnen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTextInnen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblTextInnen.Location = New System.Drawing.Point(48, 48)
		Me.lblTextInnen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblTextInnen.Name = "lblTextInnen"
		Me.lblTextInnen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTextInnen.Size = New System.Drawing.Size(57, 38)
		Me.lblTextInnen.TabIndex = 32
		Me.lblTextInnen.Text = "Stern innen"
		Me.lblTextInnen.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblTest
		'
		Me.lblTest.BackColor = System.Drawing.SystemColors.Control
		Me.lblTest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTest.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTest.Location = New System.Drawing.Point(8, 24)
		Me.lblTest.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblTest.Name = "lblTest"
		Me.lblTest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTest.Size = New System.Drawing.Size(96, 20)
		Me.lblTest.TabIndex = 34
		Me.lblTest.Text = "Test"
		Me.lblTest.Visible = False
		'
		'fraSternform
		'
		Me.fraSternform.BackColor = System.Drawing.SystemColors.Control
		Me.fraSternform.Controls.Add(Me.optSternformDreiD)
		Me.fraSternform.Controls.Add(Me.optSternFormNormal)
		Me.fraSternform.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraSternform.Location = New System.Drawing.Point(8, 320)
		Me.fraSternform.Margin = New System.Windows.Forms.Padding(4)
		Me.fraSternform.Name = "fraSternform"
		Me.fraSternform.Padding = New System.Windows.Forms.Padding(0)
		Me.fraSternform.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSternform.Size = New System.Drawing.Size(176, 41)
		Me.fraSternform.TabIndex = 25
		Me.fraSternform.TabStop = False
		Me.fraSternform.Text = "Sternform  +"
		Me.ToolTip1.SetToolTip(Me.fraSternform, "Bei Drei-D werden die Sternecken mit dem Zentrum verbunden")
		'
		'optSternformDreiD
		'
		Me.optSternformDreiD.AutoSize = True
		Me.optSternformDreiD.BackColor = System.Drawing.SystemColors.Control
		Me.optSternformDreiD.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSternformDreiD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSternformDreiD.Location = New System.Drawing.Point(96, 16)
		Me.optSternformDreiD.Margin = New System.Windows.Forms.Padding(4)
		Me.optSternformDreiD.Name = "optSternformDreiD"
		Me.optSternformDreiD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSternformDreiD.Size = New System.Drawing.Size(45, 19)
		Me.optSternformDreiD.TabIndex = 27
		Me.optSternformDreiD.TabStop = True
		Me.optSternformDreiD.Text = "3-D"
		Me.optSternformDreiD.UseVisualStyleBackColor = False
		'
		'optSternFormNormal
		'
		Me.optSternFormNormal.BackColor = System.Drawing.SystemColors.Control
		Me.optSternFormNormal.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSternFormNormal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSternFormNormal.Location = New System.Drawing.Point(10, 19)
		Me.optSternFormNormal.Margin = New System.Windows.Forms.Padding(4)
		Me.optSternFormNormal.Name = "optSternFormNormal"
		Me.optSternFormNormal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSternFormNormal.Size = New System.Drawing.Size(76, 20)
		Me.optSternFormNormal.TabIndex = 26
		Me.optSternFormNormal.TabStop = True
		Me.optSternFormNormal.Text = "normal"
		Me.optSternFormNormal.UseVisualStyleBackColor = False
		'
		'fraYFaktor
		'
		Me.fraYFaktor.BackColor = System.Drawing.SystemColors.Control
		Me.fraYFaktor.Controls.Add(Me.vsbYFaktor)
		Me.fraYFaktor.Controls.Add(Me.cmdSetFaktor)
		Me.fraYFaktor.Controls.Add(Me.lblYFaktor)
		Me.fraYFaktor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraYFaktor.Location = New System.Drawing.Point(544, 120)
		Me.fraYFaktor.Margin = New System.Windows.Forms.Padding(4)
		Me.fraYFaktor.Name = "fraYFaktor"
		Me.fraYFaktor.Padding = New System.Windows.Forms.Padding(0)
		Me.fraYFaktor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraYFaktor.Size = New System.Drawing.Size(112, 136)
		Me.fraYFaktor.TabIndex = 21
		Me.fraYFaktor.TabStop = False
		Me.fraYFaktor.Text = "Höhe (%)"
		Me.ToolTip1.SetToolTip(Me.fraYFaktor, "Höhe verstellen")
		'
		'vsbYFaktor
		'
		Me.vsbYFaktor.Cursor = System.Windows.Forms.Cursors.Default
		Me.vsbYFaktor.LargeChange = 1
		Me.vsbYFaktor.Location = New System.Drawing.Point(16, 24)
		Me.vsbYFaktor.Maximum = 30
		Me.vsbYFaktor.Minimum = 1
		Me.vsbYFaktor.Name = "vsbYFaktor"
		Me.vsbYFaktor.Size = New System.Drawing.Size(20, 56)
		Me.vsbYFaktor.TabIndex = 24
		Me.vsbYFaktor.TabStop = True
		Me.vsbYFaktor.Value = 10
		'
		'cmdSetFaktor
		'
		Me.cmdSetFaktor.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSetFaktor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSetFaktor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSetFaktor.Location = New System.Drawing.Point(8, 88)
		Me.cmdSetFaktor.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdSetFaktor.Name = "cmdSetFaktor"
		Me.cmdSetFaktor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSetFaktor.Size = New System.Drawing.Size(96, 42)
		Me.cmdSetFaktor.TabIndex = 22
		Me.cmdSetFaktor.Text = "Höhe 100%  (X)"
		Me.ToolTip1.SetToolTip(Me.cmdSetFaktor, "Höhe auf 100% stellen")
		Me.cmdSetFaktor.UseVisualStyleBackColor = False
		'
		'lblYFaktor
		'
		Me.lblYFaktor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblYFaktor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblYFaktor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblYFaktor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblYFaktor.Location = New System.Drawing.Point(48, 40)
		Me.lblYFaktor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblYFaktor.Name = "lblYFaktor"
		Me.lblYFaktor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblYFaktor.Size = New System.Drawing.Size(38, 21)
		Me.lblYFaktor.TabIndex = 23
		Me.lblYFaktor.Text = "100"
		Me.lblYFaktor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblZiehen
		'
		Me.lblZiehen.BackColor = System.Drawing.SystemColors.Control
		Me.lblZiehen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblZiehen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblZiehen.Location = New System.Drawing.Point(8, 24)
		Me.lblZiehen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblZiehen.Name = "lblZiehen"
		Me.lblZiehen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblZiehen.Size = New System.Drawing.Size(96, 160)
		Me.lblZiehen.TabIndex = 20
		Me.ToolTip1.SetToolTip(Me.lblZiehen, "Ziehen der Stern-Ecken")
		'
		'FraOptionen
		'
		Me.FraOptionen.BackColor = System.Drawing.SystemColors.Control
		Me.FraOptionen.Controls.Add(Me.optStrichdickeDick)
		Me.FraOptionen.Controls.Add(Me.optStrichdickeDünn)
		Me.FraOptionen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraOptionen.Location = New System.Drawing.Point(8, 376)
		Me.FraOptionen.Margin = New System.Windows.Forms.Padding(4)
		Me.FraOptionen.Name = "FraOptionen"
		Me.FraOptionen.Padding = New System.Windows.Forms.Padding(0)
		Me.FraOptionen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraOptionen.Size = New System.Drawing.Size(176, 48)
		Me.FraOptionen.TabIndex = 11
		Me.FraOptionen.TabStop = False
		Me.FraOptionen.Text = "Strichdicke   ____"
		Me.ToolTip1.SetToolTip(Me.FraOptionen, "Der dicke Strich ist auf dem Drucker weniger dick!")
		'
		'optStrichdickeDick
		'
		Me.optStrichdickeDick.BackColor = System.Drawing.SystemColors.Control
		Me.optStrichdickeDick.Cursor = System.Windows.Forms.Cursors.Default
		Me.optStrichdickeDick.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optStrichdickeDick.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStrichdickeDick.Location = New System.Drawing.Point(96, 24)
		Me.optStrichdickeDick.Margin = New System.Windows.Forms.Padding(4)
		Me.optStrichdickeDick.Name = "optStrichdickeDick"
		Me.optStrichdickeDick.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optStrichdickeDick.Size = New System.Drawing.Size(66, 20)
		Me.optStrichdickeDick.TabIndex = 28
		Me.optStrichdickeDick.TabStop = True
		Me.optStrichdickeDick.Text = "dick --"
		Me.optStrichdickeDick.UseVisualStyleBackColor = False
		'
		'optStrichdickeDünn
		'
		Me.optStrichdickeDünn.BackColor = System.Drawing.SystemColors.Control
		Me.optStrichdickeDünn.Cursor = System.Windows.Forms.Cursors.Default
		Me.optStrichdickeDünn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStrichdickeDünn.Location = New System.Drawing.Point(8, 24)
		Me.optStrichdickeDünn.Margin = New System.Windows.Forms.Padding(4)
		Me.optStrichdickeDünn.Name = "optStrichdickeDünn"
		Me.optStrichdickeDünn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optStrichdickeDünn.Size = New System.Drawing.Size(66, 20)
		Me.optStrichdickeDünn.TabIndex = 13
		Me.optStrichdickeDünn.TabStop = True
		Me.optStrichdickeDünn.Text = "dünn --"
		Me.optStrichdickeDünn.UseVisualStyleBackColor = False
		'
		'cmdRückstellen
		'
		Me.cmdRückstellen.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRückstellen.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRückstellen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRückstellen.Location = New System.Drawing.Point(8, 184)
		Me.cmdRückstellen.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdRückstellen.Name = "cmdRückstellen"
		Me.cmdRückstellen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRückstellen.Size = New System.Drawing.Size(96, 40)
		Me.cmdRückstellen.TabIndex = 19
		Me.cmdRückstellen.Text = "Rückstellen (X)"
		Me.ToolTip1.SetToolTip(Me.cmdRückstellen, "Verzogene Ecken zurückstellen")
		Me.cmdRückstellen.UseVisualStyleBackColor = False
		'
		'cmdDruckenVorschau
		'
		Me.cmdDruckenVorschau.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.cmdDruckenVorschau.Image = My.Resources.Resources.PREVIEW
		Me.cmdDruckenVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdDruckenVorschau.Location = New System.Drawing.Point(544, 544)
		Me.cmdDruckenVorschau.Name = "cmdDruckenVorschau"
		Me.cmdDruckenVorschau.Size = New System.Drawing.Size(104, 40)
		Me.cmdDruckenVorschau.TabIndex = 51
		Me.cmdDruckenVorschau.Text = "Drucken mit Vorschau"
		Me.cmdDruckenVorschau.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ToolTip1.SetToolTip(Me.cmdDruckenVorschau, "Zuerst wird die Druck-Vorschau gezeigt")
		Me.cmdDruckenVorschau.UseVisualStyleBackColor = True
		'
		'chkZweiA4
		'
		Me.chkZweiA4.BackColor = System.Drawing.SystemColors.Control
		Me.chkZweiA4.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkZweiA4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkZweiA4.Image = My.Resources.Resources.COPY
		Me.chkZweiA4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkZweiA4.Location = New System.Drawing.Point(16, 432)
		Me.chkZweiA4.Margin = New System.Windows.Forms.Padding(4)
		Me.chkZweiA4.Name = "chkZweiA4"
		Me.chkZweiA4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkZweiA4.Size = New System.Drawing.Size(96, 32)
		Me.chkZweiA4.TabIndex = 17
		Me.chkZweiA4.Text = "2 Blätter"
		Me.ToolTip1.SetToolTip(Me.chkZweiA4, "Der Stern wird auf zwei A4-Blätter verteilt")
		Me.chkZweiA4.UseVisualStyleBackColor = False
		'
		'cmdBildSpeichern
		'
		Me.cmdBildSpeichern.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBildSpeichern.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBildSpeichern.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBildSpeichern.Image = My.Resources.Resources.DISK04
		Me.cmdBildSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdBildSpeichern.Location = New System.Drawing.Point(544, 496)
		Me.cmdBildSpeichern.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdBildSpeichern.Name = "cmdBildSpeichern"
		Me.cmdBildSpeichern.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBildSpeichern.Size = New System.Drawing.Size(104, 40)
		Me.cmdBildSpeichern.TabIndex = 12
		Me.cmdBildSpeichern.Text = "Bild (bmp)  speichern"
		Me.cmdBildSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ToolTip1.SetToolTip(Me.cmdBildSpeichern, "Speichern als bmp-Datei zum Weiterverarbeiten mit Paint usw.")
		Me.cmdBildSpeichern.UseVisualStyleBackColor = False
		'
		'cmdDrucken
		'
		Me.cmdDrucken.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDrucken.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDrucken.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDrucken.Image = CType(resources.GetObject("cmdDrucken.Image"), System.Drawing.Image)
		Me.cmdDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdDrucken.Location = New System.Drawing.Point(544, 592)
		Me.cmdDrucken.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdDrucken.Name = "cmdDrucken"
		Me.cmdDrucken.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDrucken.Size = New System.Drawing.Size(104, 29)
		Me.cmdDrucken.TabIndex = 9
		Me.cmdDrucken.Text = "  Drucken"
		Me.cmdDrucken.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ToolTip1.SetToolTip(Me.cmdDrucken, "Drucken ohne Vorschau")
		Me.cmdDrucken.UseVisualStyleBackColor = False
		'
		'TimerAufstart
		'
		Me.TimerAufstart.Interval = 300
		'
		'fraZiehen
		'
		Me.fraZiehen.BackColor = System.Drawing.SystemColors.Control
		Me.fraZiehen.Controls.Add(Me.cmdRückstellen)
		Me.fraZiehen.Controls.Add(Me.lblZiehen)
		Me.fraZiehen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraZiehen.Location = New System.Drawing.Point(544, 256)
		Me.fraZiehen.Margin = New System.Windows.Forms.Padding(4)
		Me.fraZiehen.Name = "fraZiehen"
		Me.fraZiehen.Padding = New System.Windows.Forms.Padding(0)
		Me.fraZiehen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraZiehen.Size = New System.Drawing.Size(112, 232)
		Me.fraZiehen.TabIndex = 18
		Me.fraZiehen.TabStop = False
		Me.fraZiehen.Text = "Ziehen"
		'
		'hsbInnen
		'
		Me.hsbInnen.Cursor = System.Windows.Forms.Cursors.Default
		Me.hsbInnen.Location = New System.Drawing.Point(8, 144)
		Me.hsbInnen.Maximum = 300
		Me.hsbInnen.Minimum = 1
		Me.hsbInnen.Name = "hsbInnen"
		Me.hsbInnen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.hsbInnen.Size = New System.Drawing.Size(120, 17)
		Me.hsbInnen.TabIndex = 3
		Me.hsbInnen.TabStop = True
		Me.hsbInnen.Value = 1
		'
		'hsbAussen
		'
		Me.hsbAussen.Cursor = System.Windows.Forms.Cursors.Default
		Me.hsbAussen.Location = New System.Drawing.Point(8, 88)
		Me.hsbAussen.Maximum = 300
		Me.hsbAussen.Minimum = 2
		Me.hsbAussen.Name = "hsbAussen"
		Me.hsbAussen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.hsbAussen.Size = New System.Drawing.Size(120, 17)
		Me.hsbAussen.TabIndex = 2
		Me.hsbAussen.TabStop = True
		Me.hsbAussen.Value = 2
		'
		'hsbAnzahl
		'
		Me.hsbAnzahl.Cursor = System.Windows.Forms.Cursors.Default
		Me.hsbAnzahl.LargeChange = 1
		Me.hsbAnzahl.Location = New System.Drawing.Point(8, 32)
		Me.hsbAnzahl.Maximum = 48
		Me.hsbAnzahl.Minimum = 2
		Me.hsbAnzahl.Name = "hsbAnzahl"
		Me.hsbAnzahl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.hsbAnzahl.Size = New System.Drawing.Size(120, 17)
		Me.hsbAnzahl.TabIndex = 1
		Me.hsbAnzahl.TabStop = True
		Me.hsbAnzahl.Value = 2
		'
		'lblDateiName
		'
		Me.lblDateiName.BackColor = System.Drawing.SystemColors.Control
		Me.lblDateiName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDateiName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDateiName.Location = New System.Drawing.Point(186, 508)
		Me.lblDateiName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblDateiName.Name = "lblDateiName"
		Me.lblDateiName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDateiName.Size = New System.Drawing.Size(346, 20)
		Me.lblDateiName.TabIndex = 41
		Me.lblDateiName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblInnen
		'
		Me.lblInnen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblInnen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblInnen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInnen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInnen.Location = New System.Drawing.Point(136, 142)
		Me.lblInnen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblInnen.Name = "lblInnen"
		Me.lblInnen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInnen.Size = New System.Drawing.Size(38, 24)
		Me.lblInnen.TabIndex = 16
		Me.lblInnen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblAussen
		'
		Me.lblAussen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblAussen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblAussen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAussen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAussen.Location = New System.Drawing.Point(136, 86)
		Me.lblAussen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblAussen.Name = "lblAussen"
		Me.lblAussen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAussen.Size = New System.Drawing.Size(38, 24)
		Me.lblAussen.TabIndex = 15
		Me.lblAussen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblAnzahl
		'
		Me.lblAnzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblAnzahl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblAnzahl.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAnzahl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAnzahl.Location = New System.Drawing.Point(136, 30)
		Me.lblAnzahl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblAnzahl.Name = "lblAnzahl"
		Me.lblAnzahl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAnzahl.Size = New System.Drawing.Size(38, 24)
		Me.lblAnzahl.TabIndex = 14
		Me.lblAnzahl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblInnenDurchmesser
		'
		Me.lblInnenDurchmesser.BackColor = System.Drawing.SystemColors.Control
		Me.lblInnenDurchmesser.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInnenDurchmesser.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInnenDurchmesser.Location = New System.Drawing.Point(8, 120)
		Me.lblInnenDurchmesser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblInnenDurchmesser.Name = "lblInnenDurchmesser"
		Me.lblInnenDurchmesser.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInnenDurchmesser.Size = New System.Drawing.Size(177, 16)
		Me.lblInnenDurchmesser.TabIndex = 6
		Me.lblInnenDurchmesser.Text = "> Innen-Durchmesser (cm) <"
		Me.lblInnenDurchmesser.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'lblAussenDurchmesser
		'
		Me.lblAussenDurchmesser.BackColor = System.Drawing.SystemColors.Control
		Me.lblAussenDurchmesser.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAussenDurchmesser.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAussenDurchmesser.Location = New System.Drawing.Point(8, 64)
		Me.lblAussenDurchmesser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblAussenDurchmesser.Name = "lblAussenDurchmesser"
		Me.lblAussenDurchmesser.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAussenDurchmesser.Size = New System.Drawing.Size(176, 16)
		Me.lblAussenDurchmesser.TabIndex = 5
		Me.lblAussenDurchmesser.Text = "< Aussen-Durchmesser (cm) >"
		Me.lblAussenDurchmesser.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'lblAnzahlSpitzen
		'
		Me.lblAnzahlSpitzen.BackColor = System.Drawing.SystemColors.Control
		Me.lblAnzahlSpitzen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAnzahlSpitzen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAnzahlSpitzen.Location = New System.Drawing.Point(16, 8)
		Me.lblAnzahlSpitzen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblAnzahlSpitzen.Name = "lblAnzahlSpitzen"
		Me.lblAnzahlSpitzen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAnzahlSpitzen.Size = New System.Drawing.Size(150, 16)
		Me.lblAnzahlSpitzen.TabIndex = 4
		Me.lblAnzahlSpitzen.Text = "Anzahl Spitzen  (VVVV)"
		Me.lblAnzahlSpitzen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'PrintPreviewDialog1
		'
		Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
		Me.PrintPreviewDialog1.Document = Me.PrintDocument1
		Me.PrintPreviewDialog1.Enabled = True
		Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
		Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
		Me.PrintPreviewDialog1.Visible = False
		'
		'hsbRahmen
		'
		Me.hsbRahmen.Location = New System.Drawing.Point(8, 24)
		Me.hsbRahmen.Maximum = 300
		Me.hsbRahmen.Minimum = 2
		Me.hsbRahmen.Name = "hsbRahmen"
		Me.hsbRahmen.Size = New System.Drawing.Size(112, 16)
		Me.hsbRahmen.TabIndex = 60
		Me.hsbRahmen.Value = 2
		'
		'lblRahmen
		'
		Me.lblRahmen.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblRahmen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblRahmen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRahmen.Location = New System.Drawing.Point(128, 22)
		Me.lblRahmen.Name = "lblRahmen"
		Me.lblRahmen.Size = New System.Drawing.Size(40, 24)
		Me.lblRahmen.TabIndex = 47
		Me.lblRahmen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'fraRahmen
		'
		Me.fraRahmen.BackColor = System.Drawing.SystemColors.Control
		Me.fraRahmen.Controls.Add(Me.chkRahmenQuadrat)
		Me.fraRahmen.Controls.Add(Me.chkRahmenKreis)
		Me.fraRahmen.Controls.Add(Me.lblRahmen)
		Me.fraRahmen.Controls.Add(Me.hsbRahmen)
		Me.fraRahmen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraRahmen.Location = New System.Drawing.Point(8, 176)
		Me.fraRahmen.Name = "fraRahmen"
		Me.fraRahmen.Size = New System.Drawing.Size(176, 80)
		Me.fraRahmen.TabIndex = 50
		Me.fraRahmen.TabStop = False
		Me.fraRahmen.Text = "[ Rahmen-Mass (cm) ]"
		'
		'chkRahmenQuadrat
		'
		Me.chkRahmenQuadrat.Location = New System.Drawing.Point(88, 48)
		Me.chkRahmenQuadrat.Name = "chkRahmenQuadrat"
		Me.chkRahmenQuadrat.Size = New System.Drawing.Size(80, 24)
		Me.chkRahmenQuadrat.TabIndex = 51
		Me.chkRahmenQuadrat.Text = "Quadrat #"
		Me.chkRahmenQuadrat.UseVisualStyleBackColor = True
		'
		'chkRahmenKreis
		'
		Me.chkRahmenKreis.Location = New System.Drawing.Point(8, 48)
		Me.chkRahmenKreis.Name = "chkRahmenKreis"
		Me.chkRahmenKreis.Size = New System.Drawing.Size(72, 24)
		Me.chkRahmenKreis.TabIndex = 50
		Me.chkRahmenKreis.Text = "Kreis  o"
		Me.chkRahmenKreis.UseVisualStyleBackColor = True
		'
		'TimerBedienung
		'
		Me.TimerBedienung.Enabled = True
		Me.TimerBedienung.Interval = 200
		'
		'picStern
		'
		Me.picStern.BackColor = System.Drawing.Color.White
		Me.picStern.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picStern.Location = New System.Drawing.Point(192, 40)
		Me.picStern.Name = "picStern"
		Me.picStern.Size = New System.Drawing.Size(346, 488)
		Me.picStern.TabIndex = 44
		Me.picStern.TabStop = False
		'
		'cmdBeenden
		'
		Me.cmdBeenden.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBeenden.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBeenden.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBeenden.Image = My.Resources.Resources.W95MBX01
		Me.cmdBeenden.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdBeenden.Location = New System.Drawing.Point(544, 632)
		Me.cmdBeenden.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdBeenden.Name = "cmdBeenden"
		Me.cmdBeenden.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBeenden.Size = New System.Drawing.Size(104, 29)
		Me.cmdBeenden.TabIndex = 10
		Me.cmdBeenden.Text = "  Beenden"
		Me.cmdBeenden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdBeenden.UseVisualStyleBackColor = False
		'
		'gbxMassSchritte
		'
		Me.gbxMassSchritte.Controls.Add(Me.optMassSchritte01cm)
		Me.gbxMassSchritte.Controls.Add(Me.optMassSchritte05cm)
		Me.gbxMassSchritte.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.gbxMassSchritte.Location = New System.Drawing.Point(8, 264)
		Me.gbxMassSchritte.Name = "gbxMassSchritte"
		Me.gbxMassSchritte.Size = New System.Drawing.Size(176, 48)
		Me.gbxMassSchritte.TabIndex = 52
		Me.gbxMassSchritte.TabStop = False
		Me.gbxMassSchritte.Text = "Mass-Schritte (IIII)"
		'
		'optMassSchritte01cm
		'
		Me.optMassSchritte01cm.ForeColor = System.Drawing.Color.Black
		Me.optMassSchritte01cm.Location = New System.Drawing.Point(96, 24)
		Me.optMassSchritte01cm.Name = "optMassSchritte01cm"
		Me.optMassSchritte01cm.Size = New System.Drawing.Size(72, 18)
		Me.optMassSchritte01cm.TabIndex = 1
		Me.optMassSchritte01cm.TabStop = True
		Me.optMassSchritte01cm.Text = "0.1 cm"
		Me.optMassSchritte01cm.UseVisualStyleBackColor = True
		'
		'optMassSchritte05cm
		'
		Me.optMassSchritte05cm.ForeColor = System.Drawing.Color.Black
		Me.optMassSchritte05cm.Location = New System.Drawing.Point(8, 24)
		Me.optMassSchritte05cm.Name = "optMassSchritte05cm"
		Me.optMassSchritte05cm.Size = New System.Drawing.Size(72, 17)
		Me.optMassSchritte05cm.TabIndex = 0
		Me.optMassSchritte05cm.TabStop = True
		Me.optMassSchritte05cm.Text = "0.5 cm"
		Me.optMassSchritte05cm.UseVisualStyleBackColor = True
		'
		'gbxAnzahlSterne
		'
		Me.gbxAnzahlSterne.Controls.Add(Me.chkAufeinander)
		Me.gbxAnzahlSterne.Controls.Add(Me.rbuAnzSterne6)
		Me.gbxAnzahlSterne.Controls.Add(Me.rbuAnzSterne4)
		Me.gbxAnzahlSterne.Controls.Add(Me.rbuAnzSterne2)
		Me.gbxAnzahlSterne.Controls.Add(Me.rbuAnzSterne1)
		Me.gbxAnzahlSterne.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.gbxAnzahlSterne.Location = New System.Drawing.Point(544, 16)
		Me.gbxAnzahlSterne.Name = "gbxAnzahlSterne"
		Me.gbxAnzahlSterne.Size = New System.Drawing.Size(112, 96)
		Me.gbxAnzahlSterne.TabIndex = 53
		Me.gbxAnzahlSterne.TabStop = False
		Me.gbxAnzahlSterne.Text = "Anzahl Sterne"
		'
		'chkAufeinander
		'
		Me.chkAufeinander.AutoSize = True
		Me.chkAufeinander.Location = New System.Drawing.Point(8, 72)
		Me.chkAufeinander.Name = "chkAufeinander"
		Me.chkAufeinander.Size = New System.Drawing.Size(92, 19)
		Me.chkAufeinander.TabIndex = 4
		Me.chkAufeinander.Text = "Aufeinander"
		Me.chkAufeinander.UseVisualStyleBackColor = True
		'
		'rbuAnzSterne6
		'
		Me.rbuAnzSterne6.AutoSize = True
		Me.rbuAnzSterne6.Location = New System.Drawing.Point(56, 48)
		Me.rbuAnzSterne6.Name = "rbuAnzSterne6"
		Me.rbuAnzSterne6.Size = New System.Drawing.Size(32, 19)
		Me.rbuAnzSterne6.TabIndex = 3
		Me.rbuAnzSterne6.TabStop = True
		Me.rbuAnzSterne6.Text = "6"
		Me.rbuAnzSterne6.UseVisualStyleBackColor = True
		'
		'rbuAnzSterne4
		'
		Me.rbuAnzSterne4.AutoSize = True
		Me.rbuAnzSterne4.Location = New System.Drawing.Point(8, 48)
		Me.rbuAnzSterne4.Name = "rbuAnzSterne4"
		Me.rbuAnzSterne4.Size = New System.Drawing.Size(32, 19)
		Me.rbuAnzSterne4.TabIndex = 2
		Me.rbuAnzSterne4.TabStop = True
		Me.rbuAnzSterne4.Text = "4"
		Me.rbuAnzSterne4.UseVisualStyleBackColor = True
		'
		'rbuAnzSterne2
		'
		Me.rbuAnzSterne2.AutoSize = True
		Me.rbuAnzSterne2.Location = New System.Drawing.Point(56, 24)
		Me.rbuAnzSterne2.Name = "rbuAnzSterne2"
		Me.rbuAnzSterne2.Size = New System.Drawing.Size(32, 19)
		Me.rbuAnzSterne2.TabIndex = 1
		Me.rbuAnzSterne2.TabStop = True
		Me.rbuAnzSterne2.Text = "2"
		Me.rbuAnzSterne2.UseVisualStyleBackColor = True
		'
		'rbuAnzSterne1
		'
		Me.rbuAnzSterne1.AutoSize = True
		Me.rbuAnzSterne1.Checked = True
		Me.rbuAnzSterne1.Location = New System.Drawing.Point(8, 24)
		Me.rbuAnzSterne1.Name = "rbuAnzSterne1"
		Me.rbuAnzSterne1.Size = New System.Drawing.Size(32, 19)
		Me.rbuAnzSterne1.TabIndex = 0
		Me.rbuAnzSterne1.TabStop = True
		Me.rbuAnzSterne1.Text = "1"
		Me.rbuAnzSterne1.UseVisualStyleBackColor = True
		'
		'chkDatenBeschriftungAus
		'
		Me.chkDatenBeschriftungAus.AutoSize = True
		Me.chkDatenBeschriftungAus.ForeColor = System.Drawing.Color.Black
		Me.chkDatenBeschriftungAus.Location = New System.Drawing.Point(200, 16)
		Me.chkDatenBeschriftungAus.Name = "chkDatenBeschriftungAus"
		Me.chkDatenBeschriftungAus.Size = New System.Drawing.Size(154, 19)
		Me.chkDatenBeschriftungAus.TabIndex = 54
		Me.chkDatenBeschriftungAus.Text = "Daten-Beschriftung aus"
		Me.chkDatenBeschriftungAus.UseVisualStyleBackColor = True
		'
		'lblZweiBlätter
		'
		Me.lblZweiBlätter.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.lblZweiBlätter.Location = New System.Drawing.Point(120, 432)
		Me.lblZweiBlätter.Name = "lblZweiBlätter"
		Me.lblZweiBlätter.Size = New System.Drawing.Size(56, 32)
		Me.lblZweiBlätter.TabIndex = 55
		Me.lblZweiBlätter.Text = "nur bei   1 Stern"
		'
		'chkPunktMitteAus
		'
		Me.chkPunktMitteAus.AutoSize = True
		Me.chkPunktMitteAus.ForeColor = System.Drawing.Color.Black
		Me.chkPunktMitteAus.Location = New System.Drawing.Point(400, 16)
		Me.chkPunktMitteAus.Name = "chkPunktMitteAus"
		Me.chkPunktMitteAus.Size = New System.Drawing.Size(110, 19)
		Me.chkPunktMitteAus.TabIndex = 56
		Me.chkPunktMitteAus.Text = "Punkt Mitte aus"
		Me.chkPunktMitteAus.UseVisualStyleBackColor = True
		'
		'frmStern
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(664, 673)
		Me.Controls.Add(Me.chkPunktMitteAus)
		Me.Controls.Add(Me.lblZweiBlätter)
		Me.Controls.Add(Me.chkDatenBeschriftungAus)
		Me.Controls.Add(Me.gbxAnzahlSterne)
		Me.Controls.Add(Me.gbxMassSchritte)
		Me.Controls.Add(Me.cmdDruckenVorschau)
		Me.Controls.Add(Me.fraRahmen)
		Me.Controls.Add(Me.picStern)
		Me.Controls.Add(Me.fraSternDaten)
		Me.Controls.Add(Me.fraKurvenForm)
		Me.Controls.Add(Me.fraSternform)
		Me.Controls.Add(Me.fraYFaktor)
		Me.Controls.Add(Me.fraZiehen)
		Me.Controls.Add(Me.chkZweiA4)
		Me.Controls.Add(Me.cmdBildSpeichern)
		Me.Controls.Add(Me.FraOptionen)
		Me.Controls.Add(Me.cmdBeenden)
		Me.Controls.Add(Me.cmdDrucken)
		Me.Controls.Add(Me.hsbInnen)
		Me.Controls.Add(Me.hsbAussen)
		Me.Controls.Add(Me.hsbAnzahl)
		Me.Controls.Add(Me.lblDateiName)
		Me.Controls.Add(Me.lblInnen)
		Me.Controls.Add(Me.lblAussen)
		Me.Controls.Add(Me.lblAnzahl)
		Me.Controls.Add(Me.lblInnenDurchmesser)
		Me.Controls.Add(Me.lblAussenDurchmesser)
		Me.Controls.Add(Me.lblAnzahlSpitzen)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.Control
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.MaximizeBox = False
		Me.Name = "frmStern"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Stern-Programm  V3.8  (c) Max Muster, Beispielstadt"
		Me.fraSternDaten.ResumeLayout(False)
		Me.fraKurvenForm.ResumeLayout(False)
		CType(Me.picKurvenForm, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraSternform.ResumeLayout(False)
		Me.fraSternform.PerformLayout()
		Me.fraYFaktor.ResumeLayout(False)
		Me.FraOptionen.ResumeLayout(False)
		Me.fraZiehen.ResumeLayout(False)
		Me.fraRahmen.ResumeLayout(False)
		CType(Me.picStern, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gbxMassSchritte.ResumeLayout(False)
		Me.gbxAnzahlSterne.ResumeLayout(False)
		Me.gbxAnzahlSterne.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents cmdTest As System.Windows.Forms.Button
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents hsbRahmen As System.Windows.Forms.HScrollBar
	Friend WithEvents lblRahmen As System.Windows.Forms.Label
	Friend WithEvents fraRahmen As System.Windows.Forms.GroupBox
	Friend WithEvents chkRahmenQuadrat As System.Windows.Forms.CheckBox
	Friend WithEvents chkRahmenKreis As System.Windows.Forms.CheckBox
	Private WithEvents picStern As System.Windows.Forms.PictureBox
	Friend WithEvents TimerBedienung As System.Windows.Forms.Timer
	Friend WithEvents cmdDruckenVorschau As System.Windows.Forms.Button
	Friend WithEvents gbxMassSchritte As System.Windows.Forms.GroupBox
	Friend WithEvents optMassSchritte01cm As System.Windows.Forms.RadioButton
	Friend WithEvents optMassSchritte05cm As System.Windows.Forms.RadioButton
	Friend WithEvents gbxAnzahlSterne As System.Windows.Forms.GroupBox
	Friend WithEvents rbuAnzSterne6 As System.Windows.Forms.RadioButton
	Friend WithEvents rbuAnzSterne4 As System.Windows.Forms.RadioButton
	Friend WithEvents rbuAnzSterne2 As System.Windows.Forms.RadioButton
	Friend WithEvents rbuAnzSterne1 As System.Windows.Forms.RadioButton
	Friend WithEvents chkDatenBeschriftungAus As System.Windows.Forms.CheckBox
	Friend WithEvents lblZweiBlätter As System.Windows.Forms.Label
	Friend WithEvents chkPunktMitteAus As System.Windows.Forms.CheckBox
	Friend WithEvents chkAufeinander As System.Windows.Forms.CheckBox
#End Region
End Class
