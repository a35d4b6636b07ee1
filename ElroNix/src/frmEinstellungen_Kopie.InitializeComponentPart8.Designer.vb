Partial Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinstellungen_Kopie))
        Me.gbAdresse.Location = New System.Drawing.Point(4, 191)
        Me.gbAdresse.Name = "gbAdresse"
        Me.gbAdresse.Size = New System.Drawing.Size(261, 92)
        Me.gbAdresse.TabIndex = 24
        Me.gbAdresse.TabStop = False
        Me.gbAdresse.Text = "Empfänger-Adresse"
        '
        'gbAdresseDrucken
        '
        Me.gbAdresseDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAdresseDrucken.Controls.Add(Me.rbAdresseNein)
        Me.gbAdresseDrucken.Controls.Add(Me.rbAdresseJa)
        Me.gbAdresseDrucken.Location = New System.Drawing.Point(6, 19)
        Me.gbAdresseDrucken.Name = "gbAdresseDrucken"
        Me.gbAdresseDrucken.Size = New System.Drawing.Size(249, 66)
        Me.gbAdresseDrucken.TabIndex = 13
        Me.gbAdresseDrucken.TabStop = False
        Me.gbAdresseDrucken.Text = "Drucken"
        '
        'rbAdresseNein
        '
        Me.rbAdresseNein.AutoSize = True
        Me.rbAdresseNein.Location = New System.Drawing.Point(27, 42)
        Me.rbAdresseNein.Name = "rbAdresseNein"
        Me.rbAdresseNein.Size = New System.Drawing.Size(47, 17)
        Me.rbAdresseNein.TabIndex = 3
        Me.rbAdresseNein.Text = "Nein"
        Me.rbAdresseNein.UseVisualStyleBackColor = True
        '
        'rbAdresseJa
        '
        Me.rbAdresseJa.AutoSize = True
        Me.rbAdresseJa.Checked = True
        Me.rbAdresseJa.Location = New System.Drawing.Point(27, 19)
        Me.rbAdresseJa.Name = "rbAdresseJa"
        Me.rbAdresseJa.Size = New System.Drawing.Size(36, 17)
        Me.rbAdresseJa.TabIndex = 2
        Me.rbAdresseJa.TabStop = True
        Me.rbAdresseJa.Text = "Ja"
        Me.rbAdresseJa.UseVisualStyleBackColor = True
        '
        'txbDefTrennerGueteTon
        '
        Me.txbDefTrennerGueteTon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbDefTrennerGueteTon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbDefTrennerGueteTon.Location = New System.Drawing.Point(4, 22)
        Me.txbDefTrennerGueteTon.MaxLength = 3
        Me.txbDefTrennerGueteTon.Name = "txbDefTrennerGueteTon"
        Me.txbDefTrennerGueteTon.Size = New System.Drawing.Size(259, 22)
        Me.txbDefTrennerGueteTon.TabIndex = 22
        '
        'scStrgGrafiken__Drucken
        '
        Me.scStrgGrafiken__Drucken.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scStrgGrafiken__Drucken.Location = New System.Drawing.Point(3, 3)
        Me.scStrgGrafiken__Drucken.Name = "scStrgGrafiken__Drucken"
        '
        'scStrgGrafiken__Drucken.Panel1
        '
        Me.scStrgGrafiken__Drucken.Panel1.Controls.Add(Me.gbStrgGrafiken)
        Me.scStrgGrafiken__Drucken.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scStrgGrafiken__Drucken.Panel2
        '
        Me.scStrgGrafiken__Drucken.Panel2.Controls.Add(Me.gbDrucken)
        Me.scStrgGrafiken__Drucken.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scStrgGrafiken__Drucken.Size = New System.Drawing.Size(560, 497)
        Me.scStrgGrafiken__Drucken.SplitterDistance = 284
        Me.scStrgGrafiken__Drucken.TabIndex = 0
        Me.scStrgGrafiken__Drucken.TabStop = False
        '
        'gbStrgGrafiken
        '
        Me.gbStrgGrafiken.Controls.Add(Me.gbFussbereich)
        Me.gbStrgGrafiken.Controls.Add(Me.gbFolgeseiten)
        Me.gbStrgGrafiken.Controls.Add(Me.gbErsteSeite)
        Me.gbStrgGrafiken.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbStrgGrafiken.Location = New System.Drawing.Point(3, 3)
        Me.gbStrgGrafiken.Name = "gbStrgGrafiken"
        Me.gbStrgGrafiken.Size = New System.Drawing.Size(278, 491)
        Me.gbStrgGrafiken.TabIndex = 0
        Me.gbStrgGrafiken.TabStop = False
        Me.gbStrgGrafiken.Text = "Grafiken zuweisen"
        '
        'gbFussbereich
        '
        Me.gbFussbereich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFussbereich.Controls.Add(Me.chbFussExtern)
        Me.gbFussbereich.Controls.Add(Me.chbFussIntern)
        Me.gbFussbereich.Location = New System.Drawing.Point(6, 196)
        Me.gbFussbereich.Name = "gbFussbereich"
        Me.gbFussbereich.Size = New System.Drawing.Size(266, 66)
        Me.gbFussbereich.TabIndex = 2
        Me.gbFussbereich.TabStop = False
        Me.gbFussbereich.Text = "Fußbereich"
        '
        'chbFussExtern
        '
        Me.chbFussExtern.AutoSize = True
        Me.chbFussExtern.Location = New System.Drawing.Point(24, 43)
        Me.chbFussExtern.Name = "chbFussExtern"
        Me.chbFussExtern.Size = New System.Drawing.Size(93, 17)
        Me.chbFussExtern.TabIndex = 3
        Me.chbFussExtern.Text = "Externe Grafik"
        Me.chbFussExtern.UseVisualStyleBackColor = True
        '
        'chbFussIntern
        '
        Me.chbFussIntern.AutoSize = True
        Me.chbFussIntern.Location = New System.Drawing.Point(24, 19)
        Me.chbFussIntern.Name = "chbFussIntern"
        Me.chbFussIntern.Size = New System.Drawing.Size(90, 17)
        Me.chbFussIntern.TabIndex = 2
        Me.chbFussIntern.Text = "Interne Grafik"
        Me.chbFussIntern.UseVisualStyleBackColor = True
        '
        'gbFolgeseiten
        '
        Me.gbFolgeseiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFolgeseiten.Controls.Add(Me.chbFolgeseitenExtern)
        Me.gbFolgeseiten.Controls.Add(Me.chbFolgeseitenIntern)
        Me.gbFolgeseiten.Location = New System.Drawing.Point(6, 108)
        Me.gbFolgeseiten.Name = "gbFolgeseiten"
        Me.gbFolgeseiten.Size = New System.Drawing.Size(266, 66)
        Me.gbFolgeseiten.TabIndex = 1
        Me.gbFolgeseiten.TabStop = False
        Me.gbFolgeseiten.Text = "Kopfbereich, Folgeseiten"
        '
        'chbFolgeseitenExtern
        '
        Me.chbFolgeseitenExtern.AutoSize = True
        Me.chbFolgeseitenExtern.Location = New System.Drawing.Point(24, 43)
        Me.chbFolgeseitenExtern.Name = "chbFolgeseitenExtern"
        Me.chbFolgeseitenExtern.Size = New System.Drawing.Size(93, 17)
        Me.chbFolgeseitenExtern.TabIndex = 3
        Me.chbFolgeseitenExtern.Text = "Externe Grafik"
        Me.chbFolgeseitenExtern.UseVisualStyleBackColor = True
        '
        'chbFolgeseitenIntern
        '
        Me.chbFolgeseitenIntern.AutoSize = True
        Me.chbFolgeseitenIntern.Location = New System.Drawing.Point(24, 19)
        Me.chbFolgeseitenIntern.Name = "chbFolgeseitenIntern"
        Me.chbFolgeseitenIntern.Size = New System.Drawing.Size(90, 17)
        Me.chbFolgeseitenIntern.TabIndex = 2
        Me.chbFolgeseitenIntern.Text = "Interne Grafik"
        Me.chbFolgeseitenIntern.UseVisualStyleBackColor = True
        '
        'gbErsteSeite
        '
        Me.gbErsteSeite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbErsteSeite.Controls.Add(Me.chb1SeiteExtern)
        Me.gbErsteSeite.Controls.Add(Me.chb1SeiteIntern)
        Me.gbErsteSeite.Location = New System.Drawing.Point(6, 25)
        Me.gbErsteSeite.Name = "gbErsteSeite"
        Me.gbErsteSeite.Size = New System.Drawing.Size(266, 66)
        Me.gbErsteSeite.TabIndex = 0
        Me.gbErsteSeite.TabStop = False
        Me.gbErsteSeite.Text = "Kopfbereich, 1. Seite"
        '
        'chb1SeiteExtern
        '
        Me.chb1SeiteExtern.AutoSize = True
        Me.chb1SeiteExtern.Location = New System.Drawing.Point(24, 42)
        Me.chb1SeiteExtern.Name = "chb1SeiteExtern"
        Me.chb1SeiteExtern.Size = New System.Drawing.Size(93, 17)
        Me.chb1SeiteExtern.TabIndex = 1
        Me.chb1SeiteExtern.Text = "Externe Grafik"
        Me.chb1SeiteExtern.UseVisualStyleBackColor = True
        '
        'chb1SeiteIntern
        '
        Me.chb1SeiteIntern.AutoSize = True
        Me.chb1SeiteIntern.Location = New System.Drawing.Point(24, 18)
        Me.chb1SeiteIntern.Name = "chb1SeiteIntern"
        Me.chb1SeiteIntern.Size = New System.Drawing.Size(90, 17)
        Me.chb1SeiteIntern.TabIndex = 0
        Me.chb1SeiteIntern.Text = "Interne Grafik"
        Me.chb1SeiteIntern.UseVisualStyleBackColor = True
        '
        'gbDrucken
        '
        Me.gbDrucken.Controls.Add(Me.gbInformationsblockDrucken)
        Me.gbDrucken.Controls.Add(Me.gbFussbereichDrucken)
        Me.gbDrucken.Controls.Add(Me.gbFolgeseitenDrucken)
        Me.gbDrucken.Controls.Add(Me.gb1SeiteDrucken)
        Me.gbDrucken.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDrucken.Location = New System.Drawing.Point(3, 3)
        Me.gbDrucken.Name = "gbDrucken"
        Me.gbDrucken.Size = New System.Drawing.Size(266, 491)
        Me.gbDrucken.TabIndex = 0
        Me.gbDrucken.TabStop = False
        Me.gbDrucken.Text = "Grafiken drucken"
        '
        'gbInformationsblockDrucken
        '
        Me.gbInformationsblockDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbInformationsblockDrucken.Controls.Add(Me.rbInfoblockDruckenNein)
        Me.gbInformationsblockDrucken.Controls.Add(Me.rbInfoblockDruckenJa)
        Me.gbInformationsblockDrucken.Location = New System.Drawing.Point(6, 284)
        Me.gbInformationsblockDrucken.Name = "gbInformationsblockDrucken"
        Me.gbInformationsblockDrucken.Size = New System.Drawing.Size(254, 66)
        Me.gbInformationsblockDrucken.TabIndex = 7
        Me.gbInformationsblockDrucken.TabStop = False
        Me.gbInformationsblockDrucken.Text = "Informations-Block"
        '
        'rbInfoblockDruckenNein
        '
        Me.rbInfoblockDruckenNein.AutoSize = True
        Me.rbInfoblockDruckenNein.Location = New System.Drawing.Point(27, 42)
        Me.rbInfoblockDruckenNein.Name = "rbInfoblockDruckenNein"
        Me.rbInfoblockDruckenNein.Size = New System.Drawing.Size(47, 17)
        Me.rbInfoblockDruckenNein.TabIndex = 1
        Me.rbInfoblockDruckenNein.Text = "Nein"
        Me.rbInfoblockDruckenNein.UseVisualStyleBackColor = True
        '
        'rbInfoblockDruckenJa
        '
        Me.rbInfoblockDruckenJa.AutoSize = True
        Me.rbInfoblockDruckenJa.Checked = True
        Me.rbInfoblockDruckenJa.Location = New System.Drawing.Point(27, 19)
        Me.rbInfoblockDruckenJa.Name = "rbInfoblockDruckenJa"
        Me.rbInfoblockDruckenJa.Size = New System.Drawing.Size(36, 17)
        Me.rbInfoblockDruckenJa.TabIndex = 0
        Me.rbInfoblockDruckenJa.TabStop = True
        Me.rbInfoblockDruckenJa.Text = "Ja"
        Me.rbInfoblockDruckenJa.UseVisualStyleBackColor = True
        '
        'gbFussbereichDrucken
        '
        Me.gbFussbereichDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFussbereichDrucken.Controls.Add(Me.rbFussDruckenNein)
        Me.gbFussbereichDrucken.Controls.Add(Me.rbFussDruckenJa)
        Me.gbFussbereichDrucken.Location = New System.Drawing.Point(6, 196)
        Me.gbFussbereichDrucken.Name = "gbFussbereichDrucken"
        Me.gbFussbereichDrucken.Size = New System.Drawing.Size(254, 66)
        Me.gbFussbereichDrucken.TabIndex = 6
        Me.gbFussbereichDrucken.TabStop = False
        Me.gbFussbereichDrucken.Text = "Fußbereich"
        '
        'rbFussDruckenNein
        '
        Me.rbFussDruckenNein.AutoSize = True
        Me.rbFussDruckenNein.Location = New System.Drawing.Point(27, 42)
        Me.rbFussDruckenNein.Name = "rbFussDruckenNein"
        Me.rbFussDruckenNein.Size = New System.Drawing.Size(47, 17)
        Me.rbFussDruckenNein.TabIndex = 1
        Me.rbFussDruckenNein.Text = "Nein"
        Me.rbFussDruckenNein.UseVisualStyleBackColor = True
        '
        'rbFussDruckenJa
        '
        Me.rbFussDruckenJa.AutoSize = True
        Me.rbFussDruckenJa.Checked = True
        Me.rbFussDruckenJa.Location = New System.Drawing.Point(27, 19)
        Me.rbFussDruckenJa.Name = "rbFussDruckenJa"
        Me.rbFussDruckenJa.Size = New System.Drawing.Size(36, 17)
        Me.rbFussDruckenJa.TabIndex = 0
        Me.rbFussDruckenJa.TabStop = True
        Me.rbFussDruckenJa.Text = "Ja"
        Me.rbFussDruckenJa.UseVisualStyleBackColor = True
        '
        'gbFolgeseitenDrucken
        '
        Me.gbFolgeseitenDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFolgeseitenDrucken.Controls.Add(Me.rbFolgeseitenDruckenNein)
        Me.gbFolgeseitenDrucken.Controls.Add(Me.rbFolgeseitenDruckenJa)
        Me.gbFolgeseitenDrucken.Location = New System.Drawing.Point(6, 108)
        Me.gbFolgeseitenDrucken.Name = "gbFolgeseitenDrucken"
        Me.gbFolgeseitenDrucken.Size = New System.Drawing.Size(254, 66)
        Me.gbFolgeseitenDrucken.TabIndex = 5
        Me.gbFolgeseitenDrucken.TabStop = False
        Me.gbFolgeseitenDrucken.Text = "Kopfbereich, Folgeseiten"
        '
        'rbFolgeseitenDruckenNein
        '
        Me.rbFolgeseitenDruckenNein.AutoSize = True
        Me.rbFolgeseitenDruckenNein.Location = New System.Drawing.Point(27, 42)
        Me.rbFolgeseitenDruckenNein.Name = "rbFolgeseitenDruckenNein"
        Me.rbFolgeseitenDruckenNein.Size = New System.Drawing.Size(47, 17)
        Me.rbFolgeseitenDruckenNein.TabIndex = 1
        Me.rbFolgeseitenDruckenNein.Text = "Nein"
        Me.rbFolgeseitenDruckenNein.UseVisualStyleBackColor = True
        '
        'rbFolgeseitenDruckenJa
        '
        Me.rbFolgeseitenDruckenJa.AutoSize = True
        Me.rbFolgeseitenDruckenJa.Checked = True
        Me.rbFolgeseitenDruckenJa.Location = New System.Drawing.Point(27, 19)
        Me.rbFolgeseitenDruckenJa.Name = "rbFolgeseitenDruckenJa"
        Me.rbFolgeseitenDruckenJa.Size = New System.Drawing.Size(36, 17)
        Me.rbFolgeseitenDruckenJa.TabIndex = 0
        Me.rbFolgeseitenDruckenJa.TabStop = True
        Me.rbFolgeseitenDruckenJa.Text = "Ja"
        Me.rbFolgeseitenDruckenJa.UseVisualStyleBackColor = True
        '
        'gb1SeiteDrucken
        '
        Me.gb1SeiteDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb1SeiteDrucken.Controls.Add(Me.rb1SeiteDruckenNein)
        Me.gb1SeiteDrucken.Controls.Add(Me.rb1SeiteDruckenJa)
        Me.gb1SeiteDrucken.Location = New System.Drawing.Point(6, 25)
        Me.gb1SeiteDrucken.Name = "gb1SeiteDrucken"
        Me.gb1SeiteDrucken.Size = New System.Drawing.Size(254, 66)
        Me.gb1SeiteDrucken.TabIndex = 4
        Me.gb1SeiteDrucken.TabStop = False
        Me.gb1SeiteDrucken.Text = "Kopfbereich, 1. Seite"
        '
        'rb1SeiteDruckenNein
        '
        Me.rb1SeiteDruckenNein.AutoSize = True
        Me.rb1SeiteDruckenNein.Location = New System.Drawing.Point(27, 42)
        Me.rb1SeiteDruckenNein.Name = "rb1SeiteDruckenNein"
        Me.rb1SeiteDruckenNein.Size = New System.Drawing.Size(47, 17)
        Me.rb1SeiteDruckenNein.TabIndex = 1
        Me.rb1SeiteDruckenNein.Text = "Nein"
        Me.rb1SeiteDruckenNein.UseVisualStyleBackColor = True
        '
        'rb1SeiteDruckenJa
        '
        Me.rb1SeiteDruckenJa.AutoSize = True
        Me.rb1SeiteDruckenJa.Checked = True
        Me.rb1SeiteDruckenJa.Location = New System.Drawing.Point(27, 19)
        Me.rb1SeiteDruckenJa.Name = "rb1SeiteDruckenJa"
        Me.rb1SeiteDruckenJa.Size = New System.Drawing.Size(36, 17)
        Me.rb1SeiteDruckenJa.TabIndex = 0
        Me.rb1SeiteDruckenJa.TabStop = True
        Me.rb1SeiteDruckenJa.Text = "Ja"
        Me.rb1SeiteDruckenJa.UseVisualStyleBackColor = True
        '
        'tpInterneGrafik
        '
        Me.tpInterneGrafik.Controls.Add(Me.scAllgemeines__Kopfbereich)
        Me.tpInterneGrafik.Location = New System.Drawing.Point(4, 22)
        Me.tpInterneGrafik.Name = "tpInterneGrafik"
        Me.tpInterneGrafik.Padding = New System.Windows.Forms.Padding(3)
        Me.tpInterneGrafik.Size = New System.Drawing.Size(861, 509)
        Me.tpInterneGrafik.TabIndex = 0
        Me.tpInterneGrafik.Text = "Interne Grafik / Text"
        Me.tpInterneGrafik.UseVisualStyleBackColor = True
        '
        'scAllgemeines__Kopfbereich
        '
        Me.scAllgemeines__Kopfbereich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scAllgemeines__Kopfbereich.Location = New System.Drawing.Point(3, 3)
        Me.scAllgemeines__Kopfbereich.Name = "scAllgemeines__Kopfbereich"
        '
        'scAllgemeines__Kopfbereich.Panel1
        '
        Me.scAllgemeines__Kopfbereich.Panel1.Controls.Add(Me.gbAllgemeines)
        '
        'scAllgemeines__Kopfbereich.Panel2
        '
        Me.scAllgemeines__Kopfbereich.Panel2.Controls.Add(Me.scKopf__Folgeseite)
        Me.scAllgemeines__Kopfbereich.Size = New System.Drawing.Size(855, 503)
        Me.scAllgemeines__Kopfbereich.SplitterDistance = 280
        Me.scAllgemeines__Kopfbereich.TabIndex = 0
        Me.scAllgemeines__Kopfbereich.TabStop = False
        '
        'gbAllgemeines
        '
        Me.gbAllgemeines.Controls.Add(Me.rtbInformationsBlock)
        Me.gbAllgemeines.Controls.Add(Me.lblInformationsBlock)
        Me.gbAllgemeines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAllgemeines.Location = New System.Drawing.Point(0, 0)
        Me.gbAllgemeines.Name = "gbAllgemeines"
        Me.gbAllgemeines.Size = New System.Drawing.Size(280, 503)
        Me.gbAllgemeines.TabIndex = 0
        Me.gbAllgemeines.TabStop = False
        Me.gbAllgemeines.Text = "Zusatz-Informationen"
        '
        'rtbInformationsBlock
        '
        Me.rtbInformationsBlock.AcceptsTab = True
        Me.rtbInformationsBlock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbInformationsBlock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbInformationsBlock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbInformationsBlock.Location = New System.Drawing.Point(6, 35)
        Me.rtbInformationsBlock.Name = "rtbInformationsBlock"
        Me.rtbInformationsBlock.Size = New System.Drawing.Size(268, 462)
        Me.rtbInformationsBlock.TabIndex = 16
        Me.rtbInformationsBlock.Text = vbLf & vbLf
        Me.ttVariable.SetToolTip(Me.rtbInformationsBlock, resources.GetString("rtbInformationsBlock.ToolTip"))
        '
        'lblInformationsBlock
        '
        Me.lblInformationsBlock.AutoSize = True
        Me.lblInformationsBlock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformationsBlock.Location = New System.Drawing.Point(6, 19)
        Me.lblInformationsBlock.Name = "lblInformationsBlock"
        Me.lblInformationsBlock.Size = New System.Drawing.Size(96, 13)
        Me.lblInformationsBlock.TabIndex = 13
        Me.lblInformationsBlock.Text = "Informations-Block"
        '
        'scKopf__Folgeseite
        '
        Me.scKopf__Folgeseite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKopf__Folgeseite.Location = New System.Drawing.Point(0, 0)
        Me.scKopf__Folgeseite.Name = "scKopf__Folgeseite"
        Me.scKopf__Folgeseite.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scKopf__Folgeseite.Panel1
        '
        Me.scKopf__Folgeseite.Panel1.Controls.Add(Me.gbKopfErsteSeite)
        Me.scKopf__Folgeseite.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'scKopf__Folgeseite.Panel2
        '
        Me.scKopf__Folgeseite.Panel2.Controls.Add(Me.scFolgeseite__Fuss)
        Me.scKopf__Folgeseite.Size = New System.Drawing.Size(571, 503)
        Me.scKopf__Folgeseite.SplitterDistance = 143
        Me.scKopf__Folgeseite.TabIndex = 0
        Me.scKopf__Folgeseite.TabStop = False
        '
        'gbKopfErsteSeite
        '
        Me.gbKopfErsteSeite.Controls.Add(Me.rtbKopfgrafikErsteSeite)
        Me.gbKopfErsteSeite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKopfErsteSeite.Location = New System.Drawing.Point(0, 0)
        Me.gbKopfErsteSeite.Name = "gbKopfErsteSeite"
        Me.gbKopfErsteSeite.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.gbKopfErsteSeite.Size = New System.Drawing.Size(571, 140)
        Me.gbKopfErsteSeite.TabIndex = 0
        Me.gbKopfErsteSeite.TabStop = False
        Me.gbKopfErsteSeite.Text = "Kopfbereich - 1. Seite"
        '
        'rtbKopfgrafikErsteSeite
        '
        Me.rtbKopfgrafikErsteSeite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbKopfgrafikErsteSeite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbKopfgrafikErsteSeite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbKopfgrafikErsteSeite.Location = New System.Drawing.Point(5, 16)
        Me.rtbKopfgrafikErsteSeite.Name = "rtbKopfgrafikErsteSeite"
        Me.rtbKopfgrafikErsteSeite.Size = New System.Drawing.Size(561, 119)
        Me.rtbKopfgrafikErsteSeite.TabIndex = 17
        Me.rtbKopfgrafikErsteSeite.Text = vbLf & vbLf
        Me.ttVariable.SetToolTip(Me.rtbKopfgrafikErsteSeite, resources.GetString("rtbKopfgrafikErsteSeite.ToolTip"))
        '
        'scFolgeseite__Fuss
        '
        Me.scFolgeseite__Fuss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scFolgeseite__Fuss.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scFolgeseite__Fuss.Location = New System.Drawing.Point(0, 0)
        Me.scFolgeseite__Fuss.Name = "scFolgeseite__Fuss"
        Me.scFolgeseite__Fuss.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scFolgeseite__Fuss.Panel1
        '
        Me.scFolgeseite__Fuss.Panel1.Controls.Add(Me.gbKopfFolgeseiten)
        Me.scFolgeseite__Fuss.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'scFolgeseite__Fuss.Panel2
        '
        Me.scFolgeseite__Fuss.Panel2.Controls.Add(Me.gbFuss)
        Me.scFolgeseite__Fuss.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.scFolgeseite__Fuss.Size = New System.Drawing.Size(571, 356)
        Me.scFolgeseite__Fuss.SplitterDistance = 178
        Me.scFolgeseite__Fuss.TabIndex = 0
        Me.scFolgeseite__Fuss.TabStop = False
        '
        'gbKopfFolgeseiten
        '
        Me.gbKopfFolgeseiten.Controls.Add(Me.rtbKopfgrafikFolgeseiten)
        Me.gbKopfFolgeseiten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKopfFolgeseiten.Location = New System.Drawing.Point(0, 0)
        Me.gbKopfFolgeseiten.Name = "gbKopfFolgeseiten"
        Me.gbKopfFolgeseiten.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.gbKopfFolgeseiten.Size = New System.Drawing.Size(571, 175)
        Me.gbKopfFolgeseiten.TabIndex = 0
        Me.gbKopfFolgeseiten.TabStop = False
        Me.gbKopfFolgeseiten.Text = "Kopfbereich - Folgeseiten"
        '
        'rtbKopfgrafikFolgeseiten
        '
        Me.rtbKopfgrafikFolgeseiten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbKopfgrafikFolgeseiten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbKopfgrafikFolgeseiten.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbKopfgrafikFolgeseiten.Location = New System.Drawing.Point(5, 16)
        Me.rtbKopfgrafikFolgeseiten.Name = "rtbKopfgrafikFolgeseiten"
        Me.rtbKopfgrafikFolgeseiten.Size = New System.Drawing.Size(561, 154)
        Me.rtbKopfgrafikFolgeseiten.TabIndex = 18
        Me.rtbKopfgrafikFolgeseiten.Text = vbLf & vbLf
        Me.ttVariable.SetToolTip(Me.rtbKopfgrafikFolgeseiten, resources.GetString("rtbKopfgrafikFolgeseiten.ToolTip"))
        '
        'gbFuss
        '
        Me.gbFuss.Controls.Add(Me.rtbFussGrafik)
        Me.gbFuss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbFuss.Location = New System.Drawing.Point(0, 3)
        Me.gbFuss.Name = "gbFuss"
        Me.gbFuss.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.gbFuss.Size = New System.Drawing.Size(571, 171)
        Me.gbFuss.TabIndex = 0
        Me.gbFuss.TabStop = False
        Me.gbFuss.Text = "Fußbereich"
        '
        'rtbFussGrafik
        '
        Me.rtbFussGrafik.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbFussGrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbFussGrafik.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbFussGrafik.Location = New System.Drawing.Point(5, 16)
        Me.rtbFussGrafik.Name = "rtbFussGrafik"
        Me.rtbFussGrafik.Size = New System.Drawing.Size(561, 150)
        Me.rtbFussGrafik.TabIndex = 19
        Me.rtbFussGrafik.Text = vbLf & vbLf
        Me.ttVariable.SetToolTip(Me.rtbFussGrafik, resources.GetString("rtbFussGrafik.ToolTip"))
        '
        'tpExterneGrafik
        '
        Me.tpExterneGrafik.Controls.Add(Me.scSteuerung__ExterneGrafik)
        Me.tpExterneGrafik.Location = New System.Drawing.Point(4, 22)
        Me.tpExterneGrafik.Name = "tpExterneGrafik"
        Me.tpExterneGrafik.Padding = New System.Windows.Forms.Padding(3)
        Me.tpExterneGrafik.Size = New System.Drawing.Size(861, 509)
        Me.tpExterneGrafik.TabIndex = 1
        Me.tpExterneGrafik.Text = "Externe Grafik "
        Me.tpExterneGrafik.UseVisualStyleBackColor = True
        '
        'scSteuerung__ExterneGrafik
        '
        Me.scSteuerung__ExterneGrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scSteuerung__ExterneGrafik.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scSteuerung__ExterneGrafik.Location = New System.Drawing.Point(3, 3)
        Me.scSteuerung__ExterneGrafik.Name = "scSteuerung__ExterneGrafik"
        Me.scSteuerung__ExterneGrafik.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scSteuerung__ExterneGrafik.Panel1
        '
        Me.scSteuerung__ExterneGrafik.Panel1.Controls.Add(Me.gbGrafikAuswahl)
        Me.scSteuerung__ExterneGrafik.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'scSteuerung__ExterneGrafik.Panel2
        '
        Me.scSteuerung__ExterneGrafik.Panel2.Controls.Add(Me.gbGrafik)
        Me.scSteuerung__ExterneGrafik.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.scSteuerung__ExterneGrafik.Size = New System.Drawing.Size(855, 503)
        Me.scSteuerung__ExterneGrafik.SplitterDistance = 155
        Me.scSteuerung__ExterneGrafik.TabIndex = 0
        Me.scSteuerung__ExterneGrafik.TabStop = False
        '
        'gbGrafikAuswahl
        '
        Me.gbGrafikAuswahl.Controls.Add(Me.scButton)
        Me.gbGrafikAuswahl.Controls.Add(Me.txbBildName)
        Me.gbGrafikAuswahl.Controls.Add(Me.lblGrafikName)
        Me.gbGrafikAuswahl.Controls.Add(Me.cbGrafik)
        Me.gbGrafikAuswahl.Controls.Add(Me.lblGrafik)
        Me.gbGrafikAuswahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbGrafikAuswahl.Location = New System.Drawing.Point(0, 0)
        Me.gbGrafikAuswahl.Name = "gbGrafikAuswahl"
        Me.gbGrafikAuswahl.Size = New System.Drawing.Size(855, 152)
        Me.gbGrafikAuswahl.TabIndex = 0
        Me.gbGrafikAuswahl.TabStop = False
        Me.gbGrafikAuswahl.Text = "Auswahl der externen Grafik"
        '
        'scButton
        '
        Me.scButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scButton.Location = New System.Drawing.Point(7, 107)
        Me.scButton.Name = "scButton"
        '
        'scButton.Panel1
        '
        Me.scButton.Panel1.Controls.Add(Me.btnBildZuweisen)
        '
        'scButton.Panel2
        '
        Me.scButton.Panel2.Controls.Add(Me.SplitContainer14)
        Me.scButton.Size = New System.Drawing.Size(842, 30)
        Me.scButton.SplitterDistance = 271
        Me.scButton.TabIndex = 21
        '
        'btnBildZuweisen
        '
        Me.btnBildZuweisen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBildZuweisen.Location = New System.Drawing.Point(0, 0)
        Me.btnBildZuweisen.Name = "btnBildZuweisen"
        Me.btnBildZuweisen.Size = New System.Drawing.Size(271, 30)
        Me.btnBildZuweisen.TabIndex = 17
        Me.btnBildZuweisen.Text = "Grafik zuweisen"
        Me.btnBildZuweisen.UseVisualStyleBackColor = True
        '
        'SplitContainer14
        '
        Me.SplitContainer14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer14.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer14.Name = "SplitContainer14"
        '
        'SplitContainer14.Panel1
        '
        Me.SplitContainer14.Panel1.Controls.Add(Me.btnBildLeeren)
        '
        'SplitContainer14.Panel2
        '
        Me.SplitContainer14.Panel2.Controls.Add(Me.btnBildAnzeigen)
        Me.SplitContainer14.Size = New System.Drawing.Size(567, 30)
        Me.SplitContainer14.SplitterDistance = 293
        Me.SplitContainer14.TabIndex = 0
        '
        'btnBildLeeren
        '
        Me.btnBildLeeren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBildLeeren.Location = New System.Drawing.Point(0, 0)
        Me.btnBildLeeren.Name = "btnBildLeeren"
        Me.btnBildLeeren.Size = New System.Drawing.Size(293, 30)
        Me.btnBildLeeren.TabIndex = 17
        Me.btnBildLeeren.Text = "Grafik leeren"
        Me.btnBildLeeren.UseVisualStyleBackColor = True
        '
        'btnBildAnzeigen
        '
        Me.btnBildAnzeigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBildAnzeigen.Location = New System.Drawing.Point(0, 0)
        Me.btnBildAnzeigen.Name = "btnBildAnzeigen"
        Me.btnBildAnzeigen.Size = New System.Drawing.Size(270, 30)
        Me.btnBildAnzeigen.TabIndex = 1
        Me.btnBildAnzeigen.Text = "Grafik anzeigen"
        Me.btnBildAnzeigen.UseVisualStyleBackColor = True
        '
        'txbBildName
        '
        Me.txbBildName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbBildName.Location = New System.Drawing.Point(6, 81)
        Me.txbBildName.Name = "txbBildName"
        Me.txbBildName.Size = New System.Drawing.Size(843, 20)
        Me.txbBildName.TabIndex = 20
        '
        'lblGrafikName
        '
        Me.lblGrafikName.AutoSize = True
        Me.lblGrafikName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrafikName.Location = New System.Drawing.Point(4, 65)
        Me.lblGrafikName.Name = "lblGrafikName"
        Me.lblGrafikName.Size = New System.Drawing.Size(108, 13)
        Me.lblGrafikName.TabIndex = 19
        Me.lblGrafikName.Text = "Dateiname der Grafik"
        '
        'cbGrafik
        '
        Me.cbGrafik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbGrafik.DisplayMember = "1,2,3"
        Me.cbGrafik.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrafik.FormattingEnabled = True
        Me.cbGrafik.Items.AddRange(New Object() {"-- Bitte auswählen --", "Kopfgrafik, 1. Seite", "Kopfgrafik, Folgeseiten", "Fußgrafik"})
        Me.cbGrafik.Location = New System.Drawing.Point(7, 41)
        Me.cbGrafik.Name = "cbGrafik"
        Me.cbGrafik.Size = New System.Drawing.Size(842, 21)
        Me.cbGrafik.TabIndex = 18
        Me.cbGrafik.ValueMember = "1,2,3"
        '
        'lblGrafik
        '
        Me.lblGrafik.AutoSize = True
        Me.lblGrafik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrafik.Location = New System.Drawing.Point(4, 25)
        Me.lblGrafik.Name = "lblGrafik"
        Me.lblGrafik.Size = New System.Drawing.Size(57, 13)
        Me.lblGrafik.TabIndex = 17
        Me.lblGrafik.Text = "Grafik-Typ"
        '
        'gbGrafik
        '
        Me.gbGrafik.Controls.Add(Me.pbGrafik)
        Me.gbGrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbGrafik.Location = New System.Drawing.Point(0, 3)
        Me.gbGrafik.Name = "gbGrafik"
        Me.gbGrafik.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.gbGrafik.Size = New System.Drawing.Size(855, 341)
        Me.gbGrafik.TabIndex = 0
        Me.gbGrafik.TabStop = False
        Me.gbGrafik.Text = "Die externe Grafik ist leer"
        '
        'pbGrafik
        '
        Me.pbGrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbGrafik.Location = New System.Drawing.Point(10, 33)
        Me.pbGrafik.Name = "pbGrafik"
        Me.pbGrafik.Size = New System.Drawing.Size(835, 298)
        Me.pbGrafik.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbGrafik.TabIndex = 1
        Me.pbGrafik.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(869, 25)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ttNK
        '
        Me.ttNK.AutoPopDelay = 20000
        Me.ttNK.InitialDelay = 2500
        Me.ttNK.IsBalloon = True
        Me.ttNK.ReshowDelay = 100
        Me.ttNK.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttNK.ToolTipTitle = "Nummern-Kreise"
        '
        'ttVariable
        '
        Me.ttVariable.AutoPopDelay = 20000
        Me.ttVariable.InitialDelay = 1500
        Me.ttVariable.IsBalloon = True
        Me.ttVariable.ReshowDelay = 100
        Me.ttVariable.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttVariable.ToolTipTitle = "Variablen-Ersetzung"
        '
        'gbRefresh
        '
        Me.gbRefresh.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRefresh.Controls.Add(Me.nupRefreshZyklus)
        Me.gbRefresh.Controls.Add(Me.lblRefreshZyklus)
        Me.gbRefresh.Controls.Add(Me.chbRefreshAktiv)
        Me.gbRefresh.Location = New System.Drawing.Point(0, 112)
        Me.gbRefresh.Name = "gbRefresh"
        Me.gbRefresh.Size = New System.Drawing.Size(234, 382)
        Me.gbRefresh.TabIndex = 1
        Me.gbRefresh.TabStop = False
        Me.gbRefresh.Text = "Autom. Datenaktualisierung"
        '
        'chbRefreshAktiv
        '
        Me.chbRefreshAktiv.AutoSize = True
        Me.chbRefreshAktiv.Location = New System.Drawing.Point(10, 30)
        Me.chbRefreshAktiv.Name = "chbRefreshAktiv"
        Me.chbRefreshAktiv.Size = New System.Drawing.Size(50, 17)
        Me.chbRefreshAktiv.TabIndex = 3
        Me.chbRefreshAktiv.Text = "Aktiv"
        Me.chbRefreshAktiv.UseVisualStyleBackColor = True
        '
        'nupRefreshZyklus
        '
        Me.nupRefreshZyklus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupRefreshZyklus.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nupRefreshZyklus.Location = New System.Drawing.Point(23, 77)
        Me.nupRefreshZyklus.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nupRefreshZyklus.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nupRefreshZyklus.Name = "nupRefreshZyklus"
        Me.nupRefreshZyklus.Size = New System.Drawing.Size(205, 20)
        Me.nupRefreshZyklus.TabIndex = 32
        Me.nupRefreshZyklus.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lblRefreshZyklus
        '
        Me.lblRefreshZyklus.AutoSize = True
        Me.lblRefreshZyklus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefreshZyklus.Location = New System.Drawing.Point(23, 61)
        Me.lblRefreshZyklus.Name = "lblRefreshZyklus"
        Me.lblRefreshZyklus.Size = New System.Drawing.Size(120, 13)
        Me.lblRefreshZyklus.TabIndex = 31
        Me.lblRefreshZyklus.Text = "Zyklus-Zeit in Sekunden"
        '
        'frmEinstellungen_Kopie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(877, 657)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.sstEinstellungen)
        Me.Controls.Add(Me.panKopf)
        Me.Controls.Add(Me.tstEinstellungen)
        Me.Name = "frmEinstellungen"
        Me.Text = "Einstellungen"
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.tcDatenAlle.ResumeLayout(False)
        Me.tpAllgemeines.ResumeLayout(False)
        Me.tcAllgemeines.ResumeLayout(False)
        Me.tpSteuerung.ResumeLayout(False)
        Me.scSicherheit.Panel1.ResumeLayout(False)
        Me.scSicherheit.Panel2.ResumeLayout(False)
        CType(Me.scSicherheit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSicherheit.ResumeLayout(False)
        Me.gbAllgemein.ResumeLayout(False)
        Me.gbCancel.ResumeLayout(False)
        Me.gbCancel.PerformLayout()
        Me.gbOK.ResumeLayout(False)
        Me.gbOK.PerformLayout()
        Me.scSicherheit__ToolTip.Panel1.ResumeLayout(False)
        Me.scSicherheit__ToolTip.Panel2.ResumeLayout(False)
        CType(Me.scSicherheit__ToolTip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSicherheit__ToolTip.ResumeLayout(False)
        Me.gbAllgemeinesSicherheit.ResumeLayout(False)
        Me.gbAllgemeinesSicherheit.PerformLayout()
        Me.gbToolTip.ResumeLayout(False)
        Me.gbToolTip.PerformLayout()
        Me.tpNummernkreise.ResumeLayout(False)
        Me.tcNummerierung.ResumeLayout(False)
        Me.tpNKStammdaten.ResumeLayout(False)
        Me.igbStammdaten.ResumeLayout(False)
        Me.scNKStammdaten1.Panel1.ResumeLayout(False)
        Me.scNKStammdaten1.Panel2.ResumeLayout(False)
        CType(Me.scNKStammdaten1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKStammdaten1.ResumeLayout(False)
        Me.gbNKArtikel.ResumeLayout(False)
        Me.scNKArtikel.Panel1.ResumeLayout(False)
        Me.scNKArtikel.Panel1.PerformLayout()
        Me.scNKArtikel.Panel2.ResumeLayout(False)
        Me.scNKArtikel.Panel2.PerformLayout()
        CType(Me.scNKArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKArtikel.ResumeLayout(False)
        Me.gbNKAdressen.ResumeLayout(False)
        Me.scNKAdressen.Panel1.ResumeLayout(False)
        Me.scNKAdressen.Panel1.PerformLayout()
        Me.scNKAdressen.Panel2.ResumeLayout(False)
        Me.scNKAdressen.Panel2.PerformLayout()
        CType(Me.scNKAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKAdressen.ResumeLayout(False)
        Me.scNKStammdaten2.Panel1.ResumeLayout(False)
        CType(Me.scNKStammdaten2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKStammdaten2.ResumeLayout(False)
        Me.gbNKLieferanten.ResumeLayout(False)
        Me.scNKLieferanten.Panel1.ResumeLayout(False)
        Me.scNKLieferanten.Panel1.PerformLayout()
        Me.scNKLieferanten.Panel2.ResumeLayout(False)
        Me.scNKLieferanten.Panel2.PerformLayout()
        CType(Me.scNKLieferanten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKLieferanten.ResumeLayout(False)
        Me.tpNKDokumente.ResumeLayout(False)
        Me.gbNKDokumente.ResumeLayout(False)
        Me.scNKDokumente1.Panel1.ResumeLayout(False)
        Me.scNKDokumente1.Panel2.ResumeLayout(False)
        CType(Me.scNKDokumente1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKDokumente1.ResumeLayout(False)
        Me.gbNKGutschriften.ResumeLayout(False)
        Me.scNKGutschriften.Panel1.ResumeLayout(False)
        Me.scNKGutschriften.Panel1.PerformLayout()
        Me.scNKGutschriften.Panel2.ResumeLayout(False)
        Me.scNKGutschriften.Panel2.PerformLayout()
        CType(Me.scNKGutschriften, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKGutschriften.ResumeLayout(False)
        Me.gbNKRechnungen.ResumeLayout(False)
        Me.scNKRechnungen.Panel1.ResumeLayout(False)
        Me.scNKRechnungen.Panel1.PerformLayout()
        Me.scNKRechnungen.Panel2.ResumeLayout(False)
        Me.scNKRechnungen.Panel2.PerformLayout()
        CType(Me.scNKRechnungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKRechnungen.ResumeLayout(False)
        Me.scNKDokumente2.Panel1.ResumeLayout(False)
        Me.scNKDokumente2.Panel2.ResumeLayout(False)
        CType(Me.scNKDokumente2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKDokumente2.ResumeLayout(False)
        Me.gbNKLieferschein.ResumeLayout(False)
        Me.scNKLieferscheine.Panel1.ResumeLayout(False)
        Me.scNKLieferscheine.Panel1.PerformLayout()
        Me.scNKLieferscheine.Panel2.ResumeLayout(False)
        Me.scNKLieferscheine.Panel2.PerformLayout()
        CType(Me.scNKLieferscheine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKLieferscheine.ResumeLayout(False)
        Me.gbNKAngebote.ResumeLayout(False)
        Me.scNKAngebote.Panel1.ResumeLayout(False)
        Me.scNKAngebote.Panel1.PerformLayout()
        Me.scNKAngebote.Panel2.ResumeLayout(False)
        Me.scNKAngebote.Panel2.PerformLayout()
        CType(Me.scNKAngebote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKAngebote.ResumeLayout(False)
        Me.gbNKBestellungen.ResumeLayout(False)
        Me.scNKBestellungen.Panel1.ResumeLayout(False)
        Me.scNKBestellungen.Panel1.PerformLayout()
        Me.scNKBestellungen.Panel2.ResumeLayout(False)
        Me.scNKBestellungen.Panel2.PerformLayout()
    End Sub

End Class
