<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdressenSMMulti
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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.dgvAdressen = New System.Windows.Forms.DataGridView()
        Me.AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adressennummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MatchCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Strasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postleitzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Soundex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LangName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KurzName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KurzNameNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelFlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FullName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panMitte = New System.Windows.Forms.Panel()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        CType(Me.dgvAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me._lblSuchtext.Location = New System.Drawing.Point(15, 11)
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
        'dgvAdressen
        '
        Me.dgvAdressen.AllowUserToAddRows = False
        Me.dgvAdressen.AllowUserToDeleteRows = False
        Me.dgvAdressen.AllowUserToOrderColumns = True
        Me.dgvAdressen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdressen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AdressenIdent, Me.Adressennummer, Me.MatchCode, Me.Adresse, Me.Adresse2, Me.Strasse, Me.Postleitzahl, Me.Ort, Me.Telefon, Me.Fax, Me.Soundex, Me.LangName, Me.KurzName, Me.KurzNameNummer, Me.DelFlag, Me.Status, Me.FullName})
        Me.dgvAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAdressen.Location = New System.Drawing.Point(0, 0)
        Me.dgvAdressen.MultiSelect = False
        Me.dgvAdressen.Name = "dgvAdressen"
        Me.dgvAdressen.ReadOnly = True
        Me.dgvAdressen.RowHeadersVisible = False
        Me.dgvAdressen.Size = New System.Drawing.Size(807, 346)
        Me.dgvAdressen.TabIndex = 3
        '
        'AdressenIdent
        '
        Me.AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.AdressenIdent.HeaderText = "AdressenIdent"
        Me.AdressenIdent.Name = "AdressenIdent"
        Me.AdressenIdent.Visible = False
        '
        'Adressennummer
        '
        Me.Adressennummer.DataPropertyName = "AdressenNummer"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Adressennummer.DefaultCellStyle = DataGridViewCellStyle1
        Me.Adressennummer.HeaderText = "Adressen-Nr."
        Me.Adressennummer.Name = "Adressennummer"
        Me.Adressennummer.ReadOnly = True
        '
        'MatchCode
        '
        Me.MatchCode.DataPropertyName = "MatchCode"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MatchCode.DefaultCellStyle = DataGridViewCellStyle2
        Me.MatchCode.HeaderText = "MatchCode"
        Me.MatchCode.Name = "MatchCode"
        Me.MatchCode.ReadOnly = True
        Me.MatchCode.Width = 157
        '
        'Adresse
        '
        Me.Adresse.DataPropertyName = "Adresse"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Adresse.DefaultCellStyle = DataGridViewCellStyle3
        Me.Adresse.HeaderText = "Nachname / Firma"
        Me.Adresse.Name = "Adresse"
        Me.Adresse.ReadOnly = True
        '
        'Adresse2
        '
        Me.Adresse2.DataPropertyName = "Adresse2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Adresse2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Adresse2.HeaderText = "Vorname / Firma 2"
        Me.Adresse2.Name = "Adresse2"
        Me.Adresse2.ReadOnly = True
        '
        'Strasse
        '
        Me.Strasse.DataPropertyName = "Strasse"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Strasse.DefaultCellStyle = DataGridViewCellStyle5
        Me.Strasse.HeaderText = "Straße"
        Me.Strasse.Name = "Strasse"
        Me.Strasse.ReadOnly = True
        '
        'Postleitzahl
        '
        Me.Postleitzahl.DataPropertyName = "Postleitzahl"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Postleitzahl.DefaultCellStyle = DataGridViewCellStyle6
        Me.Postleitzahl.HeaderText = "Plz"
        Me.Postleitzahl.Name = "Postleitzahl"
        Me.Postleitzahl.ReadOnly = True
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "Ort"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Ort.DefaultCellStyle = DataGridViewCellStyle7
        Me.Ort.HeaderText = "Ort"
        Me.Ort.Name = "Ort"
        Me.Ort.ReadOnly = True
        '
        'Telefon
        '
        Me.Telefon.DataPropertyName = "Telefon"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Telefon.DefaultCellStyle = DataGridViewCellStyle8
        Me.Telefon.HeaderText = "Telefon"
        Me.Telefon.Name = "Telefon"
        Me.Telefon.ReadOnly = True
        '
        'Fax
        '
        Me.Fax.DataPropertyName = "Fax"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Fax.DefaultCellStyle = DataGridViewCellStyle9
        Me.Fax.HeaderText = "Fax"
        Me.Fax.Name = "Fax"
        Me.Fax.ReadOnly = True
        '
        'Soundex
        '
        Me.Soundex.DataPropertyName = "SoundexID"
        Me.Soundex.HeaderText = "Soundex"
        Me.Soundex.Name = "Soundex"
        Me.Soundex.Visible = False
        '
        'LangName
        '
        Me.LangName.DataPropertyName = "LangName"
        Me.LangName.HeaderText = "LangName"
        Me.LangName.Name = "LangName"
        Me.LangName.Visible = False
        '
        'KurzName
        '
        Me.KurzName.DataPropertyName = "KurzName"
        Me.KurzName.HeaderText = "KurzName"
        Me.KurzName.Name = "KurzName"
        Me.KurzName.Visible = False
        '
        'KurzNameNummer
        '
        Me.KurzNameNummer.DataPropertyName = "KurzNameNummer"
        Me.KurzNameNummer.HeaderText = "KurzNameNummer"
        Me.KurzNameNummer.Name = "KurzNameNummer"
        Me.KurzNameNummer.Visible = False
        '
        'DelFlag
        '
        Me.DelFlag.DataPropertyName = "DelFlag"
        Me.DelFlag.HeaderText = "DelFlag"
        Me.DelFlag.Name = "DelFlag"
        Me.DelFlag.Visible = False
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Status.DefaultCellStyle = DataGridViewCellStyle10
        Me.Status.HeaderText = "S"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Status.ToolTipText = "Status"
        '
        'FullName
        '
        Me.FullName.DataPropertyName = "FullName"
        Me.FullName.HeaderText = "FullName"
        Me.FullName.Name = "FullName"
        Me.FullName.Visible = False
        '
        'panMitte
        '
        Me.panMitte.Controls.Add(Me.dgvAdressen)
        Me.panMitte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMitte.Location = New System.Drawing.Point(0, 37)
        Me.panMitte.Name = "panMitte"
        Me.panMitte.Size = New System.Drawing.Size(807, 346)
        Me.panMitte.TabIndex = 2
        '
        'frmAdressenSMMulti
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
        Me.Name = "frmAdressenSMMulti"
        Me.Text = "Such- / Auswahl-Maske der Kunden-Adressen"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        CType(Me.dgvAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMitte.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents dgvAdressen As System.Windows.Forms.DataGridView
    Friend WithEvents panMitte As System.Windows.Forms.Panel
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adressennummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MatchCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Strasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postleitzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Soundex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LangName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KurzName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KurzNameNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FullName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
