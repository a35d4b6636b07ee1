<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuchungenSMArtikelMulti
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.panAAdressen = New System.Windows.Forms.Panel()
        Me.dgvArtikel = New System.Windows.Forms.DataGridView()
        Me.BuchungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Artikelbezeichnung1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Artikelbezeichnung2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QualID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MatchCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsartIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Inaktiv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstSMArtikel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstSMArtikel_miArtikel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstSMArtikel_miBuchungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        Me.panAAdressen.SuspendLayout()
        CType(Me.dgvArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstSMArtikel.SuspendLayout()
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
        Me.panAAdressen.Controls.Add(Me.dgvArtikel)
        Me.panAAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAAdressen.Location = New System.Drawing.Point(0, 37)
        Me.panAAdressen.Name = "panAAdressen"
        Me.panAAdressen.Padding = New System.Windows.Forms.Padding(5)
        Me.panAAdressen.Size = New System.Drawing.Size(807, 346)
        Me.panAAdressen.TabIndex = 3
        '
        'dgvArtikel
        '
        Me.dgvArtikel.AllowUserToAddRows = False
        Me.dgvArtikel.AllowUserToDeleteRows = False
        Me.dgvArtikel.AllowUserToOrderColumns = True
        Me.dgvArtikel.AllowUserToResizeRows = False
        Me.dgvArtikel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BuchungsIdent, Me.ArtikelIdent, Me.ArtikelNummer, Me.Artikelbezeichnung1, Me.Artikelbezeichnung2, Me.QualID1, Me.QualID2, Me.BuchungsNummer, Me.BuchungsArt, Me.MatchCode, Me.BuchungsDatum, Me.BuchungsartIdent, Me.Inaktiv})
        Me.dgvArtikel.ContextMenuStrip = Me.cmstSMArtikel
        Me.dgvArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvArtikel.Location = New System.Drawing.Point(5, 5)
        Me.dgvArtikel.Name = "dgvArtikel"
        Me.dgvArtikel.ReadOnly = True
        Me.dgvArtikel.RowHeadersVisible = False
        Me.dgvArtikel.Size = New System.Drawing.Size(797, 336)
        Me.dgvArtikel.TabIndex = 0
        '
        'BuchungsIdent
        '
        Me.BuchungsIdent.DataPropertyName = "BuchungsIdent"
        Me.BuchungsIdent.HeaderText = "BuchungsIdent"
        Me.BuchungsIdent.Name = "BuchungsIdent"
        Me.BuchungsIdent.ReadOnly = True
        Me.BuchungsIdent.Visible = False
        '
        'ArtikelIdent
        '
        Me.ArtikelIdent.DataPropertyName = "ArtikelIdent"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.ArtikelIdent.DefaultCellStyle = DataGridViewCellStyle1
        Me.ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.ArtikelIdent.Name = "ArtikelIdent"
        Me.ArtikelIdent.ReadOnly = True
        Me.ArtikelIdent.Visible = False
        '
        'ArtikelNummer
        '
        Me.ArtikelNummer.DataPropertyName = "ArtikelNummer"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.ArtikelNummer.DefaultCellStyle = DataGridViewCellStyle2
        Me.ArtikelNummer.HeaderText = "Artikel Nr."
        Me.ArtikelNummer.Name = "ArtikelNummer"
        Me.ArtikelNummer.ReadOnly = True
        '
        'Artikelbezeichnung1
        '
        Me.Artikelbezeichnung1.DataPropertyName = "Artikelbezeichnung1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Artikelbezeichnung1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Artikelbezeichnung1.HeaderText = "Artikel Bezeichnung 1"
        Me.Artikelbezeichnung1.Name = "Artikelbezeichnung1"
        Me.Artikelbezeichnung1.ReadOnly = True
        '
        'Artikelbezeichnung2
        '
        Me.Artikelbezeichnung2.DataPropertyName = "Artikelbezeichnung2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Artikelbezeichnung2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Artikelbezeichnung2.HeaderText = "Artikel Bezeichnung 2"
        Me.Artikelbezeichnung2.Name = "Artikelbezeichnung2"
        Me.Artikelbezeichnung2.ReadOnly = True
        '
        'QualID1
        '
        Me.QualID1.DataPropertyName = "QualID1"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.QualID1.DefaultCellStyle = DataGridViewCellStyle5
        Me.QualID1.HeaderText = "Qual. 1"
        Me.QualID1.Name = "QualID1"
        Me.QualID1.ReadOnly = True
        '
        'QualID2
        '
        Me.QualID2.DataPropertyName = "QualID2"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.QualID2.DefaultCellStyle = DataGridViewCellStyle6
        Me.QualID2.HeaderText = "Qual. 2"
        Me.QualID2.Name = "QualID2"
        Me.QualID2.ReadOnly = True
        '
        'BuchungsNummer
        '
        Me.BuchungsNummer.DataPropertyName = "BuchungsNummer"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BuchungsNummer.DefaultCellStyle = DataGridViewCellStyle7
        Me.BuchungsNummer.HeaderText = "Buchungs Nr."
        Me.BuchungsNummer.Name = "BuchungsNummer"
        Me.BuchungsNummer.ReadOnly = True
        '
        'BuchungsArt
        '
        Me.BuchungsArt.DataPropertyName = "BuchungsArt"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.BuchungsArt.DefaultCellStyle = DataGridViewCellStyle8
        Me.BuchungsArt.HeaderText = "Buchungs Art"
        Me.BuchungsArt.Name = "BuchungsArt"
        Me.BuchungsArt.ReadOnly = True
        '
        'MatchCode
        '
        Me.MatchCode.DataPropertyName = "MatchCode"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.MatchCode.DefaultCellStyle = DataGridViewCellStyle9
        Me.MatchCode.HeaderText = "Match Code"
        Me.MatchCode.Name = "MatchCode"
        Me.MatchCode.ReadOnly = True
        '
        'BuchungsDatum
        '
        Me.BuchungsDatum.DataPropertyName = "BuchungsDatum"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.BuchungsDatum.DefaultCellStyle = DataGridViewCellStyle10
        Me.BuchungsDatum.HeaderText = "Datum"
        Me.BuchungsDatum.Name = "BuchungsDatum"
        Me.BuchungsDatum.ReadOnly = True
        '
        'BuchungsartIdent
        '
        Me.BuchungsartIdent.DataPropertyName = "BuchungsartIdent"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.BuchungsartIdent.DefaultCellStyle = DataGridViewCellStyle11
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
        'cmstSMArtikel
        '
        Me.cmstSMArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstSMArtikel_miArtikel, Me.cmstSMArtikel_miBuchungen})
        Me.cmstSMArtikel.Name = "cmstSMArtikel"
        Me.cmstSMArtikel.Size = New System.Drawing.Size(173, 48)
        '
        'cmstSMArtikel_miArtikel
        '
        Me.cmstSMArtikel_miArtikel.Name = "cmstSMArtikel_miArtikel"
        Me.cmstSMArtikel_miArtikel.Size = New System.Drawing.Size(172, 22)
        Me.cmstSMArtikel_miArtikel.Text = "Artikel anzeigen"
        '
        'cmstSMArtikel_miBuchungen
        '
        Me.cmstSMArtikel_miBuchungen.Name = "cmstSMArtikel_miBuchungen"
        Me.cmstSMArtikel_miBuchungen.Size = New System.Drawing.Size(172, 22)
        Me.cmstSMArtikel_miBuchungen.Text = "Buchung anzeigen"
        '
        'frmBuchungenSMArtikelMulti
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
        Me.Name = "frmBuchungenSMArtikelMulti"
        Me.Text = "Such- / Auswahl-Maske für Artikel und Buchungen"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        Me.panAAdressen.ResumeLayout(False)
        CType(Me.dgvArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstSMArtikel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents panAAdressen As System.Windows.Forms.Panel
    Friend WithEvents dgvArtikel As System.Windows.Forms.DataGridView
    Friend WithEvents cmstSMArtikel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstSMArtikel_miArtikel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstSMArtikel_miBuchungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuchungsIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtikelNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Artikelbezeichnung1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Artikelbezeichnung2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QualID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MatchCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsartIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Inaktiv As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
