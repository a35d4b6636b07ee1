<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnmeldung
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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.panSystemmeldungen = New System.Windows.Forms.Panel()
        Me.lblSystemmeldungen = New System.Windows.Forms.Label()
        Me.scIcon__Angaben = New System.Windows.Forms.SplitContainer()
        Me.pbBild = New System.Windows.Forms.PictureBox()
        Me._lblTitel = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.scAdresse_Anwenderdaten = New System.Windows.Forms.SplitContainer()
        Me.scDemo__Anmeldedaten = New System.Windows.Forms.SplitContainer()
        Me.txbThree = New System.Windows.Forms.TextBox()
        Me.txbTwo = New System.Windows.Forms.TextBox()
        Me.txbOne = New System.Windows.Forms.TextBox()
        Me.rbAnmeldung = New System.Windows.Forms.RadioButton()
        Me.rbDemo = New System.Windows.Forms.RadioButton()
        Me.lblPasswort2 = New System.Windows.Forms.Label()
        Me.lblPasswort = New System.Windows.Forms.Label()
        Me.txbPasswort2 = New System.Windows.Forms.TextBox()
        Me.txbPasswort = New System.Windows.Forms.TextBox()
        Me.cbAnwenderName = New System.Windows.Forms.ComboBox()
        Me.lblAnmeldename = New System.Windows.Forms.Label()
        Me.timStart = New System.Windows.Forms.Timer(Me.components)
        Me.ttAnmeldung = New System.Windows.Forms.ToolTip(Me.components)
        Me.EPKey = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.panFuss.SuspendLayout()
        Me.panSystemmeldungen.SuspendLayout()
        CType(Me.scIcon__Angaben, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scIcon__Angaben.Panel1.SuspendLayout()
        Me.scIcon__Angaben.Panel2.SuspendLayout()
        Me.scIcon__Angaben.SuspendLayout()
        CType(Me.pbBild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scAdresse_Anwenderdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAdresse_Anwenderdaten.Panel2.SuspendLayout()
        Me.scAdresse_Anwenderdaten.SuspendLayout()
        CType(Me.scDemo__Anmeldedaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDemo__Anmeldedaten.Panel1.SuspendLayout()
        Me.scDemo__Anmeldedaten.Panel2.SuspendLayout()
        Me.scDemo__Anmeldedaten.SuspendLayout()
        CType(Me.EPKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(455, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnStart)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 313)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(455, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(295, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStart.Location = New System.Drawing.Point(375, 3)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(76, 26)
        Me.btnStart.TabIndex = 3
        Me.btnStart.Text = "Starten"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'panSystemmeldungen
        '
        Me.panSystemmeldungen.Controls.Add(Me.lblSystemmeldungen)
        Me.panSystemmeldungen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSystemmeldungen.Location = New System.Drawing.Point(0, 288)
        Me.panSystemmeldungen.Name = "panSystemmeldungen"
        Me.panSystemmeldungen.Padding = New System.Windows.Forms.Padding(3)
        Me.panSystemmeldungen.Size = New System.Drawing.Size(455, 25)
        Me.panSystemmeldungen.TabIndex = 2
        '
        'lblSystemmeldungen
        '
        Me.lblSystemmeldungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSystemmeldungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystemmeldungen.Location = New System.Drawing.Point(3, 3)
        Me.lblSystemmeldungen.Name = "lblSystemmeldungen"
        Me.lblSystemmeldungen.Size = New System.Drawing.Size(449, 19)
        Me.lblSystemmeldungen.TabIndex = 0
        Me.lblSystemmeldungen.Visible = False
        '
        'scIcon__Angaben
        '
        Me.scIcon__Angaben.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scIcon__Angaben.IsSplitterFixed = True
        Me.scIcon__Angaben.Location = New System.Drawing.Point(0, 40)
        Me.scIcon__Angaben.Name = "scIcon__Angaben"
        '
        'scIcon__Angaben.Panel1
        '
        Me.scIcon__Angaben.Panel1.Controls.Add(Me.pbBild)
        Me.scIcon__Angaben.Panel1.Controls.Add(Me._lblTitel)
        Me.scIcon__Angaben.Panel1.Controls.Add(Me.lblVersion)
        Me.scIcon__Angaben.Panel1.Controls.Add(Me.lblCopyright)
        Me.scIcon__Angaben.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scIcon__Angaben.Panel2
        '
        Me.scIcon__Angaben.Panel2.Controls.Add(Me.scAdresse_Anwenderdaten)
        Me.scIcon__Angaben.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scIcon__Angaben.Size = New System.Drawing.Size(455, 248)
        Me.scIcon__Angaben.SplitterDistance = 214
        Me.scIcon__Angaben.TabIndex = 3
        Me.scIcon__Angaben.TabStop = False
        '
        'pbBild
        '
        Me.pbBild.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbBild.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbBild.Image = My.Resources.Resources.Fliesen_128Bit
        Me.pbBild.Location = New System.Drawing.Point(3, 3)
        Me.pbBild.Name = "pbBild"
        Me.pbBild.Size = New System.Drawing.Size(208, 161)
        Me.pbBild.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbBild.TabIndex = 0
        Me.pbBild.TabStop = False
        '
        '_lblTitel
        '
        Me._lblTitel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._lblTitel.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitel.Location = New System.Drawing.Point(3, 164)
        Me._lblTitel.Name = "_lblTitel"
        Me._lblTitel.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me._lblTitel.Size = New System.Drawing.Size(208, 35)
        Me._lblTitel.TabIndex = 2
        Me._lblTitel.Text = "Titel"
        '
        'lblVersion
        '
        Me.lblVersion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblVersion.Location = New System.Drawing.Point(3, 199)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Padding = New System.Windows.Forms.Padding(10, 4, 0, 0)
        Me.lblVersion.Size = New System.Drawing.Size(208, 23)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "Version"
        '
        'lblCopyright
        '
        Me.lblCopyright.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCopyright.Location = New System.Drawing.Point(3, 222)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Padding = New System.Windows.Forms.Padding(10, 4, 0, 0)
        Me.lblCopyright.Size = New System.Drawing.Size(208, 23)
        Me.lblCopyright.TabIndex = 0
        Me.lblCopyright.Text = "Copyright"
        '
        'scAdresse_Anwenderdaten
        '
        Me.scAdresse_Anwenderdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scAdresse_Anwenderdaten.Location = New System.Drawing.Point(3, 3)
        Me.scAdresse_Anwenderdaten.Name = "scAdresse_Anwenderdaten"
        Me.scAdresse_Anwenderdaten.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.scAdresse_Anwenderdaten.Panel1MinSize = 20
        '
        'scAdresse_Anwenderdaten.Panel2
        '
        Me.scAdresse_Anwenderdaten.Panel2.Controls.Add(Me.scDemo__Anmeldedaten)
        Me.scAdresse_Anwenderdaten.Size = New System.Drawing.Size(231, 242)
        Me.scAdresse_Anwenderdaten.SplitterDistance = 30
        Me.scAdresse_Anwenderdaten.TabIndex = 0
        Me.scAdresse_Anwenderdaten.TabStop = False
        '
        'scDemo__Anmeldedaten
        '
        Me.scDemo__Anmeldedaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDemo__Anmeldedaten.Location = New System.Drawing.Point(0, 0)
        Me.scDemo__Anmeldedaten.Name = "scDemo__Anmeldedaten"
        Me.scDemo__Anmeldedaten.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scDemo__Anmeldedaten.Panel1
        '
        Me.scDemo__Anmeldedaten.Panel1.Controls.Add(Me.txbThree)
        Me.scDemo__Anmeldedaten.Panel1.Controls.Add(Me.txbTwo)
        Me.scDemo__Anmeldedaten.Panel1.Controls.Add(Me.txbOne)
        Me.scDemo__Anmeldedaten.Panel1.Controls.Add(Me.rbAnmeldung)
        Me.scDemo__Anmeldedaten.Panel1.Controls.Add(Me.rbDemo)
        '
        'scDemo__Anmeldedaten.Panel2
        '
        Me.scDemo__Anmeldedaten.Panel2.Controls.Add(Me.lblPasswort2)
        Me.scDemo__Anmeldedaten.Panel2.Controls.Add(Me.lblPasswort)
        Me.scDemo__Anmeldedaten.Panel2.Controls.Add(Me.txbPasswort2)
        Me.scDemo__Anmeldedaten.Panel2.Controls.Add(Me.txbPasswort)
        Me.scDemo__Anmeldedaten.Panel2.Controls.Add(Me.cbAnwenderName)
        Me.scDemo__Anmeldedaten.Panel2.Controls.Add(Me.lblAnmeldename)
        Me.scDemo__Anmeldedaten.Size = New System.Drawing.Size(231, 208)
        Me.scDemo__Anmeldedaten.SplitterDistance = 75
        Me.scDemo__Anmeldedaten.TabIndex = 0
        Me.scDemo__Anmeldedaten.TabStop = False
        '
        'txbThree
        '
        Me.txbThree.Enabled = False
        Me.txbThree.Location = New System.Drawing.Point(154, 48)
        Me.txbThree.MaxLength = 4
        Me.txbThree.Name = "txbThree"
        Me.txbThree.Size = New System.Drawing.Size(68, 20)
        Me.txbThree.TabIndex = 4
        Me.txbThree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbTwo
        '
        Me.txbTwo.Enabled = False
        Me.txbTwo.Location = New System.Drawing.Point(83, 48)
        Me.txbTwo.MaxLength = 4
        Me.txbTwo.Name = "txbTwo"
        Me.txbTwo.Size = New System.Drawing.Size(65, 20)
        Me.txbTwo.TabIndex = 3
        Me.txbTwo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbOne
        '
        Me.txbOne.Enabled = False
        Me.txbOne.Location = New System.Drawing.Point(12, 48)
        Me.txbOne.MaxLength = 4
        Me.txbOne.Name = "txbOne"
        Me.txbOne.Size = New System.Drawing.Size(65, 20)
        Me.txbOne.TabIndex = 2
        Me.txbOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbAnmeldung
        '
        Me.rbAnmeldung.AutoSize = True
        Me.rbAnmeldung.Location = New System.Drawing.Point(12, 25)
        Me.rbAnmeldung.Name = "rbAnmeldung"
        Me.rbAnmeldung.Size = New System.Drawing.Size(209, 17)
        Me.rbAnmeldung.TabIndex = 1
        Me.rbAnmeldung.Text = "Freischaltung oder Demo-Verlängerung"
        Me.rbAnmeldung.UseVisualStyleBackColor = True
        '
        'rbDemo
        '
        Me.rbDemo.AutoSize = True
        Me.rbDemo.Checked = True
        Me.rbDemo.Location = New System.Drawing.Point(12, 5)
        Me.rbDemo.Name = "rbDemo"
        Me.rbDemo.Size = New System.Drawing.Size(91, 17)
        Me.rbDemo.TabIndex = 0
        Me.rbDemo.TabStop = True
        Me.rbDemo.Text = "Demo-Version"
        Me.rbDemo.UseVisualStyleBackColor = True
        '
        'lblPasswort2
        '
        Me.lblPasswort2.AutoSize = True
        Me.lblPasswort2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPasswort2.Location = New System.Drawing.Point(12, 87)
        Me.lblPasswort2.Name = "lblPasswort2"
        Me.lblPasswort2.Size = New System.Drawing.Size(162, 13)
        Me.lblPasswort2.TabIndex = 25
        Me.lblPasswort2.Text = "Kennwort (Passwort) bestätigen"
        '
        'lblPasswort
        '
        Me.lblPasswort.AutoSize = True
        Me.lblPasswort.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPasswort.Location = New System.Drawing.Point(12, 46)
        Me.lblPasswort.Name = "lblPasswort"
        Me.lblPasswort.Size = New System.Drawing.Size(108, 13)
        Me.lblPasswort.TabIndex = 24
        Me.lblPasswort.Text = "Kennwort (Passwort)"
        '
        'txbPasswort2
        '
        Me.txbPasswort2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPasswort2.Enabled = False
        Me.txbPasswort2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPasswort2.Location = New System.Drawing.Point(12, 103)
        Me.txbPasswort2.MaxLength = 15
        Me.txbPasswort2.Name = "txbPasswort2"
        Me.txbPasswort2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txbPasswort2.Size = New System.Drawing.Size(210, 22)
        Me.txbPasswort2.TabIndex = 23
        '
        'txbPasswort
        '
        Me.txbPasswort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPasswort.Enabled = False
        Me.txbPasswort.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPasswort.Location = New System.Drawing.Point(12, 60)
        Me.txbPasswort.MaxLength = 15
        Me.txbPasswort.Name = "txbPasswort"
        Me.txbPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txbPasswort.Size = New System.Drawing.Size(210, 22)
        Me.txbPasswort.TabIndex = 2
        '
        'cbAnwenderName
        '
        Me.cbAnwenderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAnwenderName.BackColor = System.Drawing.SystemColors.Window
        Me.cbAnwenderName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbAnwenderName.Enabled = False
        Me.cbAnwenderName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAnwenderName.FormattingEnabled = True
        Me.cbAnwenderName.Location = New System.Drawing.Point(12, 17)
        Me.cbAnwenderName.MaxLength = 20
        Me.cbAnwenderName.Name = "cbAnwenderName"
        Me.cbAnwenderName.Size = New System.Drawing.Size(210, 24)
        Me.cbAnwenderName.TabIndex = 1
        '
        'lblAnmeldename
        '
        Me.lblAnmeldename.AutoSize = True
        Me.lblAnmeldename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnmeldename.Location = New System.Drawing.Point(12, 2)
        Me.lblAnmeldename.Name = "lblAnmeldename"
        Me.lblAnmeldename.Size = New System.Drawing.Size(80, 13)
        Me.lblAnmeldename.TabIndex = 8
        Me.lblAnmeldename.Text = "Anmeldenamen"
        '
        'timStart
        '
        Me.timStart.Interval = 5000
        '
        'ttAnmeldung
        '
        Me.ttAnmeldung.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttAnmeldung.ToolTipTitle = "Anmeldung"
        '
        'EPKey
        '
        Me.EPKey.ContainerControl = Me
        '
        'frmAnmeldung
        '
        Me.AcceptButton = Me.btnStart
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(455, 345)
        Me.ControlBox = False
        Me.Controls.Add(Me.scIcon__Angaben)
        Me.Controls.Add(Me.panSystemmeldungen)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnmeldung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ElroNix - Anmeldung"
        Me.panFuss.ResumeLayout(False)
        Me.panSystemmeldungen.ResumeLayout(False)
        Me.scIcon__Angaben.Panel1.ResumeLayout(False)
        Me.scIcon__Angaben.Panel2.ResumeLayout(False)
        CType(Me.scIcon__Angaben, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scIcon__Angaben.ResumeLayout(False)
        CType(Me.pbBild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAdresse_Anwenderdaten.Panel2.ResumeLayout(False)
        CType(Me.scAdresse_Anwenderdaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAdresse_Anwenderdaten.ResumeLayout(False)
        Me.scDemo__Anmeldedaten.Panel1.ResumeLayout(False)
        Me.scDemo__Anmeldedaten.Panel1.PerformLayout()
        Me.scDemo__Anmeldedaten.Panel2.ResumeLayout(False)
        Me.scDemo__Anmeldedaten.Panel2.PerformLayout()
        CType(Me.scDemo__Anmeldedaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDemo__Anmeldedaten.ResumeLayout(False)
        CType(Me.EPKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents panSystemmeldungen As System.Windows.Forms.Panel
    Friend WithEvents lblSystemmeldungen As System.Windows.Forms.Label
    Friend WithEvents scIcon__Angaben As System.Windows.Forms.SplitContainer
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents _lblTitel As System.Windows.Forms.Label
    Friend WithEvents pbBild As System.Windows.Forms.PictureBox
    Friend WithEvents scAdresse_Anwenderdaten As System.Windows.Forms.SplitContainer
    Friend WithEvents timStart As System.Windows.Forms.Timer
    Friend WithEvents scDemo__Anmeldedaten As System.Windows.Forms.SplitContainer
    Friend WithEvents txbThree As System.Windows.Forms.TextBox
    Friend WithEvents txbTwo As System.Windows.Forms.TextBox
    Friend WithEvents txbOne As System.Windows.Forms.TextBox
    Friend WithEvents rbAnmeldung As System.Windows.Forms.RadioButton
    Friend WithEvents rbDemo As System.Windows.Forms.RadioButton
    Friend WithEvents cbAnwenderName As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnmeldename As System.Windows.Forms.Label
    Friend WithEvents txbPasswort As System.Windows.Forms.TextBox
    Friend WithEvents ttAnmeldung As System.Windows.Forms.ToolTip
    Friend WithEvents lblPasswort2 As System.Windows.Forms.Label
    Friend WithEvents lblPasswort As System.Windows.Forms.Label
    Friend WithEvents txbPasswort2 As System.Windows.Forms.TextBox
    Friend WithEvents EPKey As System.Windows.Forms.ErrorProvider
End Class
