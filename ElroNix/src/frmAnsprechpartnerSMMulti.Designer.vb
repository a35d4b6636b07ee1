<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnsprechpartnerSMMulti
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.dgvAnsprechpartner = New System.Windows.Forms.DataGridView()
        Me.AP_AnsprechpartnerIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AP_AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AP_LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AP_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AP_Abteilung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AP_Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AP_Mobiltelefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panMitte = New System.Windows.Forms.Panel()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        CType(Me.dgvAnsprechpartner, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panKopf.Size = New System.Drawing.Size(521, 37)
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
        Me.btnReset.Location = New System.Drawing.Point(435, 7)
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
        Me.txbSuchbegriff.Size = New System.Drawing.Size(356, 20)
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
        Me.panFuss.Size = New System.Drawing.Size(521, 30)
        Me.panFuss.TabIndex = 1
        '
        'btnUebernehmen
        '
        Me.btnUebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUebernehmen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnUebernehmen.Location = New System.Drawing.Point(350, 3)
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
        Me.btnAbbrechen.Location = New System.Drawing.Point(434, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'dgvAnsprechpartner
        '
        Me.dgvAnsprechpartner.AllowUserToAddRows = False
        Me.dgvAnsprechpartner.AllowUserToDeleteRows = False
        Me.dgvAnsprechpartner.AllowUserToOrderColumns = True
        Me.dgvAnsprechpartner.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAnsprechpartner.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AP_AnsprechpartnerIdent, Me.AP_AdressenIdent, Me.AP_LieferantenIdent, Me.AP_Name, Me.AP_Abteilung, Me.AP_Telefon, Me.AP_Mobiltelefon})
        Me.dgvAnsprechpartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAnsprechpartner.Location = New System.Drawing.Point(0, 0)
        Me.dgvAnsprechpartner.Name = "dgvAnsprechpartner"
        Me.dgvAnsprechpartner.ReadOnly = True
        Me.dgvAnsprechpartner.RowHeadersVisible = False
        Me.dgvAnsprechpartner.Size = New System.Drawing.Size(521, 346)
        Me.dgvAnsprechpartner.TabIndex = 3
        '
        'AP_AnsprechpartnerIdent
        '
        Me.AP_AnsprechpartnerIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AP_AnsprechpartnerIdent.DataPropertyName = "AnsprechpartnerIdent"
        Me.AP_AnsprechpartnerIdent.HeaderText = "AnsprechpartnerIdent"
        Me.AP_AnsprechpartnerIdent.Name = "AP_AnsprechpartnerIdent"
        Me.AP_AnsprechpartnerIdent.ReadOnly = True
        Me.AP_AnsprechpartnerIdent.Visible = False
        '
        'AP_AdressenIdent
        '
        Me.AP_AdressenIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AP_AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.AP_AdressenIdent.HeaderText = "AdressenIdent"
        Me.AP_AdressenIdent.Name = "AP_AdressenIdent"
        Me.AP_AdressenIdent.ReadOnly = True
        Me.AP_AdressenIdent.Visible = False
        '
        'AP_LieferantenIdent
        '
        Me.AP_LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.AP_LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.AP_LieferantenIdent.Name = "AP_LieferantenIdent"
        Me.AP_LieferantenIdent.ReadOnly = True
        Me.AP_LieferantenIdent.Visible = False
        '
        'AP_Name
        '
        Me.AP_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AP_Name.DataPropertyName = "Name"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AP_Name.DefaultCellStyle = DataGridViewCellStyle1
        Me.AP_Name.HeaderText = "Name"
        Me.AP_Name.Name = "AP_Name"
        Me.AP_Name.ReadOnly = True
        Me.AP_Name.Width = 218
        '
        'AP_Abteilung
        '
        Me.AP_Abteilung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AP_Abteilung.DataPropertyName = "Abteilung"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AP_Abteilung.DefaultCellStyle = DataGridViewCellStyle2
        Me.AP_Abteilung.HeaderText = "Abteilung"
        Me.AP_Abteilung.Name = "AP_Abteilung"
        Me.AP_Abteilung.ReadOnly = True
        '
        'AP_Telefon
        '
        Me.AP_Telefon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AP_Telefon.DataPropertyName = "Telefon"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AP_Telefon.DefaultCellStyle = DataGridViewCellStyle3
        Me.AP_Telefon.HeaderText = "Telefon"
        Me.AP_Telefon.Name = "AP_Telefon"
        Me.AP_Telefon.ReadOnly = True
        '
        'AP_Mobiltelefon
        '
        Me.AP_Mobiltelefon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AP_Mobiltelefon.DataPropertyName = "MobilTelefon"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AP_Mobiltelefon.DefaultCellStyle = DataGridViewCellStyle4
        Me.AP_Mobiltelefon.HeaderText = "Mobiltelefon"
        Me.AP_Mobiltelefon.Name = "AP_Mobiltelefon"
        Me.AP_Mobiltelefon.ReadOnly = True
        '
        'panMitte
        '
        Me.panMitte.Controls.Add(Me.dgvAnsprechpartner)
        Me.panMitte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMitte.Location = New System.Drawing.Point(0, 37)
        Me.panMitte.Name = "panMitte"
        Me.panMitte.Size = New System.Drawing.Size(521, 346)
        Me.panMitte.TabIndex = 2
        '
        'frmAnsprechpartnerSMMulti
        '
        Me.AcceptButton = Me.btnUebernehmen
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(521, 413)
        Me.Controls.Add(Me.panMitte)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnsprechpartnerSMMulti"
        Me.Text = "Auswahl des Ansprechpartners"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        CType(Me.dgvAnsprechpartner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMitte.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents dgvAnsprechpartner As System.Windows.Forms.DataGridView
    Friend WithEvents panMitte As System.Windows.Forms.Panel
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents AP_AnsprechpartnerIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AP_AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AP_LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AP_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AP_Abteilung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AP_Telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AP_Mobiltelefon As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
