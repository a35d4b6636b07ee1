<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSkontos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSkontos))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.scDGV__Daten = New System.Windows.Forms.SplitContainer()
        Me.dgvDatenAnzeige = New System.Windows.Forms.DataGridView()
        Me.scDaten__Steuerung = New System.Windows.Forms.SplitContainer()
        Me.gbDaten = New System.Windows.Forms.GroupBox()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.cbSumRndKenner = New System.Windows.Forms.ComboBox()
        Me.lblSumRndKenner = New System.Windows.Forms.Label()
        Me.lblZahlungsziel = New System.Windows.Forms.Label()
        Me.nudZahlungsziel = New System.Windows.Forms.NumericUpDown()
        Me.tcAllgemein = New System.Windows.Forms.TabControl()
        Me.tpSkontostufen = New System.Windows.Forms.TabPage()
        Me.tcSkonto = New System.Windows.Forms.TabControl()
        Me.tpStufe1 = New System.Windows.Forms.TabPage()
        Me.nudSkontoZeitraum1 = New System.Windows.Forms.NumericUpDown()
        Me.lblSkontozeitraum1 = New System.Windows.Forms.Label()
        Me.nbSkontoSatz1 = New NumericBox.NumericBox()
        Me.lblSkontosatz1 = New System.Windows.Forms.Label()
        Me.tpStufe3 = New System.Windows.Forms.TabPage()
        Me.nudSkontoZeitraum3 = New System.Windows.Forms.NumericUpDown()
        Me.lblSkontoZeitraum3 = New System.Windows.Forms.Label()
        Me.nbSkontoSatz3 = New NumericBox.NumericBox()
        Me.lblSkontoSatz3 = New System.Windows.Forms.Label()
        Me.tpStufe4 = New System.Windows.Forms.TabPage()
        Me.nudSkontoZeitraum4 = New System.Windows.Forms.NumericUpDown()
        Me.lblSkontoZeitraum4 = New System.Windows.Forms.Label()
        Me.nbSkontoSatz4 = New NumericBox.NumericBox()
        Me.lblSkontoSatz4 = New System.Windows.Forms.Label()
        Me.tpRechnungstext = New System.Windows.Forms.TabPage()
        Me._10txbRechnungstext = New System.Windows.Forms.TextBox()
        Me.tpAngebotstext = New System.Windows.Forms.TabPage()
        Me._10txbAngebotstext = New System.Windows.Forms.TextBox()
        Me.tpMaskentext = New System.Windows.Forms.TabPage()
        Me._10txbMaskentext = New System.Windows.Forms.TextBox()
        Me.tpZusatztext = New System.Windows.Forms.TabPage()
        Me._10txbSkontoZusatz = New System.Windows.Forms.TextBox()
        Me.tpBem = New System.Windows.Forms.TabPage()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.lblSkontoBezeichnung = New System.Windows.Forms.Label()
        Me.txbSkontoBezeichnung = New System.Windows.Forms.TextBox()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.pan_Steuerung = New System.Windows.Forms.Panel()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.lblSRF = New System.Windows.Forms.Label()
        Me.nudSRF = New System.Windows.Forms.NumericUpDown()
        Me.ttSkonto = New System.Windows.Forms.ToolTip(Me.components)
        Me.tpStufe2 = New System.Windows.Forms.TabPage()
        Me.nudSkontoZeitraum2 = New System.Windows.Forms.NumericUpDown()
        Me.lblSkontoZeitraum2 = New System.Windows.Forms.Label()
        Me.nbSkontoSatz2 = New NumericBox.NumericBox()
        Me.lblSkontoSatz2 = New System.Windows.Forms.Label()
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
        CType(Me.nudZahlungsziel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcAllgemein.SuspendLayout()
        Me.tpSkontostufen.SuspendLayout()
        Me.tcSkonto.SuspendLayout()
        Me.tpStufe1.SuspendLayout()
        CType(Me.nudSkontoZeitraum1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpStufe3.SuspendLayout()
        CType(Me.nudSkontoZeitraum3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpStufe4.SuspendLayout()
        CType(Me.nudSkontoZeitraum4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpRechnungstext.SuspendLayout()
        Me.tpAngebotstext.SuspendLayout()
        Me.tpMaskentext.SuspendLayout()
        Me.tpZusatztext.SuspendLayout()
        Me.tpBem.SuspendLayout()
        Me.gbSteuerung.SuspendLayout()
        Me.pan_Steuerung.SuspendLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpStufe2.SuspendLayout()
        CType(Me.nudSkontoZeitraum2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panFuss.Location = New System.Drawing.Point(0, 499)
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
        '
        'scDGV__Daten.Panel2
        '
        Me.scDGV__Daten.Panel2.Controls.Add(Me.scDaten__Steuerung)
        Me.scDGV__Daten.Size = New System.Drawing.Size(662, 459)
        Me.scDGV__Daten.SplitterDistance = 111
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
        Me.dgvDatenAnzeige.Size = New System.Drawing.Size(662, 111)
        Me.dgvDatenAnzeige.TabIndex = 0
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
        Me.scDaten__Steuerung.Size = New System.Drawing.Size(662, 344)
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
        Me.gbDaten.Size = New System.Drawing.Size(307, 338)
        Me.gbDaten.TabIndex = 0
        Me.gbDaten.TabStop = False
        Me.gbDaten.Text = "Skonto"
        '
        'panDaten
        '
        Me.panDaten.AutoScroll = True
        Me.panDaten.Controls.Add(Me.cbSumRndKenner)
        Me.panDaten.Controls.Add(Me.lblSumRndKenner)
        Me.panDaten.Controls.Add(Me.lblZahlungsziel)
        Me.panDaten.Controls.Add(Me.nudZahlungsziel)
        Me.panDaten.Controls.Add(Me.tcAllgemein)
        Me.panDaten.Controls.Add(Me.lblSkontoBezeichnung)
        Me.panDaten.Controls.Add(Me.txbSkontoBezeichnung)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(3, 16)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(301, 319)
        Me.panDaten.TabIndex = 0
        '
        'cbSumRndKenner
        '
        Me.cbSumRndKenner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSumRndKenner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSumRndKenner.DropDownWidth = 150
        Me.cbSumRndKenner.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSumRndKenner.FormattingEnabled = True
        Me.cbSumRndKenner.Location = New System.Drawing.Point(3, 283)
        Me.cbSumRndKenner.Name = "cbSumRndKenner"
        Me.cbSumRndKenner.Size = New System.Drawing.Size(295, 23)
        Me.cbSumRndKenner.TabIndex = 38
        Me.ttSkonto.SetToolTip(Me.cbSumRndKenner, resources.GetString("cbSumRndKenner.ToolTip"))
        '
        'lblSumRndKenner
        '
        Me.lblSumRndKenner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSumRndKenner.AutoSize = True
        Me.lblSumRndKenner.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumRndKenner.Location = New System.Drawing.Point(5, 268)
        Me.lblSumRndKenner.Name = "lblSumRndKenner"
        Me.lblSumRndKenner.Size = New System.Drawing.Size(110, 13)
        Me.lblSumRndKenner.TabIndex = 37
        Me.lblSumRndKenner.Text = "Abrunden auf Grenze"
        '
        'lblZahlungsziel
        '
        Me.lblZahlungsziel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblZahlungsziel.AutoSize = True
        Me.lblZahlungsziel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZahlungsziel.Location = New System.Drawing.Point(4, 225)
        Me.lblZahlungsziel.Name = "lblZahlungsziel"
        Me.lblZahlungsziel.Size = New System.Drawing.Size(109, 13)
        Me.lblZahlungsziel.TabIndex = 35
        Me.lblZahlungsziel.Text = "Zahlungsziel in Tagen"
        '
        'nudZahlungsziel
        '
        Me.nudZahlungsziel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudZahlungsziel.Location = New System.Drawing.Point(3, 242)
        Me.nudZahlungsziel.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudZahlungsziel.Name = "nudZahlungsziel"
        Me.nudZahlungsziel.Size = New System.Drawing.Size(295, 20)
        Me.nudZahlungsziel.TabIndex = 36
        Me.ttSkonto.SetToolTip(Me.nudZahlungsziel, "Das Zahlungsziel ist der Tag, an dem der Betrag" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ausgeglichen sein mu" &
        "ss." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wurde nicht ausgeglichen, dann ist der Kunde im Verzug")
        Me.nudZahlungsziel.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'tcAllgemein
        '
        Me.tcAllgemein.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcAllgemein.Controls.Add(Me.tpSkontostufen)
        Me.tcAllgemein.Controls.Add(Me.tpRechnungstext)
        Me.tcAllgemein.Controls.Add(Me.tpAngebotstext)
        Me.tcAllgemein.Controls.Add(Me.tpMaskentext)
        Me.tcAllgemein.Controls.Add(Me.tpZusatztext)
        Me.tcAllgemein.Controls.Add(Me.tpBem)
        Me.tcAllgemein.Location = New System.Drawing.Point(3, 50)
        Me.tcAllgemein.Multiline = True
        Me.tcAllgemein.Name = "tcAllgemein"
        Me.tcAllgemein.SelectedIndex = 0
        Me.tcAllgemein.Size = New System.Drawing.Size(295, 172)
        Me.tcAllgemein.TabIndex = 34
        '
        'tpSkontostufen
        '
        Me.tpSkontostufen.Controls.Add(Me.tcSkonto)
        Me.tpSkontostufen.Location = New System.Drawing.Point(4, 40)
        Me.tpSkontostufen.Name = "tpSkontostufen"
        Me.tpSkontostufen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSkontostufen.Size = New System.Drawing.Size(287, 128)
        Me.tpSkontostufen.TabIndex = 0
        Me.tpSkontostufen.Text = "Skonto-Stufen"
        Me.tpSkontostufen.UseVisualStyleBackColor = True
        '
        'tcSkonto
        '
        Me.tcSkonto.Controls.Add(Me.tpStufe1)
        Me.tcSkonto.Controls.Add(Me.tpStufe2)
        Me.tcSkonto.Controls.Add(Me.tpStufe3)
        Me.tcSkonto.Controls.Add(Me.tpStufe4)
        Me.tcSkonto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcSkonto.Location = New System.Drawing.Point(3, 3)
        Me.tcSkonto.Name = "tcSkonto"
        Me.tcSkonto.SelectedIndex = 0
        Me.tcSkonto.Size = New System.Drawing.Size(281, 122)
        Me.tcSkonto.TabIndex = 1
        '
        'tpStufe1
        '
        Me.tpStufe1.Controls.Add(Me.nudSkontoZeitraum1)
        Me.tpStufe1.Controls.Add(Me.lblSkontozeitraum1)
        Me.tpStufe1.Controls.Add(Me.nbSkontoSatz1)
        Me.tpStufe1.Controls.Add(Me.lblSkontosatz1)
        Me.tpStufe1.Location = New System.Drawing.Point(4, 22)
        Me.tpStufe1.Name = "tpStufe1"
        Me.tpStufe1.Size = New System.Drawing.Size(273, 96)
        Me.tpStufe1.TabIndex = 4
        Me.tpStufe1.Text = "Stufe 1"
        Me.tpStufe1.UseVisualStyleBackColor = True
        '
        'nudSkontoZeitraum1
        '
        Me.nudSkontoZeitraum1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSkontoZeitraum1.Location = New System.Drawing.Point(5, 68)
        Me.nudSkontoZeitraum1.Name = "nudSkontoZeitraum1"
        Me.nudSkontoZeitraum1.Size = New System.Drawing.Size(263, 20)
        Me.nudSkontoZeitraum1.TabIndex = 8
        Me.ttSkonto.SetToolTip(Me.nudSkontoZeitraum1, "Skonto-Stufe 1:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Sk" &
        "ontosatz ist gültig für die Anzahl Tage")
        '
        'lblSkontozeitraum1
        '
        Me.lblSkontozeitraum1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontozeitraum1.Location = New System.Drawing.Point(5, 53)
        Me.lblSkontozeitraum1.Name = "lblSkontozeitraum1"
        Me.lblSkontozeitraum1.Size = New System.Drawing.Size(264, 14)
        Me.lblSkontozeitraum1.TabIndex = 7
        Me.lblSkontozeitraum1.Text = "Skonto-Zeitraum in Tagen"
        Me.lblSkontozeitraum1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nbSkontoSatz1
        '
        Me.nbSkontoSatz1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSkontoSatz1.CalculateExact = False
        Me.nbSkontoSatz1.Decimale = 2
        Me.nbSkontoSatz1.ErrorColor = System.Drawing.Color.Empty
        Me.nbSkontoSatz1.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbSkontoSatz1.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbSkontoSatz1.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbSkontoSatz1.ErrorMsgTitle = "NumericBox"
        Me.nbSkontoSatz1.ErrorNegativMsg = Nothing
        Me.nbSkontoSatz1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbSkontoSatz1.Location = New System.Drawing.Point(5, 26)
        Me.nbSkontoSatz1.MaximumValue = 0R
        Me.nbSkontoSatz1.MinimumValue = 0R
        Me.nbSkontoSatz1.Name = "nbSkontoSatz1"
        Me.nbSkontoSatz1.NegativColor = System.Drawing.Color.Empty
        Me.nbSkontoSatz1.NegativValue = False
        Me.nbSkontoSatz1.NumValue = 0R
        Me.nbSkontoSatz1.Size = New System.Drawing.Size(263, 21)
        Me.nbSkontoSatz1.TabIndex = 6
        Me.nbSkontoSatz1.Text = "0,00 "
        Me.nbSkontoSatz1.ToolTip = Nothing
        Me.ttSkonto.SetToolTip(Me.nbSkontoSatz1, "Skonto-Stufe 1:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Sk" &
        "ontosatz wird in Prozent angegeben!")
        '
        'lblSkontosatz1
        '
        Me.lblSkontosatz1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontosatz1.Location = New System.Drawing.Point(5, 9)
        Me.lblSkontosatz1.Name = "lblSkontosatz1"
        Me.lblSkontosatz1.Size = New System.Drawing.Size(264, 14)
        Me.lblSkontosatz1.TabIndex = 2
        Me.lblSkontosatz1.Text = "Skonto-Satz in %"
        Me.lblSkontosatz1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpStufe3
        '
        Me.tpStufe3.Controls.Add(Me.nudSkontoZeitraum3)
        Me.tpStufe3.Controls.Add(Me.lblSkontoZeitraum3)
        Me.tpStufe3.Controls.Add(Me.nbSkontoSatz3)
        Me.tpStufe3.Controls.Add(Me.lblSkontoSatz3)
        Me.tpStufe3.Location = New System.Drawing.Point(4, 22)
        Me.tpStufe3.Name = "tpStufe3"
        Me.tpStufe3.Size = New System.Drawing.Size(273, 96)
        Me.tpStufe3.TabIndex = 2
        Me.tpStufe3.Text = "Stufe 3"
        Me.tpStufe3.UseVisualStyleBackColor = True
        '
        'nudSkontoZeitraum3
        '
        Me.nudSkontoZeitraum3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSkontoZeitraum3.Location = New System.Drawing.Point(5, 68)
        Me.nudSkontoZeitraum3.Name = "nudSkontoZeitraum3"
        Me.nudSkontoZeitraum3.Size = New System.Drawing.Size(263, 20)
        Me.nudSkontoZeitraum3.TabIndex = 12
        Me.ttSkonto.SetToolTip(Me.nudSkontoZeitraum3, "Skonto-Stufe 3:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Sk" &
        "ontosatz ist gültig für die Anzahl Tage")
        '
        'lblSkontoZeitraum3
        '
        Me.lblSkontoZeitraum3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoZeitraum3.Location = New System.Drawing.Point(5, 53)
        Me.lblSkontoZeitraum3.Name = "lblSkontoZeitraum3"
        Me.lblSkontoZeitraum3.Size = New System.Drawing.Size(264, 14)
        Me.lblSkontoZeitraum3.TabIndex = 11
        Me.lblSkontoZeitraum3.Text = "Skonto-Zeitraum in Tagen"
        Me.lblSkontoZeitraum3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nbSkontoSatz3
        '
        Me.nbSkontoSatz3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSkontoSatz3.CalculateExact = False
        Me.nbSkontoSatz3.Decimale = 2
        Me.nbSkontoSatz3.ErrorColor = System.Drawing.Color.Empty
        Me.nbSkontoSatz3.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbSkontoSatz3.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbSkontoSatz3.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbSkontoSatz3.ErrorMsgTitle = "NumericBox"
        Me.nbSkontoSatz3.ErrorNegativMsg = Nothing
        Me.nbSkontoSatz3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbSkontoSatz3.Location = New System.Drawing.Point(5, 26)
        Me.nbSkontoSatz3.MaximumValue = 0R
        Me.nbSkontoSatz3.MinimumValue = 0R
        Me.nbSkontoSatz3.Name = "nbSkontoSatz3"
        Me.nbSkontoSatz3.NegativColor = System.Drawing.Color.Empty
        Me.nbSkontoSatz3.NegativValue = False
        Me.nbSkontoSatz3.NumValue = 0R
        Me.nbSkontoSatz3.Size = New System.Drawing.Size(263, 21)
        Me.nbSkontoSatz3.TabIndex = 10
        Me.nbSkontoSatz3.Text = "0,00 "
        Me.nbSkontoSatz3.ToolTip = Nothing
        Me.ttSkonto.SetToolTip(Me.nbSkontoSatz3, "Skonto-Stufe 3:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Sk" &
        "ontosatz wird in Prozent angegeben!")
        '
        'lblSkontoSatz3
        '
        Me.lblSkontoSatz3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoSatz3.Location = New System.Drawing.Point(5, 9)
        Me.lblSkontoSatz3.Name = "lblSkontoSatz3"
        Me.lblSkontoSatz3.Size = New System.Drawing.Size(264, 14)
        Me.lblSkontoSatz3.TabIndex = 9
        Me.lblSkontoSatz3.Text = "Skonto-Satz in %"
        Me.lblSkontoSatz3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpStufe4
        '
        Me.tpStufe4.Controls.Add(Me.nudSkontoZeitraum4)
        Me.tpStufe4.Controls.Add(Me.lblSkontoZeitraum4)
        Me.tpStufe4.Controls.Add(Me.nbSkontoSatz4)
        Me.tpStufe4.Controls.Add(Me.lblSkontoSatz4)
        Me.tpStufe4.Location = New System.Drawing.Point(4, 22)
        Me.tpStufe4.Name = "tpStufe4"
        Me.tpStufe4.Size = New System.Drawing.Size(273, 96)
        Me.tpStufe4.TabIndex = 3
        Me.tpStufe4.Text = "Stufe 4"
        Me.tpStufe4.UseVisualStyleBackColor = True
        '
        'nudSkontoZeitraum4
        '
        Me.nudSkontoZeitraum4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSkontoZeitraum4.Location = New System.Drawing.Point(5, 68)
        Me.nudSkontoZeitraum4.Name = "nudSkontoZeitraum4"
        Me.nudSkontoZeitraum4.Size = New System.Drawing.Size(263, 20)
        Me.nudSkontoZeitraum4.TabIndex = 12
        Me.ttSkonto.SetToolTip(Me.nudSkontoZeitraum4, "Skonto-Stufe 4:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Sk" &
        "ontosatz ist gültig für die Anzahl Tage")
        '
        'lblSkontoZeitraum4
        '
        Me.lblSkontoZeitraum4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoZeitraum4.Location = New System.Drawing.Point(5, 53)
        Me.lblSkontoZeitraum4.Name = "lblSkontoZeitraum4"
        Me.lblSkontoZeitraum4.Size = New System.Drawing.Size(264, 14)
        Me.lblSkontoZeitraum4.TabIndex = 11
        Me.lblSkontoZeitraum4.Text = "Skonto-Zeitraum in Tagen"
        Me.lblSkontoZeitraum4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nbSkontoSatz4
        '
        Me.nbSkontoSatz4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSkontoSatz4.CalculateExact = False
        Me.nbSkontoSatz4.Decimale = 2
        Me.nbSkontoSatz4.ErrorColor = System.Drawing.Color.Empty
        Me.nbSkontoSatz4.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbSkontoSatz4.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbSkontoSatz4.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbSkontoSatz4.ErrorMsgTitle = "NumericBox"
        Me.nbSkontoSatz4.ErrorNegativMsg = Nothing
        Me.nbSkontoSatz4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbSkontoSatz4.Location = New System.Drawing.Point(5, 26)
        Me.nbSkontoSatz4.MaximumValue = 0R
        Me.nbSkontoSatz4.MinimumValue = 0R
        Me.nbSkontoSatz4.Name = "nbSkontoSatz4"
        Me.nbSkontoSatz4.NegativColor = System.Drawing.Color.Empty
        Me.nbSkontoSatz4.NegativValue = False
        Me.nbSkontoSatz4.NumValue = 0R
        Me.nbSkontoSatz4.Size = New System.Drawing.Size(263, 21)
        Me.nbSkontoSatz4.TabIndex = 10
        Me.nbSkontoSatz4.Text = "0,00 "
        Me.nbSkontoSatz4.ToolTip = Nothing
        Me.ttSkonto.SetToolTip(Me.nbSkontoSatz4, "Skonto-Stufe 4:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Sk" &
        "ontosatz wird in Prozent angegeben!")
        '
        'lblSkontoSatz4
        '
        Me.lblSkontoSatz4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoSatz4.Location = New System.Drawing.Point(5, 9)
        Me.lblSkontoSatz4.Name = "lblSkontoSatz4"
        Me.lblSkontoSatz4.Size = New System.Drawing.Size(264, 14)
        Me.lblSkontoSatz4.TabIndex = 9
        Me.lblSkontoSatz4.Text = "Skonto-Satz in %"
        Me.lblSkontoSatz4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpRechnungstext
        '
        Me.tpRechnungstext.Controls.Add(Me._10txbRechnungstext)
        Me.tpRechnungstext.Location = New System.Drawing.Point(4, 40)
        Me.tpRechnungstext.Name = "tpRechnungstext"
        Me.tpRechnungstext.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRechnungstext.Size = New System.Drawing.Size(287, 128)
        Me.tpRechnungstext.TabIndex = 1
        Me.tpRechnungstext.Text = "RechnungsText"
        Me.tpRechnungstext.UseVisualStyleBackColor = True
        '
        '_10txbRechnungstext
        '
        Me._10txbRechnungstext.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbRechnungstext.Location = New System.Drawing.Point(3, 3)
        Me._10txbRechnungstext.Multiline = True
        Me._10txbRechnungstext.Name = "_10txbRechnungstext"
        Me._10txbRechnungstext.Size = New System.Drawing.Size(281, 122)
        Me._10txbRechnungstext.TabIndex = 0
        Me.ttSkonto.SetToolTip(Me._10txbRechnungstext, resources.GetString("_10txbRechnungstext.ToolTip"))
        '
        'tpAngebotstext
        '
        Me.tpAngebotstext.Controls.Add(Me._10txbAngebotstext)
        Me.tpAngebotstext.Location = New System.Drawing.Point(4, 40)
        Me.tpAngebotstext.Name = "tpAngebotstext"
        Me.tpAngebotstext.Size = New System.Drawing.Size(287, 128)
        Me.tpAngebotstext.TabIndex = 2
        Me.tpAngebotstext.Text = "Angebots-Text"
        Me.tpAngebotstext.UseVisualStyleBackColor = True
        '
        '_10txbAngebotstext
        '
        Me._10txbAngebotstext.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbAngebotstext.Location = New System.Drawing.Point(0, 0)
        Me._10txbAngebotstext.Multiline = True
        Me._10txbAngebotstext.Name = "_10txbAngebotstext"
        Me._10txbAngebotstext.Size = New System.Drawing.Size(287, 128)
        Me._10txbAngebotstext.TabIndex = 0
        Me.ttSkonto.SetToolTip(Me._10txbAngebotstext, resources.GetString("_10txbAngebotstext.ToolTip"))
        '
        'tpMaskentext
        '
        Me.tpMaskentext.Controls.Add(Me._10txbMaskentext)
        Me.tpMaskentext.Location = New System.Drawing.Point(4, 40)
        Me.tpMaskentext.Name = "tpMaskentext"
        Me.tpMaskentext.Size = New System.Drawing.Size(287, 128)
        Me.tpMaskentext.TabIndex = 3
        Me.tpMaskentext.Text = "Masken-Text"
        Me.tpMaskentext.UseVisualStyleBackColor = True
        '
        '_10txbMaskentext
        '
        Me._10txbMaskentext.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbMaskentext.Location = New System.Drawing.Point(0, 0)
        Me._10txbMaskentext.Multiline = True
        Me._10txbMaskentext.Name = "_10txbMaskentext"
        Me._10txbMaskentext.Size = New System.Drawing.Size(287, 128)
        Me._10txbMaskentext.TabIndex = 0
        Me.ttSkonto.SetToolTip(Me._10txbMaskentext, resources.GetString("_10txbMaskentext.ToolTip"))
        '
        'tpZusatztext
        '
        Me.tpZusatztext.Controls.Add(Me._10txbSkontoZusatz)
        Me.tpZusatztext.Location = New System.Drawing.Point(4, 40)
        Me.tpZusatztext.Name = "tpZusatztext"
        Me.tpZusatztext.Size = New System.Drawing.Size(287, 128)
        Me.tpZusatztext.TabIndex = 4
        Me.tpZusatztext.Text = "Zusatz"
        Me.tpZusatztext.UseVisualStyleBackColor = True
        '
        '_10txbSkontoZusatz
        '
        Me._10txbSkontoZusatz.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbSkontoZusatz.Location = New System.Drawing.Point(0, 0)
        Me._10txbSkontoZusatz.Multiline = True
        Me._10txbSkontoZusatz.Name = "_10txbSkontoZusatz"
        Me._10txbSkontoZusatz.Size = New System.Drawing.Size(287, 128)
        Me._10txbSkontoZusatz.TabIndex = 0
        Me.ttSkonto.SetToolTip(Me._10txbSkontoZusatz, resources.GetString("_10txbSkontoZusatz.ToolTip"))
        '
        'tpBem
        '
        Me.tpBem.Controls.Add(Me._10txbBemerkung)
        Me.tpBem.Location = New System.Drawing.Point(4, 40)
        Me.tpBem.Name = "tpBem"
        Me.tpBem.Size = New System.Drawing.Size(287, 128)
        Me.tpBem.TabIndex = 5
        Me.tpBem.Text = "Bemerkung"
        Me.tpBem.UseVisualStyleBackColor = True
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(0, 0)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.Size = New System.Drawing.Size(287, 128)
        Me._10txbBemerkung.TabIndex = 0
        Me.ttSkonto.SetToolTip(Me._10txbBemerkung, "In diesem Feld können Hinweise und Erklärungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "zum Skonto hinterlegt wer" &
        "den")
        '
        'lblSkontoBezeichnung
        '
        Me.lblSkontoBezeichnung.AutoSize = True
        Me.lblSkontoBezeichnung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoBezeichnung.Location = New System.Drawing.Point(4, 5)
        Me.lblSkontoBezeichnung.Name = "lblSkontoBezeichnung"
        Me.lblSkontoBezeichnung.Size = New System.Drawing.Size(119, 14)
        Me.lblSkontoBezeichnung.TabIndex = 33
        Me.lblSkontoBezeichnung.Text = "Skonto-Bezeichnung"
        '
        'txbSkontoBezeichnung
        '
        Me.txbSkontoBezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbSkontoBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbSkontoBezeichnung.Location = New System.Drawing.Point(3, 22)
        Me.txbSkontoBezeichnung.MaxLength = 100
        Me.txbSkontoBezeichnung.Name = "txbSkontoBezeichnung"
        Me.txbSkontoBezeichnung.Size = New System.Drawing.Size(295, 21)
        Me.txbSkontoBezeichnung.TabIndex = 31
        Me.ttSkonto.SetToolTip(Me.txbSkontoBezeichnung, "Die Skonto-Bezeichnung ist eine Beschreibung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "für die Skontoart." &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie ist max. 100-stellig")
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.pan_Steuerung)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(339, 338)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'pan_Steuerung
        '
        Me.pan_Steuerung.AutoScroll = True
        Me.pan_Steuerung.Controls.Add(Me.chbSperre)
        Me.pan_Steuerung.Controls.Add(Me.lblSRF)
        Me.pan_Steuerung.Controls.Add(Me.nudSRF)
        Me.pan_Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan_Steuerung.Location = New System.Drawing.Point(3, 16)
        Me.pan_Steuerung.Name = "pan_Steuerung"
        Me.pan_Steuerung.Size = New System.Drawing.Size(333, 319)
        Me.pan_Steuerung.TabIndex = 0
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(6, 48)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(116, 17)
        Me.chbSperre.TabIndex = 5
        Me.chbSperre.Text = "Sperren allgemein?"
        Me.ttSkonto.SetToolTip(Me.chbSperre, "Anstatt Einträge zu löschen, können" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie diese besser sperre" &
        "n." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vorteil: Kann jederzeit wieder aktiviert werden!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'lblSRF
        '
        Me.lblSRF.AutoSize = True
        Me.lblSRF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF.Location = New System.Drawing.Point(3, 1)
        Me.lblSRF.Name = "lblSRF"
        Me.lblSRF.Size = New System.Drawing.Size(88, 14)
        Me.lblSRF.TabIndex = 1
        Me.lblSRF.Text = "SRF in Skontos"
        '
        'nudSRF
        '
        Me.nudSRF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSRF.Location = New System.Drawing.Point(2, 18)
        Me.nudSRF.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRF.Name = "nudSRF"
        Me.nudSRF.Size = New System.Drawing.Size(327, 20)
        Me.nudSRF.TabIndex = 1
        Me.ttSkonto.SetToolTip(Me.nudSRF, resources.GetString("nudSRF.ToolTip"))
        '
        'ttSkonto
        '
        Me.ttSkonto.AutoPopDelay = 15000
        Me.ttSkonto.InitialDelay = 500
        Me.ttSkonto.IsBalloon = True
        Me.ttSkonto.ReshowDelay = 10
        Me.ttSkonto.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttSkonto.ToolTipTitle = "Skonto"
        '
        'tpStufe2
        '
        Me.tpStufe2.Controls.Add(Me.nudSkontoZeitraum2)
        Me.tpStufe2.Controls.Add(Me.lblSkontoZeitraum2)
        Me.tpStufe2.Controls.Add(Me.nbSkontoSatz2)
        Me.tpStufe2.Controls.Add(Me.lblSkontoSatz2)
        Me.tpStufe2.Location = New System.Drawing.Point(4, 22)
        Me.tpStufe2.Name = "tpStufe2"
        Me.tpStufe2.Size = New System.Drawing.Size(273, 96)
        Me.tpStufe2.TabIndex = 5
        Me.tpStufe2.Text = "Stufe 2"
        Me.tpStufe2.UseVisualStyleBackColor = True
        '
        'nudSkontoZeitraum2
        '
        Me.nudSkontoZeitraum2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSkontoZeitraum2.Location = New System.Drawing.Point(5, 68)
        Me.nudSkontoZeitraum2.Name = "nudSkontoZeitraum2"
        Me.nudSkontoZeitraum2.Size = New System.Drawing.Size(263, 20)
        Me.nudSkontoZeitraum2.TabIndex = 12
        Me.ttSkonto.SetToolTip(Me.nudSkontoZeitraum2, "Skonto-Stufe 2:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Sk" &
        "ontosatz ist gültig für die Anzahl Tage")
        '
        'lblSkontoZeitraum2
        '
        Me.lblSkontoZeitraum2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoZeitraum2.Location = New System.Drawing.Point(5, 53)
        Me.lblSkontoZeitraum2.Name = "lblSkontoZeitraum2"
        Me.lblSkontoZeitraum2.Size = New System.Drawing.Size(264, 14)
        Me.lblSkontoZeitraum2.TabIndex = 11
        Me.lblSkontoZeitraum2.Text = "Skonto-Zeitraum in Tagen"
        Me.lblSkontoZeitraum2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nbSkontoSatz2
        '
        Me.nbSkontoSatz2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSkontoSatz2.CalculateExact = False
        Me.nbSkontoSatz2.Decimale = 2
        Me.nbSkontoSatz2.ErrorColor = System.Drawing.Color.Empty
        Me.nbSkontoSatz2.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbSkontoSatz2.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbSkontoSatz2.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbSkontoSatz2.ErrorMsgTitle = "NumericBox"
        Me.nbSkontoSatz2.ErrorNegativMsg = Nothing
        Me.nbSkontoSatz2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbSkontoSatz2.Location = New System.Drawing.Point(5, 26)
        Me.nbSkontoSatz2.MaximumValue = 0R
        Me.nbSkontoSatz2.MinimumValue = 0R
        Me.nbSkontoSatz2.Name = "nbSkontoSatz2"
        Me.nbSkontoSatz2.NegativColor = System.Drawing.Color.Empty
        Me.nbSkontoSatz2.NegativValue = False
        Me.nbSkontoSatz2.NumValue = 0R
        Me.nbSkontoSatz2.Size = New System.Drawing.Size(263, 21)
        Me.nbSkontoSatz2.TabIndex = 10
        Me.nbSkontoSatz2.Text = "0,00 "
        Me.nbSkontoSatz2.ToolTip = Nothing
        Me.ttSkonto.SetToolTip(Me.nbSkontoSatz2, "Skonto-Stufe 2:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Sk" &
        "ontosatz wird in Prozent angegeben!")
        '
        'lblSkontoSatz2
        '
        Me.lblSkontoSatz2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoSatz2.Location = New System.Drawing.Point(5, 9)
        Me.lblSkontoSatz2.Name = "lblSkontoSatz2"
        Me.lblSkontoSatz2.Size = New System.Drawing.Size(264, 14)
        Me.lblSkontoSatz2.TabIndex = 9
        Me.lblSkontoSatz2.Text = "Skonto-Satz in %"
        Me.lblSkontoSatz2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSkontos
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(662, 531)
        Me.Controls.Add(Me.scDGV__Daten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmSkontos"
        Me.Text = "frmSkontos"
        Me.panFuss.ResumeLayout(False)
        Me.scDGV__Daten.Panel1.ResumeLayout(False)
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
        Me.panDaten.PerformLayout()
        CType(Me.nudZahlungsziel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcAllgemein.ResumeLayout(False)
        Me.tpSkontostufen.ResumeLayout(False)
        Me.tcSkonto.ResumeLayout(False)
        Me.tpStufe1.ResumeLayout(False)
        Me.tpStufe1.PerformLayout()
        CType(Me.nudSkontoZeitraum1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpStufe3.ResumeLayout(False)
        Me.tpStufe3.PerformLayout()
        CType(Me.nudSkontoZeitraum3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpStufe4.ResumeLayout(False)
        Me.tpStufe4.PerformLayout()
        CType(Me.nudSkontoZeitraum4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpRechnungstext.ResumeLayout(False)
        Me.tpRechnungstext.PerformLayout()
        Me.tpAngebotstext.ResumeLayout(False)
        Me.tpAngebotstext.PerformLayout()
        Me.tpMaskentext.ResumeLayout(False)
        Me.tpMaskentext.PerformLayout()
        Me.tpZusatztext.ResumeLayout(False)
        Me.tpZusatztext.PerformLayout()
        Me.tpBem.ResumeLayout(False)
        Me.tpBem.PerformLayout()
        Me.gbSteuerung.ResumeLayout(False)
        Me.pan_Steuerung.ResumeLayout(False)
        Me.pan_Steuerung.PerformLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpStufe2.ResumeLayout(False)
        Me.tpStufe2.PerformLayout()
        CType(Me.nudSkontoZeitraum2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents scDGV__Daten As System.Windows.Forms.SplitContainer
    Friend WithEvents scDaten__Steuerung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbDaten As System.Windows.Forms.GroupBox
    Friend WithEvents gbSteuerung As System.Windows.Forms.GroupBox
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents pan_Steuerung As System.Windows.Forms.Panel
    Friend WithEvents dgvDatenAnzeige As System.Windows.Forms.DataGridView
    Friend WithEvents nudSRF As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSRF As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttSkonto As System.Windows.Forms.ToolTip
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents lblZahlungsziel As System.Windows.Forms.Label
    Friend WithEvents nudZahlungsziel As System.Windows.Forms.NumericUpDown
    Friend WithEvents tcAllgemein As System.Windows.Forms.TabControl
    Friend WithEvents tpSkontostufen As System.Windows.Forms.TabPage
    Friend WithEvents tcSkonto As System.Windows.Forms.TabControl
    Friend WithEvents tpStufe3 As System.Windows.Forms.TabPage
    Friend WithEvents tpStufe4 As System.Windows.Forms.TabPage
    Friend WithEvents tpStufe1 As System.Windows.Forms.TabPage
    Friend WithEvents tpRechnungstext As System.Windows.Forms.TabPage
    Friend WithEvents lblSkontoBezeichnung As System.Windows.Forms.Label
    Friend WithEvents txbSkontoBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents tpAngebotstext As System.Windows.Forms.TabPage
    Friend WithEvents tpMaskentext As System.Windows.Forms.TabPage
    Friend WithEvents tpZusatztext As System.Windows.Forms.TabPage
    Friend WithEvents tpBem As System.Windows.Forms.TabPage
    Friend WithEvents lblSkontosatz1 As System.Windows.Forms.Label
    Friend WithEvents nudSkontoZeitraum1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSkontozeitraum1 As System.Windows.Forms.Label
    Friend WithEvents nbSkontoSatz1 As NumericBox.NumericBox
    Friend WithEvents nudSkontoZeitraum3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSkontoZeitraum3 As System.Windows.Forms.Label
    Friend WithEvents nbSkontoSatz3 As NumericBox.NumericBox
    Friend WithEvents lblSkontoSatz3 As System.Windows.Forms.Label
    Friend WithEvents nudSkontoZeitraum4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSkontoZeitraum4 As System.Windows.Forms.Label
    Friend WithEvents nbSkontoSatz4 As NumericBox.NumericBox
    Friend WithEvents lblSkontoSatz4 As System.Windows.Forms.Label
    Friend WithEvents cbSumRndKenner As System.Windows.Forms.ComboBox
    Friend WithEvents lblSumRndKenner As System.Windows.Forms.Label
    Friend WithEvents _10txbRechnungstext As System.Windows.Forms.TextBox
    Friend WithEvents _10txbAngebotstext As System.Windows.Forms.TextBox
    Friend WithEvents _10txbMaskentext As System.Windows.Forms.TextBox
    Friend WithEvents _10txbSkontoZusatz As System.Windows.Forms.TextBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents tpStufe2 As System.Windows.Forms.TabPage
    Friend WithEvents nudSkontoZeitraum2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSkontoZeitraum2 As System.Windows.Forms.Label
    Friend WithEvents nbSkontoSatz2 As NumericBox.NumericBox
    Friend WithEvents lblSkontoSatz2 As System.Windows.Forms.Label
End Class
