<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuchungsDetails_AVLagerSMMulti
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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me._lblSuchtext = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.dgvAVLager = New System.Windows.Forms.DataGridView()
        Me.AVL_ArtikelvariantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_LagerIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_AKZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_QualID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_LagerBestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_MeBK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_Favorit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AVL_Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AVL_LID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_LID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_LID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_LID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_LID5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_LagerMeIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_ArtikelNrLieferant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_MindestBestellMenge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_MaximalBestellMenge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AVL_MindestBestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstAVLager = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstAVLager_miArtikelvarianten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAVLager_miLagerdaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.panMitte = New System.Windows.Forms.Panel()
        Me.panKopf.SuspendLayout()
        Me.panFuss.SuspendLayout()
        CType(Me.dgvAVLager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstAVLager.SuspendLayout()
        Me.panMitte.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.Controls.Add(Me._lblSuchtext)
        Me.panKopf.Controls.Add(Me.btnReset)
        Me.panKopf.Controls.Add(Me.txbSuchbegriff)
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(807, 37)
        Me.panKopf.TabIndex = 0
        '
        '_lblSuchtext
        '
        Me._lblSuchtext.AutoSize = True
        Me._lblSuchtext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSuchtext.Location = New System.Drawing.Point(15, 11)
        Me._lblSuchtext.Name = "_lblSuchtext"
        Me._lblSuchtext.Size = New System.Drawing.Size(54, 15)
        Me._lblSuchtext.TabIndex = 3
        Me._lblSuchtext.Text = "Suchtext"
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(724, 7)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 25)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'txbSuchbegriff
        '
        Me.txbSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbSuchbegriff.Location = New System.Drawing.Point(73, 8)
        Me.txbSuchbegriff.Name = "txbSuchbegriff"
        Me.txbSuchbegriff.Size = New System.Drawing.Size(643, 20)
        Me.txbSuchbegriff.TabIndex = 0
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnUebernehmen)
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 383)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(807, 30)
        Me.panFuss.TabIndex = 1
        '
        'btnUebernehmen
        '
        Me.btnUebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUebernehmen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnUebernehmen.Location = New System.Drawing.Point(720, 3)
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.btnUebernehmen.Size = New System.Drawing.Size(80, 24)
        Me.btnUebernehmen.TabIndex = 2
        Me.btnUebernehmen.Text = "Ü&bernehmen"
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(636, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'dgvAVLager
        '
        Me.dgvAVLager.AllowUserToAddRows = False
        Me.dgvAVLager.AllowUserToDeleteRows = False
        Me.dgvAVLager.AllowUserToOrderColumns = True
        Me.dgvAVLager.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAVLager.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AVL_ArtikelvariantenIdent, Me.AVL_ArtikelIdent, Me.AVL_LieferantenIdent, Me.AVL_LagerIdent, Me.AVL_AKZ, Me.AVL_QualID1, Me.AVL_QualID2, Me.AVL_LagerBestand, Me.AVL_MeBK, Me.AVL_Favorit, Me.AVL_Sperre, Me.AVL_LID1, Me.AVL_LID2, Me.AVL_LID3, Me.AVL_LID4, Me.AVL_LID5, Me.AVL_LagerMeIdent, Me.AVL_ArtikelNrLieferant, Me.AVL_MindestBestellMenge, Me.AVL_MaximalBestellMenge, Me.AVL_MindestBestand})
        Me.dgvAVLager.ContextMenuStrip = Me.cmstAVLager
        Me.dgvAVLager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAVLager.Location = New System.Drawing.Point(0, 0)
        Me.dgvAVLager.MultiSelect = False
        Me.dgvAVLager.Name = "dgvAVLager"
        Me.dgvAVLager.ReadOnly = True
        Me.dgvAVLager.RowHeadersVisible = False
        Me.dgvAVLager.Size = New System.Drawing.Size(807, 346)
        Me.dgvAVLager.TabIndex = 3
        '
        'AVL_ArtikelvariantenIdent
        '
        Me.AVL_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.AVL_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.AVL_ArtikelvariantenIdent.Name = "AVL_ArtikelvariantenIdent"
        Me.AVL_ArtikelvariantenIdent.Visible = False
        '
        'AVL_ArtikelIdent
        '
        Me.AVL_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.AVL_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.AVL_ArtikelIdent.Name = "AVL_ArtikelIdent"
        Me.AVL_ArtikelIdent.Visible = False
        '
        'AVL_LieferantenIdent
        '
        Me.AVL_LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.AVL_LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.AVL_LieferantenIdent.Name = "AVL_LieferantenIdent"
        Me.AVL_LieferantenIdent.Visible = False
        '
        'AVL_LagerIdent
        '
        Me.AVL_LagerIdent.DataPropertyName = "LagerIdent"
        Me.AVL_LagerIdent.HeaderText = "LagerIdent"
        Me.AVL_LagerIdent.Name = "AVL_LagerIdent"
        Me.AVL_LagerIdent.Visible = False
        Me.AVL_LagerIdent.Width = 157
        '
        'AVL_AKZ
        '
        Me.AVL_AKZ.DataPropertyName = "AKZ"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AVL_AKZ.DefaultCellStyle = DataGridViewCellStyle1
        Me.AVL_AKZ.HeaderText = "Lief. / Herst."
        Me.AVL_AKZ.Name = "AVL_AKZ"
        Me.AVL_AKZ.ReadOnly = True
        '
        'AVL_QualID1
        '
        Me.AVL_QualID1.DataPropertyName = "QualID1"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AVL_QualID1.DefaultCellStyle = DataGridViewCellStyle2
        Me.AVL_QualID1.HeaderText = "QualID1"
        Me.AVL_QualID1.Name = "AVL_QualID1"
        Me.AVL_QualID1.ReadOnly = True
        '
        'AVL_QualID2
        '
        Me.AVL_QualID2.DataPropertyName = "QualID2"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AVL_QualID2.DefaultCellStyle = DataGridViewCellStyle3
        Me.AVL_QualID2.HeaderText = "QualID2"
        Me.AVL_QualID2.Name = "AVL_QualID2"
        Me.AVL_QualID2.ReadOnly = True
        '
        'AVL_LagerBestand
        '
        Me.AVL_LagerBestand.DataPropertyName = "LagerBestand"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.AVL_LagerBestand.DefaultCellStyle = DataGridViewCellStyle4
        Me.AVL_LagerBestand.HeaderText = "Bestand"
        Me.AVL_LagerBestand.Name = "AVL_LagerBestand"
        Me.AVL_LagerBestand.ReadOnly = True
        '
        'AVL_MeBK
        '
        Me.AVL_MeBK.DataPropertyName = "MeBK"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AVL_MeBK.DefaultCellStyle = DataGridViewCellStyle5
        Me.AVL_MeBK.HeaderText = "Me"
        Me.AVL_MeBK.Name = "AVL_MeBK"
        Me.AVL_MeBK.ReadOnly = True
        '
        'AVL_Favorit
        '
        Me.AVL_Favorit.DataPropertyName = "Favorit"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.NullValue = False
        Me.AVL_Favorit.DefaultCellStyle = DataGridViewCellStyle6
        Me.AVL_Favorit.HeaderText = "Favorit"
        Me.AVL_Favorit.Name = "AVL_Favorit"
        Me.AVL_Favorit.ReadOnly = True
        Me.AVL_Favorit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AVL_Favorit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AVL_Favorit.Visible = False
        '
        'AVL_Sperre
        '
        Me.AVL_Sperre.DataPropertyName = "Sperre"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle7.NullValue = False
        Me.AVL_Sperre.DefaultCellStyle = DataGridViewCellStyle7
        Me.AVL_Sperre.HeaderText = "Sperre"
        Me.AVL_Sperre.Name = "AVL_Sperre"
        Me.AVL_Sperre.ReadOnly = True
        Me.AVL_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AVL_Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AVL_Sperre.Visible = False
        '
        'AVL_LID1
        '
        Me.AVL_LID1.DataPropertyName = "LID1"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AVL_LID1.DefaultCellStyle = DataGridViewCellStyle8
        Me.AVL_LID1.HeaderText = "LID1"
        Me.AVL_LID1.Name = "AVL_LID1"
        Me.AVL_LID1.ReadOnly = True
        '
        'AVL_LID2
        '
        Me.AVL_LID2.DataPropertyName = "LID2"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AVL_LID2.DefaultCellStyle = DataGridViewCellStyle9
        Me.AVL_LID2.HeaderText = "LID2"
        Me.AVL_LID2.Name = "AVL_LID2"
        Me.AVL_LID2.ReadOnly = True
        '
        'AVL_LID3
        '
        Me.AVL_LID3.DataPropertyName = "LID3"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AVL_LID3.DefaultCellStyle = DataGridViewCellStyle10
        Me.AVL_LID3.HeaderText = "LID3"
        Me.AVL_LID3.Name = "AVL_LID3"
        Me.AVL_LID3.ReadOnly = True
        '
        'AVL_LID4
        '
        Me.AVL_LID4.DataPropertyName = "LID4"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AVL_LID4.DefaultCellStyle = DataGridViewCellStyle11
        Me.AVL_LID4.HeaderText = "LID4"
        Me.AVL_LID4.Name = "AVL_LID4"
        Me.AVL_LID4.ReadOnly = True
        '
        'AVL_LID5
        '
        Me.AVL_LID5.DataPropertyName = "LID5"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AVL_LID5.DefaultCellStyle = DataGridViewCellStyle12
        Me.AVL_LID5.HeaderText = "LID5"
        Me.AVL_LID5.Name = "AVL_LID5"
        Me.AVL_LID5.ReadOnly = True
        '
        'AVL_LagerMeIdent
        '
        Me.AVL_LagerMeIdent.DataPropertyName = "LagerMeIdent"
        Me.AVL_LagerMeIdent.HeaderText = "LagerMeIdent"
        Me.AVL_LagerMeIdent.Name = "AVL_LagerMeIdent"
        Me.AVL_LagerMeIdent.Visible = False
        '
        'AVL_ArtikelNrLieferant
        '
        Me.AVL_ArtikelNrLieferant.DataPropertyName = "ArtikelNrLieferant"
        Me.AVL_ArtikelNrLieferant.HeaderText = "Artikel Nr. Lieferant"
        Me.AVL_ArtikelNrLieferant.Name = "AVL_ArtikelNrLieferant"
        '
        'AVL_MindestBestellMenge
        '
        Me.AVL_MindestBestellMenge.DataPropertyName = "MindestBestellMenge"
        Me.AVL_MindestBestellMenge.HeaderText = "MindestBestellMenge"
        Me.AVL_MindestBestellMenge.Name = "AVL_MindestBestellMenge"
        Me.AVL_MindestBestellMenge.Visible = False
        '
        'AVL_MaximalBestellMenge
        '
        Me.AVL_MaximalBestellMenge.DataPropertyName = "MaximalBestellMenge"
        Me.AVL_MaximalBestellMenge.HeaderText = "MaximalBestellMenge"
        Me.AVL_MaximalBestellMenge.Name = "AVL_MaximalBestellMenge"
        Me.AVL_MaximalBestellMenge.Visible = False
        '
        'AVL_MindestBestand
        '
        Me.AVL_MindestBestand.DataPropertyName = "MindestBestand"
        Me.AVL_MindestBestand.HeaderText = "MindestBestand"
        Me.AVL_MindestBestand.Name = "AVL_MindestBestand"
        Me.AVL_MindestBestand.Visible = False
        '
        'cmstAVLager
        '
        Me.cmstAVLager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstAVLager_miArtikelvarianten, Me.cmstAVLager_miLagerdaten})
        Me.cmstAVLager.Name = "cmstAVLager"
        Me.cmstAVLager.Size = New System.Drawing.Size(184, 48)
        '
        'cmstAVLager_miArtikelvarianten
        '
        Me.cmstAVLager_miArtikelvarianten.Name = "cmstAVLager_miArtikelvarianten"
        Me.cmstAVLager_miArtikelvarianten.Size = New System.Drawing.Size(183, 22)
        Me.cmstAVLager_miArtikelvarianten.Text = "Variante anzeigen"
        '
        'cmstAVLager_miLagerdaten
        '
        Me.cmstAVLager_miLagerdaten.Name = "cmstAVLager_miLagerdaten"
        Me.cmstAVLager_miLagerdaten.Size = New System.Drawing.Size(183, 22)
        Me.cmstAVLager_miLagerdaten.Text = "Lagerdaten anzeigen"
        '
        'panMitte
        '
        Me.panMitte.Controls.Add(Me.dgvAVLager)
        Me.panMitte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMitte.Location = New System.Drawing.Point(0, 37)
        Me.panMitte.Name = "panMitte"
        Me.panMitte.Size = New System.Drawing.Size(807, 346)
        Me.panMitte.TabIndex = 2
        '
        'frmBuchungsDetails_AVLagerSMMulti
        '
        Me.AcceptButton = Me.btnUebernehmen
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(807, 413)
        Me.Controls.Add(Me.panMitte)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuchungsDetails_AVLagerSMMulti"
        Me.Text = "Such- / Auswahl-Maske für Varianten / Lager"
        Me.panKopf.ResumeLayout(False)
        Me.panKopf.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        CType(Me.dgvAVLager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstAVLager.ResumeLayout(False)
        Me.panMitte.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents dgvAVLager As System.Windows.Forms.DataGridView
    Friend WithEvents panMitte As System.Windows.Forms.Panel
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents cmstAVLager As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstAVLager_miArtikelvarianten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstAVLager_miLagerdaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AVL_ArtikelvariantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_LagerIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_AKZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_QualID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_LagerBestand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_MeBK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_Favorit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AVL_Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AVL_LID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_LID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_LID3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_LID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_LID5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_LagerMeIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_ArtikelNrLieferant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_MindestBestellMenge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_MaximalBestellMenge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AVL_MindestBestand As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
