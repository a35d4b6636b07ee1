<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuchungenSMAdressenMulti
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.panAAdressen = New System.Windows.Forms.Panel()
        Me.dgvAdressen = New System.Windows.Forms.DataGridView()
        Me.BuchungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postleitzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MatchCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsartIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Inaktiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstSMAdressen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstSMAdressen_miAdressen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstSMAdressen_miBuchungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        Me.panAAdressen.SuspendLayout()
        CType(Me.dgvAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstSMAdressen.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.Controls.Add(Me._lblSuchtext)
        Me.panKopf.Controls.Add(Me.btnReset)
        Me.panKopf.Controls.Add(Me.txbSuchbegriff)
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(807, 37)
        Me.panKopf.TabIndex = 2
        '
        '_lblSuchtext
        '
        Me._lblSuchtext.AutoSize = True
        Me._lblSuchtext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSuchtext.Location = New System.Drawing.Point(15, 11)
        Me._lblSuchtext.Name = "_lblSuchtext"
        Me._lblSuchtext.Size = New System.Drawing.Size(54, 15)
        Me._lblSuchtext.TabIndex = 3
        Me._lblSuchtext.Text = "&Suchtext"
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(721, 7)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 25)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "&Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'txbSuchbegriff
        '
        Me.txbSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbSuchbegriff.Location = New System.Drawing.Point(73, 8)
        Me.txbSuchbegriff.Name = "txbSuchbegriff"
        Me.txbSuchbegriff.Size = New System.Drawing.Size(642, 20)
        Me.txbSuchbegriff.TabIndex = 1
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 383)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(807, 30)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(708, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(88, 24)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'panAAdressen
        '
        Me.panAAdressen.Controls.Add(Me.dgvAdressen)
        Me.panAAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAAdressen.Location = New System.Drawing.Point(0, 37)
        Me.panAAdressen.Name = "panAAdressen"
        Me.panAAdressen.Padding = New System.Windows.Forms.Padding(5)
        Me.panAAdressen.Size = New System.Drawing.Size(807, 346)
        Me.panAAdressen.TabIndex = 3
        '
        'dgvAdressen
        '
        Me.dgvAdressen.AllowUserToAddRows = False
        Me.dgvAdressen.AllowUserToDeleteRows = False
        Me.dgvAdressen.AllowUserToOrderColumns = True
        Me.dgvAdressen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAdressen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdressen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BuchungsIdent, Me.AdressenIdent, Me.AdressenNummer, Me.Adresse, Me.Adresse2, Me.Postleitzahl, Me.Ort, Me.BuchungsNummer, Me.BuchungsArt, Me.MatchCode, Me.BuchungsDatum, Me.BuchungsartIdent, Me.Inaktiv, Me.Status})
        Me.dgvAdressen.ContextMenuStrip = Me.cmstSMAdressen
        Me.dgvAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAdressen.Location = New System.Drawing.Point(5, 5)
        Me.dgvAdressen.Name = "dgvAdressen"
        Me.dgvAdressen.ReadOnly = True
        Me.dgvAdressen.RowHeadersVisible = False
        Me.dgvAdressen.Size = New System.Drawing.Size(797, 336)
        Me.dgvAdressen.TabIndex = 0
        '
        'BuchungsIdent
        '
        Me.BuchungsIdent.DataPropertyName = "BuchungsIdent"
        Me.BuchungsIdent.HeaderText = "BuchungsIdent"
        Me.BuchungsIdent.Name = "BuchungsIdent"
        Me.BuchungsIdent.ReadOnly = True
        Me.BuchungsIdent.Visible = False
        '
        'AdressenIdent
        '
        Me.AdressenIdent.DataPropertyName = "AdressenIdent"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.AdressenIdent.DefaultCellStyle = DataGridViewCellStyle1
        Me.AdressenIdent.HeaderText = "AdressenIdent"
        Me.AdressenIdent.Name = "AdressenIdent"
        Me.AdressenIdent.ReadOnly = True
        Me.AdressenIdent.Visible = False
        '
        'AdressenNummer
        '
        Me.AdressenNummer.DataPropertyName = "AdressenNummer"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AdressenNummer.DefaultCellStyle = DataGridViewCellStyle2
        Me.AdressenNummer.HeaderText = "Adressen Nr."
        Me.AdressenNummer.Name = "AdressenNummer"
        Me.AdressenNummer.ReadOnly = True
        '
        'Adresse
        '
        Me.Adresse.DataPropertyName = "Adresse"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Adresse.DefaultCellStyle = DataGridViewCellStyle3
        Me.Adresse.HeaderText = "Nachname / Firma 1"
        Me.Adresse.Name = "Adresse"
        Me.Adresse.ReadOnly = True
        '
        'Adresse2
        '
        Me.Adresse2.DataPropertyName = "Adresse2"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Adresse2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Adresse2.HeaderText = "Vorname / Firma 2"
        Me.Adresse2.Name = "Adresse2"
        Me.Adresse2.ReadOnly = True
        '
        'Postleitzahl
        '
        Me.Postleitzahl.DataPropertyName = "Postleitzahl"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Postleitzahl.DefaultCellStyle = DataGridViewCellStyle7
        Me.Postleitzahl.HeaderText = "Plz"
        Me.Postleitzahl.Name = "Postleitzahl"
        Me.Postleitzahl.ReadOnly = True
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "Ort"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Ort.DefaultCellStyle = DataGridViewCellStyle9
        Me.Ort.HeaderText = "Ort"
        Me.Ort.Name = "Ort"
        Me.Ort.ReadOnly = True
        '
        'BuchungsNummer
        '
        Me.BuchungsNummer.DataPropertyName = "BuchungsNummer"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.BuchungsNummer.DefaultCellStyle = DataGridViewCellStyle10
        Me.BuchungsNummer.HeaderText = "Buchungs Nr."
        Me.BuchungsNummer.Name = "BuchungsNummer"
        Me.BuchungsNummer.ReadOnly = True
        '
        'BuchungsArt
        '
        Me.BuchungsArt.DataPropertyName = "BuchungsArt"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.BuchungsArt.DefaultCellStyle = DataGridViewCellStyle13
        Me.BuchungsArt.HeaderText = "Buchungs Art"
        Me.BuchungsArt.Name = "BuchungsArt"
        Me.BuchungsArt.ReadOnly = True
        '
        'MatchCode
        '
        Me.MatchCode.DataPropertyName = "MatchCode"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.MatchCode.DefaultCellStyle = DataGridViewCellStyle14
        Me.MatchCode.HeaderText = "Match Code"
        Me.MatchCode.Name = "MatchCode"
        Me.MatchCode.ReadOnly = True
        '
        'BuchungsDatum
        '
        Me.BuchungsDatum.DataPropertyName = "BuchungsDatum"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.BuchungsDatum.DefaultCellStyle = DataGridViewCellStyle15
        Me.BuchungsDatum.HeaderText = "Datum"
        Me.BuchungsDatum.Name = "BuchungsDatum"
        Me.BuchungsDatum.ReadOnly = True
        '
        'BuchungsartIdent
        '
        Me.BuchungsartIdent.DataPropertyName = "BuchungsartIdent"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.BuchungsartIdent.DefaultCellStyle = DataGridViewCellStyle16
        Me.BuchungsartIdent.HeaderText = "BuchungsartIdent"
        Me.BuchungsartIdent.Name = "BuchungsartIdent"
        Me.BuchungsartIdent.ReadOnly = True
        Me.BuchungsartIdent.Visible = False
        '
        'Inaktiv
        '
        Me.Inaktiv.DataPropertyName = "Inaktiv"
        Me.Inaktiv.HeaderText = "Inaktiv"
        Me.Inaktiv.Name = "Inaktiv"
        Me.Inaktiv.ReadOnly = True
        Me.Inaktiv.Visible = False
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        Me.Status.HeaderText = "St."
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Visible = False
        '
        'cmstSMAdressen
        '
        Me.cmstSMAdressen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstSMAdressen_miAdressen, Me.cmstSMAdressen_miBuchungen})
        Me.cmstSMAdressen.Name = "cmstSMArtikel"
        Me.cmstSMAdressen.Size = New System.Drawing.Size(173, 48)
        '
        'cmstSMAdressen_miAdressen
        '
        Me.cmstSMAdressen_miAdressen.Name = "cmstSMAdressen_miAdressen"
        Me.cmstSMAdressen_miAdressen.Size = New System.Drawing.Size(172, 22)
        Me.cmstSMAdressen_miAdressen.Text = "Adressen anzeigen"
        '
        'cmstSMAdressen_miBuchungen
        '
        Me.cmstSMAdressen_miBuchungen.Name = "cmstSMAdressen_miBuchungen"
        Me.cmstSMAdressen_miBuchungen.Size = New System.Drawing.Size(172, 22)
        Me.cmstSMAdressen_miBuchungen.Text = "Buchung anzeigen"
        '
        'frmBuchungenSMAdressenMulti
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(807, 413)
        Me.Controls.Add(Me.panAAdressen)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuchungenSMAdressenMulti"
        Me.Text = "Such- / Auswahl-Maske für Adressen und Buchungen"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        Me.panAAdressen.ResumeLayout(False)
        CType(Me.dgvAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstSMAdressen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents panAAdressen As System.Windows.Forms.Panel
    Friend WithEvents dgvAdressen As System.Windows.Forms.DataGridView
    Friend WithEvents cmstSMAdressen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstSMAdressen_miAdressen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstSMAdressen_miBuchungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuchungsIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdressenNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postleitzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MatchCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsartIdent As DataGridViewTextBoxColumn
    Friend WithEvents Inaktiv As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
End Class
