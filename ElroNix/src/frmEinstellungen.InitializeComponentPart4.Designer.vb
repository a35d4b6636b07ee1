Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinstellungen))
        '
        'chbAktivAuftBest
        '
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
        Me.tpLager.Size = New System.Drawing.Size(855, 530)
        Me.tpLager.TabIndex = 3
        Me.tpLager.Text = "Lager / Qualitäten / Gültigkeitszeitraum"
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
        Me.scLager.Size = New System.Drawing.Size(855, 505)
        Me.scLager.SplitterDistance = 207
        Me.scLager.TabIndex = 1
        Me.scLager.TabStop = False
        '
        'gbPositionsbeschreibungen
        '
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblPositionOhneAngabe)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.txbPositionOhneAngabeText)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblOhnePosAngabe)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.chbLID5Aktiv)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.txbLID5Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblLID5Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.chbLID4Aktiv)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.txbLID4Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblLID4Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.chbLID3Aktiv)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.txbLID3Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblLID3Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.chbLID2Aktiv)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.txbLID2Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblLID2Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.chbLID1Aktiv)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.txbLID1Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblLID1Name)
        Me.gbPositionsbeschreibungen.Controls.Add(Me.lblPositionen)
        Me.gbPositionsbeschreibungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPositionsbeschreibungen.Location = New System.Drawing.Point(0, 0)
        Me.gbPositionsbeschreibungen.Margin = New System.Windows.Forms.Padding(5)
        Me.gbPositionsbeschreibungen.Name = "gbPositionsbeschreibungen"
        Me.gbPositionsbeschreibungen.Size = New System.Drawing.Size(207, 505)
        Me.gbPositionsbeschreibungen.TabIndex = 0
        Me.gbPositionsbeschreibungen.TabStop = False
        Me.gbPositionsbeschreibungen.Text = "Lager-Positionen"
        '
        'lblPositionOhneAngabe
        '
        Me.lblPositionOhneAngabe.AutoSize = True
        Me.lblPositionOhneAngabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPositionOhneAngabe.Location = New System.Drawing.Point(9, 308)
        Me.lblPositionOhneAngabe.Name = "lblPositionOhneAngabe"
        Me.lblPositionOhneAngabe.Size = New System.Drawing.Size(136, 15)
        Me.lblPositionOhneAngabe.TabIndex = 52
        Me.lblPositionOhneAngabe.Text = "Ohne Positions-Angabe"
        '
        'txbPositionOhneAngabeText
        '
        Me.txbPositionOhneAngabeText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPositionOhneAngabeText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPositionOhneAngabeText.Location = New System.Drawing.Point(27, 348)
        Me.txbPositionOhneAngabeText.MaxLength = 15
        Me.txbPositionOhneAngabeText.Name = "txbPositionOhneAngabeText"
        Me.txbPositionOhneAngabeText.Size = New System.Drawing.Size(159, 22)
        Me.txbPositionOhneAngabeText.TabIndex = 36
        '
        'lblOhnePosAngabe
        '
        Me.lblOhnePosAngabe.AutoSize = True
        Me.lblOhnePosAngabe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOhnePosAngabe.Location = New System.Drawing.Point(28, 332)
        Me.lblOhnePosAngabe.Name = "lblOhnePosAngabe"
        Me.lblOhnePosAngabe.Size = New System.Drawing.Size(45, 13)
        Me.lblOhnePosAngabe.TabIndex = 51
        Me.lblOhnePosAngabe.Text = "Freitext"
        '
        'chbLID5Aktiv
        '
        Me.chbLID5Aktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbLID5Aktiv.AutoSize = True
        Me.chbLID5Aktiv.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbLID5Aktiv.Location = New System.Drawing.Point(163, 245)
        Me.chbLID5Aktiv.Name = "chbLID5Aktiv"
        Me.chbLID5Aktiv.Size = New System.Drawing.Size(35, 31)
        Me.chbLID5Aktiv.TabIndex = 35
        Me.chbLID5Aktiv.Text = "Aktiv"
        Me.chbLID5Aktiv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbLID5Aktiv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbLID5Aktiv.UseVisualStyleBackColor = True
        '
        'txbLID5Name
        '
        Me.txbLID5Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID5Name.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID5Name.Location = New System.Drawing.Point(27, 258)
        Me.txbLID5Name.MaxLength = 50
        Me.txbLID5Name.Name = "txbLID5Name"
        Me.txbLID5Name.Size = New System.Drawing.Size(113, 22)
        Me.txbLID5Name.TabIndex = 34
        '
        'lblLID5Name
        '
        Me.lblLID5Name.AutoSize = True
        Me.lblLID5Name.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID5Name.Location = New System.Drawing.Point(28, 243)
        Me.lblLID5Name.Name = "lblLID5Name"
        Me.lblLID5Name.Size = New System.Drawing.Size(68, 13)
        Me.lblLID5Name.TabIndex = 33
        Me.lblLID5Name.Text = "Pos.-Name 5"
        '
        'chbLID4Aktiv
        '
        Me.chbLID4Aktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbLID4Aktiv.AutoSize = True
        Me.chbLID4Aktiv.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbLID4Aktiv.Location = New System.Drawing.Point(163, 192)
        Me.chbLID4Aktiv.Name = "chbLID4Aktiv"
        Me.chbLID4Aktiv.Size = New System.Drawing.Size(35, 31)
        Me.chbLID4Aktiv.TabIndex = 32
        Me.chbLID4Aktiv.Text = "Aktiv"
        Me.chbLID4Aktiv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbLID4Aktiv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbLID4Aktiv.UseVisualStyleBackColor = True
        '
        'txbLID4Name
        '
        Me.txbLID4Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID4Name.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID4Name.Location = New System.Drawing.Point(27, 205)
        Me.txbLID4Name.MaxLength = 50
        Me.txbLID4Name.Name = "txbLID4Name"
        Me.txbLID4Name.Size = New System.Drawing.Size(113, 22)
        Me.txbLID4Name.TabIndex = 31
        '
        'lblLID4Name
        '
        Me.lblLID4Name.AutoSize = True
        Me.lblLID4Name.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID4Name.Location = New System.Drawing.Point(28, 190)
        Me.lblLID4Name.Name = "lblLID4Name"
        Me.lblLID4Name.Size = New System.Drawing.Size(68, 13)
        Me.lblLID4Name.TabIndex = 30
        Me.lblLID4Name.Text = "Pos.-Name 4"
        '
        'chbLID3Aktiv
        '
        Me.chbLID3Aktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbLID3Aktiv.AutoSize = True
        Me.chbLID3Aktiv.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbLID3Aktiv.Location = New System.Drawing.Point(163, 144)
        Me.chbLID3Aktiv.Name = "chbLID3Aktiv"
        Me.chbLID3Aktiv.Size = New System.Drawing.Size(35, 31)
        Me.chbLID3Aktiv.TabIndex = 29
        Me.chbLID3Aktiv.Text = "Aktiv"
        Me.chbLID3Aktiv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbLID3Aktiv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbLID3Aktiv.UseVisualStyleBackColor = True
        '
        'txbLID3Name
        '
        Me.txbLID3Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID3Name.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID3Name.Location = New System.Drawing.Point(27, 157)
        Me.txbLID3Name.MaxLength = 50
        Me.txbLID3Name.Name = "txbLID3Name"
        Me.txbLID3Name.Size = New System.Drawing.Size(113, 22)
        Me.txbLID3Name.TabIndex = 28
        '
        'lblLID3Name
        '
        Me.lblLID3Name.AutoSize = True
        Me.lblLID3Name.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID3Name.Location = New System.Drawing.Point(28, 142)
        Me.lblLID3Name.Name = "lblLID3Name"
        Me.lblLID3Name.Size = New System.Drawing.Size(68, 13)
        Me.lblLID3Name.TabIndex = 27
        Me.lblLID3Name.Text = "Pos.-Name 3"
        '
        'chbLID2Aktiv
        '
        Me.chbLID2Aktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbLID2Aktiv.AutoSize = True
        Me.chbLID2Aktiv.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbLID2Aktiv.Location = New System.Drawing.Point(163, 93)
        Me.chbLID2Aktiv.Name = "chbLID2Aktiv"
        Me.chbLID2Aktiv.Size = New System.Drawing.Size(35, 31)
        Me.chbLID2Aktiv.TabIndex = 26
        Me.chbLID2Aktiv.Text = "Aktiv"
        Me.chbLID2Aktiv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbLID2Aktiv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbLID2Aktiv.UseVisualStyleBackColor = True
        '
        'txbLID2Name
        '
        Me.txbLID2Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID2Name.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID2Name.Location = New System.Drawing.Point(27, 106)
        Me.txbLID2Name.MaxLength = 50
        Me.txbLID2Name.Name = "txbLID2Name"
        Me.txbLID2Name.Size = New System.Drawing.Size(113, 22)
        Me.txbLID2Name.TabIndex = 25
        '
        'lblLID2Name
        '
        Me.lblLID2Name.AutoSize = True
        Me.lblLID2Name.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID2Name.Location = New System.Drawing.Point(28, 91)
        Me.lblLID2Name.Name = "lblLID2Name"
        Me.lblLID2Name.Size = New System.Drawing.Size(68, 13)
        Me.lblLID2Name.TabIndex = 24
        Me.lblLID2Name.Text = "Pos.-Name 2"
        '
        'chbLID1Aktiv
        '
        Me.chbLID1Aktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbLID1Aktiv.AutoSize = True
        Me.chbLID1Aktiv.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbLID1Aktiv.Location = New System.Drawing.Point(163, 44)
        Me.chbLID1Aktiv.Name = "chbLID1Aktiv"
        Me.chbLID1Aktiv.Size = New System.Drawing.Size(35, 31)
        Me.chbLID1Aktiv.TabIndex = 23
        Me.chbLID1Aktiv.Text = "Aktiv"
        Me.chbLID1Aktiv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbLID1Aktiv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbLID1Aktiv.UseVisualStyleBackColor = True
        Me.chbLID1Aktiv.Visible = False
        '
        'txbLID1Name
        '
        Me.txbLID1Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID1Name.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID1Name.Location = New System.Drawing.Point(27, 57)
        Me.txbLID1Name.MaxLength = 50
        Me.txbLID1Name.Name = "txbLID1Name"
        Me.txbLID1Name.Size = New System.Drawing.Size(113, 22)
        Me.txbLID1Name.TabIndex = 22
        '
        'lblLID1Name
        '
        Me.lblLID1Name.AutoSize = True
        Me.lblLID1Name.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID1Name.Location = New System.Drawing.Point(28, 42)
        Me.lblLID1Name.Name = "lblLID1Name"
        Me.lblLID1Name.Size = New System.Drawing.Size(68, 13)
        Me.lblLID1Name.TabIndex = 21
        Me.lblLID1Name.Text = "Pos.-Name 1"
        '
        'lblPositionen
        '
        Me.lblPositionen.AutoSize = True
        Me.lblPositionen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPositionen.Location = New System.Drawing.Point(9, 21)
        Me.lblPositionen.Name = "lblPositionen"
        Me.lblPositionen.Size = New System.Drawing.Size(71, 16)
        Me.lblPositionen.TabIndex = 0
        Me.lblPositionen.Text = "Positionen"
        '
        'scQualitaeten
        '
        Me.scQualitaeten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scQualitaeten.Location = New System.Drawing.Point(0, 0)
        Me.scQualitaeten.Name = "scQualitaeten"
        '
        'scQualitaeten.Panel1
        '
        Me.scQualitaeten.Panel1.Controls.Add(Me.gbQualitaeten)
        '
        'scQualitaeten.Panel2
        '
        Me.scQualitaeten.Panel2.Controls.Add(Me.gbGueltigkeitszeitraum)
        Me.scQualitaeten.Size = New System.Drawing.Size(644, 505)
        Me.scQualitaeten.SplitterDistance = 319
        Me.scQualitaeten.TabIndex = 0
        Me.scQualitaeten.TabStop = False
        '
        'gbQualitaeten
        '
        Me.gbQualitaeten.Controls.Add(Me.lblQualitaetOhneAngabe)
        Me.gbQualitaeten.Controls.Add(Me.txbQualitaetOhneAngabeText)
        Me.gbQualitaeten.Controls.Add(Me.lblOhenQualAngabe)
        Me.gbQualitaeten.Controls.Add(Me.txbQualID2DefWert)
        Me.gbQualitaeten.Controls.Add(Me.lblQualID2DefWert)
        Me.gbQualitaeten.Controls.Add(Me.txbQualID1DefWert)
        Me.gbQualitaeten.Controls.Add(Me.lblQualID1DefWert)
        Me.gbQualitaeten.Controls.Add(Me.chbQualID2Aktiv)
        Me.gbQualitaeten.Controls.Add(Me.txbQualID2Name)
        Me.gbQualitaeten.Controls.Add(Me.lblQualID2Name)
        Me.gbQualitaeten.Controls.Add(Me.chbQualID1Aktiv)
        Me.gbQualitaeten.Controls.Add(Me.txbQualID1Name)
        Me.gbQualitaeten.Controls.Add(Me.lblQualID1Name)
        Me.gbQualitaeten.Controls.Add(Me.lblQualitaeten)
        Me.gbQualitaeten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbQualitaeten.Location = New System.Drawing.Point(0, 0)
        Me.gbQualitaeten.Margin = New System.Windows.Forms.Padding(5)
        Me.gbQualitaeten.Name = "gbQualitaeten"
        Me.gbQualitaeten.Size = New System.Drawing.Size(319, 505)
        Me.gbQualitaeten.TabIndex = 1
        Me.gbQualitaeten.TabStop = False
        Me.gbQualitaeten.Text = "Qualitäts-Beschreibungen"
        '
        'lblQualitaetOhneAngabe
        '
        Me.lblQualitaetOhneAngabe.AutoSize = True
        Me.lblQualitaetOhneAngabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualitaetOhneAngabe.Location = New System.Drawing.Point(9, 308)
        Me.lblQualitaetOhneAngabe.Name = "lblQualitaetOhneAngabe"
        Me.lblQualitaetOhneAngabe.Size = New System.Drawing.Size(134, 15)
        Me.lblQualitaetOhneAngabe.TabIndex = 55
        Me.lblQualitaetOhneAngabe.Text = "Ohne Qualitäts-Angabe"
        '
        'txbQualitaetOhneAngabeText
        '
        Me.txbQualitaetOhneAngabeText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualitaetOhneAngabeText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualitaetOhneAngabeText.Location = New System.Drawing.Point(27, 348)
        Me.txbQualitaetOhneAngabeText.MaxLength = 15
        Me.txbQualitaetOhneAngabeText.Name = "txbQualitaetOhneAngabeText"
        Me.txbQualitaetOhneAngabeText.Size = New System.Drawing.Size(271, 22)
        Me.txbQualitaetOhneAngabeText.TabIndex = 28
        '
        'lblOhenQualAngabe
        '
        Me.lblOhenQualAngabe.AutoSize = True
        Me.lblOhenQualAngabe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOhenQualAngabe.Location = New System.Drawing.Point(28, 332)
        Me.lblOhenQualAngabe.Name = "lblOhenQualAngabe"
        Me.lblOhenQualAngabe.Size = New System.Drawing.Size(45, 13)
        Me.lblOhenQualAngabe.TabIndex = 54
        Me.lblOhenQualAngabe.Text = "Freitext"
        '
        'txbQualID2DefWert
        '
        Me.txbQualID2DefWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID2DefWert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID2DefWert.Location = New System.Drawing.Point(27, 206)
        Me.txbQualID2DefWert.MaxLength = 10
        Me.txbQualID2DefWert.Name = "txbQualID2DefWert"
        Me.txbQualID2DefWert.Size = New System.Drawing.Size(271, 22)
        Me.txbQualID2DefWert.TabIndex = 27
        '
        'lblQualID2DefWert
        '
        Me.lblQualID2DefWert.AutoSize = True
        Me.lblQualID2DefWert.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID2DefWert.Location = New System.Drawing.Point(27, 191)
        Me.lblQualID2DefWert.Name = "lblQualID2DefWert"
        Me.lblQualID2DefWert.Size = New System.Drawing.Size(110, 13)
        Me.lblQualID2DefWert.TabIndex = 29
        Me.lblQualID2DefWert.Text = "Defaultwert:  Name 2"
        '
        'txbQualID1DefWert
        '
        Me.txbQualID1DefWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID1DefWert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID1DefWert.Location = New System.Drawing.Point(28, 106)
        Me.txbQualID1DefWert.MaxLength = 10
        Me.txbQualID1DefWert.Name = "txbQualID1DefWert"
        Me.txbQualID1DefWert.Size = New System.Drawing.Size(271, 22)
        Me.txbQualID1DefWert.TabIndex = 24
        '
        'lblQualID1DefWert
        '
        Me.lblQualID1DefWert.AutoSize = True
        Me.lblQualID1DefWert.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID1DefWert.Location = New System.Drawing.Point(28, 91)
        Me.lblQualID1DefWert.Name = "lblQualID1DefWert"
        Me.lblQualID1DefWert.Size = New System.Drawing.Size(110, 13)
        Me.lblQualID1DefWert.TabIndex = 27
        Me.lblQualID1DefWert.Text = "Defaultwert:  Name 1"
        '
        'chbQualID2Aktiv
        '
        Me.chbQualID2Aktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbQualID2Aktiv.AutoSize = True
        Me.chbQualID2Aktiv.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbQualID2Aktiv.Location = New System.Drawing.Point(275, 145)
        Me.chbQualID2Aktiv.Name = "chbQualID2Aktiv"
        Me.chbQualID2Aktiv.Size = New System.Drawing.Size(35, 31)
        Me.chbQualID2Aktiv.TabIndex = 26
        Me.chbQualID2Aktiv.Text = "Aktiv"
        Me.chbQualID2Aktiv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbQualID2Aktiv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbQualID2Aktiv.UseVisualStyleBackColor = True
        '
        'txbQualID2Name
        '
        Me.txbQualID2Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID2Name.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID2Name.Location = New System.Drawing.Point(27, 158)
        Me.txbQualID2Name.MaxLength = 50
        Me.txbQualID2Name.Name = "txbQualID2Name"
        Me.txbQualID2Name.Size = New System.Drawing.Size(225, 22)
        Me.txbQualID2Name.TabIndex = 25
        '
        'lblQualID2Name
        '
        Me.lblQualID2Name.AutoSize = True
        Me.lblQualID2Name.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID2Name.Location = New System.Drawing.Point(28, 143)
        Me.lblQualID2Name.Name = "lblQualID2Name"
        Me.lblQualID2Name.Size = New System.Drawing.Size(43, 13)
        Me.lblQualID2Name.TabIndex = 24
        Me.lblQualID2Name.Text = "Name 2"
        '
        'chbQualID1Aktiv
        '
        Me.chbQualID1Aktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbQualID1Aktiv.AutoSize = True
        Me.chbQualID1Aktiv.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbQualID1Aktiv.Location = New System.Drawing.Point(275, 44)
        Me.chbQualID1Aktiv.Name = "chbQualID1Aktiv"
        Me.chbQualID1Aktiv.Size = New System.Drawing.Size(35, 31)
        Me.chbQualID1Aktiv.TabIndex = 23
        Me.chbQualID1Aktiv.Text = "Aktiv"
        Me.chbQualID1Aktiv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbQualID1Aktiv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbQualID1Aktiv.UseVisualStyleBackColor = True
        '
        'txbQualID1Name
        '
        Me.txbQualID1Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID1Name.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID1Name.Location = New System.Drawing.Point(27, 57)
        Me.txbQualID1Name.MaxLength = 50
        Me.txbQualID1Name.Name = "txbQualID1Name"
        Me.txbQualID1Name.Size = New System.Drawing.Size(225, 22)
        Me.txbQualID1Name.TabIndex = 22
        '
        'lblQualID1Name
        '
        Me.lblQualID1Name.AutoSize = True
        Me.lblQualID1Name.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID1Name.Location = New System.Drawing.Point(28, 42)
        Me.lblQualID1Name.Name = "lblQualID1Name"
        Me.lblQualID1Name.Size = New System.Drawing.Size(43, 13)
        Me.lblQualID1Name.TabIndex = 21
        Me.lblQualID1Name.Text = "Name 1"
        '
        'lblQualitaeten
        '
        Me.lblQualitaeten.AutoSize = True
        Me.lblQualitaeten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualitaeten.Location = New System.Drawing.Point(9, 21)
        Me.lblQualitaeten.Name = "lblQualitaeten"
        Me.lblQualitaeten.Size = New System.Drawing.Size(68, 16)
        Me.lblQualitaeten.TabIndex = 0
        Me.lblQualitaeten.Text = "Qualitäten"
        '
        'gbGueltigkeitszeitraum
        '
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.lblKategorierabatte)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigBisAktivKAR)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigVonAktivKAR)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.lblKategoriepreise)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigBisAktivKAP)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigVonAktivKAP)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.lblSonderpreise)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigBisAktivSP)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigVonAktivSP)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.lblKundenrabatte)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigBisAktivKR)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigVonAktivKR)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.Kundenpreise)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigBisAktivKP)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigVonAktivKP)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.lblArtikelrabatte)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigBisAktivAR)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigVonAktivAR)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.GueltigBis)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.GueltigVon)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.lblArtikelpreiseStandard)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigBisAktivAPS)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.chbGueltigVonAktivAPS)
        Me.gbGueltigkeitszeitraum.Controls.Add(Me.lblZeitraum)
        Me.gbGueltigkeitszeitraum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbGueltigkeitszeitraum.Location = New System.Drawing.Point(0, 0)
        Me.gbGueltigkeitszeitraum.Name = "gbGueltigkeitszeitraum"
        Me.gbGueltigkeitszeitraum.Size = New System.Drawing.Size(321, 505)
        Me.gbGueltigkeitszeitraum.TabIndex = 2
        Me.gbGueltigkeitszeitraum.TabStop = False
        Me.gbGueltigkeitszeitraum.Text = "Gültigkeitszeitraum"
        '
        'lblKategorierabatte
        '
        Me.lblKategorierabatte.AutoSize = True
        Me.lblKategorierabatte.Location = New System.Drawing.Point(15, 240)
        Me.lblKategorierabatte.Name = "lblKategorierabatte"
        Me.lblKategorierabatte.Size = New System.Drawing.Size(85, 13)
        Me.lblKategorierabatte.TabIndex = 24
        Me.lblKategorierabatte.Text = "Kategorierabatte"
        Me.lblKategorierabatte.Visible = False
        '
        'chbGueltigBisAktivKAR
        '
        Me.chbGueltigBisAktivKAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigBisAktivKAR.AutoSize = True
        Me.chbGueltigBisAktivKAR.Location = New System.Drawing.Point(276, 240)
        Me.chbGueltigBisAktivKAR.Name = "chbGueltigBisAktivKAR"
        Me.chbGueltigBisAktivKAR.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigBisAktivKAR.TabIndex = 23
        Me.chbGueltigBisAktivKAR.UseVisualStyleBackColor = True
        Me.chbGueltigBisAktivKAR.Visible = False
        '
        'chbGueltigVonAktivKAR
        '
        Me.chbGueltigVonAktivKAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigVonAktivKAR.AutoSize = True
        Me.chbGueltigVonAktivKAR.Location = New System.Drawing.Point(209, 240)
        Me.chbGueltigVonAktivKAR.Name = "chbGueltigVonAktivKAR"
        Me.chbGueltigVonAktivKAR.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigVonAktivKAR.TabIndex = 22
        Me.chbGueltigVonAktivKAR.UseVisualStyleBackColor = True
        Me.chbGueltigVonAktivKAR.Visible = False
        '
        'lblKategoriepreise
        '
        Me.lblKategoriepreise.AutoSize = True
        Me.lblKategoriepreise.Location = New System.Drawing.Point(15, 215)
        Me.lblKategoriepreise.Name = "lblKategoriepreise"
        Me.lblKategoriepreise.Size = New System.Drawing.Size(80, 13)
        Me.lblKategoriepreise.TabIndex = 21
        Me.lblKategoriepreise.Text = "Kategoriepreise"
        Me.lblKategoriepreise.Visible = False
        '
        'chbGueltigBisAktivKAP
        '
        Me.chbGueltigBisAktivKAP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigBisAktivKAP.AutoSize = True
        Me.chbGueltigBisAktivKAP.Location = New System.Drawing.Point(276, 215)
        Me.chbGueltigBisAktivKAP.Name = "chbGueltigBisAktivKAP"
        Me.chbGueltigBisAktivKAP.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigBisAktivKAP.TabIndex = 20
        Me.chbGueltigBisAktivKAP.UseVisualStyleBackColor = True
        Me.chbGueltigBisAktivKAP.Visible = False
        '
        'chbGueltigVonAktivKAP
        '
        Me.chbGueltigVonAktivKAP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigVonAktivKAP.AutoSize = True
        Me.chbGueltigVonAktivKAP.Location = New System.Drawing.Point(209, 215)
        Me.chbGueltigVonAktivKAP.Name = "chbGueltigVonAktivKAP"
        Me.chbGueltigVonAktivKAP.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigVonAktivKAP.TabIndex = 19
        Me.chbGueltigVonAktivKAP.UseVisualStyleBackColor = True
        Me.chbGueltigVonAktivKAP.Visible = False
        '
        'lblSonderpreise
        '
        Me.lblSonderpreise.AutoSize = True
        Me.lblSonderpreise.Location = New System.Drawing.Point(15, 190)
        Me.lblSonderpreise.Name = "lblSonderpreise"
        Me.lblSonderpreise.Size = New System.Drawing.Size(69, 13)
        Me.lblSonderpreise.TabIndex = 18
        Me.lblSonderpreise.Text = "Sonderpreise"
        '
        'chbGueltigBisAktivSP
        '
        Me.chbGueltigBisAktivSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigBisAktivSP.AutoSize = True
        Me.chbGueltigBisAktivSP.Location = New System.Drawing.Point(276, 190)
        Me.chbGueltigBisAktivSP.Name = "chbGueltigBisAktivSP"
        Me.chbGueltigBisAktivSP.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigBisAktivSP.TabIndex = 17
        Me.chbGueltigBisAktivSP.UseVisualStyleBackColor = True
        '
        'chbGueltigVonAktivSP
        '
        Me.chbGueltigVonAktivSP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigVonAktivSP.AutoSize = True
        Me.chbGueltigVonAktivSP.Location = New System.Drawing.Point(209, 190)
        Me.chbGueltigVonAktivSP.Name = "chbGueltigVonAktivSP"
        Me.chbGueltigVonAktivSP.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigVonAktivSP.TabIndex = 16
        Me.chbGueltigVonAktivSP.UseVisualStyleBackColor = True
        '
        'lblKundenrabatte
        '
        Me.lblKundenrabatte.AutoSize = True
        Me.lblKundenrabatte.Location = New System.Drawing.Point(15, 165)
        Me.lblKundenrabatte.Name = "lblKundenrabatte"
        Me.lblKundenrabatte.Size = New System.Drawing.Size(77, 13)
        Me.lblKundenrabatte.TabIndex = 15
        Me.lblKundenrabatte.Text = "Kundenrabatte"
        Me.lblKundenrabatte.Visible = False
        '
        'chbGueltigBisAktivKR
        '
        Me.chbGueltigBisAktivKR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigBisAktivKR.AutoSize = True
        Me.chbGueltigBisAktivKR.Location = New System.Drawing.Point(276, 165)
        Me.chbGueltigBisAktivKR.Name = "chbGueltigBisAktivKR"
        Me.chbGueltigBisAktivKR.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigBisAktivKR.TabIndex = 14
        Me.chbGueltigBisAktivKR.UseVisualStyleBackColor = True
        Me.chbGueltigBisAktivKR.Visible = False
        '
        'chbGueltigVonAktivKR
        '
        Me.chbGueltigVonAktivKR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigVonAktivKR.AutoSize = True
        Me.chbGueltigVonAktivKR.Location = New System.Drawing.Point(209, 165)
        Me.chbGueltigVonAktivKR.Name = "chbGueltigVonAktivKR"
        Me.chbGueltigVonAktivKR.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigVonAktivKR.TabIndex = 13
        Me.chbGueltigVonAktivKR.UseVisualStyleBackColor = True
        Me.chbGueltigVonAktivKR.Visible = False
        '
        'Kundenpreise
        '
        Me.Kundenpreise.AutoSize = True
        Me.Kundenpreise.Location = New System.Drawing.Point(15, 140)
        Me.Kundenpreise.Name = "Kundenpreise"
        Me.Kundenpreise.Size = New System.Drawing.Size(72, 13)
        Me.Kundenpreise.TabIndex = 12
        Me.Kundenpreise.Text = "Kundenpreise"
        '
        'chbGueltigBisAktivKP
        '
        Me.chbGueltigBisAktivKP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigBisAktivKP.AutoSize = True
        Me.chbGueltigBisAktivKP.Location = New System.Drawing.Point(276, 140)
        Me.chbGueltigBisAktivKP.Name = "chbGueltigBisAktivKP"
        Me.chbGueltigBisAktivKP.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigBisAktivKP.TabIndex = 11
        Me.chbGueltigBisAktivKP.UseVisualStyleBackColor = True
        '
        'chbGueltigVonAktivKP
        '
        Me.chbGueltigVonAktivKP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigVonAktivKP.AutoSize = True
        Me.chbGueltigVonAktivKP.Location = New System.Drawing.Point(209, 140)
        Me.chbGueltigVonAktivKP.Name = "chbGueltigVonAktivKP"
        Me.chbGueltigVonAktivKP.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigVonAktivKP.TabIndex = 10
        Me.chbGueltigVonAktivKP.UseVisualStyleBackColor = True
        '
        'lblArtikelrabatte
        '
        Me.lblArtikelrabatte.AutoSize = True
        Me.lblArtikelrabatte.Location = New System.Drawing.Point(15, 115)
        Me.lblArtikelrabatte.Name = "lblArtikelrabatte"
        Me.lblArtikelrabatte.Size = New System.Drawing.Size(69, 13)
        Me.lblArtikelrabatte.TabIndex = 9
        Me.lblArtikelrabatte.Text = "Artikelrabatte"
        '
        'chbGueltigBisAktivAR
        '
        Me.chbGueltigBisAktivAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigBisAktivAR.AutoSize = True
        Me.chbGueltigBisAktivAR.Location = New System.Drawing.Point(276, 115)
        Me.chbGueltigBisAktivAR.Name = "chbGueltigBisAktivAR"
        Me.chbGueltigBisAktivAR.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigBisAktivAR.TabIndex = 8
        Me.chbGueltigBisAktivAR.UseVisualStyleBackColor = True
        '
        'chbGueltigVonAktivAR
        '
        Me.chbGueltigVonAktivAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigVonAktivAR.AutoSize = True
        Me.chbGueltigVonAktivAR.Location = New System.Drawing.Point(209, 115)
        Me.chbGueltigVonAktivAR.Name = "chbGueltigVonAktivAR"
        Me.chbGueltigVonAktivAR.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigVonAktivAR.TabIndex = 7
        Me.chbGueltigVonAktivAR.UseVisualStyleBackColor = True
        '
        'GueltigBis
        '
        Me.GueltigBis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GueltigBis.Location = New System.Drawing.Point(255, 42)
        Me.GueltigBis.Name = "GueltigBis"
        Me.GueltigBis.Size = New System.Drawing.Size(60, 33)
        Me.GueltigBis.TabIndex = 6
        Me.GueltigBis.Text = "Aktivieren:  Gültig bis"
        '
        'GueltigVon
        '
        Me.GueltigVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GueltigVon.Location = New System.Drawing.Point(189, 42)
        Me.GueltigVon.Name = "GueltigVon"
        Me.GueltigVon.Size = New System.Drawing.Size(60, 33)
        Me.GueltigVon.TabIndex = 5
        Me.GueltigVon.Text = "Aktivieren:  Gültig von"
        '
        'lblArtikelpreiseStandard
        '
        Me.lblArtikelpreiseStandard.AutoSize = True
        Me.lblArtikelpreiseStandard.Location = New System.Drawing.Point(15, 90)
        Me.lblArtikelpreiseStandard.Name = "lblArtikelpreiseStandard"
        Me.lblArtikelpreiseStandard.Size = New System.Drawing.Size(110, 13)
        Me.lblArtikelpreiseStandard.TabIndex = 4
        Me.lblArtikelpreiseStandard.Text = "Artikelpreise Standard"
        '
        'chbGueltigBisAktivAPS
        '
        Me.chbGueltigBisAktivAPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigBisAktivAPS.AutoSize = True
        Me.chbGueltigBisAktivAPS.Location = New System.Drawing.Point(276, 90)
        Me.chbGueltigBisAktivAPS.Name = "chbGueltigBisAktivAPS"
        Me.chbGueltigBisAktivAPS.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigBisAktivAPS.TabIndex = 3
        Me.chbGueltigBisAktivAPS.UseVisualStyleBackColor = True
        '
        'chbGueltigVonAktivAPS
        '
        Me.chbGueltigVonAktivAPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbGueltigVonAktivAPS.AutoSize = True
        Me.chbGueltigVonAktivAPS.Location = New System.Drawing.Point(209, 90)
        Me.chbGueltigVonAktivAPS.Name = "chbGueltigVonAktivAPS"
        Me.chbGueltigVonAktivAPS.Size = New System.Drawing.Size(15, 14)
        Me.chbGueltigVonAktivAPS.TabIndex = 2
        Me.chbGueltigVonAktivAPS.UseVisualStyleBackColor = True
        '
        'lblZeitraum
        '
        Me.lblZeitraum.AutoSize = True
        Me.lblZeitraum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZeitraum.Location = New System.Drawing.Point(6, 21)
        Me.lblZeitraum.Name = "lblZeitraum"
        Me.lblZeitraum.Size = New System.Drawing.Size(71, 16)
        Me.lblZeitraum.TabIndex = 1
        Me.lblZeitraum.Text = "Zeiträume "
        '
        'panLager
        '
        Me.panLager.Dock = System.Windows.Forms.DockStyle.Top
        Me.panLager.Location = New System.Drawing.Point(0, 0)
        Me.panLager.Name = "panLager"
        Me.panLager.Size = New System.Drawing.Size(855, 25)
        Me.panLager.TabIndex = 0
        '
        'tpPreiseRabatte
        '
        Me.tpPreiseRabatte.Controls.Add(Me.scPreise__Rabatte)
        Me.tpPreiseRabatte.Controls.Add(Me.panPreiseRabatte)
        Me.tpPreiseRabatte.Location = New System.Drawing.Point(4, 22)
        Me.tpPreiseRabatte.Name = "tpPreiseRabatte"
        Me.tpPreiseRabatte.Size = New System.Drawing.Size(855, 530)
        Me.tpPreiseRabatte.TabIndex = 4
        Me.tpPreiseRabatte.Text = "Formatierung: Preise, Rabatte und Allgemeines"
        Me.tpPreiseRabatte.UseVisualStyleBackColor = True
        '
        'scPreise__Rabatte
        '
        Me.scPreise__Rabatte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scPreise__Rabatte.Location = New System.Drawing.Point(0, 25)
        Me.scPreise__Rabatte.Name = "scPreise__Rabatte"
        '
        'scPreise__Rabatte.Panel1
        '
        Me.scPreise__Rabatte.Panel1.Controls.Add(Me.gbPreise)
        Me.scPreise__Rabatte.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scPreise__Rabatte.Panel2
        '
        Me.scPreise__Rabatte.Panel2.Controls.Add(Me.scRabatte__Format)
        Me.scPreise__Rabatte.Size = New System.Drawing.Size(855, 505)
        Me.scPreise__Rabatte.SplitterDistance = 284
        Me.scPreise__Rabatte.TabIndex = 1
        Me.scPreise__Rabatte.TabStop = False
        '
        'gbPreise
        '
        Me.gbPreise.Controls.Add(Me.lblPreiseOhneAngabe)
        Me.gbPreise.Controls.Add(Me.scFormatierungPreise)
        Me.gbPreise.Controls.Add(Me.txbPreisOhneMengeText)
        Me.gbPreise.Controls.Add(Me.lblOhnePreis)
        Me.gbPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPreise.Location = New System.Drawing.Point(3, 3)
        Me.gbPreise.Name = "gbPreise"
        Me.gbPreise.Size = New System.Drawing.Size(278, 499)
        Me.gbPreise.TabIndex = 0
        Me.gbPreise.TabStop = False
        Me.gbPreise.Text = "Formatierung Preise"
        '
        'lblPreiseOhneAngabe
        '
        Me.lblPreiseOhneAngabe.AutoSize = True
        Me.lblPreiseOhneAngabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreiseOhneAngabe.Location = New System.Drawing.Point(4, 251)
        Me.lblPreiseOhneAngabe.Name = "lblPreiseOhneAngabe"
        Me.lblPreiseOhneAngabe.Size = New System.Drawing.Size(208, 15)
        Me.lblPreiseOhneAngabe.TabIndex = 35
        Me.lblPreiseOhneAngabe.Text = "Ohne Mengenangabe, bei unendlich"
        '
        'scFormatierungPreise
        '
        Me.scFormatierungPreise.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scFormatierungPreise.Location = New System.Drawing.Point(3, 16)
        Me.scFormatierungPreise.Name = "scFormatierungPreise"
        '
        'scFormatierungPreise.Panel1
        '
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.nupSumPreisBrutto)
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.lblSumPreisBrutto)
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.nupSumPreisNetto)
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.lblSumPreisNetto)
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.nupPreisBrutto)
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.lblPreisBrutto)
    End Sub

End Class
