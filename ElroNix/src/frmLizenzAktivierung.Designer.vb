<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLizenzAktivierung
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLizenzAktivierung))
		Me.panKopf = New System.Windows.Forms.Panel()
		Me.panFuss = New System.Windows.Forms.Panel()
		Me.btnAktiveLizenzen = New System.Windows.Forms.Button()
		Me.btnAbbrechen = New System.Windows.Forms.Button()
		Me.btnOK = New System.Windows.Forms.Button()
		Me._06lblBeschreibung = New System.Windows.Forms.Label()
		Me.txbThree = New System.Windows.Forms.TextBox()
		Me.txbTwo = New System.Windows.Forms.TextBox()
		Me.txbOne = New System.Windows.Forms.TextBox()
		Me.EPKey = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.txbKennwort = New System.Windows.Forms.TextBox()
		Me.lblKennwort = New System.Windows.Forms.Label()
		Me.lblKennwort2 = New System.Windows.Forms.Label()
		Me.txbKennwort2 = New System.Windows.Forms.TextBox()
		Me.lblKey = New System.Windows.Forms.Label()
		Me.panWerte = New System.Windows.Forms.Panel()
		Me.panFuss.SuspendLayout()
		CType(Me.EPKey, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.panWerte.SuspendLayout()
		Me.SuspendLayout()
		'
		'panKopf
		'
		Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
		Me.panKopf.Location = New System.Drawing.Point(0, 0)
		Me.panKopf.Name = "panKopf"
		Me.panKopf.Size = New System.Drawing.Size(383, 10)
		Me.panKopf.TabIndex = 0
		Me.panKopf.Visible = False
		'
		'panFuss
		'
		Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.panFuss.Controls.Add(Me.btnAktiveLizenzen)
		Me.panFuss.Controls.Add(Me.btnAbbrechen)
		Me.panFuss.Controls.Add(Me.btnOK)
		Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.panFuss.Location = New System.Drawing.Point(0, 292)
		Me.panFuss.Name = "panFuss"
		Me.panFuss.Size = New System.Drawing.Size(383, 32)
		Me.panFuss.TabIndex = 1
		'
		'btnAktiveLizenzen
		'
		Me.btnAktiveLizenzen.Location = New System.Drawing.Point(3, 3)
		Me.btnAktiveLizenzen.Name = "btnAktiveLizenzen"
		Me.btnAktiveLizenzen.Size = New System.Drawing.Size(98, 26)
		Me.btnAktiveLizenzen.TabIndex = 5
		Me.btnAktiveLizenzen.Text = "Aktive Lizenzen"
		Me.btnAktiveLizenzen.UseVisualStyleBackColor = True
		'
		'btnAbbrechen
		'
		Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnAbbrechen.Location = New System.Drawing.Point(221, 3)
		Me.btnAbbrechen.Name = "btnAbbrechen"
		Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
		Me.btnAbbrechen.TabIndex = 4
		Me.btnAbbrechen.Text = "Abbrechen"
		Me.btnAbbrechen.UseVisualStyleBackColor = True
		'
		'btnOK
		'
		Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOK.Location = New System.Drawing.Point(303, 3)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(76, 26)
		Me.btnOK.TabIndex = 3
		Me.btnOK.Text = "Speichern"
		Me.btnOK.UseVisualStyleBackColor = True
		'
		'_06lblBeschreibung
		'
		Me._06lblBeschreibung.Dock = System.Windows.Forms.DockStyle.Top
		Me._06lblBeschreibung.Location = New System.Drawing.Point(0, 10)
		Me._06lblBeschreibung.Name = "_06lblBeschreibung"
		Me._06lblBeschreibung.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
		Me._06lblBeschreibung.Size = New System.Drawing.Size(383, 125)
		Me._06lblBeschreibung.TabIndex = 2
		Me._06lblBeschreibung.Text = resources.GetString("_06lblBeschreibung.Text")
		'
		'txbThree
		'
		Me.txbThree.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.txbThree.Location = New System.Drawing.Point(229, 31)
		Me.txbThree.MaxLength = 4
		Me.txbThree.Name = "txbThree"
		Me.txbThree.Size = New System.Drawing.Size(68, 20)
		Me.txbThree.TabIndex = 7
		Me.txbThree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txbTwo
		'
		Me.txbTwo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.txbTwo.Location = New System.Drawing.Point(158, 31)
		Me.txbTwo.MaxLength = 4
		Me.txbTwo.Name = "txbTwo"
		Me.txbTwo.Size = New System.Drawing.Size(65, 20)
		Me.txbTwo.TabIndex = 6
		Me.txbTwo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txbOne
		'
		Me.txbOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.txbOne.Location = New System.Drawing.Point(87, 31)
		Me.txbOne.MaxLength = 4
		Me.txbOne.Name = "txbOne"
		Me.txbOne.Size = New System.Drawing.Size(65, 20)
		Me.txbOne.TabIndex = 5
		Me.txbOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'EPKey
		'
		Me.EPKey.ContainerControl = Me
		'
		'txbKennwort
		'
		Me.txbKennwort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.txbKennwort.Enabled = False
		Me.txbKennwort.Location = New System.Drawing.Point(87, 75)
		Me.txbKennwort.Name = "txbKennwort"
		Me.txbKennwort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txbKennwort.Size = New System.Drawing.Size(210, 20)
		Me.txbKennwort.TabIndex = 8
		'
		'lblKennwort
		'
		Me.lblKennwort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblKennwort.AutoSize = True
		Me.lblKennwort.Location = New System.Drawing.Point(87, 59)
		Me.lblKennwort.Name = "lblKennwort"
		Me.lblKennwort.Size = New System.Drawing.Size(52, 13)
		Me.lblKennwort.TabIndex = 9
		Me.lblKennwort.Text = "Kennwort"
		'
		'lblKennwort2
		'
		Me.lblKennwort2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblKennwort2.AutoSize = True
		Me.lblKennwort2.Location = New System.Drawing.Point(87, 106)
		Me.lblKennwort2.Name = "lblKennwort2"
		Me.lblKennwort2.Size = New System.Drawing.Size(104, 13)
		Me.lblKennwort2.TabIndex = 11
		Me.lblKennwort2.Text = "Kennwort bestätigen"
		'
		'txbKennwort2
		'
		Me.txbKennwort2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.txbKennwort2.Enabled = False
		Me.txbKennwort2.Location = New System.Drawing.Point(87, 122)
		Me.txbKennwort2.Name = "txbKennwort2"
		Me.txbKennwort2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txbKennwort2.Size = New System.Drawing.Size(210, 20)
		Me.txbKennwort2.TabIndex = 10
		'
		'lblKey
		'
		Me.lblKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblKey.AutoSize = True
		Me.lblKey.Location = New System.Drawing.Point(87, 15)
		Me.lblKey.Name = "lblKey"
		Me.lblKey.Size = New System.Drawing.Size(112, 13)
		Me.lblKey.TabIndex = 12
		Me.lblKey.Text = "Schlüsselfelder 1 bis 3"
		'
		'panWerte
		'
		Me.panWerte.AutoScroll = True
		Me.panWerte.Controls.Add(Me.txbKennwort)
		Me.panWerte.Controls.Add(Me.lblKey)
		Me.panWerte.Controls.Add(Me.txbOne)
		Me.panWerte.Controls.Add(Me.lblKennwort2)
		Me.panWerte.Controls.Add(Me.txbTwo)
		Me.panWerte.Controls.Add(Me.txbKennwort2)
		Me.panWerte.Controls.Add(Me.txbThree)
		Me.panWerte.Controls.Add(Me.lblKennwort)
		Me.panWerte.Dock = System.Windows.Forms.DockStyle.Fill
		Me.panWerte.Location = New System.Drawing.Point(0, 135)
		Me.panWerte.Name = "panWerte"
		Me.panWerte.Size = New System.Drawing.Size(383, 157)
		Me.panWerte.TabIndex = 13
		'
		'frmLizenzAktivierung
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(383, 324)
		Me.Controls.Add(Me.panWerte)
		Me.Controls.Add(Me._06lblBeschreibung)
		Me.Controls.Add(Me.panFuss)
		Me.Controls.Add(Me.panKopf)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLizenzAktivierung"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Lizenzschlüssel eintragen"
		Me.panFuss.ResumeLayout(False)
		CType(Me.EPKey, System.ComponentModel.ISupportInitialize).EndInit()
		Me.panWerte.ResumeLayout(False)
		Me.panWerte.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents panKopf As System.Windows.Forms.Panel
	Friend WithEvents panFuss As System.Windows.Forms.Panel
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents _06lblBeschreibung As System.Windows.Forms.Label
	Friend WithEvents txbThree As System.Windows.Forms.TextBox
	Friend WithEvents txbTwo As System.Windows.Forms.TextBox
	Friend WithEvents txbOne As System.Windows.Forms.TextBox
	Friend WithEvents EPKey As System.Windows.Forms.ErrorProvider
	Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
	Friend WithEvents btnAktiveLizenzen As System.Windows.Forms.Button
	Friend WithEvents lblKey As System.Windows.Forms.Label
	Friend WithEvents lblKennwort2 As System.Windows.Forms.Label
	Friend WithEvents txbKennwort2 As System.Windows.Forms.TextBox
	Friend WithEvents lblKennwort As System.Windows.Forms.Label
	Friend WithEvents txbKennwort As System.Windows.Forms.TextBox
	Friend WithEvents panWerte As System.Windows.Forms.Panel
End Class
