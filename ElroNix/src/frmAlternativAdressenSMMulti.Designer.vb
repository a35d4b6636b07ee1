<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlternativAdressenSMMulti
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
        Dim dataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.panStammAdresse = New System.Windows.Forms.Panel()
        Me.gbHauptadresse = New System.Windows.Forms.GroupBox()
        Me.btnResetStamm = New System.Windows.Forms.Button()
        Me.cbStammadresse = New System.Windows.Forms.ComboBox()
        Me.panAAdressen = New System.Windows.Forms.Panel()
        Me.dgvAAdressen = New System.Windows.Forms.DataGridView()
        Me.AlternativAdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LfdNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adressart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressartIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Strasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postleitzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelFlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProjektNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gruppe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoundexID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        Me.panStammAdresse.SuspendLayout()
        Me.gbHauptadresse.SuspendLayout()
        Me.panAAdressen.SuspendLayout()
        CType(Me.dgvAAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me._lblSuchtext.Text = "Suchtext"
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(721, 7)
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
        Me.txbSuchbegriff.Size = New System.Drawing.Size(641, 20)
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
        Me.btnUebernehmen.Location = New System.Drawing.Point(717, 3)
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
        Me.btnAbbrechen.Location = New System.Drawing.Point(634, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'panStammAdresse
        '
        Me.panStammAdresse.Controls.Add(Me.gbHauptadresse)
        Me.panStammAdresse.Dock = System.Windows.Forms.DockStyle.Top
        Me.panStammAdresse.Location = New System.Drawing.Point(0, 37)
        Me.panStammAdresse.Name = "panStammAdresse"
        Me.panStammAdresse.Padding = New System.Windows.Forms.Padding(5)
        Me.panStammAdresse.Size = New System.Drawing.Size(807, 58)
        Me.panStammAdresse.TabIndex = 1
        '
        'gbHauptadresse
        '
        Me.gbHauptadresse.Controls.Add(Me.btnResetStamm)
        Me.gbHauptadresse.Controls.Add(Me.cbStammadresse)
        Me.gbHauptadresse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbHauptadresse.Location = New System.Drawing.Point(5, 5)
        Me.gbHauptadresse.Name = "gbHauptadresse"
        Me.gbHauptadresse.Padding = New System.Windows.Forms.Padding(5)
        Me.gbHauptadresse.Size = New System.Drawing.Size(797, 48)
        Me.gbHauptadresse.TabIndex = 0
        Me.gbHauptadresse.TabStop = False
        Me.gbHauptadresse.Text = "Haupt- / Stamm-Adresse"
        '
        'btnResetStamm
        '
        Me.btnResetStamm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResetStamm.Location = New System.Drawing.Point(637, 19)
        Me.btnResetStamm.Name = "btnResetStamm"
        Me.btnResetStamm.Size = New System.Drawing.Size(154, 24)
        Me.btnResetStamm.TabIndex = 3
        Me.btnResetStamm.Text = "Reset Stamm-Adresse"
        Me.btnResetStamm.UseVisualStyleBackColor = True
        '
        'cbStammadresse
        '
        Me.cbStammadresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbStammadresse.AutoCompleteCustomSource.AddRange(New String() {"rewrw"})
        Me.cbStammadresse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStammadresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStammadresse.FormattingEnabled = True
        Me.cbStammadresse.Items.AddRange(New Object() {"Nicht belegt"})
        Me.cbStammadresse.Location = New System.Drawing.Point(8, 19)
        Me.cbStammadresse.Name = "cbStammadresse"
        Me.cbStammadresse.Size = New System.Drawing.Size(623, 23)
        Me.cbStammadresse.TabIndex = 0
        '
        'panAAdressen
        '
        Me.panAAdressen.Controls.Add(Me.dgvAAdressen)
        Me.panAAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAAdressen.Location = New System.Drawing.Point(0, 95)
        Me.panAAdressen.Name = "panAAdressen"
        Me.panAAdressen.Padding = New System.Windows.Forms.Padding(5)
        Me.panAAdressen.Size = New System.Drawing.Size(807, 288)
        Me.panAAdressen.TabIndex = 3
        '
        'dgvAAdressen
        '
        Me.dgvAAdressen.AllowUserToAddRows = False
        Me.dgvAAdressen.AllowUserToDeleteRows = False
        Me.dgvAAdressen.AllowUserToOrderColumns = True
        Me.dgvAAdressen.AllowUserToResizeRows = False
        Me.dgvAAdressen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAAdressen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAAdressen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AlternativAdressenIdent, Me.LieferantenIdent, Me.AdressenIdent, Me.LfdNummer, Me.Adressart, Me.AdressartIdent, Me.Adresse, Me.Adresse2, Me.Strasse, Me.Postleitzahl, Me.Ort, Me.DelFlag, Me.ProjektNr, Me.Nummer, Me.Gruppe, Me.SoundexID})
        Me.dgvAAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAAdressen.Location = New System.Drawing.Point(5, 5)
        Me.dgvAAdressen.Name = "dgvAAdressen"
        Me.dgvAAdressen.RowHeadersVisible = False
        Me.dgvAAdressen.Size = New System.Drawing.Size(797, 278)
        Me.dgvAAdressen.TabIndex = 0
        '
        'AlternativAdressenIdent
        '
        Me.AlternativAdressenIdent.DataPropertyName = "AlternativAdressenIdent"
        Me.AlternativAdressenIdent.HeaderText = "AlternativAdressenIdent"
        Me.AlternativAdressenIdent.Name = "AlternativAdressenIdent"
        Me.AlternativAdressenIdent.Visible = False
        '
        'LieferantenIdent
        '
        Me.LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.LieferantenIdent.Name = "LieferantenIdent"
        Me.LieferantenIdent.Visible = False
        '
        'AdressenIdent
        '
        Me.AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.AdressenIdent.HeaderText = "AdressenIdent"
        Me.AdressenIdent.Name = "AdressenIdent"
        Me.AdressenIdent.Visible = False
        '
        'LfdNummer
        '
        Me.LfdNummer.DataPropertyName = "LfdNummer"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.LfdNummer.DefaultCellStyle = DataGridViewCellStyle22
        Me.LfdNummer.HeaderText = "Lfd Nr."
        Me.LfdNummer.Name = "LfdNummer"
        '
        'Adressart
        '
        Me.Adressart.DataPropertyName = "Adressart"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Adressart.DefaultCellStyle = DataGridViewCellStyle23
        Me.Adressart.HeaderText = "Adressen Art"
        Me.Adressart.Name = "Adressart"
        '
        'AdressartIdent
        '
        Me.AdressartIdent.DataPropertyName = "AdressartIdent"
        Me.AdressartIdent.HeaderText = "AdressartIdent"
        Me.AdressartIdent.Name = "AdressartIdent"
        Me.AdressartIdent.Visible = False
        '
        'Adresse
        '
        Me.Adresse.DataPropertyName = "Adresse"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Adresse.DefaultCellStyle = DataGridViewCellStyle24
        Me.Adresse.HeaderText = "Nachname / Firma"
        Me.Adresse.Name = "Adresse"
        '
        'Adresse2
        '
        Me.Adresse2.DataPropertyName = "Adresse2"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Adresse2.DefaultCellStyle = DataGridViewCellStyle25
        Me.Adresse2.HeaderText = "Vorname / Firma 2"
        Me.Adresse2.Name = "Adresse2"
        '
        'Strasse
        '
        Me.Strasse.DataPropertyName = "Strasse"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Strasse.DefaultCellStyle = DataGridViewCellStyle26
        Me.Strasse.HeaderText = "Straße"
        Me.Strasse.Name = "Strasse"
        '
        'Postleitzahl
        '
        Me.Postleitzahl.DataPropertyName = "Postleitzahl"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Postleitzahl.DefaultCellStyle = DataGridViewCellStyle27
        Me.Postleitzahl.HeaderText = "Plz"
        Me.Postleitzahl.Name = "Postleitzahl"
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "Ort"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Ort.DefaultCellStyle = DataGridViewCellStyle28
        Me.Ort.HeaderText = "Ort"
        Me.Ort.Name = "Ort"
        '
        'DelFlag
        '
        Me.DelFlag.DataPropertyName = "DelFlag"
        Me.DelFlag.HeaderText = "DelFlag"
        Me.DelFlag.Name = "DelFlag"
        Me.DelFlag.Visible = False
        '
        'ProjektNr
        '
        Me.ProjektNr.DataPropertyName = "ProjektNr"
        Me.ProjektNr.HeaderText = "Proj.-Nr"
        Me.ProjektNr.Name = "ProjektNr"
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Stamm Nr."
        Me.Nummer.Name = "Nummer"
        '
        'Gruppe
        '
        Me.Gruppe.DataPropertyName = "Gruppe"
        Me.Gruppe.HeaderText = "Gruppe"
        Me.Gruppe.Name = "Gruppe"
        '
        'SoundexID
        '
        Me.SoundexID.DataPropertyName = "SoundexID"
        Me.SoundexID.HeaderText = "SoundexID"
        Me.SoundexID.Name = "SoundexID"
        Me.SoundexID.Visible = False
        '
        'frmAlternativAdressenSMMulti
        '
        Me.AcceptButton = Me.btnUebernehmen
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(807, 413)
        Me.Controls.Add(Me.panAAdressen)
        Me.Controls.Add(Me.panStammAdresse)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlternativAdressenSMMulti"
        Me.Text = "Such- / Auswahl-Maske der alternativen Adressen"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        Me.panStammAdresse.ResumeLayout(False)
        Me.gbHauptadresse.ResumeLayout(False)
        Me.panAAdressen.ResumeLayout(False)
        CType(Me.dgvAAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents panStammAdresse As System.Windows.Forms.Panel
    Friend WithEvents panAAdressen As System.Windows.Forms.Panel
    Friend WithEvents dgvAAdressen As System.Windows.Forms.DataGridView
    Friend WithEvents gbHauptadresse As System.Windows.Forms.GroupBox
    Friend WithEvents cbStammadresse As System.Windows.Forms.ComboBox
    Friend WithEvents btnResetStamm As System.Windows.Forms.Button
    Friend WithEvents AlternativAdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adressart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdressartIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Strasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postleitzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProjektNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gruppe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SoundexID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
