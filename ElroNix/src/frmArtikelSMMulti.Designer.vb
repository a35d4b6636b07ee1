<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArtikelSMMulti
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
        Dim DataGridViewCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.dgvArtikel = New System.Windows.Forms.DataGridView()
        Me.ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Artikelnummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MatchCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelBezeichnung1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelBezeichnung2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerienBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoundexID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KurzBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KurzBezeichnungNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelFlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MerkmalText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreisText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NeueArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panMitte = New System.Windows.Forms.Panel()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        CType(Me.dgvArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnUebernehmen.Location = New System.Drawing.Point(720, 3)
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.btnUebernehmen.Size = New System.Drawing.Size(80, 24)
        Me.btnUebernehmen.TabIndex = 2
        Me.btnUebernehmen.Text = "Ü&bernehmen"
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(636, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'dgvArtikel
        '
        Me.dgvArtikel.AllowUserToAddRows = False
        Me.dgvArtikel.AllowUserToDeleteRows = False
        Me.dgvArtikel.AllowUserToOrderColumns = True
        Me.dgvArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ArtikelIdent, Me.Artikelnummer, Me.MatchCode, Me.ArtikelBezeichnung1, Me.ArtikelBezeichnung2, Me.SerienBezeichnung, Me.SoundexID, Me.KurzBezeichnung, Me.KurzBezeichnungNummer, Me.DelFlag, Me.MerkmalText, Me.PreisText, Me.Status, Me.NeueArtikelNummer})
        Me.dgvArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvArtikel.Location = New System.Drawing.Point(0, 0)
        Me.dgvArtikel.MultiSelect = False
        Me.dgvArtikel.Name = "dgvArtikel"
        Me.dgvArtikel.ReadOnly = True
        Me.dgvArtikel.RowHeadersVisible = False
        Me.dgvArtikel.Size = New System.Drawing.Size(807, 346)
        Me.dgvArtikel.TabIndex = 3
        '
        'ArtikelIdent
        '
        Me.ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.ArtikelIdent.Name = "ArtikelIdent"
        Me.ArtikelIdent.ReadOnly = True
        Me.ArtikelIdent.Visible = False
        '
        'Artikelnummer
        '
        Me.Artikelnummer.DataPropertyName = "ArtikelNummer"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Artikelnummer.DefaultCellStyle = DataGridViewCellStyle7
        Me.Artikelnummer.HeaderText = "Artikel-Nr."
        Me.Artikelnummer.Name = "Artikelnummer"
        Me.Artikelnummer.ReadOnly = True
        '
        'MatchCode
        '
        Me.MatchCode.DataPropertyName = "MatchCode"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MatchCode.DefaultCellStyle = DataGridViewCellStyle8
        Me.MatchCode.HeaderText = "MatchCode"
        Me.MatchCode.Name = "MatchCode"
        Me.MatchCode.ReadOnly = True
        Me.MatchCode.Width = 157
        '
        'ArtikelBezeichnung1
        '
        Me.ArtikelBezeichnung1.DataPropertyName = "ArtikelBezeichnung1"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ArtikelBezeichnung1.DefaultCellStyle = DataGridViewCellStyle1
        Me.ArtikelBezeichnung1.HeaderText = "Bezeichnung 1"
        Me.ArtikelBezeichnung1.Name = "ArtikelBezeichnung1"
        Me.ArtikelBezeichnung1.ReadOnly = True
        '
        'ArtikelBezeichnung2
        '
        Me.ArtikelBezeichnung2.DataPropertyName = "ArtikelBezeichnung2"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ArtikelBezeichnung2.DefaultCellStyle = DataGridViewCellStyle2
        Me.ArtikelBezeichnung2.HeaderText = "Bezeichnung 2"
        Me.ArtikelBezeichnung2.Name = "ArtikelBezeichnung2"
        Me.ArtikelBezeichnung2.ReadOnly = True
        '
        'SerienBezeichnung
        '
        Me.SerienBezeichnung.DataPropertyName = "SerienBezeichnung"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SerienBezeichnung.DefaultCellStyle = DataGridViewCellStyle3
        Me.SerienBezeichnung.HeaderText = "Serie"
        Me.SerienBezeichnung.Name = "SerienBezeichnung"
        Me.SerienBezeichnung.ReadOnly = True
        '
        'SoundexID
        '
        Me.SoundexID.DataPropertyName = "SoundexID"
        Me.SoundexID.HeaderText = "SoundexID"
        Me.SoundexID.Name = "SoundexID"
        Me.SoundexID.ReadOnly = True
        Me.SoundexID.Visible = False
        '
        'KurzBezeichnung
        '
        Me.KurzBezeichnung.DataPropertyName = "KurzBezeichnung"
        Me.KurzBezeichnung.HeaderText = "KurzBezeichnung"
        Me.KurzBezeichnung.Name = "KurzBezeichnung"
        Me.KurzBezeichnung.ReadOnly = True
        Me.KurzBezeichnung.Visible = False
        '
        'KurzBezeichnungNummer
        '
        Me.KurzBezeichnungNummer.DataPropertyName = "KurzBezeichnungNummer"
        Me.KurzBezeichnungNummer.HeaderText = "KurzBezeichnungNummer"
        Me.KurzBezeichnungNummer.Name = "KurzBezeichnungNummer"
        Me.KurzBezeichnungNummer.ReadOnly = True
        Me.KurzBezeichnungNummer.Visible = False
        '
        'DelFlag
        '
        Me.DelFlag.DataPropertyName = "DelFlag"
        Me.DelFlag.HeaderText = "DelFlag"
        Me.DelFlag.Name = "DelFlag"
        Me.DelFlag.ReadOnly = True
        Me.DelFlag.Visible = False
        '
        'MerkmalText
        '
        Me.MerkmalText.DataPropertyName = "MerkmalText"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MerkmalText.DefaultCellStyle = DataGridViewCellStyle4
        Me.MerkmalText.HeaderText = "MerkmalText"
        Me.MerkmalText.Name = "MerkmalText"
        Me.MerkmalText.ReadOnly = True
        '
        'PreisText
        '
        Me.PreisText.DataPropertyName = "PreisText"
        Me.PreisText.HeaderText = "PreisText"
        Me.PreisText.Name = "PreisText"
        Me.PreisText.ReadOnly = True
        Me.PreisText.Visible = False
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Status.DefaultCellStyle = DataGridViewCellStyle5
        Me.Status.HeaderText = "S"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Status.ToolTipText = "Status"
        '
        'NeueArtikelNummer
        '
        Me.NeueArtikelNummer.DataPropertyName = "NeueArtikelNummer"
        Me.NeueArtikelNummer.HeaderText = "NeueArtikelNummer"
        Me.NeueArtikelNummer.Name = "NeueArtikelNummer"
        Me.NeueArtikelNummer.ReadOnly = True
        Me.NeueArtikelNummer.Visible = False
        '
        'panMitte
        '
        Me.panMitte.Controls.Add(Me.dgvArtikel)
        Me.panMitte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMitte.Location = New System.Drawing.Point(0, 37)
        Me.panMitte.Name = "panMitte"
        Me.panMitte.Size = New System.Drawing.Size(807, 346)
        Me.panMitte.TabIndex = 2
        '
        'frmArtikelSMMulti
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
        Me.Name = "frmArtikelSMMulti"
        Me.Text = "Such- / Auswahl-Maske der Artikel"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        CType(Me.dgvArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMitte.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents dgvArtikel As System.Windows.Forms.DataGridView
    Friend WithEvents panMitte As System.Windows.Forms.Panel
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Artikelnummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MatchCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtikelBezeichnung1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtikelBezeichnung2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerienBezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SoundexID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KurzBezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KurzBezeichnungNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MerkmalText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PreisText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NeueArtikelNummer As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
