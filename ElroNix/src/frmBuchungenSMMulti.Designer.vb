<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuchungenSMMulti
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.panAAdressen = New System.Windows.Forms.Panel()
        Me.dgvDokumente = New System.Windows.Forms.DataGridView()
        Me.BuchungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsartIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MatchCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GesamtUmsatz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        Me.panAAdressen.SuspendLayout()
        CType(Me.dgvDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnUebernehmen.Location = New System.Drawing.Point(714, 3)
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.btnUebernehmen.Size = New System.Drawing.Size(88, 24)
        Me.btnUebernehmen.TabIndex = 4
        Me.btnUebernehmen.Text = "&Übernehmen"
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(620, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(88, 24)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'panAAdressen
        '
        Me.panAAdressen.Controls.Add(Me.dgvDokumente)
        Me.panAAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAAdressen.Location = New System.Drawing.Point(0, 37)
        Me.panAAdressen.Name = "panAAdressen"
        Me.panAAdressen.Padding = New System.Windows.Forms.Padding(5)
        Me.panAAdressen.Size = New System.Drawing.Size(807, 346)
        Me.panAAdressen.TabIndex = 3
        '
        'dgvDokumente
        '
        Me.dgvDokumente.AllowUserToAddRows = False
        Me.dgvDokumente.AllowUserToDeleteRows = False
        Me.dgvDokumente.AllowUserToOrderColumns = True
        Me.dgvDokumente.AllowUserToResizeRows = False
        Me.dgvDokumente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDokumente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDokumente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BuchungsIdent, Me.BuchungsNummer, Me.BuchungsartIdent, Me.BuchungsArt, Me.MatchCode, Me.BuchungsStatus, Me.BuchungsDatum, Me.GesamtUmsatz})
        Me.dgvDokumente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDokumente.Location = New System.Drawing.Point(5, 5)
        Me.dgvDokumente.Name = "dgvDokumente"
        Me.dgvDokumente.ReadOnly = True
        Me.dgvDokumente.RowHeadersVisible = False
        Me.dgvDokumente.Size = New System.Drawing.Size(797, 336)
        Me.dgvDokumente.TabIndex = 0
        '
        'BuchungsIdent
        '
        Me.BuchungsIdent.DataPropertyName = "BuchungsIdent"
        Me.BuchungsIdent.HeaderText = "BuchungsIdent"
        Me.BuchungsIdent.Name = "BuchungsIdent"
        Me.BuchungsIdent.ReadOnly = True
        Me.BuchungsIdent.Visible = False
        '
        'BuchungsNummer
        '
        Me.BuchungsNummer.DataPropertyName = "BuchungsNummer"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BuchungsNummer.DefaultCellStyle = DataGridViewCellStyle1
        Me.BuchungsNummer.HeaderText = "Buchungs Nr."
        Me.BuchungsNummer.Name = "BuchungsNummer"
        Me.BuchungsNummer.ReadOnly = True
        '
        'BuchungsartIdent
        '
        Me.BuchungsartIdent.DataPropertyName = "BuchungsartIdent"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.BuchungsartIdent.DefaultCellStyle = DataGridViewCellStyle2
        Me.BuchungsartIdent.HeaderText = "BuchungsartIdent"
        Me.BuchungsartIdent.Name = "BuchungsartIdent"
        Me.BuchungsartIdent.ReadOnly = True
        Me.BuchungsartIdent.Visible = False
        '
        'BuchungsArt
        '
        Me.BuchungsArt.DataPropertyName = "BuchungsArt"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.BuchungsArt.DefaultCellStyle = DataGridViewCellStyle7
        Me.BuchungsArt.HeaderText = "Buchungs Art"
        Me.BuchungsArt.Name = "BuchungsArt"
        Me.BuchungsArt.ReadOnly = True
        '
        'MatchCode
        '
        Me.MatchCode.DataPropertyName = "MatchCode"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MatchCode.DefaultCellStyle = DataGridViewCellStyle3
        Me.MatchCode.HeaderText = "Match Code"
        Me.MatchCode.Name = "MatchCode"
        Me.MatchCode.ReadOnly = True
        '
        'BuchungsStatus
        '
        Me.BuchungsStatus.DataPropertyName = "BuchungsStatus"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.BuchungsStatus.DefaultCellStyle = DataGridViewCellStyle4
        Me.BuchungsStatus.HeaderText = "Status"
        Me.BuchungsStatus.Name = "BuchungsStatus"
        Me.BuchungsStatus.ReadOnly = True
        '
        'BuchungsDatum
        '
        Me.BuchungsDatum.DataPropertyName = "BuchungsDatum"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.BuchungsDatum.DefaultCellStyle = DataGridViewCellStyle5
        Me.BuchungsDatum.HeaderText = "Datum"
        Me.BuchungsDatum.Name = "BuchungsDatum"
        Me.BuchungsDatum.ReadOnly = True
        '
        'GesamtUmsatz
        '
        Me.GesamtUmsatz.DataPropertyName = "GesamtUmsatz"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.GesamtUmsatz.DefaultCellStyle = DataGridViewCellStyle6
        Me.GesamtUmsatz.HeaderText = "Umsatz"
        Me.GesamtUmsatz.Name = "GesamtUmsatz"
        Me.GesamtUmsatz.ReadOnly = True
        '
        'frmBuchungenSMMulti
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
        Me.Name = "frmBuchungenSMMulti"
        Me.Text = "Such- / Auswahl-Maske der Dokumente"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        Me.panAAdressen.ResumeLayout(False)
        CType(Me.dgvDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents panAAdressen As System.Windows.Forms.Panel
    Friend WithEvents dgvDokumente As System.Windows.Forms.DataGridView
    Friend WithEvents BuchungsIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsartIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MatchCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GesamtUmsatz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
End Class
