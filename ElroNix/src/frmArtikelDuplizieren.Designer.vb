<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArtikelDuplizieren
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArtikelDuplizieren))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ttArtDup = New System.Windows.Forms.ToolTip(Me.components)
        Me.txbArtikelnummer = New System.Windows.Forms.TextBox()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.chbArtikel = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chbMeStaffel = New System.Windows.Forms.CheckBox()
        Me.chbVarianten = New System.Windows.Forms.CheckBox()
        Me.chbAPS = New System.Windows.Forms.CheckBox()
        Me.chbAR = New System.Windows.Forms.CheckBox()
        Me.chbKP = New System.Windows.Forms.CheckBox()
        Me.chbSP = New System.Windows.Forms.CheckBox()
        Me.chbFENBETO = New System.Windows.Forms.CheckBox()
        Me.chbNotizen = New System.Windows.Forms.CheckBox()
        Me.chbAlleAktivieren = New System.Windows.Forms.CheckBox()
        Me.chbDirektAufruf = New System.Windows.Forms.CheckBox()
        Me.panFuss.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(314, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 404)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(314, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(154, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 12
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(234, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ttArtDup
        '
        Me.ttArtDup.AutoPopDelay = 5000
        Me.ttArtDup.InitialDelay = 300
        Me.ttArtDup.IsBalloon = True
        Me.ttArtDup.ReshowDelay = 10
        Me.ttArtDup.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttArtDup.ToolTipTitle = "Anreden"
        '
        'txbArtikelnummer
        '
        Me.txbArtikelnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtikelnummer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtikelnummer.Location = New System.Drawing.Point(11, 59)
        Me.txbArtikelnummer.MaxLength = 30
        Me.txbArtikelnummer.Name = "txbArtikelnummer"
        Me.txbArtikelnummer.Size = New System.Drawing.Size(299, 22)
        Me.txbArtikelnummer.TabIndex = 1
        Me.ttArtDup.SetToolTip(Me.txbArtikelnummer, resources.GetString("txbArtikelnummer.ToolTip"))
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelnummer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblArtikelnummer.Location = New System.Drawing.Point(12, 43)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(125, 13)
        Me.lblArtikelnummer.TabIndex = 14
        Me.lblArtikelnummer.Text = "Die neue Artikel-Nummer"
        '
        'chbArtikel
        '
        Me.chbArtikel.AutoSize = True
        Me.chbArtikel.Checked = True
        Me.chbArtikel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbArtikel.Enabled = False
        Me.chbArtikel.Location = New System.Drawing.Point(27, 120)
        Me.chbArtikel.Name = "chbArtikel"
        Me.chbArtikel.Size = New System.Drawing.Size(96, 17)
        Me.chbArtikel.TabIndex = 15
        Me.chbArtikel.Text = "Artikel (Stamm)"
        Me.chbArtikel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Folgende Daten-Gruppen kopieren"
        '
        'chbMeStaffel
        '
        Me.chbMeStaffel.AutoSize = True
        Me.chbMeStaffel.Checked = True
        Me.chbMeStaffel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMeStaffel.Enabled = False
        Me.chbMeStaffel.Location = New System.Drawing.Point(41, 150)
        Me.chbMeStaffel.Name = "chbMeStaffel"
        Me.chbMeStaffel.Size = New System.Drawing.Size(141, 17)
        Me.chbMeStaffel.TabIndex = 3
        Me.chbMeStaffel.Text = "Staffel-Mengeneinheiten"
        Me.chbMeStaffel.UseVisualStyleBackColor = True
        '
        'chbVarianten
        '
        Me.chbVarianten.AutoSize = True
        Me.chbVarianten.Checked = True
        Me.chbVarianten.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbVarianten.Enabled = False
        Me.chbVarianten.Location = New System.Drawing.Point(41, 180)
        Me.chbVarianten.Name = "chbVarianten"
        Me.chbVarianten.Size = New System.Drawing.Size(118, 17)
        Me.chbVarianten.TabIndex = 4
        Me.chbVarianten.Text = "Varianten / Einkauf"
        Me.chbVarianten.UseVisualStyleBackColor = True
        '
        'chbAPS
        '
        Me.chbAPS.AutoSize = True
        Me.chbAPS.Enabled = False
        Me.chbAPS.Location = New System.Drawing.Point(55, 210)
        Me.chbAPS.Name = "chbAPS"
        Me.chbAPS.Size = New System.Drawing.Size(135, 17)
        Me.chbAPS.TabIndex = 5
        Me.chbAPS.Text = "Artikelpreise - Standard"
        Me.chbAPS.UseVisualStyleBackColor = True
        '
        'chbAR
        '
        Me.chbAR.AutoSize = True
        Me.chbAR.Enabled = False
        Me.chbAR.Location = New System.Drawing.Point(55, 240)
        Me.chbAR.Name = "chbAR"
        Me.chbAR.Size = New System.Drawing.Size(88, 17)
        Me.chbAR.TabIndex = 6
        Me.chbAR.Text = "Artikelrabatte"
        Me.chbAR.UseVisualStyleBackColor = True
        '
        'chbKP
        '
        Me.chbKP.AutoSize = True
        Me.chbKP.Enabled = False
        Me.chbKP.Location = New System.Drawing.Point(55, 270)
        Me.chbKP.Name = "chbKP"
        Me.chbKP.Size = New System.Drawing.Size(91, 17)
        Me.chbKP.TabIndex = 7
        Me.chbKP.Text = "Kundenpreise"
        Me.chbKP.UseVisualStyleBackColor = True
        '
        'chbSP
        '
        Me.chbSP.AutoSize = True
        Me.chbSP.Enabled = False
        Me.chbSP.Location = New System.Drawing.Point(55, 300)
        Me.chbSP.Name = "chbSP"
        Me.chbSP.Size = New System.Drawing.Size(88, 17)
        Me.chbSP.TabIndex = 8
        Me.chbSP.Text = "Sonderpreise"
        Me.chbSP.UseVisualStyleBackColor = True
        '
        'chbFENBETO
        '
        Me.chbFENBETO.AutoSize = True
        Me.chbFENBETO.Checked = True
        Me.chbFENBETO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbFENBETO.Enabled = False
        Me.chbFENBETO.Location = New System.Drawing.Point(41, 330)
        Me.chbFENBETO.Name = "chbFENBETO"
        Me.chbFENBETO.Size = New System.Drawing.Size(120, 17)
        Me.chbFENBETO.TabIndex = 9
        Me.chbFENBETO.Text = "Sachmerkmalleisten"
        Me.chbFENBETO.UseVisualStyleBackColor = True
        '
        'chbNotizen
        '
        Me.chbNotizen.AutoSize = True
        Me.chbNotizen.Enabled = False
        Me.chbNotizen.Location = New System.Drawing.Point(41, 360)
        Me.chbNotizen.Name = "chbNotizen"
        Me.chbNotizen.Size = New System.Drawing.Size(62, 17)
        Me.chbNotizen.TabIndex = 10
        Me.chbNotizen.Text = "Notizen"
        Me.chbNotizen.UseVisualStyleBackColor = True
        '
        'chbAlleAktivieren
        '
        Me.chbAlleAktivieren.AutoSize = True
        Me.chbAlleAktivieren.Enabled = False
        Me.chbAlleAktivieren.Location = New System.Drawing.Point(150, 120)
        Me.chbAlleAktivieren.Name = "chbAlleAktivieren"
        Me.chbAlleAktivieren.Size = New System.Drawing.Size(132, 17)
        Me.chbAlleAktivieren.TabIndex = 2
        Me.chbAlleAktivieren.Text = "Alle Daten selektieren!"
        Me.chbAlleAktivieren.UseVisualStyleBackColor = True
        '
        'chbDirektAufruf
        '
        Me.chbDirektAufruf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbDirektAufruf.AutoSize = True
        Me.chbDirektAufruf.Enabled = False
        Me.chbDirektAufruf.Location = New System.Drawing.Point(147, 381)
        Me.chbDirektAufruf.Name = "chbDirektAufruf"
        Me.chbDirektAufruf.Size = New System.Drawing.Size(161, 17)
        Me.chbDirektAufruf.TabIndex = 11
        Me.chbDirektAufruf.Text = "Neuen Artikel direkt aufrufen"
        Me.chbDirektAufruf.UseVisualStyleBackColor = True
        Me.chbDirektAufruf.Visible = False
        '
        'frmArtikelDuplizieren
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(314, 436)
        Me.Controls.Add(Me.chbDirektAufruf)
        Me.Controls.Add(Me.chbAlleAktivieren)
        Me.Controls.Add(Me.chbNotizen)
        Me.Controls.Add(Me.chbFENBETO)
        Me.Controls.Add(Me.chbSP)
        Me.Controls.Add(Me.chbKP)
        Me.Controls.Add(Me.chbAR)
        Me.Controls.Add(Me.chbAPS)
        Me.Controls.Add(Me.chbVarianten)
        Me.Controls.Add(Me.chbMeStaffel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chbArtikel)
        Me.Controls.Add(Me.txbArtikelnummer)
        Me.Controls.Add(Me.lblArtikelnummer)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmArtikelDuplizieren"
        Me.Text = "Artikeldaten kopieren"
        Me.panFuss.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttArtDup As System.Windows.Forms.ToolTip
    Friend WithEvents txbArtikelnummer As System.Windows.Forms.TextBox
    Friend WithEvents lblArtikelnummer As System.Windows.Forms.Label
    Friend WithEvents chbArtikel As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chbMeStaffel As System.Windows.Forms.CheckBox
    Friend WithEvents chbVarianten As System.Windows.Forms.CheckBox
    Friend WithEvents chbAPS As System.Windows.Forms.CheckBox
    Friend WithEvents chbAR As System.Windows.Forms.CheckBox
    Friend WithEvents chbKP As System.Windows.Forms.CheckBox
    Friend WithEvents chbSP As System.Windows.Forms.CheckBox
    Friend WithEvents chbFENBETO As System.Windows.Forms.CheckBox
    Friend WithEvents chbNotizen As System.Windows.Forms.CheckBox
    Friend WithEvents chbAlleAktivieren As System.Windows.Forms.CheckBox
    Friend WithEvents chbDirektAufruf As System.Windows.Forms.CheckBox
End Class
