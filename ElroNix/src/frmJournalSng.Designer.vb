<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class frmJournalSng
    Inherits System.Windows.Forms.Form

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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panKundenpreise = New System.Windows.Forms.Panel()
        Me.tcDaten = New System.Windows.Forms.TabControl()
        Me.tpDaten = New System.Windows.Forms.TabPage()
        Me.gbJournal = New System.Windows.Forms.GroupBox()
        Me.chbNichtDrucken = New System.Windows.Forms.CheckBox()
        Me.chbMahnbuchung = New System.Windows.Forms.CheckBox()
        Me.cbBuchungsText = New System.Windows.Forms.ComboBox()
        Me.scSoll__Haben = New System.Windows.Forms.SplitContainer()
        Me.nbSoll = New NumericBox.NumericBox()
        Me.lblSoll = New System.Windows.Forms.Label()
        Me.nbHaben = New NumericBox.NumericBox()
        Me.lblHaben = New System.Windows.Forms.Label()
        Me.lblBuchungsText = New System.Windows.Forms.Label()
        Me.scNR__Datum = New System.Windows.Forms.SplitContainer()
        Me.nbLfdNr = New NumericBox.NumericBox()
        Me.lblLfdNr = New System.Windows.Forms.Label()
        Me.dtpBuchungsDatum = New System.Windows.Forms.DateTimePicker()
        Me.lblBuchungsDatum = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.panSteuerung.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
        Me.tcDaten.SuspendLayout()
        Me.tpDaten.SuspendLayout()
        Me.gbJournal.SuspendLayout()
        CType(Me.scSoll__Haben, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scSoll__Haben.Panel1.SuspendLayout()
        Me.scSoll__Haben.Panel2.SuspendLayout()
        Me.scSoll__Haben.SuspendLayout()
        CType(Me.scNR__Datum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scNR__Datum.Panel1.SuspendLayout()
        Me.scNR__Datum.Panel2.SuspendLayout()
        Me.scNR__Datum.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbBemerkung.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(377, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 319)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(377, 32)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(205, 4)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(289, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'panKundenpreise
        '
        Me.panKundenpreise.BackColor = System.Drawing.SystemColors.Control
        Me.panKundenpreise.Controls.Add(Me.tcDaten)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(377, 275)
        Me.panKundenpreise.TabIndex = 2
        '
        'tcDaten
        '
        Me.tcDaten.Controls.Add(Me.tpDaten)
        Me.tcDaten.Controls.Add(Me.tpBemerkung)
        Me.tcDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDaten.Location = New System.Drawing.Point(3, 3)
        Me.tcDaten.Name = "tcDaten"
        Me.tcDaten.SelectedIndex = 0
        Me.tcDaten.Size = New System.Drawing.Size(371, 269)
        Me.tcDaten.TabIndex = 0
        '
        'tpDaten
        '
        Me.tpDaten.Controls.Add(Me.gbJournal)
        Me.tpDaten.Location = New System.Drawing.Point(4, 22)
        Me.tpDaten.Name = "tpDaten"
        Me.tpDaten.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDaten.Size = New System.Drawing.Size(363, 243)
        Me.tpDaten.TabIndex = 0
        Me.tpDaten.Text = "Journal"
        Me.tpDaten.UseVisualStyleBackColor = True
        '
        'gbJournal
        '
        Me.gbJournal.Controls.Add(Me.chbNichtDrucken)
        Me.gbJournal.Controls.Add(Me.chbMahnbuchung)
        Me.gbJournal.Controls.Add(Me.cbBuchungsText)
        Me.gbJournal.Controls.Add(Me.scSoll__Haben)
        Me.gbJournal.Controls.Add(Me.lblBuchungsText)
        Me.gbJournal.Controls.Add(Me.scNR__Datum)
        Me.gbJournal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbJournal.Location = New System.Drawing.Point(3, 3)
        Me.gbJournal.Name = "gbJournal"
        Me.gbJournal.Size = New System.Drawing.Size(357, 237)
        Me.gbJournal.TabIndex = 0
        Me.gbJournal.TabStop = False
        Me.gbJournal.Text = "Journal"
        '
        'chbNichtDrucken
        '
        Me.chbNichtDrucken.AutoSize = True
        Me.chbNichtDrucken.Location = New System.Drawing.Point(8, 200)
        Me.chbNichtDrucken.Name = "chbNichtDrucken"
        Me.chbNichtDrucken.Size = New System.Drawing.Size(145, 17)
        Me.chbNichtDrucken.TabIndex = 23
        Me.chbNichtDrucken.Text = "Buchung nicht ausgeben"
        Me.chbNichtDrucken.ThreeState = True
        Me.chbNichtDrucken.UseVisualStyleBackColor = True
        '
        'chbMahnbuchung
        '
        Me.chbMahnbuchung.AutoSize = True
        Me.chbMahnbuchung.Location = New System.Drawing.Point(8, 172)
        Me.chbMahnbuchung.Name = "chbMahnbuchung"
        Me.chbMahnbuchung.Size = New System.Drawing.Size(130, 17)
        Me.chbMahnbuchung.TabIndex = 22
        Me.chbMahnbuchung.Text = "Gebucht für Mahnung"
        Me.chbMahnbuchung.ThreeState = True
        Me.chbMahnbuchung.UseVisualStyleBackColor = True
        '
        'cbBuchungsText
        '
        Me.cbBuchungsText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBuchungsText.DropDownWidth = 400
        Me.cbBuchungsText.FormattingEnabled = True
        Me.cbBuchungsText.Location = New System.Drawing.Point(3, 84)
        Me.cbBuchungsText.MaxDropDownItems = 12
        Me.cbBuchungsText.MaxLength = 50
        Me.cbBuchungsText.Name = "cbBuchungsText"
        Me.cbBuchungsText.Size = New System.Drawing.Size(350, 21)
        Me.cbBuchungsText.TabIndex = 2
        '
        'scSoll__Haben
        '
        Me.scSoll__Haben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scSoll__Haben.Location = New System.Drawing.Point(2, 111)
        Me.scSoll__Haben.Name = "scSoll__Haben"
        '
        'scSoll__Haben.Panel1
        '
        Me.scSoll__Haben.Panel1.Controls.Add(Me.nbSoll)
        Me.scSoll__Haben.Panel1.Controls.Add(Me.lblSoll)
        '
        'scSoll__Haben.Panel2
        '
        Me.scSoll__Haben.Panel2.Controls.Add(Me.nbHaben)
        Me.scSoll__Haben.Panel2.Controls.Add(Me.lblHaben)
        Me.scSoll__Haben.Size = New System.Drawing.Size(351, 49)
        Me.scSoll__Haben.SplitterDistance = 175
        Me.scSoll__Haben.TabIndex = 3
        Me.scSoll__Haben.TabStop = False
        '
        'nbSoll
        '
        Me.nbSoll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSoll.CalculateExact = False
        Me.nbSoll.Decimale = 2
        Me.nbSoll.ErrorColor = System.Drawing.Color.Empty
        Me.nbSoll.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbSoll.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbSoll.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbSoll.ErrorMsgTitle = "NumericBox"
        Me.nbSoll.ErrorNegativMsg = Nothing
        Me.nbSoll.Location = New System.Drawing.Point(3, 23)
        Me.nbSoll.MaximumValue = 0R
        Me.nbSoll.MinimumValue = 0R
        Me.nbSoll.Name = "nbSoll"
        Me.nbSoll.NegativColor = System.Drawing.Color.Empty
        Me.nbSoll.NegativValue = False
        Me.nbSoll.NumValue = 0R
        Me.nbSoll.Size = New System.Drawing.Size(168, 20)
        Me.nbSoll.TabIndex = 4
        Me.nbSoll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbSoll.ToolTip = Nothing
        '
        'lblSoll
        '
        Me.lblSoll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSoll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoll.Location = New System.Drawing.Point(5, 3)
        Me.lblSoll.Name = "lblSoll"
        Me.lblSoll.Size = New System.Drawing.Size(167, 13)
        Me.lblSoll.TabIndex = 25
        Me.lblSoll.Text = "Soll"
        Me.lblSoll.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbHaben
        '
        Me.nbHaben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbHaben.CalculateExact = False
        Me.nbHaben.Decimale = 2
        Me.nbHaben.ErrorColor = System.Drawing.Color.Empty
        Me.nbHaben.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbHaben.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbHaben.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbHaben.ErrorMsgTitle = "NumericBox"
        Me.nbHaben.ErrorNegativMsg = Nothing
        Me.nbHaben.Location = New System.Drawing.Point(3, 23)
        Me.nbHaben.MaximumValue = 0R
        Me.nbHaben.MinimumValue = 0R
        Me.nbHaben.Name = "nbHaben"
        Me.nbHaben.NegativColor = System.Drawing.Color.Empty
        Me.nbHaben.NegativValue = False
        Me.nbHaben.NumValue = 0R
        Me.nbHaben.Size = New System.Drawing.Size(168, 20)
        Me.nbHaben.TabIndex = 5
        Me.nbHaben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbHaben.ToolTip = Nothing
        '
        'lblHaben
        '
        Me.lblHaben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHaben.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHaben.Location = New System.Drawing.Point(3, 3)
        Me.lblHaben.Name = "lblHaben"
        Me.lblHaben.Size = New System.Drawing.Size(166, 18)
        Me.lblHaben.TabIndex = 23
        Me.lblHaben.Text = "Haben"
        Me.lblHaben.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBuchungsText
        '
        Me.lblBuchungsText.AutoSize = True
        Me.lblBuchungsText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuchungsText.Location = New System.Drawing.Point(3, 68)
        Me.lblBuchungsText.Name = "lblBuchungsText"
        Me.lblBuchungsText.Size = New System.Drawing.Size(79, 13)
        Me.lblBuchungsText.TabIndex = 21
        Me.lblBuchungsText.Text = "Buchungs-Text"
        '
        'scNR__Datum
        '
        Me.scNR__Datum.Dock = System.Windows.Forms.DockStyle.Top
        Me.scNR__Datum.Location = New System.Drawing.Point(3, 16)
        Me.scNR__Datum.Name = "scNR__Datum"
        '
        'scNR__Datum.Panel1
        '
        Me.scNR__Datum.Panel1.Controls.Add(Me.nbLfdNr)
        Me.scNR__Datum.Panel1.Controls.Add(Me.lblLfdNr)
        '
        'scNR__Datum.Panel2
        '
        Me.scNR__Datum.Panel2.Controls.Add(Me.dtpBuchungsDatum)
        Me.scNR__Datum.Panel2.Controls.Add(Me.lblBuchungsDatum)
        Me.scNR__Datum.Size = New System.Drawing.Size(351, 48)
        Me.scNR__Datum.SplitterDistance = 117
        Me.scNR__Datum.TabIndex = 0
        Me.scNR__Datum.TabStop = False
        '
        'nbLfdNr
        '
        Me.nbLfdNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbLfdNr.CalculateExact = False
        Me.nbLfdNr.Decimale = 2
        Me.nbLfdNr.ErrorColor = System.Drawing.Color.Empty
        Me.nbLfdNr.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbLfdNr.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbLfdNr.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbLfdNr.ErrorMsgTitle = "NumericBox"
        Me.nbLfdNr.ErrorNegativMsg = Nothing
        Me.nbLfdNr.Location = New System.Drawing.Point(2, 21)
        Me.nbLfdNr.MaximumValue = 0R
        Me.nbLfdNr.MinimumValue = 0R
        Me.nbLfdNr.Name = "nbLfdNr"
        Me.nbLfdNr.NegativColor = System.Drawing.Color.Empty
        Me.nbLfdNr.NegativValue = False
        Me.nbLfdNr.NumValue = 0R
        Me.nbLfdNr.Size = New System.Drawing.Size(112, 20)
        Me.nbLfdNr.TabIndex = 27
        Me.nbLfdNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbLfdNr.ToolTip = Nothing
        '
        'lblLfdNr
        '
        Me.lblLfdNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLfdNr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLfdNr.Location = New System.Drawing.Point(2, 2)
        Me.lblLfdNr.Name = "lblLfdNr"
        Me.lblLfdNr.Size = New System.Drawing.Size(112, 13)
        Me.lblLfdNr.TabIndex = 22
        Me.lblLfdNr.Text = "Lfd Nr."
        Me.lblLfdNr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtpBuchungsDatum
        '
        Me.dtpBuchungsDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpBuchungsDatum.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.dtpBuchungsDatum.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBuchungsDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBuchungsDatum.Location = New System.Drawing.Point(2, 21)
        Me.dtpBuchungsDatum.Name = "dtpBuchungsDatum"
        Me.dtpBuchungsDatum.Size = New System.Drawing.Size(225, 23)
        Me.dtpBuchungsDatum.TabIndex = 1
        '
        'lblBuchungsDatum
        '
        Me.lblBuchungsDatum.AutoSize = True
        Me.lblBuchungsDatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuchungsDatum.Location = New System.Drawing.Point(2, 2)
        Me.lblBuchungsDatum.Name = "lblBuchungsDatum"
        Me.lblBuchungsDatum.Size = New System.Drawing.Size(88, 13)
        Me.lblBuchungsDatum.TabIndex = 22
        Me.lblBuchungsDatum.Text = "Buchungs-Datum"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(363, 243)
        Me.tpBemerkung.TabIndex = 1
        Me.tpBemerkung.Text = "Bemerkung"
        Me.tpBemerkung.UseVisualStyleBackColor = True
        '
        'gbBemerkung
        '
        Me.gbBemerkung.Controls.Add(Me._10txbBemerkung)
        Me.gbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkung.Location = New System.Drawing.Point(3, 3)
        Me.gbBemerkung.Name = "gbBemerkung"
        Me.gbBemerkung.Size = New System.Drawing.Size(357, 237)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Bemerkung"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(3, 16)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.Size = New System.Drawing.Size(351, 218)
        Me._10txbBemerkung.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'frmJournalSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(377, 351)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJournalSng"
        Me.Text = "Offener Posten / Journal"
        Me.panSteuerung.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
        Me.tcDaten.ResumeLayout(False)
        Me.tpDaten.ResumeLayout(False)
        Me.gbJournal.ResumeLayout(False)
        Me.gbJournal.PerformLayout()
        Me.scSoll__Haben.Panel1.ResumeLayout(False)
        Me.scSoll__Haben.Panel1.PerformLayout()
        Me.scSoll__Haben.Panel2.ResumeLayout(False)
        Me.scSoll__Haben.Panel2.PerformLayout()
        CType(Me.scSoll__Haben, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSoll__Haben.ResumeLayout(False)
        Me.scNR__Datum.Panel1.ResumeLayout(False)
        Me.scNR__Datum.Panel1.PerformLayout()
        Me.scNR__Datum.Panel2.ResumeLayout(False)
        Me.scNR__Datum.Panel2.PerformLayout()
        CType(Me.scNR__Datum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNR__Datum.ResumeLayout(False)
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panKundenpreise As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents hpNotizen As System.Windows.Forms.HelpProvider
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents tcDaten As System.Windows.Forms.TabControl
    Friend WithEvents tpDaten As System.Windows.Forms.TabPage
    Friend WithEvents gbJournal As System.Windows.Forms.GroupBox
    Friend WithEvents scSoll__Haben As System.Windows.Forms.SplitContainer
    Friend WithEvents scNR__Datum As System.Windows.Forms.SplitContainer
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents nbSoll As NumericBox.NumericBox
    Friend WithEvents lblSoll As System.Windows.Forms.Label
    Friend WithEvents nbHaben As NumericBox.NumericBox
    Friend WithEvents lblHaben As System.Windows.Forms.Label
    Friend WithEvents cbBuchungsText As System.Windows.Forms.ComboBox
    Friend WithEvents lblBuchungsText As System.Windows.Forms.Label
    Friend WithEvents nbLfdNr As NumericBox.NumericBox
    Friend WithEvents lblLfdNr As System.Windows.Forms.Label
    Friend WithEvents dtpBuchungsDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBuchungsDatum As System.Windows.Forms.Label
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents chbNichtDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents chbMahnbuchung As System.Windows.Forms.CheckBox

End Class
