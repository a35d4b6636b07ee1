<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnwenderZugriffsrechte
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnwenderZugriffsrechte))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ttGruppe = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkRead = New System.Windows.Forms.CheckBox()
        Me.chkWrite = New System.Windows.Forms.CheckBox()
        Me.chkNew = New System.Windows.Forms.CheckBox()
        Me.chkKopieren = New System.Windows.Forms.CheckBox()
        Me.chkDV = New System.Windows.Forms.CheckBox()
        Me.chkBericht = New System.Windows.Forms.CheckBox()
        Me.chkSystem = New System.Windows.Forms.CheckBox()
        Me.chkUebersicht = New System.Windows.Forms.CheckBox()
        Me.chkDelete = New System.Windows.Forms.CheckBox()
        Me.chkExecute = New System.Windows.Forms.CheckBox()
        Me._11txbZRKennung = New System.Windows.Forms.TextBox()
        Me._11txbZRName = New System.Windows.Forms.TextBox()
        Me._11txbZRNameUG1 = New System.Windows.Forms.TextBox()
        Me._11txbZRNameUG2 = New System.Windows.Forms.TextBox()
        Me.chkSperre = New System.Windows.Forms.CheckBox()
        Me._11txbZRNameBeschreibung = New System.Windows.Forms.TextBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.dgvDatenAnzeige = New System.Windows.Forms.DataGridView()
        Me.scDGV_Daten = New System.Windows.Forms.SplitContainer()
        Me.tcDaten = New System.Windows.Forms.TabControl()
        Me.tpZugriffsrechte = New System.Windows.Forms.TabPage()
        Me.scDaten_Steuerung = New System.Windows.Forms.SplitContainer()
        Me.gbDaten = New System.Windows.Forms.GroupBox()
        Me.scName_UG1 = New System.Windows.Forms.SplitContainer()
        Me.lblBeschreibung = New System.Windows.Forms.Label()
        Me.scUG1_UG2 = New System.Windows.Forms.SplitContainer()
        Me.lblUG1 = New System.Windows.Forms.Label()
        Me.lblUG2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblZRKennung = New System.Windows.Forms.Label()
        Me.scZR_Strg = New System.Windows.Forms.SplitContainer()
        Me.gbZugriffsrechte = New System.Windows.Forms.GroupBox()
        Me.scZR_ZRGruppe = New System.Windows.Forms.SplitContainer()
        Me.panStammrechte = New System.Windows.Forms.Panel()
        Me._01lblStammrechte = New System.Windows.Forms.Label()
        Me.panVerbundrechte = New System.Windows.Forms.Panel()
        Me._01lblVerbundrechteammelrechte = New System.Windows.Forms.Label()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.scGueltigVon_GueltigBis = New System.Windows.Forms.SplitContainer()
        Me.dtpGueltigVon = New System.Windows.Forms.DateTimePicker()
        Me.lblGueltigVon = New System.Windows.Forms.Label()
        Me.dtpGueltigBis = New System.Windows.Forms.DateTimePicker()
        Me.lblGueltigBis = New System.Windows.Forms.Label()
        Me.tpErklaerung = New System.Windows.Forms.TabPage()
        Me.gbErklaerung = New System.Windows.Forms.GroupBox()
        Me.tpBemerkungen = New System.Windows.Forms.TabPage()
        Me.gbBemerkungen = New System.Windows.Forms.GroupBox()
        Me.dtxbGueltigVon = New ElroNix.DateTextbox()
        Me.dtxbGueltigBis = New ElroNix.DateTextbox()
        Me.panFuss.SuspendLayout()
        CType(Me.dgvDatenAnzeige, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scDGV_Daten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDGV_Daten.Panel1.SuspendLayout()
        Me.scDGV_Daten.Panel2.SuspendLayout()
        Me.scDGV_Daten.SuspendLayout()
        Me.tcDaten.SuspendLayout()
        Me.tpZugriffsrechte.SuspendLayout()
        CType(Me.scDaten_Steuerung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDaten_Steuerung.Panel1.SuspendLayout()
        Me.scDaten_Steuerung.Panel2.SuspendLayout()
        Me.scDaten_Steuerung.SuspendLayout()
        Me.gbDaten.SuspendLayout()
        CType(Me.scName_UG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scName_UG1.Panel1.SuspendLayout()
        Me.scName_UG1.Panel2.SuspendLayout()
        Me.scName_UG1.SuspendLayout()
        CType(Me.scUG1_UG2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scUG1_UG2.Panel1.SuspendLayout()
        Me.scUG1_UG2.Panel2.SuspendLayout()
        Me.scUG1_UG2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.scZR_Strg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scZR_Strg.Panel1.SuspendLayout()
        Me.scZR_Strg.Panel2.SuspendLayout()
        Me.scZR_Strg.SuspendLayout()
        Me.gbZugriffsrechte.SuspendLayout()
        CType(Me.scZR_ZRGruppe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scZR_ZRGruppe.Panel1.SuspendLayout()
        Me.scZR_ZRGruppe.Panel2.SuspendLayout()
        Me.scZR_ZRGruppe.SuspendLayout()
        Me.panStammrechte.SuspendLayout()
        Me.panVerbundrechte.SuspendLayout()
        Me.gbSteuerung.SuspendLayout()
        CType(Me.scGueltigVon_GueltigBis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scGueltigVon_GueltigBis.Panel1.SuspendLayout()
        Me.scGueltigVon_GueltigBis.Panel2.SuspendLayout()
        Me.scGueltigVon_GueltigBis.SuspendLayout()
        Me.tpErklaerung.SuspendLayout()
        Me.gbErklaerung.SuspendLayout()
        Me.tpBemerkungen.SuspendLayout()
        Me.gbBemerkungen.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(644, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnDelete)
        Me.panFuss.Controls.Add(Me.btnInsert)
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 755)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(644, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(484, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(82, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(76, 26)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Löschen"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnInsert
        '
        Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInsert.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInsert.Location = New System.Drawing.Point(3, 3)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(76, 26)
        Me.btnInsert.TabIndex = 4
        Me.btnInsert.Text = "Neu"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(564, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ttGruppe
        '
        Me.ttGruppe.AutoPopDelay = 5000
        Me.ttGruppe.InitialDelay = 300
        Me.ttGruppe.IsBalloon = True
        Me.ttGruppe.ReshowDelay = 10
        Me.ttGruppe.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttGruppe.ToolTipTitle = "Zugriffs-Rechte"
        '
        'chkRead
        '
        Me.chkRead.AutoSize = True
        Me.chkRead.Location = New System.Drawing.Point(11, 29)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(55, 17)
        Me.chkRead.TabIndex = 0
        Me.chkRead.Text = "Lesen"
        Me.ttGruppe.SetToolTip(Me.chkRead, resources.GetString("chkRead.ToolTip"))
        Me.chkRead.UseVisualStyleBackColor = True
        '
        'chkWrite
        '
        Me.chkWrite.AutoSize = True
        Me.chkWrite.Location = New System.Drawing.Point(11, 59)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(77, 17)
        Me.chkWrite.TabIndex = 1
        Me.chkWrite.Text = "Bearbeiten"
        Me.ttGruppe.SetToolTip(Me.chkWrite, resources.GetString("chkWrite.ToolTip"))
        Me.chkWrite.UseVisualStyleBackColor = True
        '
        'chkNew
        '
        Me.chkNew.AutoSize = True
        Me.chkNew.Location = New System.Drawing.Point(11, 89)
        Me.chkNew.Name = "chkNew"
        Me.chkNew.Size = New System.Drawing.Size(46, 17)
        Me.chkNew.TabIndex = 2
        Me.chkNew.Text = "Neu"
        Me.ttGruppe.SetToolTip(Me.chkNew, resources.GetString("chkNew.ToolTip"))
        Me.chkNew.UseVisualStyleBackColor = True
        '
        'chkKopieren
        '
        Me.chkKopieren.AutoSize = True
        Me.chkKopieren.Location = New System.Drawing.Point(13, 29)
        Me.chkKopieren.Name = "chkKopieren"
        Me.chkKopieren.Size = New System.Drawing.Size(68, 17)
        Me.chkKopieren.TabIndex = 3
        Me.chkKopieren.Text = "Kopieren"
        Me.ttGruppe.SetToolTip(Me.chkKopieren, resources.GetString("chkKopieren.ToolTip"))
        Me.chkKopieren.UseVisualStyleBackColor = True
        '
        'chkDV
        '
        Me.chkDV.AutoSize = True
        Me.chkDV.Location = New System.Drawing.Point(13, 179)
        Me.chkDV.Name = "chkDV"
        Me.chkDV.Size = New System.Drawing.Size(123, 17)
        Me.chkDV.TabIndex = 8
        Me.chkDV.Text = "Drucken / Vorschau"
        Me.ttGruppe.SetToolTip(Me.chkDV, "Mit dem Recht  D r u c k e n  /  V o r s c h a u  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "können die Berichte ausgegeben" & _
        " werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Folgende Stamm-Rechte sind enthalten:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - Lesen oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - Bearbei" & _
        "ten oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - Ausführen")
        Me.chkDV.UseVisualStyleBackColor = True
        '
        'chkBericht
        '
        Me.chkBericht.AutoSize = True
        Me.chkBericht.Location = New System.Drawing.Point(13, 149)
        Me.chkBericht.Name = "chkBericht"
        Me.chkBericht.Size = New System.Drawing.Size(107, 17)
        Me.chkBericht.TabIndex = 7
        Me.chkBericht.Text = "Berichte erstellen"
        Me.ttGruppe.SetToolTip(Me.chkBericht, resources.GetString("chkBericht.ToolTip"))
        Me.chkBericht.UseVisualStyleBackColor = True
        '
        'chkSystem
        '
        Me.chkSystem.AutoSize = True
        Me.chkSystem.Location = New System.Drawing.Point(13, 119)
        Me.chkSystem.Name = "chkSystem"
        Me.chkSystem.Size = New System.Drawing.Size(60, 17)
        Me.chkSystem.TabIndex = 6
        Me.chkSystem.Text = "System"
        Me.ttGruppe.SetToolTip(Me.chkSystem, resources.GetString("chkSystem.ToolTip"))
        Me.chkSystem.UseVisualStyleBackColor = True
        '
        'chkUebersicht
        '
        Me.chkUebersicht.AutoSize = True
        Me.chkUebersicht.Location = New System.Drawing.Point(13, 89)
        Me.chkUebersicht.Name = "chkUebersicht"
        Me.chkUebersicht.Size = New System.Drawing.Size(71, 17)
        Me.chkUebersicht.TabIndex = 5
        Me.chkUebersicht.Text = "Übersicht"
        Me.ttGruppe.SetToolTip(Me.chkUebersicht, resources.GetString("chkUebersicht.ToolTip"))
        Me.chkUebersicht.UseVisualStyleBackColor = True
        '
        'chkDelete
        '
        Me.chkDelete.AutoSize = True
        Me.chkDelete.Location = New System.Drawing.Point(11, 119)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(67, 17)
        Me.chkDelete.TabIndex = 4
        Me.chkDelete.Text = "Löschen"
        Me.ttGruppe.SetToolTip(Me.chkDelete, resources.GetString("chkDelete.ToolTip"))
        Me.chkDelete.UseVisualStyleBackColor = True
        '
        'chkExecute
        '
        Me.chkExecute.AutoSize = True
        Me.chkExecute.Location = New System.Drawing.Point(11, 149)
        Me.chkExecute.Name = "chkExecute"
        Me.chkExecute.Size = New System.Drawing.Size(74, 17)
        Me.chkExecute.TabIndex = 9
        Me.chkExecute.Text = "Ausführen"
        Me.ttGruppe.SetToolTip(Me.chkExecute, "Das Recht  A u s f ü h r e n  wird ausschließlich zum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ausführen von Aktion" & _
        "en eingesetzt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dazu gehören Aktionen wie:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Betriebssystem-Aufruf" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Erste" & _
        "llen von Berichten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Drucken von Berichten")
        Me.chkExecute.UseVisualStyleBackColor = True
        '
        '_11txbZRKennung
        '
        Me._11txbZRKennung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._11txbZRKennung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._11txbZRKennung.Location = New System.Drawing.Point(3, 21)
        Me._11txbZRKennung.MaxLength = 15
        Me._11txbZRKennung.Name = "_11txbZRKennung"
        Me._11txbZRKennung.ReadOnly = True
        Me._11txbZRKennung.Size = New System.Drawing.Size(250, 21)
        Me._11txbZRKennung.TabIndex = 30
        Me.ttGruppe.SetToolTip(Me._11txbZRKennung, resources.GetString("_11txbZRKennung.ToolTip"))
        '
        '_11txbZRName
        '
        Me._11txbZRName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._11txbZRName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._11txbZRName.Location = New System.Drawing.Point(3, 21)
        Me._11txbZRName.MaxLength = 32000
        Me._11txbZRName.Multiline = True
        Me._11txbZRName.Name = "_11txbZRName"
        Me._11txbZRName.ReadOnly = True
        Me._11txbZRName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._11txbZRName.Size = New System.Drawing.Size(250, 75)
        Me._11txbZRName.TabIndex = 32
        Me.ttGruppe.SetToolTip(Me._11txbZRName, "ZR Gruppe ist die 1. Stufe der Beschreibung der einzelnen Zugriffs-Rechten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bzw. -Berechtigungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die In" & _
                "formation wird vom System vorgegeben und kann nicht" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "verändert werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        '_11txbZRNameUG1
        '
        Me._11txbZRNameUG1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._11txbZRNameUG1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._11txbZRNameUG1.Location = New System.Drawing.Point(3, 22)
        Me._11txbZRNameUG1.MaxLength = 32000
        Me._11txbZRNameUG1.Multiline = True
        Me._11txbZRNameUG1.Name = "_11txbZRNameUG1"
        Me._11txbZRNameUG1.ReadOnly = True
        Me._11txbZRNameUG1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._11txbZRNameUG1.Size = New System.Drawing.Size(250, 82)
        Me._11txbZRNameUG1.TabIndex = 34
        Me.ttGruppe.SetToolTip(Me._11txbZRNameUG1, "ZR Untergruppe 1 ist die 1. Untergruppe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die Information verfeinert die " & _
                "ZR Gruppe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die Information wird vom System vorgegeben und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kann nic" & _
                "ht verändert werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        '_11txbZRNameUG2
        '
        Me._11txbZRNameUG2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._11txbZRNameUG2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._11txbZRNameUG2.Location = New System.Drawing.Point(3, 21)
        Me._11txbZRNameUG2.MaxLength = 32000
        Me._11txbZRNameUG2.Multiline = True
        Me._11txbZRNameUG2.Name = "_11txbZRNameUG2"
        Me._11txbZRNameUG2.ReadOnly = True
        Me._11txbZRNameUG2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._11txbZRNameUG2.Size = New System.Drawing.Size(250, 89)
        Me._11txbZRNameUG2.TabIndex = 36
        Me.ttGruppe.SetToolTip(Me._11txbZRNameUG2, resources.GetString("_11txbZRNameUG2.ToolTip"))
        '
        'chkSperre
        '
        Me.chkSperre.AutoSize = True
        Me.chkSperre.Location = New System.Drawing.Point(16, 21)
        Me.chkSperre.Name = "chkSperre"
        Me.chkSperre.Size = New System.Drawing.Size(61, 17)
        Me.chkSperre.TabIndex = 0
        Me.chkSperre.Text = "Inaktiv "
        Me.ttGruppe.SetToolTip(Me.chkSperre, resources.GetString("chkSperre.ToolTip"))
        Me.chkSperre.UseVisualStyleBackColor = True
        '
        '_11txbZRNameBeschreibung
        '
        Me._11txbZRNameBeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._11txbZRNameBeschreibung.Location = New System.Drawing.Point(5, 18)
        Me._11txbZRNameBeschreibung.Multiline = True
        Me._11txbZRNameBeschreibung.Name = "_11txbZRNameBeschreibung"
        Me._11txbZRNameBeschreibung.ReadOnly = True
        Me._11txbZRNameBeschreibung.Size = New System.Drawing.Size(626, 385)
        Me._11txbZRNameBeschreibung.TabIndex = 0
        Me.ttGruppe.SetToolTip(Me._11txbZRNameBeschreibung, resources.GetString("_11txbZRNameBeschreibung.ToolTip"))
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(5, 18)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.Size = New System.Drawing.Size(620, 379)
        Me._10txbBemerkung.TabIndex = 0
        Me.ttGruppe.SetToolTip(Me._10txbBemerkung, "Unter den Bemerkungen können Sie Ihre besonderen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Informationen hinterlegen." & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diese Bemerkungen sind in der Regel benutzerorientiert.")
        '
        'dgvDatenAnzeige
        '
        Me.dgvDatenAnzeige.AllowUserToAddRows = False
        Me.dgvDatenAnzeige.AllowUserToDeleteRows = False
        Me.dgvDatenAnzeige.AllowUserToOrderColumns = True
        Me.dgvDatenAnzeige.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatenAnzeige.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDatenAnzeige.Location = New System.Drawing.Point(3, 3)
        Me.dgvDatenAnzeige.MultiSelect = False
        Me.dgvDatenAnzeige.Name = "dgvDatenAnzeige"
        Me.dgvDatenAnzeige.ReadOnly = True
        Me.dgvDatenAnzeige.RowHeadersVisible = False
        Me.dgvDatenAnzeige.Size = New System.Drawing.Size(638, 271)
        Me.dgvDatenAnzeige.TabIndex = 0
        '
        'scDGV_Daten
        '
        Me.scDGV_Daten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDGV_Daten.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.scDGV_Daten.Location = New System.Drawing.Point(0, 40)
        Me.scDGV_Daten.Name = "scDGV_Daten"
        Me.scDGV_Daten.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scDGV_Daten.Panel1
        '
        Me.scDGV_Daten.Panel1.Controls.Add(Me.dgvDatenAnzeige)
        Me.scDGV_Daten.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scDGV_Daten.Panel2
        '
        Me.scDGV_Daten.Panel2.Controls.Add(Me.tcDaten)
        Me.scDGV_Daten.Size = New System.Drawing.Size(644, 715)
        Me.scDGV_Daten.SplitterDistance = 277
        Me.scDGV_Daten.TabIndex = 2
        '
        'tcDaten
        '
        Me.tcDaten.Controls.Add(Me.tpZugriffsrechte)
        Me.tcDaten.Controls.Add(Me.tpErklaerung)
        Me.tcDaten.Controls.Add(Me.tpBemerkungen)
        Me.tcDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDaten.Location = New System.Drawing.Point(0, 0)
        Me.tcDaten.Name = "tcDaten"
        Me.tcDaten.SelectedIndex = 0
        Me.tcDaten.Size = New System.Drawing.Size(644, 434)
        Me.tcDaten.TabIndex = 0
        '
        'tpZugriffsrechte
        '
        Me.tpZugriffsrechte.Controls.Add(Me.scDaten_Steuerung)
        Me.tpZugriffsrechte.Location = New System.Drawing.Point(4, 22)
        Me.tpZugriffsrechte.Name = "tpZugriffsrechte"
        Me.tpZugriffsrechte.Padding = New System.Windows.Forms.Padding(3)
        Me.tpZugriffsrechte.Size = New System.Drawing.Size(636, 408)
        Me.tpZugriffsrechte.TabIndex = 0
        Me.tpZugriffsrechte.Text = "Zugriffsrechte"
        Me.tpZugriffsrechte.UseVisualStyleBackColor = True
        '
        'scDaten_Steuerung
        '
        Me.scDaten_Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDaten_Steuerung.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.scDaten_Steuerung.Location = New System.Drawing.Point(3, 3)
        Me.scDaten_Steuerung.Name = "scDaten_Steuerung"
        '
        'scDaten_Steuerung.Panel1
        '
        Me.scDaten_Steuerung.Panel1.Controls.Add(Me.gbDaten)
        Me.scDaten_Steuerung.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scDaten_Steuerung.Panel2
        '
        Me.scDaten_Steuerung.Panel2.Controls.Add(Me.scZR_Strg)
        Me.scDaten_Steuerung.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scDaten_Steuerung.Size = New System.Drawing.Size(630, 402)
        Me.scDaten_Steuerung.SplitterDistance = 272
        Me.scDaten_Steuerung.TabIndex = 1
        Me.scDaten_Steuerung.TabStop = False
        '
        'gbDaten
        '
        Me.gbDaten.Controls.Add(Me.scName_UG1)
        Me.gbDaten.Controls.Add(Me.Panel1)
        Me.gbDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDaten.Location = New System.Drawing.Point(3, 3)
        Me.gbDaten.Name = "gbDaten"
        Me.gbDaten.Padding = New System.Windows.Forms.Padding(5)
        Me.gbDaten.Size = New System.Drawing.Size(266, 396)
        Me.gbDaten.TabIndex = 0
        Me.gbDaten.TabStop = False
        Me.gbDaten.Text = "Bereichs-Kennungen und -Beschreibungen"
        '
        'scName_UG1
        '
        Me.scName_UG1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scName_UG1.Location = New System.Drawing.Point(5, 63)
        Me.scName_UG1.Name = "scName_UG1"
        Me.scName_UG1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scName_UG1.Panel1
        '
        Me.scName_UG1.Panel1.Controls.Add(Me.lblBeschreibung)
        Me.scName_UG1.Panel1.Controls.Add(Me._11txbZRName)
        '
        'scName_UG1.Panel2
        '
        Me.scName_UG1.Panel2.Controls.Add(Me.scUG1_UG2)
        Me.scName_UG1.Size = New System.Drawing.Size(256, 328)
        Me.scName_UG1.SplitterDistance = 99
        Me.scName_UG1.TabIndex = 1
        Me.scName_UG1.TabStop = False
        '
        'lblBeschreibung
        '
        Me.lblBeschreibung.AutoSize = True
        Me.lblBeschreibung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeschreibung.Location = New System.Drawing.Point(4, 6)
        Me.lblBeschreibung.Name = "lblBeschreibung"
        Me.lblBeschreibung.Size = New System.Drawing.Size(110, 14)
        Me.lblBeschreibung.TabIndex = 33
        Me.lblBeschreibung.Text = "ZR Bereich Stufe 1"
        '
        'scUG1_UG2
        '
        Me.scUG1_UG2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scUG1_UG2.Location = New System.Drawing.Point(0, 0)
        Me.scUG1_UG2.Name = "scUG1_UG2"
        Me.scUG1_UG2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scUG1_UG2.Panel1
        '
        Me.scUG1_UG2.Panel1.Controls.Add(Me.lblUG1)
        Me.scUG1_UG2.Panel1.Controls.Add(Me._11txbZRNameUG1)
        '
        'scUG1_UG2.Panel2
        '
        Me.scUG1_UG2.Panel2.Controls.Add(Me.lblUG2)
        Me.scUG1_UG2.Panel2.Controls.Add(Me._11txbZRNameUG2)
        Me.scUG1_UG2.Size = New System.Drawing.Size(256, 225)
        Me.scUG1_UG2.SplitterDistance = 107
        Me.scUG1_UG2.TabIndex = 0
        Me.scUG1_UG2.TabStop = False
        '
        'lblUG1
        '
        Me.lblUG1.AutoSize = True
        Me.lblUG1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUG1.Location = New System.Drawing.Point(4, 7)
        Me.lblUG1.Name = "lblUG1"
        Me.lblUG1.Size = New System.Drawing.Size(110, 14)
        Me.lblUG1.TabIndex = 35
        Me.lblUG1.Text = "ZR Bereich Stufe 2"
        '
        'lblUG2
        '
        Me.lblUG2.AutoSize = True
        Me.lblUG2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUG2.Location = New System.Drawing.Point(4, 6)
        Me.lblUG2.Name = "lblUG2"
        Me.lblUG2.Size = New System.Drawing.Size(110, 14)
        Me.lblUG2.TabIndex = 37
        Me.lblUG2.Text = "ZR Bereich Stufe 3"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblZRKennung)
        Me.Panel1.Controls.Add(Me._11txbZRKennung)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(256, 45)
        Me.Panel1.TabIndex = 0
        '
        'lblZRKennung
        '
        Me.lblZRKennung.AutoSize = True
        Me.lblZRKennung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZRKennung.Location = New System.Drawing.Point(4, 4)
        Me.lblZRKennung.Name = "lblZRKennung"
        Me.lblZRKennung.Size = New System.Drawing.Size(118, 14)
        Me.lblZRKennung.TabIndex = 31
        Me.lblZRKennung.Text = "ZR Bereichskennung"
        '
        'scZR_Strg
        '
        Me.scZR_Strg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scZR_Strg.Location = New System.Drawing.Point(3, 3)
        Me.scZR_Strg.Name = "scZR_Strg"
        Me.scZR_Strg.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scZR_Strg.Panel1
        '
        Me.scZR_Strg.Panel1.Controls.Add(Me.gbZugriffsrechte)
        '
        'scZR_Strg.Panel2
        '
        Me.scZR_Strg.Panel2.Controls.Add(Me.gbSteuerung)
        Me.scZR_Strg.Size = New System.Drawing.Size(348, 396)
        Me.scZR_Strg.SplitterDistance = 223
        Me.scZR_Strg.TabIndex = 0
        Me.scZR_Strg.TabStop = False
        '
        'gbZugriffsrechte
        '
        Me.gbZugriffsrechte.Controls.Add(Me.scZR_ZRGruppe)
        Me.gbZugriffsrechte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbZugriffsrechte.Location = New System.Drawing.Point(0, 0)
        Me.gbZugriffsrechte.Name = "gbZugriffsrechte"
        Me.gbZugriffsrechte.Padding = New System.Windows.Forms.Padding(5)
        Me.gbZugriffsrechte.Size = New System.Drawing.Size(348, 223)
        Me.gbZugriffsrechte.TabIndex = 0
        Me.gbZugriffsrechte.TabStop = False
        Me.gbZugriffsrechte.Text = "Zugriffsrechte"
        '
        'scZR_ZRGruppe
        '
        Me.scZR_ZRGruppe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scZR_ZRGruppe.Location = New System.Drawing.Point(5, 18)
        Me.scZR_ZRGruppe.Name = "scZR_ZRGruppe"
        '
        'scZR_ZRGruppe.Panel1
        '
        Me.scZR_ZRGruppe.Panel1.Controls.Add(Me.panStammrechte)
        '
        'scZR_ZRGruppe.Panel2
        '
        Me.scZR_ZRGruppe.Panel2.Controls.Add(Me.panVerbundrechte)
        Me.scZR_ZRGruppe.Size = New System.Drawing.Size(338, 200)
        Me.scZR_ZRGruppe.SplitterDistance = 160
        Me.scZR_ZRGruppe.TabIndex = 0
        Me.scZR_ZRGruppe.TabStop = False
        '
        'panStammrechte
        '
        Me.panStammrechte.AutoScroll = True
        Me.panStammrechte.Controls.Add(Me._01lblStammrechte)
        Me.panStammrechte.Controls.Add(Me.chkDelete)
        Me.panStammrechte.Controls.Add(Me.chkRead)
        Me.panStammrechte.Controls.Add(Me.chkExecute)
        Me.panStammrechte.Controls.Add(Me.chkWrite)
        Me.panStammrechte.Controls.Add(Me.chkNew)
        Me.panStammrechte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panStammrechte.Location = New System.Drawing.Point(0, 0)
        Me.panStammrechte.Name = "panStammrechte"
        Me.panStammrechte.Size = New System.Drawing.Size(160, 200)
        Me.panStammrechte.TabIndex = 0
        '
        '_01lblStammrechte
        '
        Me._01lblStammrechte.AutoSize = True
        Me._01lblStammrechte.Location = New System.Drawing.Point(10, 5)
        Me._01lblStammrechte.Name = "_01lblStammrechte"
        Me._01lblStammrechte.Size = New System.Drawing.Size(77, 13)
        Me._01lblStammrechte.TabIndex = 10
        Me._01lblStammrechte.Text = "Stamm-Rechte"
        '
        'panVerbundrechte
        '
        Me.panVerbundrechte.AutoScroll = True
        Me.panVerbundrechte.Controls.Add(Me.chkDV)
        Me.panVerbundrechte.Controls.Add(Me.chkUebersicht)
        Me.panVerbundrechte.Controls.Add(Me.chkSystem)
        Me.panVerbundrechte.Controls.Add(Me._01lblVerbundrechteammelrechte)
        Me.panVerbundrechte.Controls.Add(Me.chkBericht)
        Me.panVerbundrechte.Controls.Add(Me.chkKopieren)
        Me.panVerbundrechte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panVerbundrechte.Location = New System.Drawing.Point(0, 0)
        Me.panVerbundrechte.Name = "panVerbundrechte"
        Me.panVerbundrechte.Size = New System.Drawing.Size(174, 200)
        Me.panVerbundrechte.TabIndex = 0
        '
        '_01lblVerbundrechteammelrechte
        '
        Me._01lblVerbundrechteammelrechte.AutoSize = True
        Me._01lblVerbundrechteammelrechte.Location = New System.Drawing.Point(12, 5)
        Me._01lblVerbundrechteammelrechte.Name = "_01lblVerbundrechteammelrechte"
        Me._01lblVerbundrechteammelrechte.Size = New System.Drawing.Size(85, 13)
        Me._01lblVerbundrechteammelrechte.TabIndex = 11
        Me._01lblVerbundrechteammelrechte.Text = "Verbund-Rechte"
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.scGueltigVon_GueltigBis)
        Me.gbSteuerung.Controls.Add(Me.chkSperre)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(0, 0)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbSteuerung.Size = New System.Drawing.Size(348, 169)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'scGueltigVon_GueltigBis
        '
        Me.scGueltigVon_GueltigBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scGueltigVon_GueltigBis.Location = New System.Drawing.Point(5, 47)
        Me.scGueltigVon_GueltigBis.Name = "scGueltigVon_GueltigBis"
        '
        'scGueltigVon_GueltigBis.Panel1
        '
        Me.scGueltigVon_GueltigBis.Panel1.Controls.Add(Me.dtpGueltigVon)
        Me.scGueltigVon_GueltigBis.Panel1.Controls.Add(Me.dtxbGueltigVon)
        Me.scGueltigVon_GueltigBis.Panel1.Controls.Add(Me.lblGueltigVon)
        '
        'scGueltigVon_GueltigBis.Panel2
        '
        Me.scGueltigVon_GueltigBis.Panel2.Controls.Add(Me.dtpGueltigBis)
        Me.scGueltigVon_GueltigBis.Panel2.Controls.Add(Me.dtxbGueltigBis)
        Me.scGueltigVon_GueltigBis.Panel2.Controls.Add(Me.lblGueltigBis)
        Me.scGueltigVon_GueltigBis.Size = New System.Drawing.Size(341, 44)
        Me.scGueltigVon_GueltigBis.SplitterDistance = 164
        Me.scGueltigVon_GueltigBis.TabIndex = 6
        Me.scGueltigVon_GueltigBis.TabStop = False
        '
        'dtpGueltigVon
        '
        Me.dtpGueltigVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpGueltigVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGueltigVon.Location = New System.Drawing.Point(143, 20)
        Me.dtpGueltigVon.Name = "dtpGueltigVon"
        Me.dtpGueltigVon.Size = New System.Drawing.Size(17, 20)
        Me.dtpGueltigVon.TabIndex = 3
        Me.dtpGueltigVon.TabStop = False
        '
        'lblGueltigVon
        '
        Me.lblGueltigVon.AutoSize = True
        Me.lblGueltigVon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGueltigVon.Location = New System.Drawing.Point(2, 2)
        Me.lblGueltigVon.Name = "lblGueltigVon"
        Me.lblGueltigVon.Size = New System.Drawing.Size(55, 13)
        Me.lblGueltigVon.TabIndex = 0
        Me.lblGueltigVon.Text = "Gültig v&on"
        '
        'dtpGueltigBis
        '
        Me.dtpGueltigBis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpGueltigBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGueltigBis.Location = New System.Drawing.Point(148, 20)
        Me.dtpGueltigBis.Name = "dtpGueltigBis"
        Me.dtpGueltigBis.Size = New System.Drawing.Size(17, 20)
        Me.dtpGueltigBis.TabIndex = 4
        Me.dtpGueltigBis.TabStop = False
        '
        'lblGueltigBis
        '
        Me.lblGueltigBis.AutoSize = True
        Me.lblGueltigBis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGueltigBis.Location = New System.Drawing.Point(4, 2)
        Me.lblGueltigBis.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblGueltigBis.Name = "lblGueltigBis"
        Me.lblGueltigBis.Size = New System.Drawing.Size(50, 13)
        Me.lblGueltigBis.TabIndex = 2
        Me.lblGueltigBis.Text = "Gültig b&is"
        '
        'tpErklaerung
        '
        Me.tpErklaerung.Controls.Add(Me.gbErklaerung)
        Me.tpErklaerung.Location = New System.Drawing.Point(4, 22)
        Me.tpErklaerung.Name = "tpErklaerung"
        Me.tpErklaerung.Size = New System.Drawing.Size(636, 408)
        Me.tpErklaerung.TabIndex = 2
        Me.tpErklaerung.Text = "Erklärung"
        Me.tpErklaerung.UseVisualStyleBackColor = True
        '
        'gbErklaerung
        '
        Me.gbErklaerung.Controls.Add(Me._11txbZRNameBeschreibung)
        Me.gbErklaerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbErklaerung.Location = New System.Drawing.Point(0, 0)
        Me.gbErklaerung.Name = "gbErklaerung"
        Me.gbErklaerung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbErklaerung.Size = New System.Drawing.Size(636, 408)
        Me.gbErklaerung.TabIndex = 0
        Me.gbErklaerung.TabStop = False
        Me.gbErklaerung.Text = "Erklärung"
        '
        'tpBemerkungen
        '
        Me.tpBemerkungen.Controls.Add(Me.gbBemerkungen)
        Me.tpBemerkungen.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkungen.Name = "tpBemerkungen"
        Me.tpBemerkungen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkungen.Size = New System.Drawing.Size(636, 408)
        Me.tpBemerkungen.TabIndex = 1
        Me.tpBemerkungen.Text = "Bemerkungen"
        Me.tpBemerkungen.UseVisualStyleBackColor = True
        '
        'gbBemerkungen
        '
        Me.gbBemerkungen.Controls.Add(Me._10txbBemerkung)
        Me.gbBemerkungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkungen.Location = New System.Drawing.Point(3, 3)
        Me.gbBemerkungen.Name = "gbBemerkungen"
        Me.gbBemerkungen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbBemerkungen.Size = New System.Drawing.Size(630, 402)
        Me.gbBemerkungen.TabIndex = 0
        Me.gbBemerkungen.TabStop = False
        Me.gbBemerkungen.Text = "Bemerkungen"
        '
        'dtxbGueltigVon
        '
        Me.dtxbGueltigVon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbGueltigVon.DBValue = resources.GetObject("dtxbGueltigVon.DBValue")
        Me.dtxbGueltigVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbGueltigVon.Location = New System.Drawing.Point(5, 20)
        Me.dtxbGueltigVon.MaxLength = 10
        Me.dtxbGueltigVon.Name = "dtxbGueltigVon"
        Me.dtxbGueltigVon.NullText = "..."
        Me.dtxbGueltigVon.Size = New System.Drawing.Size(138, 20)
        Me.dtxbGueltigVon.TabIndex = 1
        Me.dtxbGueltigVon.Text = "..."
        Me.ttGruppe.SetToolTip(Me.dtxbGueltigVon, resources.GetString("dtxbGueltigVon.ToolTip"))
        Me.dtxbGueltigVon.Value = New Date(0L)
        '
        'dtxbGueltigBis
        '
        Me.dtxbGueltigBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbGueltigBis.DBValue = resources.GetObject("dtxbGueltigBis.DBValue")
        Me.dtxbGueltigBis.ErrorText = "Das eingegebene Datum ist ungültig !!!"
        Me.dtxbGueltigBis.Location = New System.Drawing.Point(5, 20)
        Me.dtxbGueltigBis.MaxLength = 10
        Me.dtxbGueltigBis.Name = "dtxbGueltigBis"
        Me.dtxbGueltigBis.NullText = "..."
        Me.dtxbGueltigBis.Size = New System.Drawing.Size(143, 20)
        Me.dtxbGueltigBis.TabIndex = 3
        Me.dtxbGueltigBis.Text = "..."
        Me.ttGruppe.SetToolTip(Me.dtxbGueltigBis, resources.GetString("dtxbGueltigBis.ToolTip"))
        Me.dtxbGueltigBis.Value = New Date(0L)
        '
        'frmAnwenderZugriffsrechte
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(644, 787)
        Me.Controls.Add(Me.scDGV_Daten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmAnwenderZugriffsrechte"
        Me.Text = "frmAnwenderZugriffsrechte"
        Me.panFuss.ResumeLayout(False)
        CType(Me.dgvDatenAnzeige, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDGV_Daten.Panel1.ResumeLayout(False)
        Me.scDGV_Daten.Panel2.ResumeLayout(False)
        CType(Me.scDGV_Daten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDGV_Daten.ResumeLayout(False)
        Me.tcDaten.ResumeLayout(False)
        Me.tpZugriffsrechte.ResumeLayout(False)
        Me.scDaten_Steuerung.Panel1.ResumeLayout(False)
        Me.scDaten_Steuerung.Panel2.ResumeLayout(False)
        CType(Me.scDaten_Steuerung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDaten_Steuerung.ResumeLayout(False)
        Me.gbDaten.ResumeLayout(False)
        Me.scName_UG1.Panel1.ResumeLayout(False)
        Me.scName_UG1.Panel1.PerformLayout()
        Me.scName_UG1.Panel2.ResumeLayout(False)
        CType(Me.scName_UG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scName_UG1.ResumeLayout(False)
        Me.scUG1_UG2.Panel1.ResumeLayout(False)
        Me.scUG1_UG2.Panel1.PerformLayout()
        Me.scUG1_UG2.Panel2.ResumeLayout(False)
        Me.scUG1_UG2.Panel2.PerformLayout()
        CType(Me.scUG1_UG2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scUG1_UG2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.scZR_Strg.Panel1.ResumeLayout(False)
        Me.scZR_Strg.Panel2.ResumeLayout(False)
        CType(Me.scZR_Strg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scZR_Strg.ResumeLayout(False)
        Me.gbZugriffsrechte.ResumeLayout(False)
        Me.scZR_ZRGruppe.Panel1.ResumeLayout(False)
        Me.scZR_ZRGruppe.Panel2.ResumeLayout(False)
        CType(Me.scZR_ZRGruppe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scZR_ZRGruppe.ResumeLayout(False)
        Me.panStammrechte.ResumeLayout(False)
        Me.panStammrechte.PerformLayout()
        Me.panVerbundrechte.ResumeLayout(False)
        Me.panVerbundrechte.PerformLayout()
        Me.gbSteuerung.ResumeLayout(False)
        Me.gbSteuerung.PerformLayout()
        Me.scGueltigVon_GueltigBis.Panel1.ResumeLayout(False)
        Me.scGueltigVon_GueltigBis.Panel1.PerformLayout()
        Me.scGueltigVon_GueltigBis.Panel2.ResumeLayout(False)
        Me.scGueltigVon_GueltigBis.Panel2.PerformLayout()
        CType(Me.scGueltigVon_GueltigBis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scGueltigVon_GueltigBis.ResumeLayout(False)
        Me.tpErklaerung.ResumeLayout(False)
        Me.gbErklaerung.ResumeLayout(False)
        Me.gbErklaerung.PerformLayout()
        Me.tpBemerkungen.ResumeLayout(False)
        Me.gbBemerkungen.ResumeLayout(False)
        Me.gbBemerkungen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttGruppe As System.Windows.Forms.ToolTip
    Friend WithEvents dgvDatenAnzeige As System.Windows.Forms.DataGridView
    Friend WithEvents scDGV_Daten As System.Windows.Forms.SplitContainer
    Friend WithEvents tcDaten As System.Windows.Forms.TabControl
    Friend WithEvents tpZugriffsrechte As System.Windows.Forms.TabPage
    Friend WithEvents scDaten_Steuerung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbDaten As System.Windows.Forms.GroupBox
    Friend WithEvents tpBemerkungen As System.Windows.Forms.TabPage
    Friend WithEvents scZR_Strg As System.Windows.Forms.SplitContainer
    Friend WithEvents gbZugriffsrechte As System.Windows.Forms.GroupBox
    Friend WithEvents gbSteuerung As System.Windows.Forms.GroupBox
    Friend WithEvents chkDV As System.Windows.Forms.CheckBox
    Friend WithEvents chkBericht As System.Windows.Forms.CheckBox
    Friend WithEvents chkSystem As System.Windows.Forms.CheckBox
    Friend WithEvents chkUebersicht As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkKopieren As System.Windows.Forms.CheckBox
    Friend WithEvents chkNew As System.Windows.Forms.CheckBox
    Friend WithEvents chkWrite As System.Windows.Forms.CheckBox
    Friend WithEvents chkRead As System.Windows.Forms.CheckBox
    Friend WithEvents chkExecute As System.Windows.Forms.CheckBox
    Friend WithEvents gbBemerkungen As System.Windows.Forms.GroupBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents scName_UG1 As System.Windows.Forms.SplitContainer
    Friend WithEvents scUG1_UG2 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblZRKennung As System.Windows.Forms.Label
    Friend WithEvents _11txbZRKennung As System.Windows.Forms.TextBox
    Friend WithEvents lblBeschreibung As System.Windows.Forms.Label
    Friend WithEvents _11txbZRName As System.Windows.Forms.TextBox
    Friend WithEvents lblUG1 As System.Windows.Forms.Label
    Friend WithEvents _11txbZRNameUG1 As System.Windows.Forms.TextBox
    Friend WithEvents lblUG2 As System.Windows.Forms.Label
    Friend WithEvents _11txbZRNameUG2 As System.Windows.Forms.TextBox
    Friend WithEvents tpErklaerung As System.Windows.Forms.TabPage
    Friend WithEvents gbErklaerung As System.Windows.Forms.GroupBox
    Friend WithEvents _11txbZRNameBeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents scZR_ZRGruppe As System.Windows.Forms.SplitContainer
    Friend WithEvents _01lblStammrechte As System.Windows.Forms.Label
    Friend WithEvents _01lblVerbundrechteammelrechte As System.Windows.Forms.Label
    Friend WithEvents chkSperre As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents scGueltigVon_GueltigBis As System.Windows.Forms.SplitContainer
    Friend WithEvents dtpGueltigVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbGueltigVon As ElroNix.DateTextbox
    Friend WithEvents lblGueltigVon As System.Windows.Forms.Label
    Friend WithEvents dtpGueltigBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbGueltigBis As ElroNix.DateTextbox
    Friend WithEvents lblGueltigBis As System.Windows.Forms.Label
    Friend WithEvents panVerbundrechte As System.Windows.Forms.Panel
    Friend WithEvents panStammrechte As System.Windows.Forms.Panel

End Class
