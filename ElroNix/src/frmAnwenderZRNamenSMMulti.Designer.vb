<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnwenderZRNamenSMMulti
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
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.panKopf = New System.Windows.Forms.Panel()
    Me._lblSuchtext = New System.Windows.Forms.Label()
    Me.btnReset = New System.Windows.Forms.Button()
    Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
    Me.panFuss = New System.Windows.Forms.Panel()
    Me.btnUebernehmen = New System.Windows.Forms.Button()
    Me.btnAbbrechen = New System.Windows.Forms.Button()
    Me.dgvZRNamen = New System.Windows.Forms.DataGridView()
    Me.panMitte = New System.Windows.Forms.Panel()
    Me.ZRKennung = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DelFlag = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRName = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ZRNameUG1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ZRNameUG2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ZRReadStd = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRReadAktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRWriteStd = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRWriteAktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRNewStd = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRNewAktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRDeleteStd = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRDeleteAktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRExecuteStd = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.ZRExecuteAktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.Beschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.panKopf.SuspendLayout()
    Me.panFuss.SuspendLayout()
    CType(Me.dgvZRNamen, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.panKopf.Size = New System.Drawing.Size(521, 37)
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
    Me.btnReset.Location = New System.Drawing.Point(435, 7)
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
    Me.txbSuchbegriff.Size = New System.Drawing.Size(356, 20)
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
    Me.panFuss.Size = New System.Drawing.Size(521, 30)
    Me.panFuss.TabIndex = 1
    '
    'btnUebernehmen
    '
    Me.btnUebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnUebernehmen.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnUebernehmen.Location = New System.Drawing.Point(350, 3)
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
    Me.btnAbbrechen.Location = New System.Drawing.Point(434, 3)
    Me.btnAbbrechen.Name = "btnAbbrechen"
    Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
    Me.btnAbbrechen.TabIndex = 3
    Me.btnAbbrechen.Text = "&Abbrechen"
    Me.btnAbbrechen.UseVisualStyleBackColor = True
    '
    'dgvZRNamen
    '
    Me.dgvZRNamen.AllowUserToAddRows = False
    Me.dgvZRNamen.AllowUserToDeleteRows = False
    Me.dgvZRNamen.AllowUserToOrderColumns = True
    Me.dgvZRNamen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvZRNamen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ZRKennung, Me.DelFlag, Me.ZRName, Me.ZRNameUG1, Me.ZRNameUG2, Me.ZRReadStd, Me.ZRReadAktiv, Me.ZRWriteStd, Me.ZRWriteAktiv, Me.ZRNewStd, Me.ZRNewAktiv, Me.ZRDeleteStd, Me.ZRDeleteAktiv, Me.ZRExecuteStd, Me.ZRExecuteAktiv, Me.Beschreibung, Me.Sperre})
    Me.dgvZRNamen.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvZRNamen.Location = New System.Drawing.Point(0, 0)
    Me.dgvZRNamen.Name = "dgvZRNamen"
    Me.dgvZRNamen.ReadOnly = True
    Me.dgvZRNamen.RowHeadersVisible = False
    Me.dgvZRNamen.Size = New System.Drawing.Size(521, 346)
    Me.dgvZRNamen.TabIndex = 3
    '
    'panMitte
    '
    Me.panMitte.Controls.Add(Me.dgvZRNamen)
    Me.panMitte.Dock = System.Windows.Forms.DockStyle.Fill
    Me.panMitte.Location = New System.Drawing.Point(0, 37)
    Me.panMitte.Name = "panMitte"
    Me.panMitte.Size = New System.Drawing.Size(521, 346)
    Me.panMitte.TabIndex = 2
    '
    'ZRKennung
    '
    Me.ZRKennung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ZRKennung.DataPropertyName = "ZRKennung"
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRKennung.DefaultCellStyle = DataGridViewCellStyle1
    Me.ZRKennung.HeaderText = "ZR Bereichs Kennung"
    Me.ZRKennung.Name = "ZRKennung"
    Me.ZRKennung.ReadOnly = True
    '
    'DelFlag
    '
    Me.DelFlag.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.DelFlag.DataPropertyName = "DelFlag"
    Me.DelFlag.HeaderText = "DelFlag"
    Me.DelFlag.Name = "DelFlag"
    Me.DelFlag.ReadOnly = True
    Me.DelFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DelFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.DelFlag.Visible = False
    '
    'ZRName
    '
    Me.ZRName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ZRName.DataPropertyName = "ZRName"
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRName.DefaultCellStyle = DataGridViewCellStyle2
    Me.ZRName.HeaderText = "ZR Bereich Stufe 1"
    Me.ZRName.Name = "ZRName"
    Me.ZRName.ReadOnly = True
    Me.ZRName.Width = 95
    '
    'ZRNameUG1
    '
    Me.ZRNameUG1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ZRNameUG1.DataPropertyName = "ZRNameUG1"
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRNameUG1.DefaultCellStyle = DataGridViewCellStyle3
    Me.ZRNameUG1.HeaderText = "ZR Bereich Stufe 2"
    Me.ZRNameUG1.Name = "ZRNameUG1"
    Me.ZRNameUG1.ReadOnly = True
    Me.ZRNameUG1.Width = 218
    '
    'ZRNameUG2
    '
    Me.ZRNameUG2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ZRNameUG2.DataPropertyName = "ZRNameUG2"
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
    DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRNameUG2.DefaultCellStyle = DataGridViewCellStyle4
    Me.ZRNameUG2.HeaderText = "ZR Bereich Stufe 3"
    Me.ZRNameUG2.Name = "ZRNameUG2"
    Me.ZRNameUG2.ReadOnly = True
    '
    'ZRReadStd
    '
    Me.ZRReadStd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ZRReadStd.DataPropertyName = "ZRReadStd"
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
    DataGridViewCellStyle5.NullValue = False
    DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRReadStd.DefaultCellStyle = DataGridViewCellStyle5
    Me.ZRReadStd.HeaderText = "ZRReadStd"
    Me.ZRReadStd.Name = "ZRReadStd"
    Me.ZRReadStd.ReadOnly = True
    Me.ZRReadStd.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRReadStd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRReadStd.Visible = False
    '
    'ZRReadAktiv
    '
    Me.ZRReadAktiv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ZRReadAktiv.DataPropertyName = "ZRReadAktiv"
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
    DataGridViewCellStyle6.NullValue = False
    DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRReadAktiv.DefaultCellStyle = DataGridViewCellStyle6
    Me.ZRReadAktiv.HeaderText = "ZReadAktiv"
    Me.ZRReadAktiv.Name = "ZRReadAktiv"
    Me.ZRReadAktiv.ReadOnly = True
    Me.ZRReadAktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRReadAktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRReadAktiv.Visible = False
    '
    'ZRWriteStd
    '
    Me.ZRWriteStd.DataPropertyName = "ZRWriteStd"
    Me.ZRWriteStd.HeaderText = "ZRWriteStd"
    Me.ZRWriteStd.Name = "ZRWriteStd"
    Me.ZRWriteStd.ReadOnly = True
    Me.ZRWriteStd.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRWriteStd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRWriteStd.Visible = False
    '
    'ZRWriteAktiv
    '
    Me.ZRWriteAktiv.DataPropertyName = "ZRWriteAktiv"
    Me.ZRWriteAktiv.HeaderText = "ZRWriteAktiv"
    Me.ZRWriteAktiv.Name = "ZRWriteAktiv"
    Me.ZRWriteAktiv.ReadOnly = True
    Me.ZRWriteAktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRWriteAktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRWriteAktiv.Visible = False
    '
    'ZRNewStd
    '
    Me.ZRNewStd.DataPropertyName = "ZRNewStd"
    Me.ZRNewStd.HeaderText = "ZRNewStd"
    Me.ZRNewStd.Name = "ZRNewStd"
    Me.ZRNewStd.ReadOnly = True
    Me.ZRNewStd.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRNewStd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRNewStd.Visible = False
    '
    'ZRNewAktiv
    '
    Me.ZRNewAktiv.DataPropertyName = "ZRNewAktiv"
    Me.ZRNewAktiv.HeaderText = "ZRNewAktiv"
    Me.ZRNewAktiv.Name = "ZRNewAktiv"
    Me.ZRNewAktiv.ReadOnly = True
    Me.ZRNewAktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRNewAktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRNewAktiv.Visible = False
    '
    'ZRDeleteStd
    '
    Me.ZRDeleteStd.DataPropertyName = "ZRDeleteStd"
    Me.ZRDeleteStd.HeaderText = "ZRDeleteStd"
    Me.ZRDeleteStd.Name = "ZRDeleteStd"
    Me.ZRDeleteStd.ReadOnly = True
    Me.ZRDeleteStd.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRDeleteStd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRDeleteStd.Visible = False
    '
    'ZRDeleteAktiv
    '
    Me.ZRDeleteAktiv.DataPropertyName = "ZRDeleteAktiv"
    Me.ZRDeleteAktiv.HeaderText = "ZRDeleteAktiv"
    Me.ZRDeleteAktiv.Name = "ZRDeleteAktiv"
    Me.ZRDeleteAktiv.ReadOnly = True
    Me.ZRDeleteAktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRDeleteAktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRDeleteAktiv.Visible = False
    '
    'ZRExecuteStd
    '
    Me.ZRExecuteStd.DataPropertyName = "ZRExecuteStd"
    Me.ZRExecuteStd.HeaderText = "ZRExecuteStd"
    Me.ZRExecuteStd.Name = "ZRExecuteStd"
    Me.ZRExecuteStd.ReadOnly = True
    Me.ZRExecuteStd.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRExecuteStd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRExecuteStd.Visible = False
    '
    'ZRExecuteAktiv
    '
    Me.ZRExecuteAktiv.DataPropertyName = "ZRExecuteAktiv"
    Me.ZRExecuteAktiv.HeaderText = "ZRExecuteAktiv"
    Me.ZRExecuteAktiv.Name = "ZRExecuteAktiv"
    Me.ZRExecuteAktiv.ReadOnly = True
    Me.ZRExecuteAktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.ZRExecuteAktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.ZRExecuteAktiv.Visible = False
    '
    'Beschreibung
    '
    Me.Beschreibung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.Beschreibung.DataPropertyName = "Beschreibung"
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
    DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.Beschreibung.DefaultCellStyle = DataGridViewCellStyle7
    Me.Beschreibung.HeaderText = "ZR Erklärung"
    Me.Beschreibung.Name = "Beschreibung"
    Me.Beschreibung.ReadOnly = True
    Me.Beschreibung.Width = 5
    '
    'Sperre
    '
    Me.Sperre.DataPropertyName = "Sperre"
    Me.Sperre.HeaderText = "Sperre"
    Me.Sperre.Name = "Sperre"
    Me.Sperre.ReadOnly = True
    Me.Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.Sperre.Visible = False
    '
    'frmAnwenderZRNamenSMMulti
    '
    Me.AcceptButton = Me.btnUebernehmen
    Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btnAbbrechen
    Me.ClientSize = New System.Drawing.Size(521, 413)
    Me.Controls.Add(Me.panMitte)
    Me.Controls.Add(Me.panFuss)
    Me.Controls.Add(Me.panKopf)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmAnwenderZRNamenSMMulti"
    Me.Text = "Auswahl der Zugriffsrechte"
    Me.panKopf.ResumeLayout(False)
    Me.panKopf.PerformLayout()
    Me.panFuss.ResumeLayout(False)
    CType(Me.dgvZRNamen, System.ComponentModel.ISupportInitialize).EndInit()
    Me.panMitte.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents panKopf As System.Windows.Forms.Panel
  Friend WithEvents panFuss As System.Windows.Forms.Panel
  Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
  Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
  Friend WithEvents dgvZRNamen As System.Windows.Forms.DataGridView
  Friend WithEvents panMitte As System.Windows.Forms.Panel
  Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
  Friend WithEvents btnReset As System.Windows.Forms.Button
  Friend WithEvents _lblSuchtext As System.Windows.Forms.Label
  Friend WithEvents ZRKennung As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DelFlag As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRName As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ZRNameUG1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ZRNameUG2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ZRReadStd As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRReadAktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRWriteStd As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRWriteAktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRNewStd As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRNewAktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRDeleteStd As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRDeleteAktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRExecuteStd As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ZRExecuteAktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents Beschreibung As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
