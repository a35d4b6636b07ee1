<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWiedervorlagenSMMulti
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.dgvWV = New System.Windows.Forms.DataGridView()
        Me.cmstWV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstWV_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstWV_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstWV_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstWV_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstWV_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstWV_miMenuleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.panMitte = New System.Windows.Forms.Panel()
        Me.WiedervorlageIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VerweisIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VerweisNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VerweisbasisIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VerweisBasis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StammIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Deaktiviert = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.StdAnzeigeDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kurzbeschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZielDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Erledigt = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ErledigtDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VerantwortlicherIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LogInNameWithName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LogInName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prioritaet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatenAnlageAm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatenAnlageVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        CType(Me.dgvWV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstWV.SuspendLayout()
        Me.panMitte.SuspendLayout()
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
        Me.panKopf.TabIndex = 0
        '
        '_lblSuchtext
        '
        Me._lblSuchtext.AutoSize = True
        Me._lblSuchtext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSuchtext.Location = New System.Drawing.Point(15, 8)
        Me._lblSuchtext.Name = "_lblSuchtext"
        Me._lblSuchtext.Size = New System.Drawing.Size(54, 15)
        Me._lblSuchtext.TabIndex = 3
        Me._lblSuchtext.Text = "Suchtext"
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(725, 7)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 25)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'txbSuchbegriff
        '
        Me.txbSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbSuchbegriff.Location = New System.Drawing.Point(73, 8)
        Me.txbSuchbegriff.Name = "txbSuchbegriff"
        Me.txbSuchbegriff.Size = New System.Drawing.Size(643, 20)
        Me.txbSuchbegriff.TabIndex = 0
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnUebernehmen)
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 383)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(807, 30)
        Me.panFuss.TabIndex = 1
        '
        'btnUebernehmen
        '
        Me.btnUebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUebernehmen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnUebernehmen.Location = New System.Drawing.Point(514, 6)
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.btnUebernehmen.Size = New System.Drawing.Size(80, 24)
        Me.btnUebernehmen.TabIndex = 2
        Me.btnUebernehmen.Text = "Ü&bernehmen"
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        Me.btnUebernehmen.Visible = False
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(720, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Schließen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'dgvWV
        '
        Me.dgvWV.AllowUserToAddRows = False
        Me.dgvWV.AllowUserToDeleteRows = False
        Me.dgvWV.AllowUserToOrderColumns = True
        Me.dgvWV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvWV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WiedervorlageIdent, Me.VerweisIdent, Me.VerweisNummer, Me.VerweisbasisIdent, Me.VerweisBasis, Me.StammIdent, Me.Deaktiviert, Me.StdAnzeigeDatum, Me.Kurzbeschreibung, Me.ZielDatum, Me.Erledigt, Me.ErledigtDatum, Me.VerantwortlicherIdent, Me.LogInNameWithName, Me.LogInName, Me.Prioritaet, Me.Status, Me.DatenAnlageAm, Me.DatenAnlageVon})
        Me.dgvWV.ContextMenuStrip = Me.cmstWV
        Me.dgvWV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvWV.Location = New System.Drawing.Point(0, 0)
        Me.dgvWV.MultiSelect = False
        Me.dgvWV.Name = "dgvWV"
        Me.dgvWV.ReadOnly = True
        Me.dgvWV.RowHeadersVisible = False
        Me.dgvWV.Size = New System.Drawing.Size(807, 346)
        Me.dgvWV.TabIndex = 3
        '
        'cmstWV
        '
        Me.cmstWV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstWV_miNeu, Me.cmstWV_miBearbeiten, Me.cmstWV_miKopieren, Me.cmstWV_miLoeschen, Me.cmstWV_sep1, Me.cmstWV_miMenuleiste})
        Me.cmstWV.Name = "cmstDaten"
        Me.cmstWV.Size = New System.Drawing.Size(168, 120)
        '
        'cmstWV_miNeu
        '
        Me.cmstWV_miNeu.Image = My.Resources.Resources.Monitoring_Add_24
        Me.cmstWV_miNeu.Name = "cmstWV_miNeu"
        Me.cmstWV_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstWV_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstWV_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstWV_miNeu.Text = "&Neu"
        Me.cmstWV_miNeu.ToolTipText = "Anlegen eines neuen " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstWV_miBearbeiten
        '
        Me.cmstWV_miBearbeiten.Image = My.Resources.Resources.Monitoring_Write_24
        Me.cmstWV_miBearbeiten.Name = "cmstWV_miBearbeiten"
        Me.cmstWV_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstWV_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstWV_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstWV_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstWV_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstWV_miKopieren
        '
        Me.cmstWV_miKopieren.Image = My.Resources.Resources.Monitoring_Copy_24
        Me.cmstWV_miKopieren.Name = "cmstWV_miKopieren"
        Me.cmstWV_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstWV_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstWV_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstWV_miKopieren.Text = "&Kopieren"
        Me.cmstWV_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbe" & _
    "iten"
        '
        'cmstWV_miLoeschen
        '
        Me.cmstWV_miLoeschen.Image = My.Resources.Resources.Monitoring_Remove_24
        Me.cmstWV_miLoeschen.Name = "cmstWV_miLoeschen"
        Me.cmstWV_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstWV_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstWV_miLoeschen.Text = "&Löschen"
        Me.cmstWV_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'cmstWV_sep1
        '
        Me.cmstWV_sep1.Name = "cmstWV_sep1"
        Me.cmstWV_sep1.Size = New System.Drawing.Size(164, 6)
        Me.cmstWV_sep1.Visible = False
        '
        'cmstWV_miMenuleiste
        '
        Me.cmstWV_miMenuleiste.Name = "cmstWV_miMenuleiste"
        Me.cmstWV_miMenuleiste.Size = New System.Drawing.Size(167, 22)
        Me.cmstWV_miMenuleiste.Text = "Menuleiste"
        Me.cmstWV_miMenuleiste.ToolTipText = "Anpassung der Übersicht"
        Me.cmstWV_miMenuleiste.Visible = False
        '
        'panMitte
        '
        Me.panMitte.Controls.Add(Me.dgvWV)
        Me.panMitte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMitte.Location = New System.Drawing.Point(0, 37)
        Me.panMitte.Name = "panMitte"
        Me.panMitte.Size = New System.Drawing.Size(807, 346)
        Me.panMitte.TabIndex = 2
        '
        'WiedervorlageIdent
        '
        Me.WiedervorlageIdent.DataPropertyName = "WiedervorlageIdent"
        Me.WiedervorlageIdent.HeaderText = "WiedervorlageIdent"
        Me.WiedervorlageIdent.Name = "WiedervorlageIdent"
        Me.WiedervorlageIdent.ReadOnly = True
        Me.WiedervorlageIdent.Visible = False
        '
        'VerweisIdent
        '
        Me.VerweisIdent.DataPropertyName = "VerweisIdent"
        Me.VerweisIdent.HeaderText = "VerweisIdent"
        Me.VerweisIdent.Name = "VerweisIdent"
        Me.VerweisIdent.ReadOnly = True
        Me.VerweisIdent.Visible = False
        '
        'VerweisNummer
        '
        Me.VerweisNummer.DataPropertyName = "VerweisNummer"
        Me.VerweisNummer.HeaderText = "Verw.-Nummer"
        Me.VerweisNummer.Name = "VerweisNummer"
        Me.VerweisNummer.ReadOnly = True
        '
        'VerweisbasisIdent
        '
        Me.VerweisbasisIdent.DataPropertyName = "VerweisbasisIdent"
        Me.VerweisbasisIdent.HeaderText = "VerweisbasisIdent"
        Me.VerweisbasisIdent.Name = "VerweisbasisIdent"
        Me.VerweisbasisIdent.ReadOnly = True
        Me.VerweisbasisIdent.Visible = False
        '
        'VerweisBasis
        '
        Me.VerweisBasis.DataPropertyName = "VerweisBasis"
        Me.VerweisBasis.HeaderText = "Verw.-Basis"
        Me.VerweisBasis.Name = "VerweisBasis"
        Me.VerweisBasis.ReadOnly = True
        '
        'StammIdent
        '
        Me.StammIdent.DataPropertyName = "StammIdent"
        Me.StammIdent.HeaderText = "StammIdent"
        Me.StammIdent.Name = "StammIdent"
        Me.StammIdent.ReadOnly = True
        Me.StammIdent.Visible = False
        '
        'Deaktiviert
        '
        Me.Deaktiviert.DataPropertyName = "Deaktiviert"
        Me.Deaktiviert.HeaderText = "Deaktiv"
        Me.Deaktiviert.Name = "Deaktiviert"
        Me.Deaktiviert.ReadOnly = True
        '
        'StdAnzeigeDatum
        '
        Me.StdAnzeigeDatum.DataPropertyName = "StdAnzeigeDatum"
        Me.StdAnzeigeDatum.HeaderText = "Früh. Anzeige Datum"
        Me.StdAnzeigeDatum.Name = "StdAnzeigeDatum"
        Me.StdAnzeigeDatum.ReadOnly = True
        '
        'Kurzbeschreibung
        '
        Me.Kurzbeschreibung.DataPropertyName = "Kurzbeschreibung"
        Me.Kurzbeschreibung.HeaderText = "Kurzbeschreibung"
        Me.Kurzbeschreibung.Name = "Kurzbeschreibung"
        Me.Kurzbeschreibung.ReadOnly = True
        '
        'ZielDatum
        '
        Me.ZielDatum.DataPropertyName = "ZielDatum"
        Me.ZielDatum.HeaderText = "Ziel Datum"
        Me.ZielDatum.Name = "ZielDatum"
        Me.ZielDatum.ReadOnly = True
        '
        'Erledigt
        '
        Me.Erledigt.DataPropertyName = "Erledigt"
        Me.Erledigt.HeaderText = "Erledigt"
        Me.Erledigt.Name = "Erledigt"
        Me.Erledigt.ReadOnly = True
        Me.Erledigt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Erledigt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ErledigtDatum
        '
        Me.ErledigtDatum.DataPropertyName = "ErledigtDatum"
        Me.ErledigtDatum.HeaderText = "Erledigt am"
        Me.ErledigtDatum.Name = "ErledigtDatum"
        Me.ErledigtDatum.ReadOnly = True
        Me.ErledigtDatum.Visible = False
        '
        'VerantwortlicherIdent
        '
        Me.VerantwortlicherIdent.DataPropertyName = "VerantwortlicherIdent"
        Me.VerantwortlicherIdent.HeaderText = "VerantwortlicherIdent"
        Me.VerantwortlicherIdent.Name = "VerantwortlicherIdent"
        Me.VerantwortlicherIdent.ReadOnly = True
        Me.VerantwortlicherIdent.Visible = False
        '
        'LogInNameWithName
        '
        Me.LogInNameWithName.DataPropertyName = "LogInNameWithName"
        Me.LogInNameWithName.HeaderText = "Zuständigkeit"
        Me.LogInNameWithName.Name = "LogInNameWithName"
        Me.LogInNameWithName.ReadOnly = True
        '
        'LogInName
        '
        Me.LogInName.DataPropertyName = "LogInName"
        Me.LogInName.HeaderText = "LogInName"
        Me.LogInName.Name = "LogInName"
        Me.LogInName.ReadOnly = True
        Me.LogInName.Visible = False
        '
        'Prioritaet
        '
        Me.Prioritaet.DataPropertyName = "Prioritaet"
        Me.Prioritaet.HeaderText = "Prio"
        Me.Prioritaet.Name = "Prioritaet"
        Me.Prioritaet.ReadOnly = True
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Visible = False
        '
        'DatenAnlageAm
        '
        Me.DatenAnlageAm.DataPropertyName = "DatenAnlageAm"
        Me.DatenAnlageAm.HeaderText = "Erstellt am"
        Me.DatenAnlageAm.Name = "DatenAnlageAm"
        Me.DatenAnlageAm.ReadOnly = True
        Me.DatenAnlageAm.Visible = False
        '
        'DatenAnlageVon
        '
        Me.DatenAnlageVon.DataPropertyName = "DatenAnlageVon"
        Me.DatenAnlageVon.HeaderText = "Besitzer"
        Me.DatenAnlageVon.Name = "DatenAnlageVon"
        Me.DatenAnlageVon.ReadOnly = True
        '
        'frmWiedervorlagenSMMulti
        '
        Me.AcceptButton = Me.btnUebernehmen
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(807, 413)
        Me.Controls.Add(Me.panMitte)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWiedervorlagenSMMulti"
        Me.Text = "Such- / Auswahl-Maske der Wiedervorlagen"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        CType(Me.dgvWV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstWV.ResumeLayout(False)
        Me.panMitte.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents dgvWV As System.Windows.Forms.DataGridView
    Friend WithEvents panMitte As System.Windows.Forms.Panel
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents cmstWV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstWV_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstWV_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstWV_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstWV_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstWV_sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstWV_miMenuleiste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WiedervorlageIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VerweisIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VerweisNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VerweisbasisIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VerweisBasis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StammIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Deaktiviert As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents StdAnzeigeDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kurzbeschreibung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZielDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Erledigt As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ErledigtDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VerantwortlicherIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LogInNameWithName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LogInName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prioritaet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatenAnlageAm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatenAnlageVon As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
