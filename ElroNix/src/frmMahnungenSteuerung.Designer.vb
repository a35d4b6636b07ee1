<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMahnungenSteuerung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMahnungenSteuerung))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._10txbHinweise = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ttMahnSteuerung = New System.Windows.Forms.ToolTip(Me.components)
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.cbMahnbeschreibung = New System.Windows.Forms.ComboBox()
        Me.lblMahnbeschreibung = New System.Windows.Forms.Label()
        Me.chbDrucken = New System.Windows.Forms.CheckBox()
        Me.lblSteuerungsdaten = New System.Windows.Forms.Label()
        Me.chbMahnkostenJournal = New System.Windows.Forms.CheckBox()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Controls.Add(Me._10txbHinweise)
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Enabled = False
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(314, 64)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        '_10txbHinweise
        '
        Me._10txbHinweise.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbHinweise.Location = New System.Drawing.Point(0, 0)
        Me._10txbHinweise.Multiline = True
        Me._10txbHinweise.Name = "_10txbHinweise"
        Me._10txbHinweise.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._10txbHinweise.Size = New System.Drawing.Size(314, 64)
        Me._10txbHinweise.TabIndex = 0
        Me._10txbHinweise.Text = resources.GetString("_10txbHinweise.Text")
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 224)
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
        'ttMahnSteuerung
        '
        Me.ttMahnSteuerung.AutoPopDelay = 5000
        Me.ttMahnSteuerung.InitialDelay = 300
        Me.ttMahnSteuerung.IsBalloon = True
        Me.ttMahnSteuerung.ReshowDelay = 10
        Me.ttMahnSteuerung.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttMahnSteuerung.ToolTipTitle = "Anreden"
        '
        'panDaten
        '
        Me.panDaten.AutoScroll = True
        Me.panDaten.Controls.Add(Me.cbMahnbeschreibung)
        Me.panDaten.Controls.Add(Me.lblMahnbeschreibung)
        Me.panDaten.Controls.Add(Me.chbDrucken)
        Me.panDaten.Controls.Add(Me.lblSteuerungsdaten)
        Me.panDaten.Controls.Add(Me.chbMahnkostenJournal)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 64)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(314, 160)
        Me.panDaten.TabIndex = 2
        '
        'cbMahnbeschreibung
        '
        Me.cbMahnbeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMahnbeschreibung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMahnbeschreibung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMahnbeschreibung.FormattingEnabled = True
        Me.cbMahnbeschreibung.Location = New System.Drawing.Point(18, 128)
        Me.cbMahnbeschreibung.Name = "cbMahnbeschreibung"
        Me.cbMahnbeschreibung.Size = New System.Drawing.Size(289, 22)
        Me.cbMahnbeschreibung.TabIndex = 23
        Me.cbMahnbeschreibung.Visible = False
        '
        'lblMahnbeschreibung
        '
        Me.lblMahnbeschreibung.AutoSize = True
        Me.lblMahnbeschreibung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMahnbeschreibung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahnbeschreibung.Location = New System.Drawing.Point(19, 112)
        Me.lblMahnbeschreibung.Name = "lblMahnbeschreibung"
        Me.lblMahnbeschreibung.Size = New System.Drawing.Size(99, 14)
        Me.lblMahnbeschreibung.TabIndex = 22
        Me.lblMahnbeschreibung.Text = "Mahnbeschreibung"
        Me.lblMahnbeschreibung.Visible = False
        '
        'chbDrucken
        '
        Me.chbDrucken.AutoSize = True
        Me.chbDrucken.Checked = True
        Me.chbDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbDrucken.Location = New System.Drawing.Point(22, 74)
        Me.chbDrucken.Name = "chbDrucken"
        Me.chbDrucken.Size = New System.Drawing.Size(208, 17)
        Me.chbDrucken.TabIndex = 19
        Me.chbDrucken.Text = "Mahnschreiben anzeigen und drucken"
        Me.chbDrucken.UseVisualStyleBackColor = True
        '
        'lblSteuerungsdaten
        '
        Me.lblSteuerungsdaten.AutoSize = True
        Me.lblSteuerungsdaten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSteuerungsdaten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSteuerungsdaten.Location = New System.Drawing.Point(7, 12)
        Me.lblSteuerungsdaten.Name = "lblSteuerungsdaten"
        Me.lblSteuerungsdaten.Size = New System.Drawing.Size(220, 13)
        Me.lblSteuerungsdaten.TabIndex = 21
        Me.lblSteuerungsdaten.Text = "Bitte die folgenden Steuerungsdaten wählen"
        '
        'chbMahnkostenJournal
        '
        Me.chbMahnkostenJournal.AutoSize = True
        Me.chbMahnkostenJournal.Checked = True
        Me.chbMahnkostenJournal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMahnkostenJournal.Location = New System.Drawing.Point(22, 41)
        Me.chbMahnkostenJournal.Name = "chbMahnkostenJournal"
        Me.chbMahnkostenJournal.Size = New System.Drawing.Size(192, 17)
        Me.chbMahnkostenJournal.TabIndex = 20
        Me.chbMahnkostenJournal.Text = "Mahnkosten ins Journal übertragen"
        Me.chbMahnkostenJournal.UseVisualStyleBackColor = True
        '
        'frmMahnungenSteuerung
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(314, 256)
        Me.ControlBox = False
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.MinimizeBox = False
        Me.Name = "frmMahnungenSteuerung"
        Me.ShowInTaskbar = False
        Me.Text = "Mahnung steuern"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.panDaten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panKopf As Panel
    Friend WithEvents panFuss As Panel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents ttMahnSteuerung As ToolTip
    Friend WithEvents panDaten As Panel
    Friend WithEvents cbMahnbeschreibung As ComboBox
    Friend WithEvents lblMahnbeschreibung As Label
    Friend WithEvents chbDrucken As CheckBox
    Friend WithEvents lblSteuerungsdaten As Label
    Friend WithEvents chbMahnkostenJournal As CheckBox
    Friend WithEvents _10txbHinweise As TextBox
End Class
