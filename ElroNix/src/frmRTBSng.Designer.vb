<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTBSng
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRTBSng))
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnUebertragen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.rtbGD = New System.Windows.Forms.RichTextBox()
        Me.msFormatieren = New System.Windows.Forms.MenuStrip()
        Me.msSteuern_miDaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.msDatei_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.msDatei_miOeffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.msDatei_tsSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.msDatei_miSichern = New System.Windows.Forms.ToolStripMenuItem()
        Me.msDatei_miSichernAls = New System.Windows.Forms.ToolStripMenuItem()
        Me.msDatei_tsSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.msDatei_miAnsicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.msDatei_miDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.msSteuern_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_miUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_miRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBearbeiten_miAllesAuswaehlen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_miAusschneiden = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_miEinfuegen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_Sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBearbeiten_miFinden = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_miSuchenErsetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBearbeiten_Sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBearbeiten_miBildEinfuegen = New System.Windows.Forms.ToolStripMenuItem()
        Me.msSteuern_miFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFont_miSchrift = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFont_miFarbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFont_miHintergrundfarbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFont_Tiefstellen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFont_Hochstellen = New System.Windows.Forms.ToolStripMenuItem()
        Me.msSteuern_miAbsatz = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttsAbsatz_miAusrichtung = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAusrichtung_msLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAusrichtung_msMittig = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAusrichtung_msRechts = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAbsatz_miEinzug = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAbsatz_miTabs = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAbsatz_miAbstand = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsAbsatz_miZeilenabstand = New System.Windows.Forms.ToolStripMenuItem()
        Me.msSteuern_miListe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsListe_miSetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsListe_miEntfernen = New System.Windows.Forms.ToolStripMenuItem()
        Me.msSteuern_miOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.RandSetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RandZurücknehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsDialog = New System.Windows.Forms.ToolStrip()
        Me.tsbNeu = New System.Windows.Forms.ToolStripButton()
        Me.tsbOeffnenDokument = New System.Windows.Forms.ToolStripButton()
        Me.tsbSichern = New System.Windows.Forms.ToolStripButton()
        Me.tsbSichernAls = New System.Windows.Forms.ToolStripButton()
        Me.tsbRedo = New System.Windows.Forms.ToolStripButton()
        Me.tsbUndo = New System.Windows.Forms.ToolStripButton()
        Me.tsbAllesAuswaehlen = New System.Windows.Forms.ToolStripButton()
        Me.tsbKopieren = New System.Windows.Forms.ToolStripButton()
        Me.tsbAusschneiden = New System.Windows.Forms.ToolStripButton()
        Me.tsbLoeschen = New System.Windows.Forms.ToolStripButton()
        Me.tsbEinfuegen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSuchen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSucherErsetzen = New System.Windows.Forms.ToolStripButton()
        Me.tssSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFont = New System.Windows.Forms.ToolStripButton()
        Me.tsbFontFarbe = New System.Windows.Forms.ToolStripButton()
        Me.tsbTiefstellen = New System.Windows.Forms.ToolStripButton()
        Me.tsbHochstellen = New System.Windows.Forms.ToolStripButton()
        Me.tsSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbTextAlignLeft = New System.Windows.Forms.ToolStripButton()
        Me.tsbTextAlignCenter = New System.Windows.Forms.ToolStripButton()
        Me.tsbTextAlignRight = New System.Windows.Forms.ToolStripButton()
        Me.tsbEinzug = New System.Windows.Forms.ToolStripButton()
        Me.tsbTabs = New System.Windows.Forms.ToolStripButton()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.panSteuerung.SuspendLayout()
        Me.msFormatieren.SuspendLayout()
        Me.tsDialog.SuspendLayout()
        Me.SuspendLayout()
        '
        'panSteuerung
        '
        Me.panSteuerung.AutoScroll = True
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnUebertragen)
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 430)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(543, 33)
        Me.panSteuerung.TabIndex = 3
        '
        'btnUebertragen
        '
        Me.btnUebertragen.Location = New System.Drawing.Point(5, 5)
        Me.btnUebertragen.Name = "btnUebertragen"
        Me.btnUebertragen.Size = New System.Drawing.Size(75, 25)
        Me.btnUebertragen.TabIndex = 3
        Me.btnUebertragen.Text = "Übertragen"
        Me.btnUebertragen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(380, 5)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(75, 25)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(462, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'rtbGD
        '
        Me.rtbGD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.rtbGD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbGD.Location = New System.Drawing.Point(0, 49)
        Me.rtbGD.Name = "rtbGD"
        Me.rtbGD.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbGD.ShowSelectionMargin = True
        Me.rtbGD.Size = New System.Drawing.Size(543, 381)
        Me.rtbGD.TabIndex = 0
        Me.rtbGD.Text = ""
        '
        'msFormatieren
        '
        Me.msFormatieren.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.msFormatieren.GripMargin = New System.Windows.Forms.Padding(0)
        Me.msFormatieren.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msSteuern_miDaten, Me.msSteuern_miBearbeiten, Me.msSteuern_miFont, Me.msSteuern_miAbsatz, Me.msSteuern_miListe, Me.msSteuern_miOption})
        Me.msFormatieren.Location = New System.Drawing.Point(0, 0)
        Me.msFormatieren.Name = "msFormatieren"
        Me.msFormatieren.Padding = New System.Windows.Forms.Padding(0)
        Me.msFormatieren.Size = New System.Drawing.Size(543, 24)
        Me.msFormatieren.TabIndex = 4
        Me.msFormatieren.Text = "msSteuern"
        '
        'msSteuern_miDaten
        '
        Me.msSteuern_miDaten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msDatei_miNeu, Me.msDatei_miOeffnen, Me.msDatei_tsSep1, Me.msDatei_miSichern, Me.msDatei_miSichernAls, Me.msDatei_tsSep2, Me.msDatei_miAnsicht, Me.msDatei_miDrucken})
        Me.msSteuern_miDaten.Name = "msSteuern_miDaten"
        Me.msSteuern_miDaten.Size = New System.Drawing.Size(46, 24)
        Me.msSteuern_miDaten.Text = "Datei"
        '
        'msDatei_miNeu
        '
        Me.msDatei_miNeu.Image = My.Resources.Resources.Page_24
        Me.msDatei_miNeu.Name = "msDatei_miNeu"
        Me.msDatei_miNeu.Size = New System.Drawing.Size(155, 22)
        Me.msDatei_miNeu.Text = "Neu"
        '
        'msDatei_miOeffnen
        '
        Me.msDatei_miOeffnen.Image = My.Resources.Resources.Open_document_24
        Me.msDatei_miOeffnen.Name = "msDatei_miOeffnen"
        Me.msDatei_miOeffnen.Size = New System.Drawing.Size(155, 22)
        Me.msDatei_miOeffnen.Text = "Öffnen"
        '
        'msDatei_tsSep1
        '
        Me.msDatei_tsSep1.Name = "msDatei_tsSep1"
        Me.msDatei_tsSep1.Size = New System.Drawing.Size(152, 6)
        '
        'msDatei_miSichern
        '
        Me.msDatei_miSichern.Image = My.Resources.Resources.Save_document_24
        Me.msDatei_miSichern.Name = "msDatei_miSichern"
        Me.msDatei_miSichern.Size = New System.Drawing.Size(155, 22)
        Me.msDatei_miSichern.Text = "Speichern"
        '
        'msDatei_miSichernAls
        '
        Me.msDatei_miSichernAls.Image = My.Resources.Resources.Save_as_24
        Me.msDatei_miSichernAls.Name = "msDatei_miSichernAls"
        Me.msDatei_miSichernAls.Size = New System.Drawing.Size(155, 22)
        Me.msDatei_miSichernAls.Text = "Speichern als ..."
        '
        'msDatei_tsSep2
        '
        Me.msDatei_tsSep2.Name = "msDatei_tsSep2"
        Me.msDatei_tsSep2.Size = New System.Drawing.Size(152, 6)
        Me.msDatei_tsSep2.Visible = False
        '
        'msDatei_miAnsicht
        '
        Me.msDatei_miAnsicht.Name = "msDatei_miAnsicht"
        Me.msDatei_miAnsicht.Size = New System.Drawing.Size(155, 22)
        Me.msDatei_miAnsicht.Text = "Ansicht"
        Me.msDatei_miAnsicht.Visible = False
        '
        'msDatei_miDrucken
        '
        Me.msDatei_miDrucken.Name = "msDatei_miDrucken"
        Me.msDatei_miDrucken.Size = New System.Drawing.Size(155, 22)
        Me.msDatei_miDrucken.Text = "Drucken"
        Me.msDatei_miDrucken.Visible = False
        '
        'msSteuern_miBearbeiten
        '
        Me.msSteuern_miBearbeiten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBearbeiten_miUndo, Me.tsBearbeiten_miRedo, Me.tsBearbeiten_Sep1, Me.tsBearbeiten_miAllesAuswaehlen, Me.tsBearbeiten_miKopieren, Me.tsBearbeiten_miAusschneiden, Me.tsBearbeiten_miLoeschen, Me.tsBearbeiten_miEinfuegen, Me.tsBearbeiten_Sep2, Me.tsBearbeiten_miFinden, Me.tsBearbeiten_miSuchenErsetzen, Me.tsBearbeiten_Sep3, Me.tsBearbeiten_miBildEinfuegen})
        Me.msSteuern_miBearbeiten.Name = "msSteuern_miBearbeiten"
        Me.msSteuern_miBearbeiten.Size = New System.Drawing.Size(75, 24)
        Me.msSteuern_miBearbeiten.Text = "Bearbeiten"
        '
        'tsBearbeiten_miUndo
        '
        Me.tsBearbeiten_miUndo.Image = My.Resources.Resources.Action_Undo_24
        Me.tsBearbeiten_miUndo.Name = "tsBearbeiten_miUndo"
        Me.tsBearbeiten_miUndo.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miUndo.Text = "Rückgängig"
        '
        'tsBearbeiten_miRedo
        '
        Me.tsBearbeiten_miRedo.Image = CType(resources.GetObject("tsBearbeiten_miRedo.Image"), System.Drawing.Image)
        Me.tsBearbeiten_miRedo.Name = "tsBearbeiten_miRedo"
        Me.tsBearbeiten_miRedo.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miRedo.Text = "Wiederholen"
        '
        'tsBearbeiten_Sep1
        '
        Me.tsBearbeiten_Sep1.Name = "tsBearbeiten_Sep1"
        Me.tsBearbeiten_Sep1.Size = New System.Drawing.Size(180, 6)
        '
        'tsBearbeiten_miAllesAuswaehlen
        '
        Me.tsBearbeiten_miAllesAuswaehlen.Image = My.Resources.Resources.Selection_all_24
        Me.tsBearbeiten_miAllesAuswaehlen.Name = "tsBearbeiten_miAllesAuswaehlen"
        Me.tsBearbeiten_miAllesAuswaehlen.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miAllesAuswaehlen.Text = "Alles auswählen"
        '
        'tsBearbeiten_miKopieren
        '
        Me.tsBearbeiten_miKopieren.Image = My.Resources.Resources.Copy
        Me.tsBearbeiten_miKopieren.Name = "tsBearbeiten_miKopieren"
        Me.tsBearbeiten_miKopieren.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miKopieren.Text = "Kopieren"
        '
        'tsBearbeiten_miAusschneiden
        '
        Me.tsBearbeiten_miAusschneiden.Image = My.Resources.Resources.Cut
        Me.tsBearbeiten_miAusschneiden.Name = "tsBearbeiten_miAusschneiden"
        Me.tsBearbeiten_miAusschneiden.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miAusschneiden.Text = "Ausschneiden"
        '
        'tsBearbeiten_miLoeschen
        '
        Me.tsBearbeiten_miLoeschen.Image = My.Resources.Resources.Erase_Delete
        Me.tsBearbeiten_miLoeschen.Name = "tsBearbeiten_miLoeschen"
        Me.tsBearbeiten_miLoeschen.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miLoeschen.Text = "Löschen"
        '
        'tsBearbeiten_miEinfuegen
        '
        Me.tsBearbeiten_miEinfuegen.Image = My.Resources.Resources.Add
        Me.tsBearbeiten_miEinfuegen.Name = "tsBearbeiten_miEinfuegen"
        Me.tsBearbeiten_miEinfuegen.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miEinfuegen.Text = "Einfügen"
        '
        'tsBearbeiten_Sep2
        '
        Me.tsBearbeiten_Sep2.Name = "tsBearbeiten_Sep2"
        Me.tsBearbeiten_Sep2.Size = New System.Drawing.Size(180, 6)
        '
        'tsBearbeiten_miFinden
        '
        Me.tsBearbeiten_miFinden.Image = My.Resources.Resources.Search_Doc_24
        Me.tsBearbeiten_miFinden.Name = "tsBearbeiten_miFinden"
        Me.tsBearbeiten_miFinden.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miFinden.Text = "Suchen"
        '
        'tsBearbeiten_miSuchenErsetzen
        '
        Me.tsBearbeiten_miSuchenErsetzen.Image = My.Resources.Resources.Replace_24
        Me.tsBearbeiten_miSuchenErsetzen.Name = "tsBearbeiten_miSuchenErsetzen"
        Me.tsBearbeiten_miSuchenErsetzen.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miSuchenErsetzen.Text = "Suchen und Ersetzen"
        '
        'tsBearbeiten_Sep3
        '
        Me.tsBearbeiten_Sep3.Name = "tsBearbeiten_Sep3"
        Me.tsBearbeiten_Sep3.Size = New System.Drawing.Size(180, 6)
        '
        'tsBearbeiten_miBildEinfuegen
        '
        Me.tsBearbeiten_miBildEinfuegen.Image = My.Resources.Resources.Picture_Add_24
        Me.tsBearbeiten_miBildEinfuegen.Name = "tsBearbeiten_miBildEinfuegen"
        Me.tsBearbeiten_miBildEinfuegen.Size = New System.Drawing.Size(183, 22)
        Me.tsBearbeiten_miBildEinfuegen.Text = "Bild einfügen"
        '
        'msSteuern_miFont
        '
        Me.msSteuern_miFont.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsFont_miSchrift, Me.tsFont_miFarbe, Me.tsFont_miHintergrundfarbe, Me.tsFont_Tiefstellen, Me.tsFont_Hochstellen})
        Me.msSteuern_miFont.Name = "msSteuern_miFont"
        Me.msSteuern_miFont.Size = New System.Drawing.Size(43, 24)
        Me.msSteuern_miFont.Text = "Font"
        '
        'tsFont_miSchrift
        '
        Me.tsFont_miSchrift.Image = My.Resources.Resources.Text_24
        Me.tsFont_miSchrift.Name = "tsFont_miSchrift"
        Me.tsFont_miSchrift.Size = New System.Drawing.Size(189, 22)
        Me.tsFont_miSchrift.Text = "Schriftart"
        '
        'tsFont_miFarbe
        '
        Me.tsFont_miFarbe.Image = My.Resources.Resources.Styles_24
        Me.tsFont_miFarbe.Name = "tsFont_miFarbe"
        Me.tsFont_miFarbe.Size = New System.Drawing.Size(189, 22)
        Me.tsFont_miFarbe.Text = "Farbe"
        '
        'tsFont_miHintergrundfarbe
        '
        Me.tsFont_miHintergrundfarbe.Name = "tsFont_miHintergrundfarbe"
        Me.tsFont_miHintergrundfarbe.Size = New System.Drawing.Size(189, 22)
        Me.tsFont_miHintergrundfarbe.Text = "Hintergrundfarbe"
        '
        'tsFont_Tiefstellen
        '
        Me.tsFont_Tiefstellen.Image = My.Resources.Resources.Font_subscript_small_24
        Me.tsFont_Tiefstellen.Name = "tsFont_Tiefstellen"
        Me.tsFont_Tiefstellen.Size = New System.Drawing.Size(189, 22)
        Me.tsFont_Tiefstellen.Text = "Tiefstellen (Ein/Aus)"
        '
        'tsFont_Hochstellen
        '
        Me.tsFont_Hochstellen.Image = My.Resources.Resources.Font_superscript_small_24
        Me.tsFont_Hochstellen.Name = "tsFont_Hochstellen"
        Me.tsFont_Hochstellen.Size = New System.Drawing.Size(189, 22)
        Me.tsFont_Hochstellen.Text = "Hochstellen (Ein/Aus)"
        '
        'msSteuern_miAbsatz
        '
        Me.msSteuern_miAbsatz.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ttsAbsatz_miAusrichtung, Me.tsAbsatz_miEinzug, Me.tsAbsatz_miTabs, Me.tsAbsatz_miAbstand, Me.tsAbsatz_miZeilenabstand})
        Me.msSteuern_miAbsatz.Name = "msSteuern_miAbsatz"
        Me.msSteuern_miAbsatz.Size = New System.Drawing.Size(54, 24)
        Me.msSteuern_miAbsatz.Text = "Absatz"
        '
        'ttsAbsatz_miAusrichtung
        '
        Me.ttsAbsatz_miAusrichtung.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAusrichtung_msLinks, Me.tsAusrichtung_msMittig, Me.tsAusrichtung_msRechts})
        Me.ttsAbsatz_miAusrichtung.Image = My.Resources.Resources.Orientation_portrait_24
        Me.ttsAbsatz_miAusrichtung.Name = "ttsAbsatz_miAusrichtung"
        Me.ttsAbsatz_miAusrichtung.Size = New System.Drawing.Size(148, 22)
        Me.ttsAbsatz_miAusrichtung.Text = "Ausrichtung"
        '
        'tsAusrichtung_msLinks
        '
        Me.tsAusrichtung_msLinks.Image = My.Resources.Resources.Text_align_left_24
        Me.tsAusrichtung_msLinks.Name = "tsAusrichtung_msLinks"
        Me.tsAusrichtung_msLinks.Size = New System.Drawing.Size(109, 22)
        Me.tsAusrichtung_msLinks.Text = "Links"
        '
        'tsAusrichtung_msMittig
        '
        Me.tsAusrichtung_msMittig.Image = My.Resources.Resources.Text_align_center_24
        Me.tsAusrichtung_msMittig.Name = "tsAusrichtung_msMittig"
        Me.tsAusrichtung_msMittig.Size = New System.Drawing.Size(109, 22)
        Me.tsAusrichtung_msMittig.Text = "Mittig"
        '
        'tsAusrichtung_msRechts
        '
        Me.tsAusrichtung_msRechts.Image = My.Resources.Resources.Text_align_right_24
        Me.tsAusrichtung_msRechts.Name = "tsAusrichtung_msRechts"
        Me.tsAusrichtung_msRechts.Size = New System.Drawing.Size(109, 22)
        Me.tsAusrichtung_msRechts.Text = "Rechts"
        '
        'tsAbsatz_miEinzug
        '
        Me.tsAbsatz_miEinzug.Image = My.Resources.Resources.Indent_24
        Me.tsAbsatz_miEinzug.Name = "tsAbsatz_miEinzug"
        Me.tsAbsatz_miEinzug.Size = New System.Drawing.Size(148, 22)
        Me.tsAbsatz_miEinzug.Text = "Einzug "
        '
        'tsAbsatz_miTabs
        '
        Me.tsAbsatz_miTabs.Image = My.Resources.Resources.Columns_three_24
        Me.tsAbsatz_miTabs.Name = "tsAbsatz_miTabs"
        Me.tsAbsatz_miTabs.Size = New System.Drawing.Size(148, 22)
        Me.tsAbsatz_miTabs.Text = "Tabs"
        '
        'tsAbsatz_miAbstand
        '
        Me.tsAbsatz_miAbstand.Image = My.Resources.Resources.Line_distance_after_24
        Me.tsAbsatz_miAbstand.Name = "tsAbsatz_miAbstand"
        Me.tsAbsatz_miAbstand.Size = New System.Drawing.Size(148, 22)
        Me.tsAbsatz_miAbstand.Text = "Abstand"
        '
        'tsAbsatz_miZeilenabstand
        '
        Me.tsAbsatz_miZeilenabstand.Image = My.Resources.Resources.Zeilenabstand_24
        Me.tsAbsatz_miZeilenabstand.Name = "tsAbsatz_miZeilenabstand"
        Me.tsAbsatz_miZeilenabstand.Size = New System.Drawing.Size(148, 22)
        Me.tsAbsatz_miZeilenabstand.Text = "Zeilenabstand"
        '
        'msSteuern_miListe
        '
        Me.msSteuern_miListe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsListe_miSetzen, Me.tsListe_miEntfernen})
        Me.msSteuern_miListe.Name = "msSteuern_miListe"
        Me.msSteuern_miListe.Size = New System.Drawing.Size(80, 24)
        Me.msSteuern_miListe.Text = "Aufzählung"
        '
        'tsListe_miSetzen
        '
        Me.tsListe_miSetzen.Image = My.Resources.Resources.Smartart_Right_24
        Me.tsListe_miSetzen.Name = "tsListe_miSetzen"
        Me.tsListe_miSetzen.Size = New System.Drawing.Size(125, 22)
        Me.tsListe_miSetzen.Text = "Setzen"
        '
        'tsListe_miEntfernen
        '
        Me.tsListe_miEntfernen.Image = My.Resources.Resources.Smartart_Left_24
        Me.tsListe_miEntfernen.Name = "tsListe_miEntfernen"
        Me.tsListe_miEntfernen.Size = New System.Drawing.Size(125, 22)
        Me.tsListe_miEntfernen.Text = "Entfernen"
        '
        'msSteuern_miOption
        '
        Me.msSteuern_miOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RandSetzenToolStripMenuItem, Me.RandZurücknehmenToolStripMenuItem})
        Me.msSteuern_miOption.Name = "msSteuern_miOption"
        Me.msSteuern_miOption.Size = New System.Drawing.Size(56, 24)
        Me.msSteuern_miOption.Text = "Option"
        Me.msSteuern_miOption.Visible = False
        '
        'RandSetzenToolStripMenuItem
        '
        Me.RandSetzenToolStripMenuItem.Name = "RandSetzenToolStripMenuItem"
        Me.RandSetzenToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.RandSetzenToolStripMenuItem.Text = "Rand setzen"
        '
        'RandZurücknehmenToolStripMenuItem
        '
        Me.RandZurücknehmenToolStripMenuItem.Name = "RandZurücknehmenToolStripMenuItem"
        Me.RandZurücknehmenToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.RandZurücknehmenToolStripMenuItem.Text = "Rand zurücknehmen"
        '
        'tsDialog
        '
        Me.tsDialog.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tsDialog.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tsDialog.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDialog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNeu, Me.tsbOeffnenDokument, Me.tsbSichern, Me.tsbSichernAls, Me.tsbRedo, Me.tsbUndo, Me.tsbAllesAuswaehlen, Me.tsbKopieren, Me.tsbAusschneiden, Me.tsbLoeschen, Me.tsbEinfuegen, Me.tsbSuchen, Me.tsbSucherErsetzen, Me.tssSep1, Me.tsbFont, Me.tsbFontFarbe, Me.tsbTiefstellen, Me.tsbHochstellen, Me.tsSep2, Me.tsbTextAlignLeft, Me.tsbTextAlignCenter, Me.tsbTextAlignRight, Me.tsbEinzug, Me.tsbTabs})
        Me.tsDialog.Location = New System.Drawing.Point(0, 24)
        Me.tsDialog.Name = "tsDialog"
        Me.tsDialog.Padding = New System.Windows.Forms.Padding(0)
        Me.tsDialog.Size = New System.Drawing.Size(543, 25)
        Me.tsDialog.TabIndex = 6
        Me.tsDialog.Text = "Dialog-Leiste"
        '
        'tsbNeu
        '
        Me.tsbNeu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNeu.Image = My.Resources.Resources.Page_24
        Me.tsbNeu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNeu.Name = "tsbNeu"
        Me.tsbNeu.Size = New System.Drawing.Size(23, 22)
        Me.tsbNeu.Text = "Neues Dokument"
        Me.tsbNeu.Visible = False
        '
        'tsbOeffnenDokument
        '
        Me.tsbOeffnenDokument.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOeffnenDokument.Image = My.Resources.Resources.Open_document_24
        Me.tsbOeffnenDokument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOeffnenDokument.Name = "tsbOeffnenDokument"
        Me.tsbOeffnenDokument.Size = New System.Drawing.Size(23, 22)
        Me.tsbOeffnenDokument.Text = "Dokument öffnen"
        Me.tsbOeffnenDokument.Visible = False
        '
        'tsbSichern
        '
        Me.tsbSichern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSichern.Image = My.Resources.Resources.Save_document_24
        Me.tsbSichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSichern.Name = "tsbSichern"
        Me.tsbSichern.Size = New System.Drawing.Size(23, 22)
        Me.tsbSichern.Text = "Dokument sichern"
        Me.tsbSichern.Visible = False
        '
        'tsbSichernAls
        '
        Me.tsbSichernAls.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSichernAls.Image = My.Resources.Resources.Save_as_24
        Me.tsbSichernAls.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSichernAls.Name = "tsbSichernAls"
        Me.tsbSichernAls.Size = New System.Drawing.Size(23, 22)
        Me.tsbSichernAls.Text = "Dokument sichern als ..."
        Me.tsbSichernAls.Visible = False
        '
        'tsbRedo
        '
        Me.tsbRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRedo.Image = CType(resources.GetObject("tsbRedo.Image"), System.Drawing.Image)
        Me.tsbRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRedo.Name = "tsbRedo"
        Me.tsbRedo.Size = New System.Drawing.Size(23, 22)
        Me.tsbRedo.Text = "Redo"
        Me.tsbRedo.ToolTipText = "Aktion wiederholen"
        Me.tsbRedo.Visible = False
        '
        'tsbUndo
        '
        Me.tsbUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUndo.Image = My.Resources.Resources.Action_Undo_24
        Me.tsbUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUndo.Name = "tsbUndo"
        Me.tsbUndo.Size = New System.Drawing.Size(23, 22)
        Me.tsbUndo.Text = "ToolStripButton3"
        Me.tsbUndo.ToolTipText = "Aktion rückgängig machen"
        '
        'tsbAllesAuswaehlen
        '
        Me.tsbAllesAuswaehlen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllesAuswaehlen.Image = My.Resources.Resources.Selection_all_24
        Me.tsbAllesAuswaehlen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllesAuswaehlen.Name = "tsbAllesAuswaehlen"
        Me.tsbAllesAuswaehlen.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllesAuswaehlen.Text = "Alles auswählen"
        Me.tsbAllesAuswaehlen.ToolTipText = "Alles auswählen"
        '
        'tsbKopieren
        '
        Me.tsbKopieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbKopieren.Image = My.Resources.Resources.Copy
        Me.tsbKopieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbKopieren.Name = "tsbKopieren"
        Me.tsbKopieren.Size = New System.Drawing.Size(23, 22)
        Me.tsbKopieren.Text = "Kopieren"
        '
        'tsbAusschneiden
        '
        Me.tsbAusschneiden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAusschneiden.Image = My.Resources.Resources.Cut
        Me.tsbAusschneiden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAusschneiden.Name = "tsbAusschneiden"
        Me.tsbAusschneiden.Size = New System.Drawing.Size(23, 22)
        Me.tsbAusschneiden.Text = "Ausschneiden"
        '
        'tsbLoeschen
        '
        Me.tsbLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLoeschen.Image = My.Resources.Resources.Erase_Delete
        Me.tsbLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLoeschen.Name = "tsbLoeschen"
        Me.tsbLoeschen.Size = New System.Drawing.Size(23, 22)
        Me.tsbLoeschen.Text = "Löschen"
        '
        'tsbEinfuegen
        '
        Me.tsbEinfuegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEinfuegen.Image = My.Resources.Resources.Insert_text_24
        Me.tsbEinfuegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEinfuegen.Name = "tsbEinfuegen"
        Me.tsbEinfuegen.Size = New System.Drawing.Size(23, 22)
        Me.tsbEinfuegen.Text = "Einfügen"
        '
        'tsbSuchen
        '
        Me.tsbSuchen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSuchen.Image = My.Resources.Resources.Search_Doc_24
        Me.tsbSuchen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSuchen.Name = "tsbSuchen"
        Me.tsbSuchen.Size = New System.Drawing.Size(23, 22)
        Me.tsbSuchen.Text = "Text suchen"
        Me.tsbSuchen.ToolTipText = "Suchen"
        '
        'tsbSucherErsetzen
        '
        Me.tsbSucherErsetzen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSucherErsetzen.Image = My.Resources.Resources.Replace_24
        Me.tsbSucherErsetzen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSucherErsetzen.Name = "tsbSucherErsetzen"
        Me.tsbSucherErsetzen.Size = New System.Drawing.Size(23, 22)
        Me.tsbSucherErsetzen.Text = "Text suchen und ersetzen"
        Me.tsbSucherErsetzen.ToolTipText = "Suchern und Ersetzen"
        '
        'tssSep1
        '
        Me.tssSep1.Name = "tssSep1"
        Me.tssSep1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFont
        '
        Me.tsbFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFont.Image = My.Resources.Resources.Text_24
        Me.tsbFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFont.Name = "tsbFont"
        Me.tsbFont.Size = New System.Drawing.Size(23, 22)
        Me.tsbFont.Text = "Text formatieren"
        Me.tsbFont.ToolTipText = "Text formatieren"
        '
        'tsbFontFarbe
        '
        Me.tsbFontFarbe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFontFarbe.Image = My.Resources.Resources.Styles_24
        Me.tsbFontFarbe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFontFarbe.Name = "tsbFontFarbe"
        Me.tsbFontFarbe.Size = New System.Drawing.Size(23, 22)
        Me.tsbFontFarbe.Text = "Textfarbe ändern"
        Me.tsbFontFarbe.ToolTipText = "Textfarbe ändern"
        '
        'tsbTiefstellen
        '
        Me.tsbTiefstellen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTiefstellen.Image = My.Resources.Resources.Font_subscript_small_24
        Me.tsbTiefstellen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTiefstellen.Name = "tsbTiefstellen"
        Me.tsbTiefstellen.Size = New System.Drawing.Size(23, 22)
        Me.tsbTiefstellen.Text = "Tiefstellen"
        Me.tsbTiefstellen.Visible = False
        '
        'tsbHochstellen
        '
        Me.tsbHochstellen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHochstellen.Image = My.Resources.Resources.Font_superscript_small_24
        Me.tsbHochstellen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHochstellen.Name = "tsbHochstellen"
        Me.tsbHochstellen.Size = New System.Drawing.Size(23, 22)
        Me.tsbHochstellen.Text = "Hochstellen"
        Me.tsbHochstellen.ToolTipText = "Hochstellen"
        Me.tsbHochstellen.Visible = False
        '
        'tsSep2
        '
        Me.tsSep2.Name = "tsSep2"
        Me.tsSep2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTextAlignLeft
        '
        Me.tsbTextAlignLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTextAlignLeft.Image = My.Resources.Resources.Text_align_left_24
        Me.tsbTextAlignLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTextAlignLeft.Name = "tsbTextAlignLeft"
        Me.tsbTextAlignLeft.Size = New System.Drawing.Size(23, 22)
        Me.tsbTextAlignLeft.Text = "Text links ausrichten"
        Me.tsbTextAlignLeft.ToolTipText = "Text links ausrichten"
        '
        'tsbTextAlignCenter
        '
        Me.tsbTextAlignCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tsbTextAlignCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTextAlignCenter.Image = My.Resources.Resources.Text_align_center_24
        Me.tsbTextAlignCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTextAlignCenter.Name = "tsbTextAlignCenter"
        Me.tsbTextAlignCenter.Size = New System.Drawing.Size(23, 22)
        Me.tsbTextAlignCenter.Text = "Text mittig ausrichten"
        '
        'tsbTextAlignRight
        '
        Me.tsbTextAlignRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTextAlignRight.Image = My.Resources.Resources.Text_align_right_24
        Me.tsbTextAlignRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTextAlignRight.Name = "tsbTextAlignRight"
        Me.tsbTextAlignRight.Size = New System.Drawing.Size(23, 22)
        Me.tsbTextAlignRight.Text = "Text rechts ausrichten"
        '
        'tsbEinzug
        '
        Me.tsbEinzug.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEinzug.Image = My.Resources.Resources.Indent_24
        Me.tsbEinzug.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEinzug.Name = "tsbEinzug"
        Me.tsbEinzug.Size = New System.Drawing.Size(23, 22)
        Me.tsbEinzug.Text = "Einzüge"
        Me.tsbEinzug.ToolTipText = "Einzüge"
        '
        'tsbTabs
        '
        Me.tsbTabs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTabs.Image = My.Resources.Resources.Columns_three_24
        Me.tsbTabs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTabs.Name = "tsbTabs"
        Me.tsbTabs.Size = New System.Drawing.Size(23, 22)
        Me.tsbTabs.Text = "Tabs"
        Me.tsbTabs.ToolTipText = "Tabulatoren"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 288)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(543, 142)
        Me.RichTextBox1.TabIndex = 7
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'frmRTBSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(543, 463)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.rtbGD)
        Me.Controls.Add(Me.tsDialog)
        Me.Controls.Add(Me.msFormatieren)
        Me.Controls.Add(Me.panSteuerung)
        Me.MainMenuStrip = Me.msFormatieren
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRTBSng"
        Me.Text = "Editor: Interner Text"
        Me.panSteuerung.ResumeLayout(False)
        Me.msFormatieren.ResumeLayout(False)
        Me.msFormatieren.PerformLayout()
        Me.tsDialog.ResumeLayout(False)
        Me.tsDialog.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panSteuerung As Panel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents msFormatieren As MenuStrip
    Friend WithEvents msSteuern_miDaten As ToolStripMenuItem
    Friend WithEvents msDatei_miNeu As ToolStripMenuItem
    Friend WithEvents msDatei_miOeffnen As ToolStripMenuItem
    Friend WithEvents msDatei_miSichern As ToolStripMenuItem
    Friend WithEvents msDatei_miSichernAls As ToolStripMenuItem
    Friend WithEvents msDatei_miAnsicht As ToolStripMenuItem
    Friend WithEvents msDatei_miDrucken As ToolStripMenuItem
    Friend WithEvents msSteuern_miBearbeiten As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miUndo As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miRedo As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miFinden As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miSuchenErsetzen As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miAllesAuswaehlen As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miKopieren As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miAusschneiden As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miEinfuegen As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miBildEinfuegen As ToolStripMenuItem
    Friend WithEvents msSteuern_miFont As ToolStripMenuItem
    Friend WithEvents msSteuern_miAbsatz As ToolStripMenuItem
    Friend WithEvents ttsAbsatz_miAusrichtung As ToolStripMenuItem
    Friend WithEvents tsAusrichtung_msLinks As ToolStripMenuItem
    Friend WithEvents tsAusrichtung_msMittig As ToolStripMenuItem
    Friend WithEvents tsAusrichtung_msRechts As ToolStripMenuItem
    Friend WithEvents tsAbsatz_miEinzug As ToolStripMenuItem
    Friend WithEvents tsAbsatz_miTabs As ToolStripMenuItem
    Friend WithEvents msSteuern_miListe As ToolStripMenuItem
    Friend WithEvents tsListe_miSetzen As ToolStripMenuItem
    Friend WithEvents tsListe_miEntfernen As ToolStripMenuItem
    Friend WithEvents msSteuern_miOption As ToolStripMenuItem
    Friend WithEvents RandSetzenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RandZurücknehmenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents msDatei_tsSep1 As ToolStripSeparator
    Friend WithEvents msDatei_tsSep2 As ToolStripSeparator
    Friend WithEvents tsBearbeiten_Sep1 As ToolStripSeparator
    Friend WithEvents tsBearbeiten_Sep2 As ToolStripSeparator
    Friend WithEvents tsBearbeiten_Sep3 As ToolStripSeparator
    Friend WithEvents tsFont_miFarbe As ToolStripMenuItem
    Friend WithEvents tsFont_miSchrift As ToolStripMenuItem
    Friend WithEvents tsBearbeiten_miLoeschen As ToolStripMenuItem
    Friend WithEvents rtbGD As RichTextBox
    Friend WithEvents tsDialog As ToolStrip
    Friend WithEvents tsbRedo As ToolStripButton
    Friend WithEvents tsbUndo As ToolStripButton
    Friend WithEvents tsbFont As ToolStripButton
    Friend WithEvents tsbTextAlignCenter As ToolStripButton
    Friend WithEvents tsbTextAlignLeft As ToolStripButton
    Friend WithEvents tsbTextAlignRight As ToolStripButton
    Friend WithEvents tssSep1 As ToolStripSeparator
    Friend WithEvents tsSep2 As ToolStripSeparator
    Friend WithEvents tsbEinzug As ToolStripButton
    Friend WithEvents tsbSucherErsetzen As ToolStripButton
    Friend WithEvents tsbOeffnenDokument As ToolStripButton
    Friend WithEvents tsbNeu As ToolStripButton
    Friend WithEvents tsbSichern As ToolStripButton
    Friend WithEvents tsbSichernAls As ToolStripButton
    Friend WithEvents tsbSuchen As ToolStripButton
    Friend WithEvents tsbAllesAuswaehlen As ToolStripButton
    Friend WithEvents tsbKopieren As ToolStripButton
    Friend WithEvents tsbAusschneiden As ToolStripButton
    Friend WithEvents tsbLoeschen As ToolStripButton
    Friend WithEvents tsbEinfuegen As ToolStripButton
    Friend WithEvents tsbFontFarbe As ToolStripButton
    Friend WithEvents tsbTabs As ToolStripButton
    Friend WithEvents btnUebertragen As Button
    Friend WithEvents tsbTiefstellen As ToolStripButton
    Friend WithEvents tsbHochstellen As ToolStripButton
    Friend WithEvents tsFont_Tiefstellen As ToolStripMenuItem
    Friend WithEvents tsFont_Hochstellen As ToolStripMenuItem
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents tsFont_miHintergrundfarbe As ToolStripMenuItem
    Friend WithEvents tsAbsatz_miAbstand As ToolStripMenuItem
    Friend WithEvents tsAbsatz_miZeilenabstand As ToolStripMenuItem
End Class
