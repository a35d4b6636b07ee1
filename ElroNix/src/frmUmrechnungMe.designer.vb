<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUmrechnungMe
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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.scMeldung__Staffel = New System.Windows.Forms.SplitContainer()
        Me.scMeldung__Steuerung = New System.Windows.Forms.SplitContainer()
        Me.gbMeldung = New System.Windows.Forms.GroupBox()
        Me._10txbMeldung = New System.Windows.Forms.TextBox()
        Me.gbUmrechnungsdaten = New System.Windows.Forms.GroupBox()
        Me.btnBerechnen = New System.Windows.Forms.Button()
        Me.nbAnzahl = New NumericBox.NumericBox()
        Me.lblUmrAnzahl = New System.Windows.Forms.Label()
        Me.gbGruppe = New System.Windows.Forms.GroupBox()
        Me.rbEKMe = New System.Windows.Forms.RadioButton()
        Me.rbVKMe = New System.Windows.Forms.RadioButton()
        Me.gbUebersicht = New System.Windows.Forms.GroupBox()
        Me.dgvMeStaffel = New System.Windows.Forms.DataGridView()
        Me.panFuss.SuspendLayout()
        CType(Me.scMeldung__Staffel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMeldung__Staffel.Panel1.SuspendLayout()
        Me.scMeldung__Staffel.Panel2.SuspendLayout()
        Me.scMeldung__Staffel.SuspendLayout()
        CType(Me.scMeldung__Steuerung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMeldung__Steuerung.Panel1.SuspendLayout()
        Me.scMeldung__Steuerung.Panel2.SuspendLayout()
        Me.scMeldung__Steuerung.SuspendLayout()
        Me.gbMeldung.SuspendLayout()
        Me.gbUmrechnungsdaten.SuspendLayout()
        Me.gbGruppe.SuspendLayout()
        Me.gbUebersicht.SuspendLayout()
        CType(Me.dgvMeStaffel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(662, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 557)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(662, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(560, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(98, 26)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Schließen"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'scMeldung__Staffel
        '
        Me.scMeldung__Staffel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMeldung__Staffel.Location = New System.Drawing.Point(0, 40)
        Me.scMeldung__Staffel.Name = "scMeldung__Staffel"
        Me.scMeldung__Staffel.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scMeldung__Staffel.Panel1
        '
        Me.scMeldung__Staffel.Panel1.Controls.Add(Me.scMeldung__Steuerung)
        '
        'scMeldung__Staffel.Panel2
        '
        Me.scMeldung__Staffel.Panel2.Controls.Add(Me.gbUebersicht)
        Me.scMeldung__Staffel.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.scMeldung__Staffel.Size = New System.Drawing.Size(662, 517)
        Me.scMeldung__Staffel.SplitterDistance = 219
        Me.scMeldung__Staffel.TabIndex = 2
        Me.scMeldung__Staffel.TabStop = False
        '
        'scMeldung__Steuerung
        '
        Me.scMeldung__Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMeldung__Steuerung.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.scMeldung__Steuerung.Location = New System.Drawing.Point(0, 0)
        Me.scMeldung__Steuerung.Name = "scMeldung__Steuerung"
        '
        'scMeldung__Steuerung.Panel1
        '
        Me.scMeldung__Steuerung.Panel1.Controls.Add(Me.gbMeldung)
        Me.scMeldung__Steuerung.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'scMeldung__Steuerung.Panel2
        '
        Me.scMeldung__Steuerung.Panel2.Controls.Add(Me.gbUmrechnungsdaten)
        Me.scMeldung__Steuerung.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.scMeldung__Steuerung.Size = New System.Drawing.Size(662, 219)
        Me.scMeldung__Steuerung.SplitterDistance = 394
        Me.scMeldung__Steuerung.TabIndex = 0
        Me.scMeldung__Steuerung.TabStop = False
        '
        'gbMeldung
        '
        Me.gbMeldung.Controls.Add(Me._10txbMeldung)
        Me.gbMeldung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMeldung.Location = New System.Drawing.Point(5, 5)
        Me.gbMeldung.Name = "gbMeldung"
        Me.gbMeldung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbMeldung.Size = New System.Drawing.Size(384, 209)
        Me.gbMeldung.TabIndex = 0
        Me.gbMeldung.TabStop = False
        Me.gbMeldung.Text = "Meldungs-Fenster"
        '
        '_10txbMeldung
        '
        Me._10txbMeldung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbMeldung.Location = New System.Drawing.Point(5, 18)
        Me._10txbMeldung.Multiline = True
        Me._10txbMeldung.Name = "_10txbMeldung"
        Me._10txbMeldung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me._10txbMeldung.Size = New System.Drawing.Size(374, 186)
        Me._10txbMeldung.TabIndex = 0
        '
        'gbUmrechnungsdaten
        '
        Me.gbUmrechnungsdaten.Controls.Add(Me.btnBerechnen)
        Me.gbUmrechnungsdaten.Controls.Add(Me.nbAnzahl)
        Me.gbUmrechnungsdaten.Controls.Add(Me.lblUmrAnzahl)
        Me.gbUmrechnungsdaten.Controls.Add(Me.gbGruppe)
        Me.gbUmrechnungsdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbUmrechnungsdaten.Location = New System.Drawing.Point(5, 5)
        Me.gbUmrechnungsdaten.Name = "gbUmrechnungsdaten"
        Me.gbUmrechnungsdaten.Padding = New System.Windows.Forms.Padding(5)
        Me.gbUmrechnungsdaten.Size = New System.Drawing.Size(254, 209)
        Me.gbUmrechnungsdaten.TabIndex = 0
        Me.gbUmrechnungsdaten.TabStop = False
        Me.gbUmrechnungsdaten.Text = "Umrechnung"
        '
        'btnBerechnen
        '
        Me.btnBerechnen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBerechnen.Location = New System.Drawing.Point(5, 180)
        Me.btnBerechnen.Name = "btnBerechnen"
        Me.btnBerechnen.Size = New System.Drawing.Size(244, 26)
        Me.btnBerechnen.TabIndex = 6
        Me.btnBerechnen.Text = "Berechnen"
        Me.btnBerechnen.UseVisualStyleBackColor = True
        '
        'nbAnzahl
        '
        Me.nbAnzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbAnzahl.CalculateExact = False
        Me.nbAnzahl.Decimale = 3
        Me.nbAnzahl.ErrorColor = System.Drawing.Color.Empty
        Me.nbAnzahl.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbAnzahl.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbAnzahl.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbAnzahl.ErrorMsgTitle = "NumericBox"
        Me.nbAnzahl.ErrorNegativMsg = Nothing
        Me.nbAnzahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbAnzahl.Location = New System.Drawing.Point(5, 112)
        Me.nbAnzahl.MaximumValue = 0R
        Me.nbAnzahl.MinimumValue = 0R
        Me.nbAnzahl.Name = "nbAnzahl"
        Me.nbAnzahl.NegativColor = System.Drawing.Color.Empty
        Me.nbAnzahl.NegativValue = False
        Me.nbAnzahl.NumValue = 0R
        Me.nbAnzahl.Size = New System.Drawing.Size(244, 21)
        Me.nbAnzahl.TabIndex = 5
        Me.nbAnzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbAnzahl.ToolTip = Nothing
        '
        'lblUmrAnzahl
        '
        Me.lblUmrAnzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUmrAnzahl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUmrAnzahl.Location = New System.Drawing.Point(9, 95)
        Me.lblUmrAnzahl.Name = "lblUmrAnzahl"
        Me.lblUmrAnzahl.Size = New System.Drawing.Size(236, 13)
        Me.lblUmrAnzahl.TabIndex = 4
        Me.lblUmrAnzahl.Text = "Anzahl"
        Me.lblUmrAnzahl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbGruppe
        '
        Me.gbGruppe.Controls.Add(Me.rbEKMe)
        Me.gbGruppe.Controls.Add(Me.rbVKMe)
        Me.gbGruppe.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbGruppe.Location = New System.Drawing.Point(5, 18)
        Me.gbGruppe.Name = "gbGruppe"
        Me.gbGruppe.Padding = New System.Windows.Forms.Padding(5)
        Me.gbGruppe.Size = New System.Drawing.Size(244, 66)
        Me.gbGruppe.TabIndex = 0
        Me.gbGruppe.TabStop = False
        Me.gbGruppe.Text = "Gruppe"
        '
        'rbEKMe
        '
        Me.rbEKMe.AutoSize = True
        Me.rbEKMe.Location = New System.Drawing.Point(8, 44)
        Me.rbEKMe.Name = "rbEKMe"
        Me.rbEKMe.Size = New System.Drawing.Size(58, 17)
        Me.rbEKMe.TabIndex = 1
        Me.rbEKMe.TabStop = True
        Me.rbEKMe.Text = "EK-ME"
        Me.rbEKMe.UseVisualStyleBackColor = True
        '
        'rbVKMe
        '
        Me.rbVKMe.AutoSize = True
        Me.rbVKMe.Location = New System.Drawing.Point(8, 21)
        Me.rbVKMe.Name = "rbVKMe"
        Me.rbVKMe.Size = New System.Drawing.Size(58, 17)
        Me.rbVKMe.TabIndex = 0
        Me.rbVKMe.TabStop = True
        Me.rbVKMe.Text = "VK-ME"
        Me.rbVKMe.UseVisualStyleBackColor = True
        '
        'gbUebersicht
        '
        Me.gbUebersicht.Controls.Add(Me.dgvMeStaffel)
        Me.gbUebersicht.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbUebersicht.Location = New System.Drawing.Point(5, 5)
        Me.gbUebersicht.Name = "gbUebersicht"
        Me.gbUebersicht.Padding = New System.Windows.Forms.Padding(5)
        Me.gbUebersicht.Size = New System.Drawing.Size(652, 284)
        Me.gbUebersicht.TabIndex = 0
        Me.gbUebersicht.TabStop = False
        Me.gbUebersicht.Text = "Übersicht der Staffel-Einträge"
        '
        'dgvMeStaffel
        '
        Me.dgvMeStaffel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMeStaffel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMeStaffel.Location = New System.Drawing.Point(5, 18)
        Me.dgvMeStaffel.Name = "dgvMeStaffel"
        Me.dgvMeStaffel.RowHeadersVisible = False
        Me.dgvMeStaffel.Size = New System.Drawing.Size(642, 261)
        Me.dgvMeStaffel.TabIndex = 0
        '
        'frmUmrechnungMe
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(662, 589)
        Me.Controls.Add(Me.scMeldung__Staffel)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmUmrechnungMe"
        Me.Text = "Übersicht Staffel-Mengeneinheiten"
        Me.panFuss.ResumeLayout(False)
        Me.scMeldung__Staffel.Panel1.ResumeLayout(False)
        Me.scMeldung__Staffel.Panel2.ResumeLayout(False)
        CType(Me.scMeldung__Staffel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMeldung__Staffel.ResumeLayout(False)
        Me.scMeldung__Steuerung.Panel1.ResumeLayout(False)
        Me.scMeldung__Steuerung.Panel2.ResumeLayout(False)
        CType(Me.scMeldung__Steuerung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMeldung__Steuerung.ResumeLayout(False)
        Me.gbMeldung.ResumeLayout(False)
        Me.gbMeldung.PerformLayout()
        Me.gbUmrechnungsdaten.ResumeLayout(False)
        Me.gbUmrechnungsdaten.PerformLayout()
        Me.gbGruppe.ResumeLayout(False)
        Me.gbGruppe.PerformLayout()
        Me.gbUebersicht.ResumeLayout(False)
        CType(Me.dgvMeStaffel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents scMeldung__Staffel As System.Windows.Forms.SplitContainer
    Friend WithEvents gbUebersicht As System.Windows.Forms.GroupBox
    Friend WithEvents dgvMeStaffel As System.Windows.Forms.DataGridView
    Friend WithEvents scMeldung__Steuerung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbMeldung As System.Windows.Forms.GroupBox
    Friend WithEvents gbUmrechnungsdaten As System.Windows.Forms.GroupBox
    Friend WithEvents gbGruppe As System.Windows.Forms.GroupBox
    Friend WithEvents rbEKMe As System.Windows.Forms.RadioButton
    Friend WithEvents rbVKMe As System.Windows.Forms.RadioButton
    Friend WithEvents nbAnzahl As NumericBox.NumericBox
    Friend WithEvents lblUmrAnzahl As System.Windows.Forms.Label
    Friend WithEvents btnBerechnen As System.Windows.Forms.Button
    Friend WithEvents _10txbMeldung As System.Windows.Forms.TextBox
End Class
