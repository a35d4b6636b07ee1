<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKonten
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
        Me.panZusatzinfo = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.tcDaten = New System.Windows.Forms.TabControl()
        Me.tpKontodaten = New System.Windows.Forms.TabPage()
        Me.gbKontodaten = New System.Windows.Forms.GroupBox()
        Me.btnToggle = New System.Windows.Forms.Button()
        Me.chkSperre = New System.Windows.Forms.CheckBox()
        Me.lblEinzugerlaubnisVom = New System.Windows.Forms.Label()
        Me.txtKontoinhaber = New System.Windows.Forms.TextBox()
        Me.lblKontoinhaber = New System.Windows.Forms.Label()
        Me.cbBankleitzahl = New System.Windows.Forms.ComboBox()
        Me.lblBankleitzahl = New System.Windows.Forms.Label()
        Me.lblBankname = New System.Windows.Forms.Label()
        Me.txtKontonummer = New System.Windows.Forms.TextBox()
        Me.lblKontonummer = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me.rtbBemerkung = New System.Windows.Forms.RichTextBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.panSteuerung.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.tcDaten.SuspendLayout()
        Me.tpKontodaten.SuspendLayout()
        Me.gbKontodaten.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbBemerkung.SuspendLayout()
        Me.SuspendLayout()
        '
        'panZusatzinfo
        '
        Me.panZusatzinfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.panZusatzinfo.Location = New System.Drawing.Point(0, 0)
        Me.panZusatzinfo.Name = "panZusatzinfo"
        Me.panZusatzinfo.Size = New System.Drawing.Size(387, 48)
        Me.panZusatzinfo.TabIndex = 1
        Me.panZusatzinfo.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Controls.Add(Me.StatusStrip1)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 444)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(387, 52)
        Me.panSteuerung.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbrechen.Location = New System.Drawing.Point(216, 4)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(304, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.TabStop = False
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 30)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(387, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'panDaten
        '
        Me.panDaten.Controls.Add(Me.tcDaten)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 48)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Padding = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.panDaten.Size = New System.Drawing.Size(387, 396)
        Me.panDaten.TabIndex = 2
        '
        'tcDaten
        '
        Me.tcDaten.Controls.Add(Me.tpKontodaten)
        Me.tcDaten.Controls.Add(Me.tpBemerkung)
        Me.tcDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDaten.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcDaten.Location = New System.Drawing.Point(3, 8)
        Me.tcDaten.Multiline = True
        Me.tcDaten.Name = "tcDaten"
        Me.tcDaten.SelectedIndex = 0
        Me.tcDaten.Size = New System.Drawing.Size(381, 385)
        Me.tcDaten.TabIndex = 0
        Me.tcDaten.TabStop = False
        '
        'tpKontodaten
        '
        Me.tpKontodaten.Controls.Add(Me.gbKontodaten)
        Me.tpKontodaten.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpKontodaten.Location = New System.Drawing.Point(4, 25)
        Me.tpKontodaten.Name = "tpKontodaten"
        Me.tpKontodaten.Padding = New System.Windows.Forms.Padding(7, 3, 7, 3)
        Me.tpKontodaten.Size = New System.Drawing.Size(373, 356)
        Me.tpKontodaten.TabIndex = 0
        Me.tpKontodaten.Text = "Kontodaten"
        Me.tpKontodaten.UseVisualStyleBackColor = True
        '
        'gbKontodaten
        '
        Me.gbKontodaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKontodaten.Controls.Add(Me.btnToggle)
        Me.gbKontodaten.Controls.Add(Me.chkSperre)
        Me.gbKontodaten.Controls.Add(Me.lblEinzugerlaubnisVom)
        Me.gbKontodaten.Controls.Add(Me.txtKontoinhaber)
        Me.gbKontodaten.Controls.Add(Me.lblKontoinhaber)
        Me.gbKontodaten.Controls.Add(Me.cbBankleitzahl)
        Me.gbKontodaten.Controls.Add(Me.lblBankleitzahl)
        Me.gbKontodaten.Controls.Add(Me.lblBankname)
        Me.gbKontodaten.Controls.Add(Me.txtKontonummer)
        Me.gbKontodaten.Controls.Add(Me.lblKontonummer)
        Me.gbKontodaten.Location = New System.Drawing.Point(6, 4)
        Me.gbKontodaten.Name = "gbKontodaten"
        Me.gbKontodaten.Size = New System.Drawing.Size(361, 320)
        Me.gbKontodaten.TabIndex = 0
        Me.gbKontodaten.TabStop = False
        Me.gbKontodaten.Text = "Kontodaten"
        '
        'btnToggle
        '
        Me.btnToggle.Location = New System.Drawing.Point(208, 92)
        Me.btnToggle.Name = "btnToggle"
        Me.btnToggle.Size = New System.Drawing.Size(24, 24)
        Me.btnToggle.TabIndex = 4
        Me.btnToggle.TabStop = False
        Me.btnToggle.UseVisualStyleBackColor = True
        '
        'chkSperre
        '
        Me.chkSperre.AutoSize = True
        Me.chkSperre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSperre.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkSperre.Location = New System.Drawing.Point(12, 249)
        Me.chkSperre.Name = "chkSperre"
        Me.chkSperre.Size = New System.Drawing.Size(123, 19)
        Me.chkSperre.TabIndex = 10
        Me.chkSperre.Text = "Konto ist gesperrt"
        Me.chkSperre.UseVisualStyleBackColor = True
        '
        'lblEinzugerlaubnisVom
        '
        Me.lblEinzugerlaubnisVom.AutoSize = True
        Me.lblEinzugerlaubnisVom.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEinzugerlaubnisVom.Location = New System.Drawing.Point(7, 196)
        Me.lblEinzugerlaubnisVom.Name = "lblEinzugerlaubnisVom"
        Me.lblEinzugerlaubnisVom.Size = New System.Drawing.Size(104, 13)
        Me.lblEinzugerlaubnisVom.TabIndex = 8
        Me.lblEinzugerlaubnisVom.Text = "&Einzugerlaubnis vom"
        '
        'txtKontoinhaber
        '
        Me.txtKontoinhaber.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKontoinhaber.Location = New System.Drawing.Point(8, 164)
        Me.txtKontoinhaber.Name = "txtKontoinhaber"
        Me.txtKontoinhaber.Size = New System.Drawing.Size(197, 23)
        Me.txtKontoinhaber.TabIndex = 7
        Me.txtKontoinhaber.WordWrap = False
        '
        'lblKontoinhaber
        '
        Me.lblKontoinhaber.AutoSize = True
        Me.lblKontoinhaber.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKontoinhaber.Location = New System.Drawing.Point(8, 148)
        Me.lblKontoinhaber.Name = "lblKontoinhaber"
        Me.lblKontoinhaber.Size = New System.Drawing.Size(71, 13)
        Me.lblKontoinhaber.TabIndex = 6
        Me.lblKontoinhaber.Text = "&Kontoinhaber"
        '
        'cbBankleitzahl
        '
        Me.cbBankleitzahl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbBankleitzahl.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBankleitzahl.FormattingEnabled = True
        Me.cbBankleitzahl.Location = New System.Drawing.Point(7, 92)
        Me.cbBankleitzahl.Name = "cbBankleitzahl"
        Me.cbBankleitzahl.Size = New System.Drawing.Size(197, 24)
        Me.cbBankleitzahl.TabIndex = 3
        '
        'lblBankleitzahl
        '
        Me.lblBankleitzahl.AutoSize = True
        Me.lblBankleitzahl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankleitzahl.Location = New System.Drawing.Point(7, 76)
        Me.lblBankleitzahl.Name = "lblBankleitzahl"
        Me.lblBankleitzahl.Size = New System.Drawing.Size(63, 13)
        Me.lblBankleitzahl.TabIndex = 2
        Me.lblBankleitzahl.Text = "&Bankleitzahl"
        '
        'lblBankname
        '
        Me.lblBankname.AutoSize = True
        Me.lblBankname.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankname.Location = New System.Drawing.Point(7, 120)
        Me.lblBankname.Name = "lblBankname"
        Me.lblBankname.Size = New System.Drawing.Size(101, 17)
        Me.lblBankname.TabIndex = 5
        Me.lblBankname.Text = "Name der Bank"
        '
        'txtKontonummer
        '
        Me.txtKontonummer.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKontonummer.Location = New System.Drawing.Point(7, 45)
        Me.txtKontonummer.Name = "txtKontonummer"
        Me.txtKontonummer.Size = New System.Drawing.Size(197, 23)
        Me.txtKontonummer.TabIndex = 1
        Me.txtKontonummer.WordWrap = False
        '
        'lblKontonummer
        '
        Me.lblKontonummer.AutoSize = True
        Me.lblKontonummer.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKontonummer.Location = New System.Drawing.Point(7, 29)
        Me.lblKontonummer.Name = "lblKontonummer"
        Me.lblKontonummer.Size = New System.Drawing.Size(73, 13)
        Me.lblKontonummer.TabIndex = 0
        Me.lblKontonummer.Text = "&Kontonummer"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 25)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(373, 356)
        Me.tpBemerkung.TabIndex = 2
        Me.tpBemerkung.Text = "Bemerkung"
        Me.tpBemerkung.UseVisualStyleBackColor = True
        '
        'gbBemerkung
        '
        Me.gbBemerkung.Controls.Add(Me.rtbBemerkung)
        Me.gbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkung.Location = New System.Drawing.Point(3, 3)
        Me.gbBemerkung.Name = "gbBemerkung"
        Me.gbBemerkung.Size = New System.Drawing.Size(367, 350)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Bemerkungen und Hinweise"
        '
        'rtbBemerkung
        '
        Me.rtbBemerkung.AcceptsTab = True
        Me.rtbBemerkung.AutoWordSelection = True
        Me.rtbBemerkung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbBemerkung.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbBemerkung.Location = New System.Drawing.Point(3, 19)
        Me.rtbBemerkung.Name = "rtbBemerkung"
        Me.rtbBemerkung.Size = New System.Drawing.Size(361, 328)
        Me.rtbBemerkung.TabIndex = 0
        Me.rtbBemerkung.Text = ""
        '
        'frmKonten
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(387, 496)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panZusatzinfo)
        Me.MaximumSize = New System.Drawing.Size(668, 632)
        Me.MinimumSize = New System.Drawing.Size(288, 497)
        Me.Name = "frmKonten"
        Me.Text = "Ansprechpartner"
        Me.panSteuerung.ResumeLayout(False)
        Me.panSteuerung.PerformLayout()
        Me.panDaten.ResumeLayout(False)
        Me.tcDaten.ResumeLayout(False)
        Me.tpKontodaten.ResumeLayout(False)
        Me.gbKontodaten.ResumeLayout(False)
        Me.gbKontodaten.PerformLayout()
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panZusatzinfo As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents tcDaten As System.Windows.Forms.TabControl
    Friend WithEvents tpKontodaten As System.Windows.Forms.TabPage
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbKontodaten As System.Windows.Forms.GroupBox
    Friend WithEvents lblBankleitzahl As System.Windows.Forms.Label
    Friend WithEvents cbBankleitzahl As System.Windows.Forms.ComboBox
    Friend WithEvents lblKontonummer As System.Windows.Forms.Label
    Friend WithEvents txtKontonummer As System.Windows.Forms.TextBox
    Friend WithEvents lblBankname As System.Windows.Forms.Label
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents rtbBemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtKontoinhaber As System.Windows.Forms.TextBox
    Friend WithEvents lblKontoinhaber As System.Windows.Forms.Label
    Friend WithEvents lblEinzugerlaubnisVom As System.Windows.Forms.Label
    Friend WithEvents chkSperre As System.Windows.Forms.CheckBox
    Friend WithEvents btnToggle As System.Windows.Forms.Button

End Class
