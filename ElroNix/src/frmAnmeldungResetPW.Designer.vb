<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnmeldungResetPW
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.panPasswort = New System.Windows.Forms.Panel()
        Me.lblPasswort = New System.Windows.Forms.Label()
        Me.lblAnmeldename = New System.Windows.Forms.Label()
        Me.lblPasswort2 = New System.Windows.Forms.Label()
        Me.cbAnwenderName = New System.Windows.Forms.ComboBox()
        Me.txbPasswort = New System.Windows.Forms.TextBox()
        Me.txbPasswort2 = New System.Windows.Forms.TextBox()
        Me.panKey = New System.Windows.Forms.Panel()
        Me.txbTwo = New System.Windows.Forms.TextBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.txbOne = New System.Windows.Forms.TextBox()
        Me.txbThree = New System.Windows.Forms.TextBox()
        Me.EPKey = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.panPasswort.SuspendLayout()
        Me.panKey.SuspendLayout()
        CType(Me.EPKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(275, 40)
        Me.panKopf.TabIndex = 1
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 253)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(275, 32)
        Me.panFuss.TabIndex = 2
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(94, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(175, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(96, 26)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'panDaten
        '
        Me.panDaten.Controls.Add(Me.panPasswort)
        Me.panDaten.Controls.Add(Me.panKey)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 40)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(275, 213)
        Me.panDaten.TabIndex = 3
        '
        'panPasswort
        '
        Me.panPasswort.Controls.Add(Me.lblPasswort)
        Me.panPasswort.Controls.Add(Me.lblAnmeldename)
        Me.panPasswort.Controls.Add(Me.lblPasswort2)
        Me.panPasswort.Controls.Add(Me.cbAnwenderName)
        Me.panPasswort.Controls.Add(Me.txbPasswort)
        Me.panPasswort.Controls.Add(Me.txbPasswort2)
        Me.panPasswort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panPasswort.Location = New System.Drawing.Point(0, 68)
        Me.panPasswort.Name = "panPasswort"
        Me.panPasswort.Size = New System.Drawing.Size(275, 145)
        Me.panPasswort.TabIndex = 33
        '
        'lblPasswort
        '
        Me.lblPasswort.AutoSize = True
        Me.lblPasswort.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPasswort.Location = New System.Drawing.Point(25, 56)
        Me.lblPasswort.Name = "lblPasswort"
        Me.lblPasswort.Size = New System.Drawing.Size(53, 13)
        Me.lblPasswort.TabIndex = 30
        Me.lblPasswort.Text = "Kennwort"
        '
        'lblAnmeldename
        '
        Me.lblAnmeldename.AutoSize = True
        Me.lblAnmeldename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnmeldename.Location = New System.Drawing.Point(25, 14)
        Me.lblAnmeldename.Name = "lblAnmeldename"
        Me.lblAnmeldename.Size = New System.Drawing.Size(80, 13)
        Me.lblAnmeldename.TabIndex = 28
        Me.lblAnmeldename.Text = "Anmeldenamen"
        '
        'lblPasswort2
        '
        Me.lblPasswort2.AutoSize = True
        Me.lblPasswort2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPasswort2.Location = New System.Drawing.Point(25, 95)
        Me.lblPasswort2.Name = "lblPasswort2"
        Me.lblPasswort2.Size = New System.Drawing.Size(107, 13)
        Me.lblPasswort2.TabIndex = 31
        Me.lblPasswort2.Text = "Kennwort bestätigen"
        '
        'cbAnwenderName
        '
        Me.cbAnwenderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAnwenderName.BackColor = System.Drawing.SystemColors.Window
        Me.cbAnwenderName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbAnwenderName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAnwenderName.FormattingEnabled = True
        Me.cbAnwenderName.Location = New System.Drawing.Point(25, 29)
        Me.cbAnwenderName.MaxLength = 20
        Me.cbAnwenderName.Name = "cbAnwenderName"
        Me.cbAnwenderName.Size = New System.Drawing.Size(225, 24)
        Me.cbAnwenderName.TabIndex = 26
        '
        'txbPasswort
        '
        Me.txbPasswort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPasswort.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPasswort.Location = New System.Drawing.Point(25, 70)
        Me.txbPasswort.MaxLength = 15
        Me.txbPasswort.Name = "txbPasswort"
        Me.txbPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txbPasswort.Size = New System.Drawing.Size(225, 22)
        Me.txbPasswort.TabIndex = 27
        '
        'txbPasswort2
        '
        Me.txbPasswort2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPasswort2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPasswort2.Location = New System.Drawing.Point(25, 111)
        Me.txbPasswort2.MaxLength = 15
        Me.txbPasswort2.Name = "txbPasswort2"
        Me.txbPasswort2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txbPasswort2.Size = New System.Drawing.Size(225, 22)
        Me.txbPasswort2.TabIndex = 29
        '
        'panKey
        '
        Me.panKey.Controls.Add(Me.txbTwo)
        Me.panKey.Controls.Add(Me.lblText)
        Me.panKey.Controls.Add(Me.txbOne)
        Me.panKey.Controls.Add(Me.txbThree)
        Me.panKey.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKey.Location = New System.Drawing.Point(0, 0)
        Me.panKey.Name = "panKey"
        Me.panKey.Size = New System.Drawing.Size(275, 68)
        Me.panKey.TabIndex = 32
        '
        'txbTwo
        '
        Me.txbTwo.Location = New System.Drawing.Point(103, 40)
        Me.txbTwo.MaxLength = 4
        Me.txbTwo.Name = "txbTwo"
        Me.txbTwo.Size = New System.Drawing.Size(63, 20)
        Me.txbTwo.TabIndex = 2
        Me.txbTwo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.Location = New System.Drawing.Point(10, 12)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(144, 13)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Schlüssel für Passwort-Reset"
        '
        'txbOne
        '
        Me.txbOne.Location = New System.Drawing.Point(25, 40)
        Me.txbOne.MaxLength = 4
        Me.txbOne.Name = "txbOne"
        Me.txbOne.Size = New System.Drawing.Size(63, 20)
        Me.txbOne.TabIndex = 1
        Me.txbOne.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbThree
        '
        Me.txbThree.Location = New System.Drawing.Point(184, 40)
        Me.txbThree.MaxLength = 4
        Me.txbThree.Name = "txbThree"
        Me.txbThree.Size = New System.Drawing.Size(63, 20)
        Me.txbThree.TabIndex = 3
        Me.txbThree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EPKey
        '
        Me.EPKey.ContainerControl = Me
        '
        'frmAnmeldungResetPW
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(275, 285)
        Me.ControlBox = False
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnmeldungResetPW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zurücksetzen Kennwort"
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.panPasswort.ResumeLayout(False)
        Me.panPasswort.PerformLayout()
        Me.panKey.ResumeLayout(False)
        Me.panKey.PerformLayout()
        CType(Me.EPKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents txbThree As System.Windows.Forms.TextBox
    Friend WithEvents txbTwo As System.Windows.Forms.TextBox
    Friend WithEvents txbOne As System.Windows.Forms.TextBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents EPKey As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblPasswort2 As System.Windows.Forms.Label
    Friend WithEvents lblPasswort As System.Windows.Forms.Label
    Friend WithEvents txbPasswort2 As System.Windows.Forms.TextBox
    Friend WithEvents txbPasswort As System.Windows.Forms.TextBox
    Friend WithEvents cbAnwenderName As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnmeldename As System.Windows.Forms.Label
    Friend WithEvents panPasswort As System.Windows.Forms.Panel
    Friend WithEvents panKey As System.Windows.Forms.Panel
End Class
