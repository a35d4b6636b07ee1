<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotizenSMMulti
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.dgvNotizen = New System.Windows.Forms.DataGridView()
        Me.NotizenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gruppe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KurzNotiz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatenAnlageAm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatenAnpassungAm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstNotizen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstNotizen_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstNotizen_miWVSetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.panMitte = New System.Windows.Forms.Panel()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        CType(Me.dgvNotizen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstNotizen.SuspendLayout()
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
        'dgvNotizen
        '
        Me.dgvNotizen.AllowUserToAddRows = False
        Me.dgvNotizen.AllowUserToDeleteRows = False
        Me.dgvNotizen.AllowUserToOrderColumns = True
        Me.dgvNotizen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNotizen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NotizenIdent, Me.AdressenIdent, Me.ArtikelIdent, Me.LieferantenIdent, Me.AdressenNummer, Me.ArtikelNummer, Me.LieferantenNummer, Me.Gruppe, Me.KurzNotiz, Me.DatenAnlageAm, Me.DatenAnpassungAm})
        Me.dgvNotizen.ContextMenuStrip = Me.cmstNotizen
        Me.dgvNotizen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNotizen.Location = New System.Drawing.Point(0, 0)
        Me.dgvNotizen.MultiSelect = False
        Me.dgvNotizen.Name = "dgvNotizen"
        Me.dgvNotizen.ReadOnly = True
        Me.dgvNotizen.RowHeadersVisible = False
        Me.dgvNotizen.Size = New System.Drawing.Size(807, 346)
        Me.dgvNotizen.TabIndex = 3
        '
        'NotizenIdent
        '
        Me.NotizenIdent.DataPropertyName = "NotizenIdent"
        Me.NotizenIdent.HeaderText = "NotizenIdent"
        Me.NotizenIdent.Name = "NotizenIdent"
        Me.NotizenIdent.ReadOnly = True
        Me.NotizenIdent.Visible = False
        '
        'AdressenIdent
        '
        Me.AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.AdressenIdent.HeaderText = "AdressenIdent"
        Me.AdressenIdent.Name = "AdressenIdent"
        Me.AdressenIdent.ReadOnly = True
        Me.AdressenIdent.Visible = False
        '
        'ArtikelIdent
        '
        Me.ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.ArtikelIdent.Name = "ArtikelIdent"
        Me.ArtikelIdent.ReadOnly = True
        Me.ArtikelIdent.Visible = False
        '
        'LieferantenIdent
        '
        Me.LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.LieferantenIdent.Name = "LieferantenIdent"
        Me.LieferantenIdent.ReadOnly = True
        Me.LieferantenIdent.Visible = False
        '
        'AdressenNummer
        '
        Me.AdressenNummer.DataPropertyName = "AdressenNummer"
        Me.AdressenNummer.HeaderText = "AdressenNummer"
        Me.AdressenNummer.Name = "AdressenNummer"
        Me.AdressenNummer.ReadOnly = True
        Me.AdressenNummer.Visible = False
        '
        'ArtikelNummer
        '
        Me.ArtikelNummer.DataPropertyName = "ArtikelNummer"
        Me.ArtikelNummer.HeaderText = "ArtikelNummer"
        Me.ArtikelNummer.Name = "ArtikelNummer"
        Me.ArtikelNummer.ReadOnly = True
        Me.ArtikelNummer.Visible = False
        '
        'LieferantenNummer
        '
        Me.LieferantenNummer.DataPropertyName = "LieferantenNummer"
        Me.LieferantenNummer.HeaderText = "LieferantenNummer"
        Me.LieferantenNummer.Name = "LieferantenNummer"
        Me.LieferantenNummer.ReadOnly = True
        Me.LieferantenNummer.Visible = False
        '
        'Gruppe
        '
        Me.Gruppe.DataPropertyName = "Gruppe"
        Me.Gruppe.HeaderText = "Gruppe"
        Me.Gruppe.Name = "Gruppe"
        Me.Gruppe.ReadOnly = True
        Me.Gruppe.Visible = False
        '
        'KurzNotiz
        '
        Me.KurzNotiz.DataPropertyName = "KurzNotiz"
        Me.KurzNotiz.HeaderText = "Kurz-Notiz"
        Me.KurzNotiz.Name = "KurzNotiz"
        Me.KurzNotiz.ReadOnly = True
        '
        'DatenAnlageAm
        '
        Me.DatenAnlageAm.DataPropertyName = "DatenAnlageAm"
        Me.DatenAnlageAm.HeaderText = "Erstellt am"
        Me.DatenAnlageAm.Name = "DatenAnlageAm"
        Me.DatenAnlageAm.ReadOnly = True
        '
        'DatenAnpassungAm
        '
        Me.DatenAnpassungAm.DataPropertyName = "DatenAnpassungAm"
        Me.DatenAnpassungAm.HeaderText = "Änderung am"
        Me.DatenAnpassungAm.Name = "DatenAnpassungAm"
        Me.DatenAnpassungAm.ReadOnly = True
        '
        'cmstNotizen
        '
        Me.cmstNotizen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstNotizen_miNeu, Me.cmstNotizen_miBearbeiten, Me.cmstNotizen_miKopieren, Me.cmstNotizen_miLoeschen, Me.cmstNotizen_sep1, Me.cmstNotizen_miWVSetzen})
        Me.cmstNotizen.Name = "cmstDaten"
        Me.cmstNotizen.Size = New System.Drawing.Size(187, 142)
        '
        'cmstNotizen_miNeu
        '
        Me.cmstNotizen_miNeu.Image = My.Resources.Resources.Clipboard_Add_24
        Me.cmstNotizen_miNeu.Name = "cmstNotizen_miNeu"
        Me.cmstNotizen_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstNotizen_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstNotizen_miNeu.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miNeu.Text = "&Neu"
        Me.cmstNotizen_miNeu.ToolTipText = "Erstellen einer neuen Notiz"
        '
        'cmstNotizen_miBearbeiten
        '
        Me.cmstNotizen_miBearbeiten.Image = My.Resources.Resources.Clipboard_Write_24
        Me.cmstNotizen_miBearbeiten.Name = "cmstNotizen_miBearbeiten"
        Me.cmstNotizen_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstNotizen_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstNotizen_miBearbeiten.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstNotizen_miBearbeiten.ToolTipText = "Bearbeiten einer Notiz"
        '
        'cmstNotizen_miKopieren
        '
        Me.cmstNotizen_miKopieren.Image = My.Resources.Resources.Clipboard_Copy_24
        Me.cmstNotizen_miKopieren.Name = "cmstNotizen_miKopieren"
        Me.cmstNotizen_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstNotizen_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstNotizen_miKopieren.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miKopieren.Text = "&Kopieren"
        Me.cmstNotizen_miKopieren.ToolTipText = "Kopieren einer Notiz"
        '
        'cmstNotizen_miLoeschen
        '
        Me.cmstNotizen_miLoeschen.Image = My.Resources.Resources.Clipboard_Remove_24
        Me.cmstNotizen_miLoeschen.Name = "cmstNotizen_miLoeschen"
        Me.cmstNotizen_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstNotizen_miLoeschen.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miLoeschen.Text = "&Löschen"
        Me.cmstNotizen_miLoeschen.ToolTipText = "Löschen einer Notiz"
        '
        'cmstNotizen_sep1
        '
        Me.cmstNotizen_sep1.Name = "cmstNotizen_sep1"
        Me.cmstNotizen_sep1.Size = New System.Drawing.Size(183, 6)
        '
        'cmstNotizen_miWVSetzen
        '
        Me.cmstNotizen_miWVSetzen.Image = My.Resources.Resources.Monitoring_Add_24
        Me.cmstNotizen_miWVSetzen.Name = "cmstNotizen_miWVSetzen"
        Me.cmstNotizen_miWVSetzen.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miWVSetzen.Text = "Wiedervorlage setzen"
        Me.cmstNotizen_miWVSetzen.ToolTipText = "Erstellen einer Wiedevorlage für die betreffende Notiz"
        '
        'panMitte
        '
        Me.panMitte.Controls.Add(Me.dgvNotizen)
        Me.panMitte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMitte.Location = New System.Drawing.Point(0, 37)
        Me.panMitte.Name = "panMitte"
        Me.panMitte.Size = New System.Drawing.Size(807, 346)
        Me.panMitte.TabIndex = 2
        '
        'frmNotizenSMMulti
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
        Me.Name = "frmNotizenSMMulti"
        Me.Text = "Such- / Auswahl-Maske der globalen Notizen"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        CType(Me.dgvNotizen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstNotizen.ResumeLayout(False)
        Me.panMitte.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents dgvNotizen As System.Windows.Forms.DataGridView
    Friend WithEvents panMitte As System.Windows.Forms.Panel
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents cmstNotizen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstNotizen_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstNotizen_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstNotizen_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstNotizen_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstNotizen_sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstNotizen_miWVSetzen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotizenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdressenNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtikelNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LieferantenNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gruppe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KurzNotiz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatenAnlageAm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatenAnpassungAm As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
