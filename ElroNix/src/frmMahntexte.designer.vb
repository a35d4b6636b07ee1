<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMahntexte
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMahntexte))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.scDGV__Daten = New System.Windows.Forms.SplitContainer()
        Me.dgvDatenAnzeige = New System.Windows.Forms.DataGridView()
        Me.txbJournalText = New System.Windows.Forms.TextBox()
        Me.scDaten__Steuerung = New System.Windows.Forms.SplitContainer()
        Me.gbDaten = New System.Windows.Forms.GroupBox()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.tcMahntexte = New System.Windows.Forms.TabControl()
        Me.tpTitel = New System.Windows.Forms.TabPage()
        Me.panMahntitel = New System.Windows.Forms.Panel()
        Me.lblMahnbeschreibung = New System.Windows.Forms.Label()
        Me.txbMahnbeschreibung = New System.Windows.Forms.TextBox()
        Me.lblMahnkosten = New System.Windows.Forms.Label()
        Me.nbMahnkosten = New NumericBox.NumericBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nupTageNeueStufe = New System.Windows.Forms.NumericUpDown()
        Me.lblMahnstufe = New System.Windows.Forms.Label()
        Me.chbFavorit = New System.Windows.Forms.CheckBox()
        Me.nupMahnstufe = New System.Windows.Forms.NumericUpDown()
        Me.chbJournalausgabe = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txbMahntitelKB = New System.Windows.Forms.TextBox()
        Me.lblMahntitel = New System.Windows.Forms.Label()
        Me.txbMahntitel = New System.Windows.Forms.TextBox()
        Me.tpMahnObertext = New System.Windows.Forms.TabPage()
        Me.rtbMahnObertext = New System.Windows.Forms.RichTextBox()
        Me.tpMahnUntertext = New System.Windows.Forms.TabPage()
        Me.rtbMahnUntertext = New System.Windows.Forms.RichTextBox()
        Me.tpZustellvermerke = New System.Windows.Forms.TabPage()
        Me.cbZustellungsvermerk3 = New System.Windows.Forms.ComboBox()
        Me.Zustellungsvermerk3 = New System.Windows.Forms.Label()
        Me.cbZustellungsvermerk2 = New System.Windows.Forms.ComboBox()
        Me.Zustellungsvermerk2 = New System.Windows.Forms.Label()
        Me.cbZustellungsvermerk1 = New System.Windows.Forms.ComboBox()
        Me.Zustellungsvermerk1 = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.lblSRF = New System.Windows.Forms.Label()
        Me.nudSRF = New System.Windows.Forms.NumericUpDown()
        Me.ttGruppe = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttZSVM = New System.Windows.Forms.ToolTip(Me.components)
        Me.panFuss.SuspendLayout()
        CType(Me.scDGV__Daten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDGV__Daten.Panel1.SuspendLayout()
        Me.scDGV__Daten.Panel2.SuspendLayout()
        Me.scDGV__Daten.SuspendLayout()
        CType(Me.dgvDatenAnzeige, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scDaten__Steuerung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDaten__Steuerung.Panel1.SuspendLayout()
        Me.scDaten__Steuerung.Panel2.SuspendLayout()
        Me.scDaten__Steuerung.SuspendLayout()
        Me.gbDaten.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.tcMahntexte.SuspendLayout()
        Me.tpTitel.SuspendLayout()
        Me.panMahntitel.SuspendLayout()
        CType(Me.nupTageNeueStufe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMahnstufe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpMahnObertext.SuspendLayout()
        Me.tpMahnUntertext.SuspendLayout()
        Me.tpZustellvermerke.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbSteuerung.SuspendLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(662, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnDelete)
        Me.panFuss.Controls.Add(Me.btnInsert)
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 520)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(662, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(502, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(82, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(76, 26)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Löschen"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnInsert
        '
        Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInsert.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInsert.Location = New System.Drawing.Point(3, 3)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(76, 26)
        Me.btnInsert.TabIndex = 4
        Me.btnInsert.Text = "Neu"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(582, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'scDGV__Daten
        '
        Me.scDGV__Daten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDGV__Daten.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.scDGV__Daten.Location = New System.Drawing.Point(0, 40)
        Me.scDGV__Daten.Name = "scDGV__Daten"
        Me.scDGV__Daten.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scDGV__Daten.Panel1
        '
        Me.scDGV__Daten.Panel1.Controls.Add(Me.dgvDatenAnzeige)
        Me.scDGV__Daten.Panel1.Controls.Add(Me.txbJournalText)
        '
        'scDGV__Daten.Panel2
        '
        Me.scDGV__Daten.Panel2.Controls.Add(Me.scDaten__Steuerung)
        Me.scDGV__Daten.Size = New System.Drawing.Size(662, 480)
        Me.scDGV__Daten.SplitterDistance = 100
        Me.scDGV__Daten.TabIndex = 2
        '
        'dgvDatenAnzeige
        '
        Me.dgvDatenAnzeige.AllowUserToAddRows = False
        Me.dgvDatenAnzeige.AllowUserToDeleteRows = False
        Me.dgvDatenAnzeige.AllowUserToOrderColumns = True
        Me.dgvDatenAnzeige.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatenAnzeige.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDatenAnzeige.Location = New System.Drawing.Point(0, 0)
        Me.dgvDatenAnzeige.MultiSelect = False
        Me.dgvDatenAnzeige.Name = "dgvDatenAnzeige"
        Me.dgvDatenAnzeige.ReadOnly = True
        Me.dgvDatenAnzeige.RowHeadersVisible = False
        Me.dgvDatenAnzeige.Size = New System.Drawing.Size(662, 100)
        Me.dgvDatenAnzeige.TabIndex = 0
        '
        'txbJournalText
        '
        Me.txbJournalText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbJournalText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbJournalText.Location = New System.Drawing.Point(235, 96)
        Me.txbJournalText.MaxLength = 50
        Me.txbJournalText.Name = "txbJournalText"
        Me.txbJournalText.Size = New System.Drawing.Size(295, 22)
        Me.txbJournalText.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.txbJournalText, "Der Journaltext für die Buchung")
        '
        'scDaten__Steuerung
        '
        Me.scDaten__Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDaten__Steuerung.Location = New System.Drawing.Point(0, 0)
        Me.scDaten__Steuerung.Name = "scDaten__Steuerung"
        '
        'scDaten__Steuerung.Panel1
        '
        Me.scDaten__Steuerung.Panel1.Controls.Add(Me.gbDaten)
        Me.scDaten__Steuerung.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scDaten__Steuerung.Panel2
        '
        Me.scDaten__Steuerung.Panel2.Controls.Add(Me.gbSteuerung)
        Me.scDaten__Steuerung.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scDaten__Steuerung.Size = New System.Drawing.Size(662, 376)
        Me.scDaten__Steuerung.SplitterDistance = 313
        Me.scDaten__Steuerung.TabIndex = 0
        Me.scDaten__Steuerung.TabStop = False
        '
        'gbDaten
        '
        Me.gbDaten.Controls.Add(Me.panDaten)
        Me.gbDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDaten.Location = New System.Drawing.Point(3, 3)
        Me.gbDaten.Name = "gbDaten"
        Me.gbDaten.Size = New System.Drawing.Size(307, 370)
        Me.gbDaten.TabIndex = 0
        Me.gbDaten.TabStop = False
        Me.gbDaten.Text = "Mahntexte"
        '
        'panDaten
        '
        Me.panDaten.AutoScroll = True
        Me.panDaten.Controls.Add(Me.tcMahntexte)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(3, 16)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(301, 351)
        Me.panDaten.TabIndex = 0
        '
        'tcMahntexte
        '
        Me.tcMahntexte.Controls.Add(Me.tpTitel)
        Me.tcMahntexte.Controls.Add(Me.tpMahnObertext)
        Me.tcMahntexte.Controls.Add(Me.tpMahnUntertext)
        Me.tcMahntexte.Controls.Add(Me.tpZustellvermerke)
        Me.tcMahntexte.Controls.Add(Me.tpBemerkung)
        Me.tcMahntexte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMahntexte.Location = New System.Drawing.Point(0, 0)
        Me.tcMahntexte.Name = "tcMahntexte"
        Me.tcMahntexte.SelectedIndex = 0
        Me.tcMahntexte.Size = New System.Drawing.Size(301, 351)
        Me.tcMahntexte.TabIndex = 0
        Me.ttGruppe.SetToolTip(Me.tcMahntexte, resources.GetString("tcMahntexte.ToolTip"))
        '
        'tpTitel
        '
        Me.tpTitel.Controls.Add(Me.panMahntitel)
        Me.tpTitel.Location = New System.Drawing.Point(4, 22)
        Me.tpTitel.Name = "tpTitel"
        Me.tpTitel.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTitel.Size = New System.Drawing.Size(293, 325)
        Me.tpTitel.TabIndex = 0
        Me.tpTitel.Text = "Mahndaten"
        Me.tpTitel.UseVisualStyleBackColor = True
        '
        'panMahntitel
        '
        Me.panMahntitel.AutoScroll = True
        Me.panMahntitel.Controls.Add(Me.lblMahnbeschreibung)
        Me.panMahntitel.Controls.Add(Me.txbMahnbeschreibung)
        Me.panMahntitel.Controls.Add(Me.lblMahnkosten)
        Me.panMahntitel.Controls.Add(Me.nbMahnkosten)
        Me.panMahntitel.Controls.Add(Me.Label2)
        Me.panMahntitel.Controls.Add(Me.nupTageNeueStufe)
        Me.panMahntitel.Controls.Add(Me.lblMahnstufe)
        Me.panMahntitel.Controls.Add(Me.chbFavorit)
        Me.panMahntitel.Controls.Add(Me.nupMahnstufe)
        Me.panMahntitel.Controls.Add(Me.chbJournalausgabe)
        Me.panMahntitel.Controls.Add(Me.Label1)
        Me.panMahntitel.Controls.Add(Me.txbMahntitelKB)
        Me.panMahntitel.Controls.Add(Me.lblMahntitel)
        Me.panMahntitel.Controls.Add(Me.txbMahntitel)
        Me.panMahntitel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMahntitel.Location = New System.Drawing.Point(3, 3)
        Me.panMahntitel.Name = "panMahntitel"
        Me.panMahntitel.Size = New System.Drawing.Size(287, 319)
        Me.panMahntitel.TabIndex = 0
        '
        'lblMahnbeschreibung
        '
        Me.lblMahnbeschreibung.AutoSize = True
        Me.lblMahnbeschreibung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahnbeschreibung.Location = New System.Drawing.Point(0, 8)
        Me.lblMahnbeschreibung.Name = "lblMahnbeschreibung"
        Me.lblMahnbeschreibung.Size = New System.Drawing.Size(84, 14)
        Me.lblMahnbeschreibung.TabIndex = 53
        Me.lblMahnbeschreibung.Text = "Beschreibung "
        '
        'txbMahnbeschreibung
        '
        Me.txbMahnbeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMahnbeschreibung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMahnbeschreibung.Location = New System.Drawing.Point(0, 23)
        Me.txbMahnbeschreibung.MaxLength = 100
        Me.txbMahnbeschreibung.Name = "txbMahnbeschreibung"
        Me.txbMahnbeschreibung.Size = New System.Drawing.Size(287, 21)
        Me.txbMahnbeschreibung.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.txbMahnbeschreibung, resources.GetString("txbMahnbeschreibung.ToolTip"))
        '
        'lblMahnkosten
        '
        Me.lblMahnkosten.AutoSize = True
        Me.lblMahnkosten.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahnkosten.Location = New System.Drawing.Point(0, 221)
        Me.lblMahnkosten.Name = "lblMahnkosten"
        Me.lblMahnkosten.Size = New System.Drawing.Size(73, 14)
        Me.lblMahnkosten.TabIndex = 51
        Me.lblMahnkosten.Text = "Mahnkosten"
        '
        'nbMahnkosten
        '
        Me.nbMahnkosten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMahnkosten.CalculateExact = False
        Me.nbMahnkosten.Decimale = 3
        Me.nbMahnkosten.ErrorColor = System.Drawing.Color.Empty
        Me.nbMahnkosten.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMahnkosten.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbMahnkosten.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMahnkosten.ErrorMsgTitle = "NumericBox"
        Me.nbMahnkosten.ErrorNegativMsg = Nothing
        Me.nbMahnkosten.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbMahnkosten.Location = New System.Drawing.Point(0, 236)
        Me.nbMahnkosten.MaximumValue = 0R
        Me.nbMahnkosten.MinimumValue = 0R
        Me.nbMahnkosten.Name = "nbMahnkosten"
        Me.nbMahnkosten.NegativColor = System.Drawing.Color.Empty
        Me.nbMahnkosten.NegativValue = False
        Me.nbMahnkosten.NumValue = 0R
        Me.nbMahnkosten.Size = New System.Drawing.Size(286, 21)
        Me.nbMahnkosten.TabIndex = 6
        Me.nbMahnkosten.Text = "0,00"
        Me.nbMahnkosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttGruppe.SetToolTip(Me.nbMahnkosten, "Die Mahnkosten werden erhoben, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "um die Auslagen für Papier und Porto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "erstattet" & _
        " zu bekommen.")
        Me.nbMahnkosten.ToolTip = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 14)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Tage bis zur nächsten Stufe"
        '
        'nupTageNeueStufe
        '
        Me.nupTageNeueStufe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupTageNeueStufe.Location = New System.Drawing.Point(0, 196)
        Me.nupTageNeueStufe.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nupTageNeueStufe.Name = "nupTageNeueStufe"
        Me.nupTageNeueStufe.Size = New System.Drawing.Size(287, 20)
        Me.nupTageNeueStufe.TabIndex = 5
        Me.ttGruppe.SetToolTip(Me.nupTageNeueStufe, resources.GetString("nupTageNeueStufe.ToolTip"))
        Me.nupTageNeueStufe.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'lblMahnstufe
        '
        Me.lblMahnstufe.AutoSize = True
        Me.lblMahnstufe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahnstufe.Location = New System.Drawing.Point(0, 137)
        Me.lblMahnstufe.Name = "lblMahnstufe"
        Me.lblMahnstufe.Size = New System.Drawing.Size(64, 14)
        Me.lblMahnstufe.TabIndex = 46
        Me.lblMahnstufe.Text = "Mahnstufe"
        '
        'chbFavorit
        '
        Me.chbFavorit.AutoSize = True
        Me.chbFavorit.Location = New System.Drawing.Point(4, 295)
        Me.chbFavorit.Name = "chbFavorit"
        Me.chbFavorit.Size = New System.Drawing.Size(58, 17)
        Me.chbFavorit.TabIndex = 8
        Me.chbFavorit.Text = "Favorit"
        Me.ttGruppe.SetToolTip(Me.chbFavorit, resources.GetString("chbFavorit.ToolTip"))
        Me.chbFavorit.UseVisualStyleBackColor = True
        '
        'nupMahnstufe
        '
        Me.nupMahnstufe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupMahnstufe.Location = New System.Drawing.Point(0, 152)
        Me.nupMahnstufe.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nupMahnstufe.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupMahnstufe.Name = "nupMahnstufe"
        Me.nupMahnstufe.Size = New System.Drawing.Size(287, 20)
        Me.nupMahnstufe.TabIndex = 4
        Me.ttGruppe.SetToolTip(Me.nupMahnstufe, resources.GetString("nupMahnstufe.ToolTip"))
        Me.nupMahnstufe.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chbJournalausgabe
        '
        Me.chbJournalausgabe.AutoSize = True
        Me.chbJournalausgabe.Location = New System.Drawing.Point(4, 272)
        Me.chbJournalausgabe.Name = "chbJournalausgabe"
        Me.chbJournalausgabe.Size = New System.Drawing.Size(110, 17)
        Me.chbJournalausgabe.TabIndex = 7
        Me.chbJournalausgabe.Text = "Journal ausgeben"
        Me.ttGruppe.SetToolTip(Me.chbJournalausgabe, resources.GetString("chbJournalausgabe.ToolTip"))
        Me.chbJournalausgabe.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 14)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Mahntitel Kurzbezeichnung"
        '
        'txbMahntitelKB
        '
        Me.txbMahntitelKB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMahntitelKB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMahntitelKB.Location = New System.Drawing.Point(0, 108)
        Me.txbMahntitelKB.MaxLength = 10
        Me.txbMahntitelKB.Name = "txbMahntitelKB"
        Me.txbMahntitelKB.Size = New System.Drawing.Size(287, 21)
        Me.txbMahntitelKB.TabIndex = 3
        Me.ttGruppe.SetToolTip(Me.txbMahntitelKB, "Der Mahntitel als Kurzbezeichnung " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wird benötigt für sonstige Schreiben und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Übersichten, um Platz einzusparen.")
        '
        'lblMahntitel
        '
        Me.lblMahntitel.AutoSize = True
        Me.lblMahntitel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahntitel.Location = New System.Drawing.Point(0, 49)
        Me.lblMahntitel.Name = "lblMahntitel"
        Me.lblMahntitel.Size = New System.Drawing.Size(57, 14)
        Me.lblMahntitel.TabIndex = 47
        Me.lblMahntitel.Text = "Mahntitel"
        '
        'txbMahntitel
        '
        Me.txbMahntitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMahntitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMahntitel.Location = New System.Drawing.Point(0, 64)
        Me.txbMahntitel.MaxLength = 40
        Me.txbMahntitel.Name = "txbMahntitel"
        Me.txbMahntitel.Size = New System.Drawing.Size(287, 21)
        Me.txbMahntitel.TabIndex = 2
        Me.ttGruppe.SetToolTip(Me.txbMahntitel, "Der Mahntitel ist der Betreff, da auch im" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mahnschreiben als Betreff erscheint" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kann jederzeit im Mahnverfahren abg" & _
        "eändert werden")
        '
        'tpMahnObertext
        '
        Me.tpMahnObertext.Controls.Add(Me.rtbMahnObertext)
        Me.tpMahnObertext.Location = New System.Drawing.Point(4, 22)
        Me.tpMahnObertext.Name = "tpMahnObertext"
        Me.tpMahnObertext.Padding = New System.Windows.Forms.Padding(5)
        Me.tpMahnObertext.Size = New System.Drawing.Size(293, 325)
        Me.tpMahnObertext.TabIndex = 2
        Me.tpMahnObertext.Text = "Oberer Mahntext"
        Me.tpMahnObertext.UseVisualStyleBackColor = True
        '
        'rtbMahnObertext
        '
        Me.rtbMahnObertext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbMahnObertext.Location = New System.Drawing.Point(5, 5)
        Me.rtbMahnObertext.Name = "rtbMahnObertext"
        Me.rtbMahnObertext.Size = New System.Drawing.Size(283, 315)
        Me.rtbMahnObertext.TabIndex = 0
        Me.rtbMahnObertext.Text = ""
        Me.ttGruppe.SetToolTip(Me.rtbMahnObertext, resources.GetString("rtbMahnObertext.ToolTip"))
        '
        'tpMahnUntertext
        '
        Me.tpMahnUntertext.Controls.Add(Me.rtbMahnUntertext)
        Me.tpMahnUntertext.Location = New System.Drawing.Point(4, 22)
        Me.tpMahnUntertext.Name = "tpMahnUntertext"
        Me.tpMahnUntertext.Padding = New System.Windows.Forms.Padding(5)
        Me.tpMahnUntertext.Size = New System.Drawing.Size(293, 325)
        Me.tpMahnUntertext.TabIndex = 3
        Me.tpMahnUntertext.Text = "Unterer Mahntext"
        Me.tpMahnUntertext.UseVisualStyleBackColor = True
        '
        'rtbMahnUntertext
        '
        Me.rtbMahnUntertext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbMahnUntertext.Location = New System.Drawing.Point(5, 5)
        Me.rtbMahnUntertext.Name = "rtbMahnUntertext"
        Me.rtbMahnUntertext.Size = New System.Drawing.Size(283, 315)
        Me.rtbMahnUntertext.TabIndex = 0
        Me.rtbMahnUntertext.Text = ""
        Me.ttGruppe.SetToolTip(Me.rtbMahnUntertext, resources.GetString("rtbMahnUntertext.ToolTip"))
        '
        'tpZustellvermerke
        '
        Me.tpZustellvermerke.Controls.Add(Me.cbZustellungsvermerk3)
        Me.tpZustellvermerke.Controls.Add(Me.Zustellungsvermerk3)
        Me.tpZustellvermerke.Controls.Add(Me.cbZustellungsvermerk2)
        Me.tpZustellvermerke.Controls.Add(Me.Zustellungsvermerk2)
        Me.tpZustellvermerke.Controls.Add(Me.cbZustellungsvermerk1)
        Me.tpZustellvermerke.Controls.Add(Me.Zustellungsvermerk1)
        Me.tpZustellvermerke.Location = New System.Drawing.Point(4, 22)
        Me.tpZustellvermerke.Name = "tpZustellvermerke"
        Me.tpZustellvermerke.Size = New System.Drawing.Size(293, 325)
        Me.tpZustellvermerke.TabIndex = 4
        Me.tpZustellvermerke.Text = "Zustellvermerke"
        Me.tpZustellvermerke.UseVisualStyleBackColor = True
        '
        'cbZustellungsvermerk3
        '
        Me.cbZustellungsvermerk3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbZustellungsvermerk3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbZustellungsvermerk3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbZustellungsvermerk3.DropDownHeight = 300
        Me.cbZustellungsvermerk3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZustellungsvermerk3.DropDownWidth = 280
        Me.cbZustellungsvermerk3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbZustellungsvermerk3.FormattingEnabled = True
        Me.cbZustellungsvermerk3.IntegralHeight = False
        Me.cbZustellungsvermerk3.Location = New System.Drawing.Point(3, 114)
        Me.cbZustellungsvermerk3.MaxDropDownItems = 30
        Me.cbZustellungsvermerk3.Name = "cbZustellungsvermerk3"
        Me.cbZustellungsvermerk3.Size = New System.Drawing.Size(287, 24)
        Me.cbZustellungsvermerk3.TabIndex = 29
        Me.ttZSVM.SetToolTip(Me.cbZustellungsvermerk3, "Eine Vorausverfügung ist ein Hinweis im Adressfeld" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "einer Postsendung oberhalb der Empfängeranschrift, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "der die Behandlung der Sendung vorgibt, wenn si" & _
        "e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unzustellbar ist.")
        '
        'Zustellungsvermerk3
        '
        Me.Zustellungsvermerk3.AutoSize = True
        Me.Zustellungsvermerk3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zustellungsvermerk3.Location = New System.Drawing.Point(3, 98)
        Me.Zustellungsvermerk3.Name = "Zustellungsvermerk3"
        Me.Zustellungsvermerk3.Size = New System.Drawing.Size(90, 13)
        Me.Zustellungsvermerk3.TabIndex = 28
        Me.Zustellungsvermerk3.Text = "Vorausverfügung"
        '
        'cbZustellungsvermerk2
        '
        Me.cbZustellungsvermerk2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbZustellungsvermerk2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbZustellungsvermerk2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbZustellungsvermerk2.DropDownHeight = 350
        Me.cbZustellungsvermerk2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZustellungsvermerk2.DropDownWidth = 200
        Me.cbZustellungsvermerk2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbZustellungsvermerk2.FormattingEnabled = True
        Me.cbZustellungsvermerk2.IntegralHeight = False
        Me.cbZustellungsvermerk2.Location = New System.Drawing.Point(3, 64)
        Me.cbZustellungsvermerk2.MaxDropDownItems = 30
        Me.cbZustellungsvermerk2.Name = "cbZustellungsvermerk2"
        Me.cbZustellungsvermerk2.Size = New System.Drawing.Size(287, 24)
        Me.cbZustellungsvermerk2.TabIndex = 27
        Me.ttZSVM.SetToolTip(Me.cbZustellungsvermerk2, "Sendungsart beschreibt die Art, wie Informationen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und Waren versandt werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Für die Einstufung ist nach dem Inhalt, der Größe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und der Menge zu unterscheiden")
        '
        'Zustellungsvermerk2
        '
        Me.Zustellungsvermerk2.AutoSize = True
        Me.Zustellungsvermerk2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zustellungsvermerk2.Location = New System.Drawing.Point(3, 49)
        Me.Zustellungsvermerk2.Name = "Zustellungsvermerk2"
        Me.Zustellungsvermerk2.Size = New System.Drawing.Size(73, 13)
        Me.Zustellungsvermerk2.TabIndex = 26
        Me.Zustellungsvermerk2.Text = "Sendungs-Art"
        '
        'cbZustellungsvermerk1
        '
        Me.cbZustellungsvermerk1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbZustellungsvermerk1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbZustellungsvermerk1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbZustellungsvermerk1.DropDownHeight = 350
        Me.cbZustellungsvermerk1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZustellungsvermerk1.DropDownWidth = 200
        Me.cbZustellungsvermerk1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbZustellungsvermerk1.FormattingEnabled = True
        Me.cbZustellungsvermerk1.IntegralHeight = False
        Me.cbZustellungsvermerk1.Location = New System.Drawing.Point(3, 18)
        Me.cbZustellungsvermerk1.MaxDropDownItems = 30
        Me.cbZustellungsvermerk1.Name = "cbZustellungsvermerk1"
        Me.cbZustellungsvermerk1.Size = New System.Drawing.Size(287, 24)
        Me.cbZustellungsvermerk1.TabIndex = 25
        Me.ttZSVM.SetToolTip(Me.cbZustellungsvermerk1, "Die Versendungsform beschreibt die Abwicklung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "einer Zusendung." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diese kann sich nach Sicherheit und Geschwindigkeit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unterscheiden.")
        '
        'Zustellungsvermerk1
        '
        Me.Zustellungsvermerk1.AutoSize = True
        Me.Zustellungsvermerk1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zustellungsvermerk1.Location = New System.Drawing.Point(3, 2)
        Me.Zustellungsvermerk1.Name = "Zustellungsvermerk1"
        Me.Zustellungsvermerk1.Size = New System.Drawing.Size(97, 13)
        Me.Zustellungsvermerk1.TabIndex = 24
        Me.Zustellungsvermerk1.Text = "Versendungs-Form"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me._10txbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(5)
        Me.tpBemerkung.Size = New System.Drawing.Size(293, 325)
        Me.tpBemerkung.TabIndex = 1
        Me.tpBemerkung.Text = "Bemerkung"
        Me.tpBemerkung.UseVisualStyleBackColor = True
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(5, 5)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._10txbBemerkung.Size = New System.Drawing.Size(283, 315)
        Me._10txbBemerkung.TabIndex = 0
        Me.ttGruppe.SetToolTip(Me._10txbBemerkung, "Die Bemerkungen können genutzt werde, um" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "zu dokumentieren, warum der Mahntext in der" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "speziellen Form aufgebaut wurde." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die Information di" & _
        "ent ausschließlich der internen " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Verarbeitung")
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.chbSperre)
        Me.gbSteuerung.Controls.Add(Me.lblSRF)
        Me.gbSteuerung.Controls.Add(Me.nudSRF)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(339, 370)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(10, 72)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(60, 17)
        Me.chbSperre.TabIndex = 11
        Me.chbSperre.Text = "Sperre "
        Me.ttGruppe.SetToolTip(Me.chbSperre, "Anstatt Einträge zu löschen, können" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie diese besser sperren." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vorteil: Ka" & _
        "nn jederzeit wieder aktiviert werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'lblSRF
        '
        Me.lblSRF.AutoSize = True
        Me.lblSRF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF.Location = New System.Drawing.Point(5, 23)
        Me.lblSRF.Name = "lblSRF"
        Me.lblSRF.Size = New System.Drawing.Size(166, 14)
        Me.lblSRF.TabIndex = 9
        Me.lblSRF.Text = "SRF in den Buchungs-Texten"
        '
        'nudSRF
        '
        Me.nudSRF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSRF.Location = New System.Drawing.Point(6, 38)
        Me.nudSRF.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRF.Name = "nudSRF"
        Me.nudSRF.Size = New System.Drawing.Size(327, 20)
        Me.nudSRF.TabIndex = 10
        Me.ttGruppe.SetToolTip(Me.nudSRF, resources.GetString("nudSRF.ToolTip"))
        '
        'ttGruppe
        '
        Me.ttGruppe.AutoPopDelay = 5000
        Me.ttGruppe.InitialDelay = 300
        Me.ttGruppe.IsBalloon = True
        Me.ttGruppe.ReshowDelay = 10
        Me.ttGruppe.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttGruppe.ToolTipTitle = "Mahntexte"
        '
        'ttZSVM
        '
        Me.ttZSVM.AutoPopDelay = 5000
        Me.ttZSVM.InitialDelay = 300
        Me.ttZSVM.IsBalloon = True
        Me.ttZSVM.ReshowDelay = 10
        Me.ttZSVM.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttZSVM.ToolTipTitle = "Zustellvermerke"
        '
        'frmMahntexte
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(662, 552)
        Me.Controls.Add(Me.scDGV__Daten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmMahntexte"
        Me.Text = "frmMahnTexte"
        Me.panFuss.ResumeLayout(False)
        Me.scDGV__Daten.Panel1.ResumeLayout(False)
        Me.scDGV__Daten.Panel1.PerformLayout()
        Me.scDGV__Daten.Panel2.ResumeLayout(False)
        CType(Me.scDGV__Daten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDGV__Daten.ResumeLayout(False)
        CType(Me.dgvDatenAnzeige, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDaten__Steuerung.Panel1.ResumeLayout(False)
        Me.scDaten__Steuerung.Panel2.ResumeLayout(False)
        CType(Me.scDaten__Steuerung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDaten__Steuerung.ResumeLayout(False)
        Me.gbDaten.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.tcMahntexte.ResumeLayout(False)
        Me.tpTitel.ResumeLayout(False)
        Me.panMahntitel.ResumeLayout(False)
        Me.panMahntitel.PerformLayout()
        CType(Me.nupTageNeueStufe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMahnstufe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpMahnObertext.ResumeLayout(False)
        Me.tpMahnUntertext.ResumeLayout(False)
        Me.tpZustellvermerke.ResumeLayout(False)
        Me.tpZustellvermerke.PerformLayout()
        Me.tpBemerkung.ResumeLayout(False)
        Me.tpBemerkung.PerformLayout()
        Me.gbSteuerung.ResumeLayout(False)
        Me.gbSteuerung.PerformLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents scDGV__Daten As System.Windows.Forms.SplitContainer
    Friend WithEvents scDaten__Steuerung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbDaten As System.Windows.Forms.GroupBox
    Friend WithEvents gbSteuerung As System.Windows.Forms.GroupBox
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents dgvDatenAnzeige As System.Windows.Forms.DataGridView
    Friend WithEvents txbJournalText As System.Windows.Forms.TextBox

    Friend WithEvents btnDelete As Button
    Friend WithEvents btnInsert As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents ttGruppe As ToolTip
    Friend WithEvents tcMahntexte As TabControl
    Friend WithEvents tpTitel As TabPage
    Friend WithEvents tpBemerkung As TabPage
    Friend WithEvents _10txbBemerkung As TextBox
    Friend WithEvents tpMahnObertext As TabPage
    Friend WithEvents tpMahnUntertext As TabPage
    Friend WithEvents panMahntitel As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents nupTageNeueStufe As NumericUpDown
    Friend WithEvents lblMahnstufe As Label
    Friend WithEvents chbFavorit As CheckBox
    Friend WithEvents nupMahnstufe As NumericUpDown
    Friend WithEvents chbJournalausgabe As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txbMahntitelKB As TextBox
    Friend WithEvents lblMahntitel As Label
    Friend WithEvents txbMahntitel As TextBox
    Friend WithEvents lblMahnkosten As Label
    Friend WithEvents nbMahnkosten As NumericBox.NumericBox
    Friend WithEvents lblMahnbeschreibung As Label
    Friend WithEvents txbMahnbeschreibung As TextBox
    Friend WithEvents rtbMahnObertext As RichTextBox
    Friend WithEvents rtbMahnUntertext As RichTextBox
    Friend WithEvents chbSperre As CheckBox
    Friend WithEvents lblSRF As Label
    Friend WithEvents nudSRF As NumericUpDown
    Friend WithEvents tpZustellvermerke As TabPage
    Friend WithEvents cbZustellungsvermerk3 As ComboBox
    Friend WithEvents Zustellungsvermerk3 As Label
    Friend WithEvents cbZustellungsvermerk2 As ComboBox
    Friend WithEvents Zustellungsvermerk2 As Label
    Friend WithEvents cbZustellungsvermerk1 As ComboBox
    Friend WithEvents Zustellungsvermerk1 As Label
    Friend WithEvents ttZSVM As ToolTip
End Class
