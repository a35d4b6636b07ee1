<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repLagerSng
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.scParameter__Report = New System.Windows.Forms.SplitContainer()
        Me.gbSelektion = New System.Windows.Forms.GroupBox()
        Me.panRB = New System.Windows.Forms.Panel()
        Me.rbOhneMengen = New System.Windows.Forms.RadioButton()
        Me.rbGesperrte = New System.Windows.Forms.RadioButton()
        Me.rbAlle = New System.Windows.Forms.RadioButton()
        Me.rbNegativeMengen = New System.Windows.Forms.RadioButton()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.panSteuerung.SuspendLayout()
        CType(Me.scParameter__Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scParameter__Report.Panel1.SuspendLayout()
        Me.scParameter__Report.Panel2.SuspendLayout()
        Me.scParameter__Report.SuspendLayout()
        Me.gbSelektion.SuspendLayout()
        Me.panRB.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(686, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 544)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(686, 35)
        Me.panSteuerung.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(589, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 30)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Schließen"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'scParameter__Report
        '
        Me.scParameter__Report.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scParameter__Report.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scParameter__Report.Location = New System.Drawing.Point(0, 44)
        Me.scParameter__Report.Name = "scParameter__Report"
        Me.scParameter__Report.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scParameter__Report.Panel1
        '
        Me.scParameter__Report.Panel1.Controls.Add(Me.gbSelektion)
        Me.scParameter__Report.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scParameter__Report.Panel2
        '
        Me.scParameter__Report.Panel2.Controls.Add(Me.ReportViewer1)
        Me.scParameter__Report.Size = New System.Drawing.Size(686, 500)
        Me.scParameter__Report.SplitterDistance = 68
        Me.scParameter__Report.TabIndex = 4
        '
        'gbSelektion
        '
        Me.gbSelektion.Controls.Add(Me.panRB)
        Me.gbSelektion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSelektion.Location = New System.Drawing.Point(3, 3)
        Me.gbSelektion.Name = "gbSelektion"
        Me.gbSelektion.Size = New System.Drawing.Size(680, 62)
        Me.gbSelektion.TabIndex = 0
        Me.gbSelektion.TabStop = False
        Me.gbSelektion.Text = "Bestände auswählen"
        '
        'panRB
        '
        Me.panRB.AutoScroll = True
        Me.panRB.Controls.Add(Me.rbOhneMengen)
        Me.panRB.Controls.Add(Me.rbGesperrte)
        Me.panRB.Controls.Add(Me.rbAlle)
        Me.panRB.Controls.Add(Me.rbNegativeMengen)
        Me.panRB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panRB.Location = New System.Drawing.Point(3, 16)
        Me.panRB.Name = "panRB"
        Me.panRB.Size = New System.Drawing.Size(674, 43)
        Me.panRB.TabIndex = 4
        '
        'rbOhneMengen
        '
        Me.rbOhneMengen.AutoSize = True
        Me.rbOhneMengen.Location = New System.Drawing.Point(132, 12)
        Me.rbOhneMengen.Name = "rbOhneMengen"
        Me.rbOhneMengen.Size = New System.Drawing.Size(99, 17)
        Me.rbOhneMengen.TabIndex = 1
        Me.rbOhneMengen.Text = "Ohne Bestände"
        Me.rbOhneMengen.UseVisualStyleBackColor = True
        '
        'rbGesperrte
        '
        Me.rbGesperrte.AutoSize = True
        Me.rbGesperrte.Location = New System.Drawing.Point(415, 12)
        Me.rbGesperrte.Name = "rbGesperrte"
        Me.rbGesperrte.Size = New System.Drawing.Size(119, 17)
        Me.rbGesperrte.TabIndex = 3
        Me.rbGesperrte.Text = "Gesperrte Bestände"
        Me.rbGesperrte.UseVisualStyleBackColor = True
        '
        'rbAlle
        '
        Me.rbAlle.AutoSize = True
        Me.rbAlle.Checked = True
        Me.rbAlle.Location = New System.Drawing.Point(8, 12)
        Me.rbAlle.Name = "rbAlle"
        Me.rbAlle.Size = New System.Drawing.Size(90, 17)
        Me.rbAlle.TabIndex = 0
        Me.rbAlle.TabStop = True
        Me.rbAlle.Text = "Alle Bestände"
        Me.rbAlle.UseVisualStyleBackColor = True
        '
        'rbNegativeMengen
        '
        Me.rbNegativeMengen.AutoSize = True
        Me.rbNegativeMengen.Location = New System.Drawing.Point(265, 12)
        Me.rbNegativeMengen.Name = "rbNegativeMengen"
        Me.rbNegativeMengen.Size = New System.Drawing.Size(116, 17)
        Me.rbNegativeMengen.TabIndex = 2
        Me.rbNegativeMengen.Text = "Negative Bestände"
        Me.rbNegativeMengen.UseVisualStyleBackColor = True
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Nothing
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "ElroNix.repLagerSng.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(686, 428)
        Me.ReportViewer1.TabIndex = 0
        '
        'repLagerSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(686, 579)
        Me.Controls.Add(Me.scParameter__Report)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "repLagerSng"
        Me.ShowIcon = False
        Me.Text = "Lagerliste"
        Me.panSteuerung.ResumeLayout(False)
        Me.scParameter__Report.Panel1.ResumeLayout(False)
        Me.scParameter__Report.Panel2.ResumeLayout(False)
        CType(Me.scParameter__Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scParameter__Report.ResumeLayout(False)
        Me.gbSelektion.ResumeLayout(False)
        Me.panRB.ResumeLayout(False)
        Me.panRB.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents scParameter__Report As System.Windows.Forms.SplitContainer
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents gbSelektion As System.Windows.Forms.GroupBox
    Friend WithEvents rbGesperrte As System.Windows.Forms.RadioButton
    Friend WithEvents rbNegativeMengen As System.Windows.Forms.RadioButton
    Friend WithEvents rbOhneMengen As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlle As System.Windows.Forms.RadioButton
    Friend WithEvents panRB As System.Windows.Forms.Panel
End Class
