Partial Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gbArtikelrabatte.Location = New System.Drawing.Point(3, 3)
        Me.gbArtikelrabatte.Name = "gbArtikelrabatte"
        Me.gbArtikelrabatte.Padding = New System.Windows.Forms.Padding(5)
        Me.gbArtikelrabatte.Size = New System.Drawing.Size(413, 492)
        Me.gbArtikelrabatte.TabIndex = 0
        Me.gbArtikelrabatte.TabStop = False
        Me.gbArtikelrabatte.Text = "Artikelrabatte"
        '
        'gbRabatte
        '
        Me.gbRabatte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRabatte.Controls.Add(Me.dgvArtikelRabatte)
        Me.gbRabatte.Location = New System.Drawing.Point(5, 130)
        Me.gbRabatte.Name = "gbRabatte"
        Me.gbRabatte.Padding = New System.Windows.Forms.Padding(5)
        Me.gbRabatte.Size = New System.Drawing.Size(404, 357)
        Me.gbRabatte.TabIndex = 1
        Me.gbRabatte.TabStop = False
        Me.gbRabatte.Text = "Rabatte"
        '
        'dgvArtikelRabatte
        '
        Me.dgvArtikelRabatte.AllowUserToAddRows = False
        Me.dgvArtikelRabatte.AllowUserToDeleteRows = False
        Me.dgvArtikelRabatte.AllowUserToOrderColumns = True
        Me.dgvArtikelRabatte.AllowUserToResizeRows = False
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvArtikelRabatte.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvArtikelRabatte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikelRabatte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AR_ArtikelIdent, Me.AR_ArtikelRabattIdent, Me.AR_ArtikelvariantenIdent, Me.AR_QualID1, Me.AR_MengeBis, Me.AR_MengeBisString, Me.AR_ME, Me.AR_ArtikelRabatt, Me.AR_GueltigVon, Me.AR_GueltigBis, Me.AR_Sperre, Me.AR_Aktiv, Me.AR_MeIdent})
        Me.dgvArtikelRabatte.ContextMenuStrip = Me.cmstArtikelRabatte
        Me.dgvArtikelRabatte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvArtikelRabatte.Location = New System.Drawing.Point(5, 20)
        Me.dgvArtikelRabatte.Name = "dgvArtikelRabatte"
        Me.dgvArtikelRabatte.ReadOnly = True
        Me.dgvArtikelRabatte.RowHeadersVisible = False
        Me.dgvArtikelRabatte.Size = New System.Drawing.Size(394, 332)
        Me.dgvArtikelRabatte.TabIndex = 4
        '
        'AR_ArtikelIdent
        '
        Me.AR_ArtikelIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AR_ArtikelIdent.DefaultCellStyle = DataGridViewCellStyle42
        Me.AR_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.AR_ArtikelIdent.Name = "AR_ArtikelIdent"
        Me.AR_ArtikelIdent.ReadOnly = True
        Me.AR_ArtikelIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AR_ArtikelIdent.Visible = False
        '
        'AR_ArtikelRabattIdent
        '
        Me.AR_ArtikelRabattIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_ArtikelRabattIdent.DataPropertyName = "ArtikelRabattIdent"
        Me.AR_ArtikelRabattIdent.HeaderText = "ArtikelRabattIdent"
        Me.AR_ArtikelRabattIdent.Name = "AR_ArtikelRabattIdent"
        Me.AR_ArtikelRabattIdent.ReadOnly = True
        Me.AR_ArtikelRabattIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AR_ArtikelRabattIdent.Visible = False
        '
        'AR_ArtikelvariantenIdent
        '
        Me.AR_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.AR_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.AR_ArtikelvariantenIdent.Name = "AR_ArtikelvariantenIdent"
        Me.AR_ArtikelvariantenIdent.ReadOnly = True
        Me.AR_ArtikelvariantenIdent.Visible = False
        '
        'AR_QualID1
        '
        Me.AR_QualID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_QualID1.DataPropertyName = "QualID1"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.NullValue = "N.N."
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AR_QualID1.DefaultCellStyle = DataGridViewCellStyle1
        Me.AR_QualID1.HeaderText = "QualID1"
        Me.AR_QualID1.MinimumWidth = 50
        Me.AR_QualID1.Name = "AR_QualID1"
        Me.AR_QualID1.ReadOnly = True
        Me.AR_QualID1.Width = 50
        '
        'AR_MengeBis
        '
        Me.AR_MengeBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_MengeBis.DataPropertyName = "MengeBis"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = "weitere"
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AR_MengeBis.DefaultCellStyle = DataGridViewCellStyle2
        Me.AR_MengeBis.HeaderText = "Menge bis"
        Me.AR_MengeBis.Name = "AR_MengeBis"
        Me.AR_MengeBis.ReadOnly = True
        Me.AR_MengeBis.Width = 90
        '
        'AR_MengeBisString
        '
        Me.AR_MengeBisString.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_MengeBisString.DataPropertyName = "MengeBisString"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AR_MengeBisString.DefaultCellStyle = DataGridViewCellStyle3
        Me.AR_MengeBisString.HeaderText = "MengeBisString"
        Me.AR_MengeBisString.Name = "AR_MengeBisString"
        Me.AR_MengeBisString.ReadOnly = True
        Me.AR_MengeBisString.Visible = False
        '
        'AR_ME
        '
        Me.AR_ME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_ME.DataPropertyName = "ME"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AR_ME.DefaultCellStyle = DataGridViewCellStyle4
        Me.AR_ME.HeaderText = "ME"
        Me.AR_ME.Name = "AR_ME"
        Me.AR_ME.ReadOnly = True
        Me.AR_ME.Width = 35
        '
        'AR_ArtikelRabatt
        '
        Me.AR_ArtikelRabatt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_ArtikelRabatt.DataPropertyName = "ArtikelRabatt"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N4"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AR_ArtikelRabatt.DefaultCellStyle = DataGridViewCellStyle5
        Me.AR_ArtikelRabatt.HeaderText = "Rabatt in  s. Art"
        Me.AR_ArtikelRabatt.Name = "AR_ArtikelRabatt"
        Me.AR_ArtikelRabatt.ReadOnly = True
        Me.AR_ArtikelRabatt.Width = 90
        '
        'AR_GueltigVon
        '
        Me.AR_GueltigVon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_GueltigVon.DataPropertyName = "GueltigVon"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AR_GueltigVon.DefaultCellStyle = DataGridViewCellStyle6
        Me.AR_GueltigVon.HeaderText = "Gültig von"
        Me.AR_GueltigVon.Name = "AR_GueltigVon"
        Me.AR_GueltigVon.ReadOnly = True
        Me.AR_GueltigVon.Width = 70
        '
        'AR_GueltigBis
        '
        Me.AR_GueltigBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_GueltigBis.DataPropertyName = "GueltigBis"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AR_GueltigBis.DefaultCellStyle = DataGridViewCellStyle7
        Me.AR_GueltigBis.HeaderText = "Gültig Bis"
        Me.AR_GueltigBis.Name = "AR_GueltigBis"
        Me.AR_GueltigBis.ReadOnly = True
        Me.AR_GueltigBis.Width = 65
        '
        'AR_Sperre
        '
        Me.AR_Sperre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AR_Sperre.DataPropertyName = "Sperre"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = False
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(1)
        Me.AR_Sperre.DefaultCellStyle = DataGridViewCellStyle8
        Me.AR_Sperre.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AR_Sperre.HeaderText = "Sperre"
        Me.AR_Sperre.Name = "AR_Sperre"
        Me.AR_Sperre.ReadOnly = True
        Me.AR_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AR_Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AR_Sperre.Width = 50
        '
        'AR_Aktiv
        '
        Me.AR_Aktiv.DataPropertyName = "Aktiv"
        Me.AR_Aktiv.HeaderText = "Aktiv"
        Me.AR_Aktiv.Name = "AR_Aktiv"
        Me.AR_Aktiv.ReadOnly = True
        Me.AR_Aktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AR_Aktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AR_Aktiv.Width = 35
        '
        'AR_MeIdent
        '
        Me.AR_MeIdent.DataPropertyName = "MeIdent"
        Me.AR_MeIdent.HeaderText = "MeIdent"
        Me.AR_MeIdent.Name = "AR_MeIdent"
        Me.AR_MeIdent.ReadOnly = True
        Me.AR_MeIdent.Visible = False
        '
        'cmstArtikelRabatte
        '
        Me.cmstArtikelRabatte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstArtikelRabatte_miNeu, Me.cmstArtikelRabatte_miBearbeiten, Me.cmstArtikelRabatte_miKopieren, Me.cmstArtikelRabatte_miLoeschen, Me.cmstArtikelRabatte_sep1, Me.cmstArtikelRabatte_miAnzeigeArt, Me.cmstArtikelRabatte_sep2, Me.cmstArtikelRabatte_miPreisVorschau})
        Me.cmstArtikelRabatte.Name = "cmstDaten"
        Me.cmstArtikelRabatte.Size = New System.Drawing.Size(168, 148)
        '
        'cmstArtikelRabatte_miNeu
        '
        Me.cmstArtikelRabatte_miNeu.Image = My.Resources.Resources.Percent1_Add_24
        Me.cmstArtikelRabatte_miNeu.Name = "cmstArtikelRabatte_miNeu"
        Me.cmstArtikelRabatte_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstArtikelRabatte_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstArtikelRabatte_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelRabatte_miNeu.Text = "&Neu"
        Me.cmstArtikelRabatte_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstArtikelRabatte_miBearbeiten
        '
        Me.cmstArtikelRabatte_miBearbeiten.Image = My.Resources.Resources.Percent1_Write_24
        Me.cmstArtikelRabatte_miBearbeiten.Name = "cmstArtikelRabatte_miBearbeiten"
        Me.cmstArtikelRabatte_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstArtikelRabatte_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstArtikelRabatte_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelRabatte_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstArtikelRabatte_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstArtikelRabatte_miKopieren
        '
        Me.cmstArtikelRabatte_miKopieren.Image = My.Resources.Resources.Percent1_Copy_24
        Me.cmstArtikelRabatte_miKopieren.Name = "cmstArtikelRabatte_miKopieren"
        Me.cmstArtikelRabatte_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstArtikelRabatte_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstArtikelRabatte_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelRabatte_miKopieren.Text = "&Kopieren"
        Me.cmstArtikelRabatte_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstArtikelRabatte_miLoeschen
        '
        Me.cmstArtikelRabatte_miLoeschen.Image = My.Resources.Resources.Percent1_Remove_24
        Me.cmstArtikelRabatte_miLoeschen.Name = "cmstArtikelRabatte_miLoeschen"
        Me.cmstArtikelRabatte_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstArtikelRabatte_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelRabatte_miLoeschen.Text = "&Löschen"
        Me.cmstArtikelRabatte_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'cmstArtikelRabatte_sep1
        '
        Me.cmstArtikelRabatte_sep1.Name = "cmstArtikelRabatte_sep1"
        Me.cmstArtikelRabatte_sep1.Size = New System.Drawing.Size(164, 6)
        '
        'cmstArtikelRabatte_miAnzeigeArt
        '
        Me.cmstArtikelRabatte_miAnzeigeArt.Name = "cmstArtikelRabatte_miAnzeigeArt"
        Me.cmstArtikelRabatte_miAnzeigeArt.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelRabatte_miAnzeigeArt.Text = "Anzeige ändern"
        '
        'cmstArtikelRabatte_sep2
        '
        Me.cmstArtikelRabatte_sep2.Name = "cmstArtikelRabatte_sep2"
        Me.cmstArtikelRabatte_sep2.Size = New System.Drawing.Size(164, 6)
        '
        'cmstArtikelRabatte_miPreisVorschau
        '
        Me.cmstArtikelRabatte_miPreisVorschau.Name = "cmstArtikelRabatte_miPreisVorschau"
        Me.cmstArtikelRabatte_miPreisVorschau.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelRabatte_miPreisVorschau.Text = "Preis-Vorschau"
        '
        'gbRabattsteuerung
        '
        Me.gbRabattsteuerung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRabattsteuerung.Controls.Add(Me.cbRabattVerfahren)
        Me.gbRabattsteuerung.Controls.Add(Me.lblRabattVerfahren)
        Me.gbRabattsteuerung.Controls.Add(Me.scRabattBasis__RabattArt)
        Me.gbRabattsteuerung.Location = New System.Drawing.Point(5, 20)
        Me.gbRabattsteuerung.Name = "gbRabattsteuerung"
        Me.gbRabattsteuerung.Size = New System.Drawing.Size(404, 104)
        Me.gbRabattsteuerung.TabIndex = 0
        Me.gbRabattsteuerung.TabStop = False
        Me.gbRabattsteuerung.Text = "Steuerung der Rabatte"
        '
        'cbRabattVerfahren
        '
        Me.cbRabattVerfahren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattVerfahren.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattVerfahren.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattVerfahren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattVerfahren.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattVerfahren.FormattingEnabled = True
        Me.cbRabattVerfahren.Location = New System.Drawing.Point(7, 77)
        Me.cbRabattVerfahren.Name = "cbRabattVerfahren"
        Me.cbRabattVerfahren.Size = New System.Drawing.Size(391, 22)
        Me.cbRabattVerfahren.TabIndex = 21
        '
        'lblRabattVerfahren
        '
        Me.lblRabattVerfahren.AutoSize = True
        Me.lblRabattVerfahren.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattVerfahren.Location = New System.Drawing.Point(9, 62)
        Me.lblRabattVerfahren.Name = "lblRabattVerfahren"
        Me.lblRabattVerfahren.Size = New System.Drawing.Size(92, 13)
        Me.lblRabattVerfahren.TabIndex = 20
        Me.lblRabattVerfahren.Text = "Rabatt-Verfahren"
        '
        'scRabattBasis__RabattArt
        '
        Me.scRabattBasis__RabattArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scRabattBasis__RabattArt.Location = New System.Drawing.Point(5, 18)
        Me.scRabattBasis__RabattArt.Name = "scRabattBasis__RabattArt"
        '
        'scRabattBasis__RabattArt.Panel1
        '
        Me.scRabattBasis__RabattArt.Panel1.Controls.Add(Me.cbRabattBasis)
        Me.scRabattBasis__RabattArt.Panel1.Controls.Add(Me.lblRabattBasis)
        '
        'scRabattBasis__RabattArt.Panel2
        '
        Me.scRabattBasis__RabattArt.Panel2.Controls.Add(Me.cbRabattArt)
        Me.scRabattBasis__RabattArt.Panel2.Controls.Add(Me.lbRabattArt)
        Me.scRabattBasis__RabattArt.Size = New System.Drawing.Size(396, 42)
        Me.scRabattBasis__RabattArt.SplitterDistance = 179
        Me.scRabattBasis__RabattArt.TabIndex = 0
        '
        'cbRabattBasis
        '
        Me.cbRabattBasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattBasis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattBasis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattBasis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattBasis.FormattingEnabled = True
        Me.cbRabattBasis.Location = New System.Drawing.Point(2, 17)
        Me.cbRabattBasis.Name = "cbRabattBasis"
        Me.cbRabattBasis.Size = New System.Drawing.Size(174, 22)
        Me.cbRabattBasis.TabIndex = 17
        '
        'lblRabattBasis
        '
        Me.lblRabattBasis.AutoSize = True
        Me.lblRabattBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattBasis.Location = New System.Drawing.Point(2, 2)
        Me.lblRabattBasis.Name = "lblRabattBasis"
        Me.lblRabattBasis.Size = New System.Drawing.Size(68, 13)
        Me.lblRabattBasis.TabIndex = 16
        Me.lblRabattBasis.Text = "Rabatt-Basis"
        '
        'cbRabattArt
        '
        Me.cbRabattArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattArt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattArt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattArt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattArt.FormattingEnabled = True
        Me.cbRabattArt.Location = New System.Drawing.Point(2, 17)
        Me.cbRabattArt.Name = "cbRabattArt"
        Me.cbRabattArt.Size = New System.Drawing.Size(209, 22)
        Me.cbRabattArt.TabIndex = 19
        '
        'lbRabattArt
        '
        Me.lbRabattArt.AutoSize = True
        Me.lbRabattArt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRabattArt.Location = New System.Drawing.Point(2, 2)
        Me.lbRabattArt.Name = "lbRabattArt"
        Me.lbRabattArt.Size = New System.Drawing.Size(59, 13)
        Me.lbRabattArt.TabIndex = 18
        Me.lbRabattArt.Text = "Rabatt-Art"
        '
        'tpKundenpreise
        '
        Me.tpKundenpreise.Controls.Add(Me.gbKundenpreise)
        Me.tpKundenpreise.Location = New System.Drawing.Point(4, 23)
        Me.tpKundenpreise.Name = "tpKundenpreise"
        Me.tpKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.tpKundenpreise.Size = New System.Drawing.Size(419, 497)
        Me.tpKundenpreise.TabIndex = 6
        Me.tpKundenpreise.Text = "Kundenpreise"
        Me.tpKundenpreise.UseVisualStyleBackColor = True
        '
        'gbKundenpreise
        '
        Me.gbKundenpreise.Controls.Add(Me.scGroupdAdressen__KdPreise)
        Me.gbKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKundenpreise.Location = New System.Drawing.Point(3, 3)
        Me.gbKundenpreise.Name = "gbKundenpreise"
        Me.gbKundenpreise.Padding = New System.Windows.Forms.Padding(5)
        Me.gbKundenpreise.Size = New System.Drawing.Size(413, 492)
        Me.gbKundenpreise.TabIndex = 0
        Me.gbKundenpreise.TabStop = False
        Me.gbKundenpreise.Text = "Kundenpreise"
        '
        'scGroupdAdressen__KdPreise
        '
        Me.scGroupdAdressen__KdPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scGroupdAdressen__KdPreise.Location = New System.Drawing.Point(5, 20)
        Me.scGroupdAdressen__KdPreise.Name = "scGroupdAdressen__KdPreise"
        Me.scGroupdAdressen__KdPreise.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scGroupdAdressen__KdPreise.Panel1
        '
        Me.scGroupdAdressen__KdPreise.Panel1.Controls.Add(Me.gbGroupedAdressen)
        Me.scGroupdAdressen__KdPreise.Panel1MinSize = 125
        '
        'scGroupdAdressen__KdPreise.Panel2
        '
        Me.scGroupdAdressen__KdPreise.Panel2.Controls.Add(Me.gbKdPreise)
        Me.scGroupdAdressen__KdPreise.Size = New System.Drawing.Size(403, 467)
        Me.scGroupdAdressen__KdPreise.SplitterDistance = 190
        Me.scGroupdAdressen__KdPreise.TabIndex = 3
        '
        'gbGroupedAdressen
        '
        Me.gbGroupedAdressen.Controls.Add(Me.lbxGrouped)
        Me.gbGroupedAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbGroupedAdressen.Location = New System.Drawing.Point(0, 0)
        Me.gbGroupedAdressen.Name = "gbGroupedAdressen"
        Me.gbGroupedAdressen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbGroupedAdressen.Size = New System.Drawing.Size(403, 190)
        Me.gbGroupedAdressen.TabIndex = 2
        Me.gbGroupedAdressen.TabStop = False
        Me.gbGroupedAdressen.Text = "Adressen"
        '
        'lbxGrouped
        '
        Me.lbxGrouped.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbxGrouped.FormattingEnabled = True
        Me.lbxGrouped.ItemHeight = 14
        Me.lbxGrouped.Location = New System.Drawing.Point(5, 20)
        Me.lbxGrouped.Name = "lbxGrouped"
        Me.lbxGrouped.Size = New System.Drawing.Size(393, 165)
        Me.lbxGrouped.TabIndex = 1
        '
        'gbKdPreise
        '
        Me.gbKdPreise.Controls.Add(Me.dgvKundenPreise)
        Me.gbKdPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKdPreise.Location = New System.Drawing.Point(0, 0)
        Me.gbKdPreise.Margin = New System.Windows.Forms.Padding(3, 30, 3, 3)
        Me.gbKdPreise.Name = "gbKdPreise"
        Me.gbKdPreise.Padding = New System.Windows.Forms.Padding(5)
        Me.gbKdPreise.Size = New System.Drawing.Size(403, 273)
        Me.gbKdPreise.TabIndex = 3
        Me.gbKdPreise.TabStop = False
        Me.gbKdPreise.Text = "Preise innerhalb der Adressen"
        '
        'dgvKundenPreise
        '
        Me.dgvKundenPreise.AllowUserToAddRows = False
        Me.dgvKundenPreise.AllowUserToDeleteRows = False
        Me.dgvKundenPreise.AllowUserToOrderColumns = True
        Me.dgvKundenPreise.AllowUserToResizeRows = False
        Me.dgvKundenPreise.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvKundenPreise.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KP_KundenPreisIdent, Me.KP_AdressenIdent, Me.KP_Adressennummer, Me.KP_ArtikelIdent, Me.KP_Artikelnummer, Me.KP_ArtikelvariantenIdent, Me.KP_QualID1, Me.KP_QualID2, Me.KP_MengeBis, Me.KP_Me, Me.KP_MengeBisString, Me.KP_KundenPreis, Me.KP_GueltigVon, Me.KP_GueltigBis, Me.KP_Sperre, Me.KP_Aktiv, Me.KP_GroupedBezeichnung, Me.KP_GroupedNummer})
        Me.dgvKundenPreise.ContextMenuStrip = Me.cmstKundenpreise
        Me.dgvKundenPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvKundenPreise.Location = New System.Drawing.Point(5, 20)
        Me.dgvKundenPreise.Name = "dgvKundenPreise"
        Me.dgvKundenPreise.ReadOnly = True
        Me.dgvKundenPreise.RowHeadersVisible = False
        Me.dgvKundenPreise.Size = New System.Drawing.Size(393, 248)
        Me.dgvKundenPreise.TabIndex = 1
        '
        'KP_KundenPreisIdent
        '
        Me.KP_KundenPreisIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_KundenPreisIdent.DataPropertyName = "KundenPreisIdent"
        Me.KP_KundenPreisIdent.HeaderText = "KundenPreisIdent"
        Me.KP_KundenPreisIdent.Name = "KP_KundenPreisIdent"
        Me.KP_KundenPreisIdent.ReadOnly = True
        Me.KP_KundenPreisIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_KundenPreisIdent.Visible = False
        '
        'KP_AdressenIdent
        '
        Me.KP_AdressenIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.KP_AdressenIdent.HeaderText = "AdressenIdent"
        Me.KP_AdressenIdent.Name = "KP_AdressenIdent"
        Me.KP_AdressenIdent.ReadOnly = True
        Me.KP_AdressenIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_AdressenIdent.Visible = False
        '
        'KP_Adressennummer
        '
        Me.KP_Adressennummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_Adressennummer.DataPropertyName = "Adressennummer"
        Me.KP_Adressennummer.HeaderText = "Adressen-Nr."
        Me.KP_Adressennummer.Name = "KP_Adressennummer"
        Me.KP_Adressennummer.ReadOnly = True
        Me.KP_Adressennummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KP_ArtikelIdent
        '
        Me.KP_ArtikelIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.KP_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.KP_ArtikelIdent.Name = "KP_ArtikelIdent"
        Me.KP_ArtikelIdent.ReadOnly = True
        Me.KP_ArtikelIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_ArtikelIdent.Visible = False
        '
        'KP_Artikelnummer
        '
        Me.KP_Artikelnummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_Artikelnummer.DataPropertyName = "Artikelnummer"
        Me.KP_Artikelnummer.HeaderText = "Artikelnummer"
        Me.KP_Artikelnummer.Name = "KP_Artikelnummer"
        Me.KP_Artikelnummer.ReadOnly = True
        Me.KP_Artikelnummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_Artikelnummer.Visible = False
        '
        'KP_ArtikelvariantenIdent
        '
        Me.KP_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.KP_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.KP_ArtikelvariantenIdent.Name = "KP_ArtikelvariantenIdent"
        Me.KP_ArtikelvariantenIdent.ReadOnly = True
        Me.KP_ArtikelvariantenIdent.Visible = False
        '
        'KP_QualID1
        '
        Me.KP_QualID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_QualID1.DataPropertyName = "QualID1"
        DataGridViewCellStyle9.NullValue = "N.N."
        Me.KP_QualID1.DefaultCellStyle = DataGridViewCellStyle9
        Me.KP_QualID1.HeaderText = "QualID1"
        Me.KP_QualID1.Name = "KP_QualID1"
        Me.KP_QualID1.ReadOnly = True
        '
        'KP_QualID2
        '
        Me.KP_QualID2.DataPropertyName = "QualID2"
        DataGridViewCellStyle10.NullValue = "N.N."
        Me.KP_QualID2.DefaultCellStyle = DataGridViewCellStyle10
        Me.KP_QualID2.HeaderText = "QualID2"
        Me.KP_QualID2.Name = "KP_QualID2"
        Me.KP_QualID2.ReadOnly = True
        Me.KP_QualID2.Width = 5
        '
        'KP_MengeBis
        '
        Me.KP_MengeBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_MengeBis.DataPropertyName = "MengeBis"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N3"
        DataGridViewCellStyle11.NullValue = "weitere"
        Me.KP_MengeBis.DefaultCellStyle = DataGridViewCellStyle11
        Me.KP_MengeBis.HeaderText = "Menge Bis"
        Me.KP_MengeBis.Name = "KP_MengeBis"
        Me.KP_MengeBis.ReadOnly = True
        Me.KP_MengeBis.Width = 90
        '
        'KP_Me
        '
        Me.KP_Me.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_Me.DataPropertyName = "Me"
        Me.KP_Me.HeaderText = "ME"
        Me.KP_Me.Name = "KP_Me"
        Me.KP_Me.ReadOnly = True
        Me.KP_Me.Width = 35
        '
        'KP_MengeBisString
        '
        Me.KP_MengeBisString.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_MengeBisString.DataPropertyName = "MengeBisString"
        Me.KP_MengeBisString.HeaderText = "MengeBisString"
        Me.KP_MengeBisString.Name = "KP_MengeBisString"
        Me.KP_MengeBisString.ReadOnly = True
        Me.KP_MengeBisString.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_MengeBisString.Visible = False
        '
        'KP_KundenPreis
        '
        Me.KP_KundenPreis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_KundenPreis.DataPropertyName = "KundenPreis"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "C4"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.KP_KundenPreis.DefaultCellStyle = DataGridViewCellStyle12
        Me.KP_KundenPreis.HeaderText = "Preis (netto)"
        Me.KP_KundenPreis.Name = "KP_KundenPreis"
        Me.KP_KundenPreis.ReadOnly = True
        Me.KP_KundenPreis.Width = 90
        '
        'KP_GueltigVon
        '
        Me.KP_GueltigVon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_GueltigVon.DataPropertyName = "GueltigVon"
        DataGridViewCellStyle13.Format = "d"
        Me.KP_GueltigVon.DefaultCellStyle = DataGridViewCellStyle13
        Me.KP_GueltigVon.HeaderText = "Gültig von"
        Me.KP_GueltigVon.Name = "KP_GueltigVon"
        Me.KP_GueltigVon.ReadOnly = True
        Me.KP_GueltigVon.Width = 70
        '
        'KP_GueltigBis
        '
        Me.KP_GueltigBis.DataPropertyName = "GueltigBis"
        DataGridViewCellStyle14.Format = "d"
        Me.KP_GueltigBis.DefaultCellStyle = DataGridViewCellStyle14
        Me.KP_GueltigBis.HeaderText = "Gültig Bis"
        Me.KP_GueltigBis.Name = "KP_GueltigBis"
        Me.KP_GueltigBis.ReadOnly = True
        Me.KP_GueltigBis.Width = 65
        '
        'KP_Sperre
        '
        Me.KP_Sperre.DataPropertyName = "Sperre"
        Me.KP_Sperre.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.KP_Sperre.HeaderText = "Sperre"
        Me.KP_Sperre.Name = "KP_Sperre"
        Me.KP_Sperre.ReadOnly = True
        Me.KP_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KP_Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KP_Sperre.Width = 50
        '
        'KP_Aktiv
        '
        Me.KP_Aktiv.DataPropertyName = "Aktiv"
        Me.KP_Aktiv.HeaderText = "Aktiv"
        Me.KP_Aktiv.Name = "KP_Aktiv"
        Me.KP_Aktiv.ReadOnly = True
        Me.KP_Aktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KP_Aktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KP_Aktiv.Width = 40
        '
        'KP_GroupedBezeichnung
        '
        Me.KP_GroupedBezeichnung.DataPropertyName = "GroupedBezeichnung"
        Me.KP_GroupedBezeichnung.HeaderText = "GroupedBezeichnung"
        Me.KP_GroupedBezeichnung.Name = "KP_GroupedBezeichnung"
        Me.KP_GroupedBezeichnung.ReadOnly = True
        Me.KP_GroupedBezeichnung.Visible = False
        '
        'KP_GroupedNummer
        '
        Me.KP_GroupedNummer.DataPropertyName = "GroupedNummer"
        Me.KP_GroupedNummer.HeaderText = "GroupedNummer"
        Me.KP_GroupedNummer.Name = "KP_GroupedNummer"
        Me.KP_GroupedNummer.ReadOnly = True
        Me.KP_GroupedNummer.Visible = False
        '
        'cmstKundenpreise
        '
        Me.cmstKundenpreise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstKundenpreise_miNeu, Me.cmstKundenpreise_miBearbeiten, Me.cmstKundenpreise_miKopieren, Me.cmstKundenpreise_miLoeschen, Me.cmstKundenpreise_Sep1, Me.cmstKundenpreise_miAnzeigeArt})
        Me.cmstKundenpreise.Name = "cmstDaten"
        Me.cmstKundenpreise.Size = New System.Drawing.Size(168, 120)
        '
        'cmstKundenpreise_miNeu
        '
        Me.cmstKundenpreise_miNeu.Image = My.Resources.Resources.Coin1_Add_24
        Me.cmstKundenpreise_miNeu.Name = "cmstKundenpreise_miNeu"
        Me.cmstKundenpreise_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstKundenpreise_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miNeu.Text = "&Neu"
        Me.cmstKundenpreise_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstKundenpreise_miBearbeiten
        '
        Me.cmstKundenpreise_miBearbeiten.Image = My.Resources.Resources.Coin1_Write_24
        Me.cmstKundenpreise_miBearbeiten.Name = "cmstKundenpreise_miBearbeiten"
        Me.cmstKundenpreise_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstKundenpreise_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstKundenpreise_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstKundenpreise_miKopieren
        '
        Me.cmstKundenpreise_miKopieren.Image = My.Resources.Resources.Coins_Copy_24
        Me.cmstKundenpreise_miKopieren.Name = "cmstKundenpreise_miKopieren"
        Me.cmstKundenpreise_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstKundenpreise_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miKopieren.Text = "&Kopieren"
        Me.cmstKundenpreise_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstKundenpreise_miLoeschen
        '
        Me.cmstKundenpreise_miLoeschen.Image = My.Resources.Resources.Coin1_Remove_24
        Me.cmstKundenpreise_miLoeschen.Name = "cmstKundenpreise_miLoeschen"
        Me.cmstKundenpreise_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miLoeschen.Text = "&Löschen"
        Me.cmstKundenpreise_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'cmstKundenpreise_Sep1
        '
        Me.cmstKundenpreise_Sep1.Name = "cmstKundenpreise_Sep1"
        Me.cmstKundenpreise_Sep1.Size = New System.Drawing.Size(164, 6)
        '
        'cmstKundenpreise_miAnzeigeArt
        '
        Me.cmstKundenpreise_miAnzeigeArt.Name = "cmstKundenpreise_miAnzeigeArt"
        Me.cmstKundenpreise_miAnzeigeArt.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miAnzeigeArt.Text = "Anzeige ändern"
        '
        'tpSonderpreise
        '
        Me.tpSonderpreise.Controls.Add(Me.gbSonderpreise)
        Me.tpSonderpreise.Location = New System.Drawing.Point(4, 23)
        Me.tpSonderpreise.Name = "tpSonderpreise"
        Me.tpSonderpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSonderpreise.Size = New System.Drawing.Size(419, 497)
        Me.tpSonderpreise.TabIndex = 8
        Me.tpSonderpreise.Text = "Sonderpreise"
        Me.tpSonderpreise.UseVisualStyleBackColor = True
        '
        'gbSonderpreise
        '
        Me.gbSonderpreise.Controls.Add(Me.dgvSonderPreise)
        Me.gbSonderpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSonderpreise.Location = New System.Drawing.Point(3, 3)
        Me.gbSonderpreise.Name = "gbSonderpreise"
        Me.gbSonderpreise.Padding = New System.Windows.Forms.Padding(5)
        Me.gbSonderpreise.Size = New System.Drawing.Size(413, 492)
        Me.gbSonderpreise.TabIndex = 0
        Me.gbSonderpreise.TabStop = False
        Me.gbSonderpreise.Text = "Sonderpreise"
        '
        'dgvSonderPreise
        '
        Me.dgvSonderPreise.AllowUserToAddRows = False
        Me.dgvSonderPreise.AllowUserToDeleteRows = False
        Me.dgvSonderPreise.AllowUserToOrderColumns = True
        Me.dgvSonderPreise.AllowUserToResizeRows = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSonderPreise.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvSonderPreise.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSonderPreise.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SP_ArtikelPreisIdent, Me.SP_ArtikelIdent, Me.SP_ArtikelvariantenIdent, Me.SP_QualID1, Me.SP_QualID2, Me.SP_MengeBis, Me.SP_MengeBisString, Me.SP_ME, Me.SP_ArtikelPreis, Me.SP_GueltigVon, Me.SP_GueltigBis, Me.SP_Sperre, Me.SP_Aktiv})
        Me.dgvSonderPreise.ContextMenuStrip = Me.cmstSonderPreise
        Me.dgvSonderPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSonderPreise.Location = New System.Drawing.Point(5, 20)
        Me.dgvSonderPreise.Name = "dgvSonderPreise"
        Me.dgvSonderPreise.ReadOnly = True
        Me.dgvSonderPreise.RowHeadersVisible = False
        Me.dgvSonderPreise.Size = New System.Drawing.Size(403, 467)
        Me.dgvSonderPreise.TabIndex = 3
        '
        'SP_ArtikelPreisIdent
        '
        Me.SP_ArtikelPreisIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_ArtikelPreisIdent.DataPropertyName = "ArtikelPreisIdent"
        Me.SP_ArtikelPreisIdent.HeaderText = "ArtikelPreisIdent"
        Me.SP_ArtikelPreisIdent.Name = "SP_ArtikelPreisIdent"
        Me.SP_ArtikelPreisIdent.ReadOnly = True
        Me.SP_ArtikelPreisIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SP_ArtikelPreisIdent.Visible = False
        '
        'SP_ArtikelIdent
        '
        Me.SP_ArtikelIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.SP_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.SP_ArtikelIdent.Name = "SP_ArtikelIdent"
        Me.SP_ArtikelIdent.ReadOnly = True
        Me.SP_ArtikelIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SP_ArtikelIdent.Visible = False
        '
        'SP_ArtikelvariantenIdent
        '
        Me.SP_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.SP_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.SP_ArtikelvariantenIdent.Name = "SP_ArtikelvariantenIdent"
        Me.SP_ArtikelvariantenIdent.ReadOnly = True
        Me.SP_ArtikelvariantenIdent.Visible = False
        '
        'SP_QualID1
        '
        Me.SP_QualID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_QualID1.DataPropertyName = "QualID1"
        DataGridViewCellStyle16.NullValue = "N.N."
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(1)
        Me.SP_QualID1.DefaultCellStyle = DataGridViewCellStyle16
        Me.SP_QualID1.HeaderText = "QualID1"
        Me.SP_QualID1.Name = "SP_QualID1"
        Me.SP_QualID1.ReadOnly = True
        '
        'SP_QualID2
        '
        Me.SP_QualID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_QualID2.DataPropertyName = "QualID2"
        DataGridViewCellStyle17.Padding = New System.Windows.Forms.Padding(1)
        Me.SP_QualID2.DefaultCellStyle = DataGridViewCellStyle17
        Me.SP_QualID2.HeaderText = "QualID2"
        Me.SP_QualID2.Name = "SP_QualID2"
        Me.SP_QualID2.ReadOnly = True
        Me.SP_QualID2.Width = 5
        '
        'SP_MengeBis
        '
        Me.SP_MengeBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_MengeBis.DataPropertyName = "MengeBis"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.NullValue = "weitere"
        DataGridViewCellStyle18.Padding = New System.Windows.Forms.Padding(1)
        Me.SP_MengeBis.DefaultCellStyle = DataGridViewCellStyle18
        Me.SP_MengeBis.HeaderText = "Menge bis"
        Me.SP_MengeBis.Name = "SP_MengeBis"
        Me.SP_MengeBis.ReadOnly = True
        Me.SP_MengeBis.Width = 90
        '
        'SP_MengeBisString
        '
        Me.SP_MengeBisString.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_MengeBisString.DataPropertyName = "MengeBisString"
        Me.SP_MengeBisString.HeaderText = "MengeBisString"
        Me.SP_MengeBisString.Name = "SP_MengeBisString"
        Me.SP_MengeBisString.ReadOnly = True
        Me.SP_MengeBisString.Visible = False
        '
        'SP_ME
        '
        Me.SP_ME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_ME.DataPropertyName = "ME"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.Padding = New System.Windows.Forms.Padding(1)
        Me.SP_ME.DefaultCellStyle = DataGridViewCellStyle19
        Me.SP_ME.HeaderText = "ME"
        Me.SP_ME.Name = "SP_ME"
        Me.SP_ME.ReadOnly = True
        Me.SP_ME.Width = 35
        '
        'SP_ArtikelPreis
        '
        Me.SP_ArtikelPreis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_ArtikelPreis.DataPropertyName = "ArtikelPreis"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "C4"
        DataGridViewCellStyle20.NullValue = Nothing
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(1)
        Me.SP_ArtikelPreis.DefaultCellStyle = DataGridViewCellStyle20
        Me.SP_ArtikelPreis.HeaderText = "Preis (netto)"
        Me.SP_ArtikelPreis.Name = "SP_ArtikelPreis"
        Me.SP_ArtikelPreis.ReadOnly = True
        Me.SP_ArtikelPreis.Width = 90
        '
        'SP_GueltigVon
        '
        Me.SP_GueltigVon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_GueltigVon.DataPropertyName = "GueltigVon"
        DataGridViewCellStyle21.Format = "d"
        DataGridViewCellStyle21.Padding = New System.Windows.Forms.Padding(1)
        Me.SP_GueltigVon.DefaultCellStyle = DataGridViewCellStyle21
        Me.SP_GueltigVon.HeaderText = "Gültig von"
        Me.SP_GueltigVon.Name = "SP_GueltigVon"
        Me.SP_GueltigVon.ReadOnly = True
        Me.SP_GueltigVon.Width = 70
        '
        'SP_GueltigBis
        '
        Me.SP_GueltigBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_GueltigBis.DataPropertyName = "GueltigBis"
        DataGridViewCellStyle22.Format = "d"
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(1)
        Me.SP_GueltigBis.DefaultCellStyle = DataGridViewCellStyle22
        Me.SP_GueltigBis.HeaderText = "Gültig Bis"
        Me.SP_GueltigBis.Name = "SP_GueltigBis"
        Me.SP_GueltigBis.ReadOnly = True
        Me.SP_GueltigBis.Width = 65
        '
        'SP_Sperre
        '
        Me.SP_Sperre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SP_Sperre.DataPropertyName = "Sperre"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.NullValue = False
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(1)
        Me.SP_Sperre.DefaultCellStyle = DataGridViewCellStyle23
        Me.SP_Sperre.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SP_Sperre.HeaderText = "Sperre"
        Me.SP_Sperre.MinimumWidth = 30
        Me.SP_Sperre.Name = "SP_Sperre"
        Me.SP_Sperre.ReadOnly = True
        Me.SP_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SP_Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.SP_Sperre.Width = 50
        '
        'SP_Aktiv
        '
        Me.SP_Aktiv.DataPropertyName = "Aktiv"
        Me.SP_Aktiv.HeaderText = "Aktiv"
        Me.SP_Aktiv.MinimumWidth = 20
        Me.SP_Aktiv.Name = "SP_Aktiv"
        Me.SP_Aktiv.ReadOnly = True
        Me.SP_Aktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SP_Aktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.SP_Aktiv.Width = 40
        '
        'cmstSonderPreise
        '
        Me.cmstSonderPreise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstSonderPreise_miNeu, Me.cmstSonderPreise_miBearbeiten, Me.cmstSonderPreise_miKopieren, Me.cmstSonderPreise_miLoeschen, Me.cmstSonderPreise_Sep1, Me.cmstSonderPreise_miAnzeigeArt})
        Me.cmstSonderPreise.Name = "cmstDaten"
        Me.cmstSonderPreise.Size = New System.Drawing.Size(168, 120)
        '
        'cmstSonderPreise_miNeu
        '
        Me.cmstSonderPreise_miNeu.Image = My.Resources.Resources.Coins_Add_24
        Me.cmstSonderPreise_miNeu.Name = "cmstSonderPreise_miNeu"
        Me.cmstSonderPreise_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstSonderPreise_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstSonderPreise_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstSonderPreise_miNeu.Text = "&Neu"
        Me.cmstSonderPreise_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstSonderPreise_miBearbeiten
        '
        Me.cmstSonderPreise_miBearbeiten.Image = My.Resources.Resources.Coins_Write_24
        Me.cmstSonderPreise_miBearbeiten.Name = "cmstSonderPreise_miBearbeiten"
        Me.cmstSonderPreise_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstSonderPreise_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstSonderPreise_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstSonderPreise_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstSonderPreise_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstSonderPreise_miKopieren
        '
        Me.cmstSonderPreise_miKopieren.Image = My.Resources.Resources.Coins_Copy_24
        Me.cmstSonderPreise_miKopieren.Name = "cmstSonderPreise_miKopieren"
        Me.cmstSonderPreise_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstSonderPreise_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstSonderPreise_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstSonderPreise_miKopieren.Text = "&Kopieren"
        Me.cmstSonderPreise_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstSonderPreise_miLoeschen
        '
        Me.cmstSonderPreise_miLoeschen.Image = My.Resources.Resources.Coins_Remove_24
        Me.cmstSonderPreise_miLoeschen.Name = "cmstSonderPreise_miLoeschen"
        Me.cmstSonderPreise_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstSonderPreise_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstSonderPreise_miLoeschen.Text = "&Löschen"
        Me.cmstSonderPreise_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'cmstSonderPreise_Sep1
        '
        Me.cmstSonderPreise_Sep1.Name = "cmstSonderPreise_Sep1"
        Me.cmstSonderPreise_Sep1.Size = New System.Drawing.Size(164, 6)
        '
        'cmstSonderPreise_miAnzeigeArt
        '
        Me.cmstSonderPreise_miAnzeigeArt.Name = "cmstSonderPreise_miAnzeigeArt"
        Me.cmstSonderPreise_miAnzeigeArt.Size = New System.Drawing.Size(167, 22)
        Me.cmstSonderPreise_miAnzeigeArt.Text = "Anzeige ändern"
        '
        'panGrossschrift
        '
        Me.panGrossschrift.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panGrossschrift.Controls.Add(Me.lblGrossschrift)
        Me.panGrossschrift.Dock = System.Windows.Forms.DockStyle.Top
        Me.panGrossschrift.Location = New System.Drawing.Point(0, 122)
        Me.panGrossschrift.Name = "panGrossschrift"
        Me.panGrossschrift.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.panGrossschrift.Size = New System.Drawing.Size(896, 26)
        Me.panGrossschrift.TabIndex = 3
        '
        'lblGrossschrift
        '
        Me.lblGrossschrift.AutoSize = True
        Me.lblGrossschrift.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrossschrift.Location = New System.Drawing.Point(5, 0)
        Me.lblGrossschrift.Name = "lblGrossschrift"
        Me.lblGrossschrift.Size = New System.Drawing.Size(239, 23)
        Me.lblGrossschrift.TabIndex = 0
        Me.lblGrossschrift.Text = "Keine Artikel-Informationen"
        '
        'panFuss
        '
        Me.panFuss.AutoScroll = True
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Controls.Add(Me.btnCancel)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 708)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(896, 32)
    End Sub

End Class
