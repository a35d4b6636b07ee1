<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystemInfo))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panSchutz = New System.Windows.Forms.Panel()
        Me._06lblSchutz = New System.Windows.Forms.Label()
        Me.tcSystemInfo = New System.Windows.Forms.TabControl()
        Me.tpElroNix = New System.Windows.Forms.TabPage()
        Me.dgvElroNix = New System.Windows.Forms.DataGridView()
        Me.ElroNixKomponentenname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ElroNixWert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpOS = New System.Windows.Forms.TabPage()
        Me.dgvOS = New System.Windows.Forms.DataGridView()
        Me.OSKomponentenname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OSWert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpTastatur = New System.Windows.Forms.TabPage()
        Me.dgvTastatur = New System.Windows.Forms.DataGridView()
        Me.TastaturKomponentenname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TastaturWert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpMaus = New System.Windows.Forms.TabPage()
        Me.dgvMaus = New System.Windows.Forms.DataGridView()
        Me.MausKomponentenname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MausWert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panFuss.SuspendLayout()
        Me.panSchutz.SuspendLayout()
        Me.tcSystemInfo.SuspendLayout()
        Me.tpElroNix.SuspendLayout()
        CType(Me.dgvElroNix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpOS.SuspendLayout()
        CType(Me.dgvOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpTastatur.SuspendLayout()
        CType(Me.dgvTastatur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpMaus.SuspendLayout()
        CType(Me.dgvMaus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(723, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 311)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(723, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(643, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Schließen"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'panSchutz
        '
        Me.panSchutz.Controls.Add(Me._06lblSchutz)
        Me.panSchutz.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSchutz.Location = New System.Drawing.Point(0, 219)
        Me.panSchutz.Name = "panSchutz"
        Me.panSchutz.Padding = New System.Windows.Forms.Padding(3)
        Me.panSchutz.Size = New System.Drawing.Size(723, 92)
        Me.panSchutz.TabIndex = 2
        '
        '_06lblSchutz
        '
        Me._06lblSchutz.Dock = System.Windows.Forms.DockStyle.Fill
        Me._06lblSchutz.Location = New System.Drawing.Point(3, 3)
        Me._06lblSchutz.Name = "_06lblSchutz"
        Me._06lblSchutz.Size = New System.Drawing.Size(717, 86)
        Me._06lblSchutz.TabIndex = 1
        Me._06lblSchutz.Text = resources.GetString("_06lblSchutz.Text")
        '
        'tcSystemInfo
        '
        Me.tcSystemInfo.Controls.Add(Me.tpElroNix)
        Me.tcSystemInfo.Controls.Add(Me.tpOS)
        Me.tcSystemInfo.Controls.Add(Me.tpTastatur)
        Me.tcSystemInfo.Controls.Add(Me.tpMaus)
        Me.tcSystemInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcSystemInfo.Location = New System.Drawing.Point(0, 40)
        Me.tcSystemInfo.Name = "tcSystemInfo"
        Me.tcSystemInfo.SelectedIndex = 0
        Me.tcSystemInfo.Size = New System.Drawing.Size(723, 179)
        Me.tcSystemInfo.TabIndex = 3
        '
        'tpElroNix
        '
        Me.tpElroNix.Controls.Add(Me.dgvElroNix)
        Me.tpElroNix.Location = New System.Drawing.Point(4, 22)
        Me.tpElroNix.Name = "tpElroNix"
        Me.tpElroNix.Size = New System.Drawing.Size(715, 153)
        Me.tpElroNix.TabIndex = 4
        Me.tpElroNix.Text = "ElroNix"
        Me.tpElroNix.UseVisualStyleBackColor = True
        '
        'dgvElroNix
        '
        Me.dgvElroNix.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvElroNix.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ElroNixKomponentenname, Me.ElroNixWert})
        Me.dgvElroNix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvElroNix.Location = New System.Drawing.Point(0, 0)
        Me.dgvElroNix.Name = "dgvElroNix"
        Me.dgvElroNix.ReadOnly = True
        Me.dgvElroNix.RowHeadersVisible = False
        Me.dgvElroNix.Size = New System.Drawing.Size(715, 153)
        Me.dgvElroNix.TabIndex = 0
        '
        'ElroNixKomponentenname
        '
        Me.ElroNixKomponentenname.HeaderText = "Komponentenname"
        Me.ElroNixKomponentenname.Name = "ElroNixKomponentenname"
        Me.ElroNixKomponentenname.ReadOnly = True
        '
        'ElroNixWert
        '
        Me.ElroNixWert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ElroNixWert.HeaderText = "Wert (Version)"
        Me.ElroNixWert.Name = "ElroNixWert"
        Me.ElroNixWert.ReadOnly = True
        '
        'tpOS
        '
        Me.tpOS.Controls.Add(Me.dgvOS)
        Me.tpOS.Location = New System.Drawing.Point(4, 22)
        Me.tpOS.Name = "tpOS"
        Me.tpOS.Padding = New System.Windows.Forms.Padding(3)
        Me.tpOS.Size = New System.Drawing.Size(715, 153)
        Me.tpOS.TabIndex = 0
        Me.tpOS.Text = "OS / System"
        Me.tpOS.UseVisualStyleBackColor = True
        '
        'dgvOS
        '
        Me.dgvOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OSKomponentenname, Me.OSWert})
        Me.dgvOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOS.Location = New System.Drawing.Point(3, 3)
        Me.dgvOS.Name = "dgvOS"
        Me.dgvOS.ReadOnly = True
        Me.dgvOS.RowHeadersVisible = False
        Me.dgvOS.Size = New System.Drawing.Size(709, 147)
        Me.dgvOS.TabIndex = 0
        '
        'OSKomponentenname
        '
        Me.OSKomponentenname.HeaderText = "Komponentenname"
        Me.OSKomponentenname.Name = "OSKomponentenname"
        Me.OSKomponentenname.ReadOnly = True
        '
        'OSWert
        '
        Me.OSWert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.OSWert.HeaderText = "Wert (Version)"
        Me.OSWert.Name = "OSWert"
        Me.OSWert.ReadOnly = True
        '
        'tpTastatur
        '
        Me.tpTastatur.Controls.Add(Me.dgvTastatur)
        Me.tpTastatur.Location = New System.Drawing.Point(4, 22)
        Me.tpTastatur.Name = "tpTastatur"
        Me.tpTastatur.Size = New System.Drawing.Size(715, 153)
        Me.tpTastatur.TabIndex = 5
        Me.tpTastatur.Text = "Tastatur"
        Me.tpTastatur.UseVisualStyleBackColor = True
        '
        'dgvTastatur
        '
        Me.dgvTastatur.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTastatur.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TastaturKomponentenname, Me.TastaturWert})
        Me.dgvTastatur.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTastatur.Location = New System.Drawing.Point(0, 0)
        Me.dgvTastatur.Name = "dgvTastatur"
        Me.dgvTastatur.ReadOnly = True
        Me.dgvTastatur.RowHeadersVisible = False
        Me.dgvTastatur.Size = New System.Drawing.Size(715, 153)
        Me.dgvTastatur.TabIndex = 0
        '
        'TastaturKomponentenname
        '
        Me.TastaturKomponentenname.HeaderText = "Komponentenname"
        Me.TastaturKomponentenname.Name = "TastaturKomponentenname"
        Me.TastaturKomponentenname.ReadOnly = True
        '
        'TastaturWert
        '
        Me.TastaturWert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TastaturWert.HeaderText = "Wert (Version)"
        Me.TastaturWert.Name = "TastaturWert"
        Me.TastaturWert.ReadOnly = True
        '
        'tpMaus
        '
        Me.tpMaus.Controls.Add(Me.dgvMaus)
        Me.tpMaus.Location = New System.Drawing.Point(4, 22)
        Me.tpMaus.Name = "tpMaus"
        Me.tpMaus.Size = New System.Drawing.Size(715, 153)
        Me.tpMaus.TabIndex = 6
        Me.tpMaus.Text = "Maus"
        Me.tpMaus.UseVisualStyleBackColor = True
        '
        'dgvMaus
        '
        Me.dgvMaus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMaus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MausKomponentenname, Me.MausWert})
        Me.dgvMaus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMaus.Location = New System.Drawing.Point(0, 0)
        Me.dgvMaus.Name = "dgvMaus"
        Me.dgvMaus.ReadOnly = True
        Me.dgvMaus.RowHeadersVisible = False
        Me.dgvMaus.Size = New System.Drawing.Size(715, 153)
        Me.dgvMaus.TabIndex = 0
        '
        'MausKomponentenname
        '
        Me.MausKomponentenname.HeaderText = "Komponentenname"
        Me.MausKomponentenname.Name = "MausKomponentenname"
        Me.MausKomponentenname.ReadOnly = True
        '
        'MausWert
        '
        Me.MausWert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.MausWert.HeaderText = "Wert (Version)"
        Me.MausWert.Name = "MausWert"
        Me.MausWert.ReadOnly = True
        '
        'frmSystemInfo
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(723, 343)
        Me.Controls.Add(Me.tcSystemInfo)
        Me.Controls.Add(Me.panSchutz)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystemInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Über ElroNix (Systeminformation)"
        Me.panFuss.ResumeLayout(False)
        Me.panSchutz.ResumeLayout(False)
        Me.tcSystemInfo.ResumeLayout(False)
        Me.tpElroNix.ResumeLayout(False)
        CType(Me.dgvElroNix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpOS.ResumeLayout(False)
        CType(Me.dgvOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpTastatur.ResumeLayout(False)
        CType(Me.dgvTastatur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpMaus.ResumeLayout(False)
        CType(Me.dgvMaus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents panSchutz As System.Windows.Forms.Panel
    Friend WithEvents tcSystemInfo As System.Windows.Forms.TabControl
    Friend WithEvents tpOS As System.Windows.Forms.TabPage
    Friend WithEvents dgvOS As System.Windows.Forms.DataGridView
    Friend WithEvents tpElroNix As System.Windows.Forms.TabPage
    Friend WithEvents dgvElroNix As System.Windows.Forms.DataGridView
    Friend WithEvents tpTastatur As System.Windows.Forms.TabPage
    Friend WithEvents dgvTastatur As System.Windows.Forms.DataGridView
    Friend WithEvents tpMaus As System.Windows.Forms.TabPage
    Friend WithEvents dgvMaus As System.Windows.Forms.DataGridView
    Friend WithEvents ElroNixKomponentenname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ElroNixWert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OSKomponentenname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OSWert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _06lblSchutz As System.Windows.Forms.Label
    Friend WithEvents TastaturKomponentenname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TastaturWert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MausKomponentenname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MausWert As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
