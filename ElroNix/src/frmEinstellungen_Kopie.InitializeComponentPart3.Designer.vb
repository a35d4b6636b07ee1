Partial Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinstellungen_Kopie))
        Me.lblNKBisGutschriften.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKBisGutschriften.Location = New System.Drawing.Point(2, 87)
        Me.lblNKBisGutschriften.Name = "lblNKBisGutschriften"
        Me.lblNKBisGutschriften.Size = New System.Drawing.Size(90, 13)
        Me.lblNKBisGutschriften.TabIndex = 27
        Me.lblNKBisGutschriften.Text = "Nummernkreis Bis"
        '
        'txbNKVonGutschriften
        '
        Me.txbNKVonGutschriften.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKVonGutschriften.Enabled = False
        Me.txbNKVonGutschriften.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKVonGutschriften.Location = New System.Drawing.Point(2, 61)
        Me.txbNKVonGutschriften.MaxLength = 0
        Me.txbNKVonGutschriften.Name = "txbNKVonGutschriften"
        Me.txbNKVonGutschriften.Size = New System.Drawing.Size(145, 22)
        Me.txbNKVonGutschriften.TabIndex = 26
        Me.txbNKVonGutschriften.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKVonGutschriften
        '
        Me.lblNKVonGutschriften.AutoSize = True
        Me.lblNKVonGutschriften.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKVonGutschriften.Location = New System.Drawing.Point(3, 45)
        Me.lblNKVonGutschriften.Name = "lblNKVonGutschriften"
        Me.lblNKVonGutschriften.Size = New System.Drawing.Size(95, 13)
        Me.lblNKVonGutschriften.TabIndex = 25
        Me.lblNKVonGutschriften.Text = "Nummernkreis Von"
        '
        'txbVorschauGutschriften
        '
        Me.txbVorschauGutschriften.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbVorschauGutschriften.Enabled = False
        Me.txbVorschauGutschriften.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbVorschauGutschriften.Location = New System.Drawing.Point(2, 19)
        Me.txbVorschauGutschriften.MaxLength = 30
        Me.txbVorschauGutschriften.Name = "txbVorschauGutschriften"
        Me.txbVorschauGutschriften.Size = New System.Drawing.Size(145, 22)
        Me.txbVorschauGutschriften.TabIndex = 24
        '
        'lblVorschauGutschriften
        '
        Me.lblVorschauGutschriften.AutoSize = True
        Me.lblVorschauGutschriften.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauGutschriften.Location = New System.Drawing.Point(3, 3)
        Me.lblVorschauGutschriften.Name = "lblVorschauGutschriften"
        Me.lblVorschauGutschriften.Size = New System.Drawing.Size(51, 13)
        Me.lblVorschauGutschriften.TabIndex = 23
        Me.lblVorschauGutschriften.Text = "Vorschau"
        '
        'gbNKRechnungen
        '
        Me.gbNKRechnungen.Controls.Add(Me.scNKRechnungen)
        Me.gbNKRechnungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbNKRechnungen.Location = New System.Drawing.Point(5, 5)
        Me.gbNKRechnungen.Margin = New System.Windows.Forms.Padding(5)
        Me.gbNKRechnungen.Name = "gbNKRechnungen"
        Me.gbNKRechnungen.Size = New System.Drawing.Size(279, 148)
        Me.gbNKRechnungen.TabIndex = 0
        Me.gbNKRechnungen.TabStop = False
        Me.gbNKRechnungen.Text = "Rechnungen"
        '
        'scNKRechnungen
        '
        Me.scNKRechnungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scNKRechnungen.Location = New System.Drawing.Point(3, 16)
        Me.scNKRechnungen.Name = "scNKRechnungen"
        '
        'scNKRechnungen.Panel1
        '
        Me.scNKRechnungen.Panel1.Controls.Add(Me.chbAktivRechnungen)
        Me.scNKRechnungen.Panel1.Controls.Add(Me.txbStartwertRechnungen)
        Me.scNKRechnungen.Panel1.Controls.Add(Me.lblStartwertRechnungen)
        Me.scNKRechnungen.Panel1.Controls.Add(Me.txbFormatRechnungen)
        Me.scNKRechnungen.Panel1.Controls.Add(Me.lblFormatRechnungen)
        '
        'scNKRechnungen.Panel2
        '
        Me.scNKRechnungen.Panel2.Controls.Add(Me.txbNKBisRechnungen)
        Me.scNKRechnungen.Panel2.Controls.Add(Me.lblNKBisRechnungen)
        Me.scNKRechnungen.Panel2.Controls.Add(Me.txbNKVonRechnungen)
        Me.scNKRechnungen.Panel2.Controls.Add(Me.lblNKVonRechnungen)
        Me.scNKRechnungen.Panel2.Controls.Add(Me.txbVorschauRechnungen)
        Me.scNKRechnungen.Panel2.Controls.Add(Me.lblVorschauRechnungen)
        Me.scNKRechnungen.Size = New System.Drawing.Size(273, 129)
        Me.scNKRechnungen.SplitterDistance = 120
        Me.scNKRechnungen.TabIndex = 0
        Me.scNKRechnungen.TabStop = False
        '
        'chbAktivRechnungen
        '
        Me.chbAktivRechnungen.AutoSize = True
        Me.chbAktivRechnungen.Location = New System.Drawing.Point(3, 103)
        Me.chbAktivRechnungen.Name = "chbAktivRechnungen"
        Me.chbAktivRechnungen.Size = New System.Drawing.Size(50, 17)
        Me.chbAktivRechnungen.TabIndex = 3
        Me.chbAktivRechnungen.Text = "Aktiv"
        Me.chbAktivRechnungen.UseVisualStyleBackColor = True
        '
        'txbStartwertRechnungen
        '
        Me.txbStartwertRechnungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbStartwertRechnungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbStartwertRechnungen.Location = New System.Drawing.Point(2, 61)
        Me.txbStartwertRechnungen.MaxLength = 0
        Me.txbStartwertRechnungen.Name = "txbStartwertRechnungen"
        Me.txbStartwertRechnungen.Size = New System.Drawing.Size(116, 22)
        Me.txbStartwertRechnungen.TabIndex = 2
        Me.txbStartwertRechnungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStartwertRechnungen
        '
        Me.lblStartwertRechnungen.AutoSize = True
        Me.lblStartwertRechnungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartwertRechnungen.Location = New System.Drawing.Point(3, 45)
        Me.lblStartwertRechnungen.Name = "lblStartwertRechnungen"
        Me.lblStartwertRechnungen.Size = New System.Drawing.Size(53, 13)
        Me.lblStartwertRechnungen.TabIndex = 21
        Me.lblStartwertRechnungen.Text = "Startwert"
        '
        'txbFormatRechnungen
        '
        Me.txbFormatRechnungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFormatRechnungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFormatRechnungen.Location = New System.Drawing.Point(2, 19)
        Me.txbFormatRechnungen.MaxLength = 50
        Me.txbFormatRechnungen.Name = "txbFormatRechnungen"
        Me.txbFormatRechnungen.Size = New System.Drawing.Size(116, 22)
        Me.txbFormatRechnungen.TabIndex = 1
        Me.ttNK.SetToolTip(Me.txbFormatRechnungen, resources.GetString("txbFormatRechnungen.ToolTip"))
        '
        'lblFormatRechnungen
        '
        Me.lblFormatRechnungen.AutoSize = True
        Me.lblFormatRechnungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatRechnungen.Location = New System.Drawing.Point(3, 3)
        Me.lblFormatRechnungen.Name = "lblFormatRechnungen"
        Me.lblFormatRechnungen.Size = New System.Drawing.Size(41, 13)
        Me.lblFormatRechnungen.TabIndex = 19
        Me.lblFormatRechnungen.Text = "Format"
        '
        'txbNKBisRechnungen
        '
        Me.txbNKBisRechnungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKBisRechnungen.Enabled = False
        Me.txbNKBisRechnungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKBisRechnungen.Location = New System.Drawing.Point(2, 103)
        Me.txbNKBisRechnungen.MaxLength = 0
        Me.txbNKBisRechnungen.Name = "txbNKBisRechnungen"
        Me.txbNKBisRechnungen.Size = New System.Drawing.Size(146, 22)
        Me.txbNKBisRechnungen.TabIndex = 28
        Me.txbNKBisRechnungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKBisRechnungen
        '
        Me.lblNKBisRechnungen.AutoSize = True
        Me.lblNKBisRechnungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKBisRechnungen.Location = New System.Drawing.Point(2, 87)
        Me.lblNKBisRechnungen.Name = "lblNKBisRechnungen"
        Me.lblNKBisRechnungen.Size = New System.Drawing.Size(90, 13)
        Me.lblNKBisRechnungen.TabIndex = 27
        Me.lblNKBisRechnungen.Text = "Nummernkreis Bis"
        '
        'txbNKVonRechnungen
        '
        Me.txbNKVonRechnungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKVonRechnungen.Enabled = False
        Me.txbNKVonRechnungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKVonRechnungen.Location = New System.Drawing.Point(2, 61)
        Me.txbNKVonRechnungen.MaxLength = 0
        Me.txbNKVonRechnungen.Name = "txbNKVonRechnungen"
        Me.txbNKVonRechnungen.Size = New System.Drawing.Size(146, 22)
        Me.txbNKVonRechnungen.TabIndex = 26
        Me.txbNKVonRechnungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKVonRechnungen
        '
        Me.lblNKVonRechnungen.AutoSize = True
        Me.lblNKVonRechnungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKVonRechnungen.Location = New System.Drawing.Point(3, 45)
        Me.lblNKVonRechnungen.Name = "lblNKVonRechnungen"
        Me.lblNKVonRechnungen.Size = New System.Drawing.Size(95, 13)
        Me.lblNKVonRechnungen.TabIndex = 25
        Me.lblNKVonRechnungen.Text = "Nummernkreis Von"
        '
        'txbVorschauRechnungen
        '
        Me.txbVorschauRechnungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbVorschauRechnungen.Enabled = False
        Me.txbVorschauRechnungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbVorschauRechnungen.Location = New System.Drawing.Point(2, 19)
        Me.txbVorschauRechnungen.MaxLength = 30
        Me.txbVorschauRechnungen.Name = "txbVorschauRechnungen"
        Me.txbVorschauRechnungen.Size = New System.Drawing.Size(146, 22)
        Me.txbVorschauRechnungen.TabIndex = 24
        '
        'lblVorschauRechnungen
        '
        Me.lblVorschauRechnungen.AutoSize = True
        Me.lblVorschauRechnungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauRechnungen.Location = New System.Drawing.Point(3, 3)
        Me.lblVorschauRechnungen.Name = "lblVorschauRechnungen"
        Me.lblVorschauRechnungen.Size = New System.Drawing.Size(51, 13)
        Me.lblVorschauRechnungen.TabIndex = 23
        Me.lblVorschauRechnungen.Text = "Vorschau"
        '
        'scNKDokumente2
        '
        Me.scNKDokumente2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scNKDokumente2.Location = New System.Drawing.Point(0, 0)
        Me.scNKDokumente2.Name = "scNKDokumente2"
        '
        'scNKDokumente2.Panel1
        '
        Me.scNKDokumente2.Panel1.Controls.Add(Me.gbNKLieferschein)
        Me.scNKDokumente2.Panel1.Controls.Add(Me.gbNKAngebote)
        Me.scNKDokumente2.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.scNKDokumente2.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'scNKDokumente2.Panel2
        '
        Me.scNKDokumente2.Panel2.Controls.Add(Me.gbNKBestellungen)
        Me.scNKDokumente2.Panel2.Controls.Add(Me.gbNKAuftBest)
        Me.scNKDokumente2.Panel2.Margin = New System.Windows.Forms.Padding(5)
        Me.scNKDokumente2.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.scNKDokumente2.Size = New System.Drawing.Size(542, 452)
        Me.scNKDokumente2.SplitterDistance = 283
        Me.scNKDokumente2.TabIndex = 0
        Me.scNKDokumente2.TabStop = False
        '
        'gbNKLieferschein
        '
        Me.gbNKLieferschein.Controls.Add(Me.scNKLieferscheine)
        Me.gbNKLieferschein.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbNKLieferschein.Location = New System.Drawing.Point(5, 153)
        Me.gbNKLieferschein.Name = "gbNKLieferschein"
        Me.gbNKLieferschein.Size = New System.Drawing.Size(273, 148)
        Me.gbNKLieferschein.TabIndex = 1
        Me.gbNKLieferschein.TabStop = False
        Me.gbNKLieferschein.Text = "Lieferscheine"
        '
        'scNKLieferscheine
        '
        Me.scNKLieferscheine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scNKLieferscheine.Location = New System.Drawing.Point(3, 16)
        Me.scNKLieferscheine.Name = "scNKLieferscheine"
        '
        'scNKLieferscheine.Panel1
        '
        Me.scNKLieferscheine.Panel1.Controls.Add(Me.chbAktivLScheine)
        Me.scNKLieferscheine.Panel1.Controls.Add(Me.txbStartwertLScheine)
        Me.scNKLieferscheine.Panel1.Controls.Add(Me.lblStartwertLScheine)
        Me.scNKLieferscheine.Panel1.Controls.Add(Me.txbFormatLScheine)
        Me.scNKLieferscheine.Panel1.Controls.Add(Me.lblFormatLScheine)
        '
        'scNKLieferscheine.Panel2
        '
        Me.scNKLieferscheine.Panel2.Controls.Add(Me.txbNKBisLScheine)
        Me.scNKLieferscheine.Panel2.Controls.Add(Me.lblNKBisLScheine)
        Me.scNKLieferscheine.Panel2.Controls.Add(Me.txbNKVonLScheine)
        Me.scNKLieferscheine.Panel2.Controls.Add(Me.lblNKVonLScheine)
        Me.scNKLieferscheine.Panel2.Controls.Add(Me.txbVorschauLScheine)
        Me.scNKLieferscheine.Panel2.Controls.Add(Me.lblVorschauLScheine)
        Me.scNKLieferscheine.Size = New System.Drawing.Size(267, 129)
        Me.scNKLieferscheine.SplitterDistance = 117
        Me.scNKLieferscheine.TabIndex = 2
        Me.scNKLieferscheine.TabStop = False
        '
        'chbAktivLScheine
        '
        Me.chbAktivLScheine.AutoSize = True
        Me.chbAktivLScheine.Location = New System.Drawing.Point(3, 103)
        Me.chbAktivLScheine.Name = "chbAktivLScheine"
        Me.chbAktivLScheine.Size = New System.Drawing.Size(50, 17)
        Me.chbAktivLScheine.TabIndex = 3
        Me.chbAktivLScheine.Text = "Aktiv"
        Me.chbAktivLScheine.UseVisualStyleBackColor = True
        '
        'txbStartwertLScheine
        '
        Me.txbStartwertLScheine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbStartwertLScheine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbStartwertLScheine.Location = New System.Drawing.Point(2, 61)
        Me.txbStartwertLScheine.MaxLength = 0
        Me.txbStartwertLScheine.Name = "txbStartwertLScheine"
        Me.txbStartwertLScheine.Size = New System.Drawing.Size(112, 22)
        Me.txbStartwertLScheine.TabIndex = 2
        Me.txbStartwertLScheine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStartwertLScheine
        '
        Me.lblStartwertLScheine.AutoSize = True
        Me.lblStartwertLScheine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartwertLScheine.Location = New System.Drawing.Point(3, 45)
        Me.lblStartwertLScheine.Name = "lblStartwertLScheine"
        Me.lblStartwertLScheine.Size = New System.Drawing.Size(53, 13)
        Me.lblStartwertLScheine.TabIndex = 21
        Me.lblStartwertLScheine.Text = "Startwert"
        '
        'txbFormatLScheine
        '
        Me.txbFormatLScheine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFormatLScheine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFormatLScheine.Location = New System.Drawing.Point(2, 19)
        Me.txbFormatLScheine.MaxLength = 50
        Me.txbFormatLScheine.Name = "txbFormatLScheine"
        Me.txbFormatLScheine.Size = New System.Drawing.Size(112, 22)
        Me.txbFormatLScheine.TabIndex = 1
        Me.ttNK.SetToolTip(Me.txbFormatLScheine, resources.GetString("txbFormatLScheine.ToolTip"))
        '
        'lblFormatLScheine
        '
        Me.lblFormatLScheine.AutoSize = True
        Me.lblFormatLScheine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatLScheine.Location = New System.Drawing.Point(3, 3)
        Me.lblFormatLScheine.Name = "lblFormatLScheine"
        Me.lblFormatLScheine.Size = New System.Drawing.Size(41, 13)
        Me.lblFormatLScheine.TabIndex = 19
        Me.lblFormatLScheine.Text = "Format"
        '
        'txbNKBisLScheine
        '
        Me.txbNKBisLScheine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKBisLScheine.Enabled = False
        Me.txbNKBisLScheine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKBisLScheine.Location = New System.Drawing.Point(2, 103)
        Me.txbNKBisLScheine.MaxLength = 0
        Me.txbNKBisLScheine.Name = "txbNKBisLScheine"
        Me.txbNKBisLScheine.Size = New System.Drawing.Size(141, 22)
        Me.txbNKBisLScheine.TabIndex = 28
        Me.txbNKBisLScheine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKBisLScheine
        '
        Me.lblNKBisLScheine.AutoSize = True
        Me.lblNKBisLScheine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKBisLScheine.Location = New System.Drawing.Point(2, 87)
        Me.lblNKBisLScheine.Name = "lblNKBisLScheine"
        Me.lblNKBisLScheine.Size = New System.Drawing.Size(90, 13)
        Me.lblNKBisLScheine.TabIndex = 27
        Me.lblNKBisLScheine.Text = "Nummernkreis Bis"
        '
        'txbNKVonLScheine
        '
        Me.txbNKVonLScheine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKVonLScheine.Enabled = False
        Me.txbNKVonLScheine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKVonLScheine.Location = New System.Drawing.Point(2, 61)
        Me.txbNKVonLScheine.MaxLength = 0
        Me.txbNKVonLScheine.Name = "txbNKVonLScheine"
        Me.txbNKVonLScheine.Size = New System.Drawing.Size(141, 22)
        Me.txbNKVonLScheine.TabIndex = 26
        Me.txbNKVonLScheine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKVonLScheine
        '
        Me.lblNKVonLScheine.AutoSize = True
        Me.lblNKVonLScheine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKVonLScheine.Location = New System.Drawing.Point(3, 45)
        Me.lblNKVonLScheine.Name = "lblNKVonLScheine"
        Me.lblNKVonLScheine.Size = New System.Drawing.Size(95, 13)
        Me.lblNKVonLScheine.TabIndex = 25
        Me.lblNKVonLScheine.Text = "Nummernkreis Von"
        '
        'txbVorschauLScheine
        '
        Me.txbVorschauLScheine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbVorschauLScheine.Enabled = False
        Me.txbVorschauLScheine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbVorschauLScheine.Location = New System.Drawing.Point(2, 19)
        Me.txbVorschauLScheine.MaxLength = 30
        Me.txbVorschauLScheine.Name = "txbVorschauLScheine"
        Me.txbVorschauLScheine.Size = New System.Drawing.Size(141, 22)
        Me.txbVorschauLScheine.TabIndex = 24
        '
        'lblVorschauLScheine
        '
        Me.lblVorschauLScheine.AutoSize = True
        Me.lblVorschauLScheine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauLScheine.Location = New System.Drawing.Point(3, 3)
        Me.lblVorschauLScheine.Name = "lblVorschauLScheine"
        Me.lblVorschauLScheine.Size = New System.Drawing.Size(51, 13)
        Me.lblVorschauLScheine.TabIndex = 23
        Me.lblVorschauLScheine.Text = "Vorschau"
        '
        'gbNKAngebote
        '
        Me.gbNKAngebote.Controls.Add(Me.scNKAngebote)
        Me.gbNKAngebote.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbNKAngebote.Location = New System.Drawing.Point(5, 5)
        Me.gbNKAngebote.Name = "gbNKAngebote"
        Me.gbNKAngebote.Size = New System.Drawing.Size(273, 148)
        Me.gbNKAngebote.TabIndex = 0
        Me.gbNKAngebote.TabStop = False
        Me.gbNKAngebote.Text = "Angebote"
        '
        'scNKAngebote
        '
        Me.scNKAngebote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scNKAngebote.Location = New System.Drawing.Point(3, 16)
        Me.scNKAngebote.Name = "scNKAngebote"
        '
        'scNKAngebote.Panel1
        '
        Me.scNKAngebote.Panel1.Controls.Add(Me.chbAktivAngebote)
        Me.scNKAngebote.Panel1.Controls.Add(Me.txbStartwertAngebote)
        Me.scNKAngebote.Panel1.Controls.Add(Me.lblStartwertAngebote)
        Me.scNKAngebote.Panel1.Controls.Add(Me.txbFormatAngebote)
        Me.scNKAngebote.Panel1.Controls.Add(Me.lblFormatAngebote)
        '
        'scNKAngebote.Panel2
        '
        Me.scNKAngebote.Panel2.Controls.Add(Me.txbNKBisAngebote)
        Me.scNKAngebote.Panel2.Controls.Add(Me.lblNKBisAngebote)
        Me.scNKAngebote.Panel2.Controls.Add(Me.txbNKVonAngebote)
        Me.scNKAngebote.Panel2.Controls.Add(Me.lblNKVonAngebote)
        Me.scNKAngebote.Panel2.Controls.Add(Me.txbVorschauAngebote)
        Me.scNKAngebote.Panel2.Controls.Add(Me.lblVorschauAngebote)
        Me.scNKAngebote.Size = New System.Drawing.Size(267, 129)
        Me.scNKAngebote.SplitterDistance = 117
        Me.scNKAngebote.TabIndex = 1
        Me.scNKAngebote.TabStop = False
        '
        'chbAktivAngebote
        '
        Me.chbAktivAngebote.AutoSize = True
        Me.chbAktivAngebote.Location = New System.Drawing.Point(3, 103)
        Me.chbAktivAngebote.Name = "chbAktivAngebote"
        Me.chbAktivAngebote.Size = New System.Drawing.Size(50, 17)
        Me.chbAktivAngebote.TabIndex = 3
        Me.chbAktivAngebote.Text = "Aktiv"
        Me.chbAktivAngebote.UseVisualStyleBackColor = True
        '
        'txbStartwertAngebote
        '
        Me.txbStartwertAngebote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbStartwertAngebote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbStartwertAngebote.Location = New System.Drawing.Point(2, 61)
        Me.txbStartwertAngebote.MaxLength = 0
        Me.txbStartwertAngebote.Name = "txbStartwertAngebote"
        Me.txbStartwertAngebote.Size = New System.Drawing.Size(113, 22)
        Me.txbStartwertAngebote.TabIndex = 2
        Me.txbStartwertAngebote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStartwertAngebote
        '
        Me.lblStartwertAngebote.AutoSize = True
        Me.lblStartwertAngebote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartwertAngebote.Location = New System.Drawing.Point(3, 45)
        Me.lblStartwertAngebote.Name = "lblStartwertAngebote"
        Me.lblStartwertAngebote.Size = New System.Drawing.Size(53, 13)
        Me.lblStartwertAngebote.TabIndex = 21
        Me.lblStartwertAngebote.Text = "Startwert"
        '
        'txbFormatAngebote
        '
        Me.txbFormatAngebote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFormatAngebote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFormatAngebote.Location = New System.Drawing.Point(2, 19)
        Me.txbFormatAngebote.MaxLength = 50
        Me.txbFormatAngebote.Name = "txbFormatAngebote"
        Me.txbFormatAngebote.Size = New System.Drawing.Size(113, 22)
        Me.txbFormatAngebote.TabIndex = 1
        Me.ttNK.SetToolTip(Me.txbFormatAngebote, resources.GetString("txbFormatAngebote.ToolTip"))
        '
        'lblFormatAngebote
        '
        Me.lblFormatAngebote.AutoSize = True
        Me.lblFormatAngebote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatAngebote.Location = New System.Drawing.Point(3, 3)
        Me.lblFormatAngebote.Name = "lblFormatAngebote"
        Me.lblFormatAngebote.Size = New System.Drawing.Size(41, 13)
        Me.lblFormatAngebote.TabIndex = 19
        Me.lblFormatAngebote.Text = "Format"
        '
        'txbNKBisAngebote
        '
        Me.txbNKBisAngebote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKBisAngebote.Enabled = False
        Me.txbNKBisAngebote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKBisAngebote.Location = New System.Drawing.Point(2, 103)
        Me.txbNKBisAngebote.MaxLength = 0
        Me.txbNKBisAngebote.Name = "txbNKBisAngebote"
        Me.txbNKBisAngebote.Size = New System.Drawing.Size(143, 22)
        Me.txbNKBisAngebote.TabIndex = 28
        Me.txbNKBisAngebote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKBisAngebote
        '
        Me.lblNKBisAngebote.AutoSize = True
        Me.lblNKBisAngebote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKBisAngebote.Location = New System.Drawing.Point(2, 87)
        Me.lblNKBisAngebote.Name = "lblNKBisAngebote"
        Me.lblNKBisAngebote.Size = New System.Drawing.Size(90, 13)
        Me.lblNKBisAngebote.TabIndex = 27
        Me.lblNKBisAngebote.Text = "Nummernkreis Bis"
        '
        'txbNKVonAngebote
        '
        Me.txbNKVonAngebote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKVonAngebote.Enabled = False
        Me.txbNKVonAngebote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKVonAngebote.Location = New System.Drawing.Point(2, 61)
        Me.txbNKVonAngebote.MaxLength = 0
        Me.txbNKVonAngebote.Name = "txbNKVonAngebote"
        Me.txbNKVonAngebote.Size = New System.Drawing.Size(143, 22)
        Me.txbNKVonAngebote.TabIndex = 26
        Me.txbNKVonAngebote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKVonAngebote
        '
        Me.lblNKVonAngebote.AutoSize = True
        Me.lblNKVonAngebote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKVonAngebote.Location = New System.Drawing.Point(3, 45)
        Me.lblNKVonAngebote.Name = "lblNKVonAngebote"
        Me.lblNKVonAngebote.Size = New System.Drawing.Size(95, 13)
        Me.lblNKVonAngebote.TabIndex = 25
        Me.lblNKVonAngebote.Text = "Nummernkreis Von"
        '
        'txbVorschauAngebote
        '
        Me.txbVorschauAngebote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbVorschauAngebote.Enabled = False
        Me.txbVorschauAngebote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbVorschauAngebote.Location = New System.Drawing.Point(2, 19)
        Me.txbVorschauAngebote.MaxLength = 30
        Me.txbVorschauAngebote.Name = "txbVorschauAngebote"
        Me.txbVorschauAngebote.Size = New System.Drawing.Size(143, 22)
        Me.txbVorschauAngebote.TabIndex = 24
        '
        'lblVorschauAngebote
        '
        Me.lblVorschauAngebote.AutoSize = True
        Me.lblVorschauAngebote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauAngebote.Location = New System.Drawing.Point(3, 3)
        Me.lblVorschauAngebote.Name = "lblVorschauAngebote"
        Me.lblVorschauAngebote.Size = New System.Drawing.Size(51, 13)
        Me.lblVorschauAngebote.TabIndex = 23
        Me.lblVorschauAngebote.Text = "Vorschau"
        '
        'gbNKBestellungen
        '
        Me.gbNKBestellungen.Controls.Add(Me.scNKBestellungen)
        Me.gbNKBestellungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbNKBestellungen.Location = New System.Drawing.Point(5, 153)
        Me.gbNKBestellungen.Name = "gbNKBestellungen"
        Me.gbNKBestellungen.Size = New System.Drawing.Size(245, 148)
        Me.gbNKBestellungen.TabIndex = 2
        Me.gbNKBestellungen.TabStop = False
        Me.gbNKBestellungen.Text = "Bestellungen"
        '
        'scNKBestellungen
        '
        Me.scNKBestellungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scNKBestellungen.Location = New System.Drawing.Point(3, 16)
        Me.scNKBestellungen.Name = "scNKBestellungen"
        '
        'scNKBestellungen.Panel1
        '
        Me.scNKBestellungen.Panel1.Controls.Add(Me.chbAktivBestellungen)
        Me.scNKBestellungen.Panel1.Controls.Add(Me.CheckBox1)
        Me.scNKBestellungen.Panel1.Controls.Add(Me.txbStartwertBestellungen)
        Me.scNKBestellungen.Panel1.Controls.Add(Me.lblStartwertBestellungen)
        Me.scNKBestellungen.Panel1.Controls.Add(Me.txbFormatBestellungen)
        Me.scNKBestellungen.Panel1.Controls.Add(Me.lblFormatBestellungen)
        '
        'scNKBestellungen.Panel2
        '
        Me.scNKBestellungen.Panel2.Controls.Add(Me.txbNKBisBestellungen)
        Me.scNKBestellungen.Panel2.Controls.Add(Me.lblNKBisBestellungen)
        Me.scNKBestellungen.Panel2.Controls.Add(Me.TextBox3)
        Me.scNKBestellungen.Panel2.Controls.Add(Me.Label11)
        Me.scNKBestellungen.Panel2.Controls.Add(Me.txbNKVonBestellungen)
        Me.scNKBestellungen.Panel2.Controls.Add(Me.lblNKVonBestellungen)
        Me.scNKBestellungen.Panel2.Controls.Add(Me.txbVorschauBestellungen)
        Me.scNKBestellungen.Panel2.Controls.Add(Me.lblVorschauBestellungen)
        Me.scNKBestellungen.Size = New System.Drawing.Size(239, 129)
        Me.scNKBestellungen.SplitterDistance = 104
        Me.scNKBestellungen.TabIndex = 2
        Me.scNKBestellungen.TabStop = False
        '
        'chbAktivBestellungen
        '
        Me.chbAktivBestellungen.AutoSize = True
        Me.chbAktivBestellungen.Location = New System.Drawing.Point(6, 103)
        Me.chbAktivBestellungen.Name = "chbAktivBestellungen"
        Me.chbAktivBestellungen.Size = New System.Drawing.Size(50, 17)
        Me.chbAktivBestellungen.TabIndex = 3
        Me.chbAktivBestellungen.Text = "Aktiv"
        Me.chbAktivBestellungen.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(3, 150)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(50, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Aktiv"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txbStartwertBestellungen
        '
        Me.txbStartwertBestellungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbStartwertBestellungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbStartwertBestellungen.Location = New System.Drawing.Point(2, 61)
        Me.txbStartwertBestellungen.MaxLength = 0
        Me.txbStartwertBestellungen.Name = "txbStartwertBestellungen"
        Me.txbStartwertBestellungen.Size = New System.Drawing.Size(99, 22)
        Me.txbStartwertBestellungen.TabIndex = 2
        Me.txbStartwertBestellungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStartwertBestellungen
        '
        Me.lblStartwertBestellungen.AutoSize = True
        Me.lblStartwertBestellungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartwertBestellungen.Location = New System.Drawing.Point(3, 45)
        Me.lblStartwertBestellungen.Name = "lblStartwertBestellungen"
        Me.lblStartwertBestellungen.Size = New System.Drawing.Size(53, 13)
        Me.lblStartwertBestellungen.TabIndex = 21
        Me.lblStartwertBestellungen.Text = "Startwert"
        '
        'txbFormatBestellungen
        '
        Me.txbFormatBestellungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFormatBestellungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFormatBestellungen.Location = New System.Drawing.Point(2, 19)
        Me.txbFormatBestellungen.MaxLength = 50
        Me.txbFormatBestellungen.Name = "txbFormatBestellungen"
        Me.txbFormatBestellungen.Size = New System.Drawing.Size(99, 22)
        Me.txbFormatBestellungen.TabIndex = 1
        Me.ttNK.SetToolTip(Me.txbFormatBestellungen, resources.GetString("txbFormatBestellungen.ToolTip"))
        '
        'lblFormatBestellungen
        '
        Me.lblFormatBestellungen.AutoSize = True
        Me.lblFormatBestellungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatBestellungen.Location = New System.Drawing.Point(3, 3)
        Me.lblFormatBestellungen.Name = "lblFormatBestellungen"
        Me.lblFormatBestellungen.Size = New System.Drawing.Size(41, 13)
        Me.lblFormatBestellungen.TabIndex = 19
        Me.lblFormatBestellungen.Text = "Format"
        '
        'txbNKBisBestellungen
        '
        Me.txbNKBisBestellungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKBisBestellungen.Enabled = False
        Me.txbNKBisBestellungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKBisBestellungen.Location = New System.Drawing.Point(3, 103)
        Me.txbNKBisBestellungen.MaxLength = 0
        Me.txbNKBisBestellungen.Name = "txbNKBisBestellungen"
        Me.txbNKBisBestellungen.Size = New System.Drawing.Size(123, 22)
        Me.txbNKBisBestellungen.TabIndex = 30
        Me.txbNKBisBestellungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKBisBestellungen
        '
        Me.lblNKBisBestellungen.AutoSize = True
        Me.lblNKBisBestellungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKBisBestellungen.Location = New System.Drawing.Point(0, 87)
        Me.lblNKBisBestellungen.Name = "lblNKBisBestellungen"
        Me.lblNKBisBestellungen.Size = New System.Drawing.Size(90, 13)
        Me.lblNKBisBestellungen.TabIndex = 29
        Me.lblNKBisBestellungen.Text = "Nummernkreis Bis"
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(2, 150)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(126, 22)
        Me.TextBox3.TabIndex = 28
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 134)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Nummernkreis Bis"
        '
        'txbNKVonBestellungen
        '
        Me.txbNKVonBestellungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKVonBestellungen.Enabled = False
        Me.txbNKVonBestellungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKVonBestellungen.Location = New System.Drawing.Point(2, 61)
        Me.txbNKVonBestellungen.MaxLength = 0
        Me.txbNKVonBestellungen.Name = "txbNKVonBestellungen"
        Me.txbNKVonBestellungen.Size = New System.Drawing.Size(126, 22)
        Me.txbNKVonBestellungen.TabIndex = 26
        Me.txbNKVonBestellungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKVonBestellungen
        '
        Me.lblNKVonBestellungen.AutoSize = True
        Me.lblNKVonBestellungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKVonBestellungen.Location = New System.Drawing.Point(3, 45)
        Me.lblNKVonBestellungen.Name = "lblNKVonBestellungen"
        Me.lblNKVonBestellungen.Size = New System.Drawing.Size(95, 13)
        Me.lblNKVonBestellungen.TabIndex = 25
        Me.lblNKVonBestellungen.Text = "Nummernkreis Von"
        '
        'txbVorschauBestellungen
        '
        Me.txbVorschauBestellungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbVorschauBestellungen.Enabled = False
        Me.txbVorschauBestellungen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbVorschauBestellungen.Location = New System.Drawing.Point(2, 19)
        Me.txbVorschauBestellungen.MaxLength = 30
        Me.txbVorschauBestellungen.Name = "txbVorschauBestellungen"
        Me.txbVorschauBestellungen.Size = New System.Drawing.Size(126, 22)
        Me.txbVorschauBestellungen.TabIndex = 24
        '
        'lblVorschauBestellungen
        '
        Me.lblVorschauBestellungen.AutoSize = True
        Me.lblVorschauBestellungen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauBestellungen.Location = New System.Drawing.Point(3, 3)
        Me.lblVorschauBestellungen.Name = "lblVorschauBestellungen"
        Me.lblVorschauBestellungen.Size = New System.Drawing.Size(51, 13)
        Me.lblVorschauBestellungen.TabIndex = 23
        Me.lblVorschauBestellungen.Text = "Vorschau"
        '
        'gbNKAuftBest
        '
        Me.gbNKAuftBest.Controls.Add(Me.scNKAuftBest)
        Me.gbNKAuftBest.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbNKAuftBest.Location = New System.Drawing.Point(5, 5)
        Me.gbNKAuftBest.Name = "gbNKAuftBest"
        Me.gbNKAuftBest.Size = New System.Drawing.Size(245, 148)
        Me.gbNKAuftBest.TabIndex = 1
        Me.gbNKAuftBest.TabStop = False
        Me.gbNKAuftBest.Text = "Auftragsbestätigung"
        '
        'scNKAuftBest
        '
        Me.scNKAuftBest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scNKAuftBest.Location = New System.Drawing.Point(3, 16)
        Me.scNKAuftBest.Name = "scNKAuftBest"
        '
        'scNKAuftBest.Panel1
        '
        Me.scNKAuftBest.Panel1.Controls.Add(Me.chbAktivAuftBest)
        Me.scNKAuftBest.Panel1.Controls.Add(Me.txbStartwertAuftBest)
        Me.scNKAuftBest.Panel1.Controls.Add(Me.lblStartwertAuftBest)
        Me.scNKAuftBest.Panel1.Controls.Add(Me.txbFormatAuftBest)
        Me.scNKAuftBest.Panel1.Controls.Add(Me.lblFormatAuftBest)
        '
        'scNKAuftBest.Panel2
        '
        Me.scNKAuftBest.Panel2.Controls.Add(Me.txbNKBisAuftBest)
        Me.scNKAuftBest.Panel2.Controls.Add(Me.lblNKBisAuftBest)
        Me.scNKAuftBest.Panel2.Controls.Add(Me.txbNKVonAuftBest)
        Me.scNKAuftBest.Panel2.Controls.Add(Me.lblNKVonAuftBest)
        Me.scNKAuftBest.Panel2.Controls.Add(Me.txbVorschauAuftBest)
        Me.scNKAuftBest.Panel2.Controls.Add(Me.lblVorschauAuftBest)
        Me.scNKAuftBest.Size = New System.Drawing.Size(239, 129)
        Me.scNKAuftBest.SplitterDistance = 104
        Me.scNKAuftBest.TabIndex = 1
        Me.scNKAuftBest.TabStop = False
        '
        'chbAktivAuftBest
        '
        Me.chbAktivAuftBest.AutoSize = True
        Me.chbAktivAuftBest.Location = New System.Drawing.Point(3, 103)
        Me.chbAktivAuftBest.Name = "chbAktivAuftBest"
        Me.chbAktivAuftBest.Size = New System.Drawing.Size(50, 17)
        Me.chbAktivAuftBest.TabIndex = 3
        Me.chbAktivAuftBest.Text = "Aktiv"
        Me.chbAktivAuftBest.UseVisualStyleBackColor = True
        '
        'txbStartwertAuftBest
        '
        Me.txbStartwertAuftBest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbStartwertAuftBest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbStartwertAuftBest.Location = New System.Drawing.Point(2, 61)
        Me.txbStartwertAuftBest.MaxLength = 0
        Me.txbStartwertAuftBest.Name = "txbStartwertAuftBest"
        Me.txbStartwertAuftBest.Size = New System.Drawing.Size(99, 22)
        Me.txbStartwertAuftBest.TabIndex = 2
        Me.txbStartwertAuftBest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStartwertAuftBest
        '
        Me.lblStartwertAuftBest.AutoSize = True
        Me.lblStartwertAuftBest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartwertAuftBest.Location = New System.Drawing.Point(3, 45)
        Me.lblStartwertAuftBest.Name = "lblStartwertAuftBest"
        Me.lblStartwertAuftBest.Size = New System.Drawing.Size(53, 13)
        Me.lblStartwertAuftBest.TabIndex = 21
        Me.lblStartwertAuftBest.Text = "Startwert"
        '
        'txbFormatAuftBest
        '
        Me.txbFormatAuftBest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFormatAuftBest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFormatAuftBest.Location = New System.Drawing.Point(2, 19)
        Me.txbFormatAuftBest.MaxLength = 50
        Me.txbFormatAuftBest.Name = "txbFormatAuftBest"
        Me.txbFormatAuftBest.Size = New System.Drawing.Size(99, 22)
        Me.txbFormatAuftBest.TabIndex = 1
        Me.ttNK.SetToolTip(Me.txbFormatAuftBest, resources.GetString("txbFormatAuftBest.ToolTip"))
        '
        'lblFormatAuftBest
        '
        Me.lblFormatAuftBest.AutoSize = True
        Me.lblFormatAuftBest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatAuftBest.Location = New System.Drawing.Point(3, 3)
        Me.lblFormatAuftBest.Name = "lblFormatAuftBest"
        Me.lblFormatAuftBest.Size = New System.Drawing.Size(41, 13)
        Me.lblFormatAuftBest.TabIndex = 19
        Me.lblFormatAuftBest.Text = "Format"
        '
        'txbNKBisAuftBest
        '
        Me.txbNKBisAuftBest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKBisAuftBest.Enabled = False
        Me.txbNKBisAuftBest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKBisAuftBest.Location = New System.Drawing.Point(2, 103)
        Me.txbNKBisAuftBest.MaxLength = 0
        Me.txbNKBisAuftBest.Name = "txbNKBisAuftBest"
        Me.txbNKBisAuftBest.Size = New System.Drawing.Size(126, 22)
        Me.txbNKBisAuftBest.TabIndex = 28
        Me.txbNKBisAuftBest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKBisAuftBest
        '
        Me.lblNKBisAuftBest.AutoSize = True
        Me.lblNKBisAuftBest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKBisAuftBest.Location = New System.Drawing.Point(2, 87)
        Me.lblNKBisAuftBest.Name = "lblNKBisAuftBest"
        Me.lblNKBisAuftBest.Size = New System.Drawing.Size(90, 13)
        Me.lblNKBisAuftBest.TabIndex = 27
        Me.lblNKBisAuftBest.Text = "Nummernkreis Bis"
        '
        'txbNKVonAuftBest
        '
        Me.txbNKVonAuftBest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNKVonAuftBest.Enabled = False
        Me.txbNKVonAuftBest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNKVonAuftBest.Location = New System.Drawing.Point(2, 61)
        Me.txbNKVonAuftBest.MaxLength = 0
        Me.txbNKVonAuftBest.Name = "txbNKVonAuftBest"
        Me.txbNKVonAuftBest.Size = New System.Drawing.Size(126, 22)
        Me.txbNKVonAuftBest.TabIndex = 26
        Me.txbNKVonAuftBest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNKVonAuftBest
        '
        Me.lblNKVonAuftBest.AutoSize = True
        Me.lblNKVonAuftBest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNKVonAuftBest.Location = New System.Drawing.Point(3, 45)
        Me.lblNKVonAuftBest.Name = "lblNKVonAuftBest"
        Me.lblNKVonAuftBest.Size = New System.Drawing.Size(95, 13)
        Me.lblNKVonAuftBest.TabIndex = 25
        Me.lblNKVonAuftBest.Text = "Nummernkreis Von"
        '
        'txbVorschauAuftBest
        '
        Me.txbVorschauAuftBest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbVorschauAuftBest.Enabled = False
        Me.txbVorschauAuftBest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbVorschauAuftBest.Location = New System.Drawing.Point(2, 19)
        Me.txbVorschauAuftBest.MaxLength = 30
        Me.txbVorschauAuftBest.Name = "txbVorschauAuftBest"
        Me.txbVorschauAuftBest.Size = New System.Drawing.Size(126, 22)
        Me.txbVorschauAuftBest.TabIndex = 24
        '
        'lblVorschauAuftBest
        '
        Me.lblVorschauAuftBest.AutoSize = True
        Me.lblVorschauAuftBest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauAuftBest.Location = New System.Drawing.Point(3, 3)
        Me.lblVorschauAuftBest.Name = "lblVorschauAuftBest"
        Me.lblVorschauAuftBest.Size = New System.Drawing.Size(51, 13)
        Me.lblVorschauAuftBest.TabIndex = 23
        Me.lblVorschauAuftBest.Text = "Vorschau"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(855, 25)
        Me.Panel1.TabIndex = 1
        '
        'tpLager
        '
        Me.tpLager.Controls.Add(Me.scLager)
        Me.tpLager.Controls.Add(Me.panLager)
        Me.tpLager.Location = New System.Drawing.Point(4, 22)
        Me.tpLager.Name = "tpLager"
        Me.tpLager.Size = New System.Drawing.Size(855, 528)
        Me.tpLager.TabIndex = 3
        Me.tpLager.Text = "Lager - Qualitäten - Gültigkeitszeitraum"
        Me.tpLager.UseVisualStyleBackColor = True
        '
        'scLager
        '
        Me.scLager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLager.Location = New System.Drawing.Point(0, 25)
        Me.scLager.Name = "scLager"
        '
        'scLager.Panel1
        '
        Me.scLager.Panel1.Controls.Add(Me.gbPositionsbeschreibungen)
        '
        'scLager.Panel2
        '
        Me.scLager.Panel2.Controls.Add(Me.scQualitaeten)
        Me.scLager.Size = New System.Drawing.Size(855, 503)
        Me.scLager.SplitterDistance = 207
        Me.scLager.TabIndex = 1
        Me.scLager.TabStop = False
        '
        'gbPositionsbeschreibungen
        '
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblPositionOhneAngabe)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.txbPositionOhneAngabeText)
    End Sub

End Class
