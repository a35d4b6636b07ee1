' With Option Compare Text, string comparisons in this file using = and Like ignore case. The file
' declares one part of a Windows Forms form: the designer-style control fields and the fields for
' data access and form state, plus a constructor and a Dispose override. The constructor builds
' the controls through InitializeComponent. Dispose releases the components container and then the
' base form. None of the data-access or state fields is created or assigned here, so each keeps
' its initializer or default value until other code in the class sets it.
Option Compare Text

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Imports ElroNix.PublicFunktionen
Imports ElroNix.PublicSubs
Imports ElroNix.TextCollections
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAlternativAdressenQuickSng
  Inherits System.Windows.Forms.Form

  'Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' Each control is declared WithEvents so that methods with Handles clauses can bind to its
  ''' events. Friend access lets other code in the same assembly reach each control directly.
  ''' </summary>
  Friend WithEvents panKopf As System.Windows.Forms.Panel
  Friend WithEvents panSteuerung As System.Windows.Forms.Panel
  Friend WithEvents panNotiz As System.Windows.Forms.Panel
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
  Friend WithEvents hpNotizen As System.Windows.Forms.HelpProvider
  Friend WithEvents cmstVerweise As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents cmstVerweise_miNeu As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmstVerweise_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmstVerweise_miKopieren As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmstVerweise_miLoeschen As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmstVerweise_sep1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents cmstVerweise_miMenuleiste As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tcAlternativAdressen As System.Windows.Forms.TabControl
  Friend WithEvents tpAdresse As System.Windows.Forms.TabPage
  Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
  Friend WithEvents gbAdresse As System.Windows.Forms.GroupBox
  Friend WithEvents scAnrede__BB As System.Windows.Forms.SplitContainer
  Friend WithEvents cbAdressArt As System.Windows.Forms.ComboBox
  Friend WithEvents lblAdressArt As System.Windows.Forms.Label
  Friend WithEvents cbAnrede As System.Windows.Forms.ComboBox
  Friend WithEvents lblAnrede As System.Windows.Forms.Label
  Friend WithEvents cbTitel As System.Windows.Forms.ComboBox
  Friend WithEvents lblTitel As System.Windows.Forms.Label
  Friend WithEvents txbStrasse As System.Windows.Forms.TextBox
  Friend WithEvents lblStrasse As System.Windows.Forms.Label
  Friend WithEvents txbAdressenzusatz As System.Windows.Forms.TextBox
  Friend WithEvents lblAdressenzusatz As System.Windows.Forms.Label
  Friend WithEvents txbName2 As System.Windows.Forms.TextBox
  Friend WithEvents lblName2 As System.Windows.Forms.Label
  Friend WithEvents txbName As System.Windows.Forms.TextBox
  Friend WithEvents lblName As System.Windows.Forms.Label
  Friend WithEvents scPlzOrt As System.Windows.Forms.SplitContainer
  Friend WithEvents cbPFPostleitzahl As System.Windows.Forms.ComboBox
  Friend WithEvents lblPFPostleitzahl As System.Windows.Forms.Label
  Friend WithEvents cbPostleitzahl As System.Windows.Forms.ComboBox
  Friend WithEvents lblPlz As System.Windows.Forms.Label
  Friend WithEvents chbPFPrivileg As System.Windows.Forms.CheckBox
  Friend WithEvents txbPostfach As System.Windows.Forms.TextBox
  Friend WithEvents lblPostfach As System.Windows.Forms.Label
  Friend WithEvents cbOrt As System.Windows.Forms.ComboBox
  Friend WithEvents lblOrt As System.Windows.Forms.Label
  Friend WithEvents lblLand As System.Windows.Forms.Label
  Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
  Friend WithEvents _05cbLand As System.Windows.Forms.ComboBox
  Friend WithEvents gbAnredeGruss As System.Windows.Forms.GroupBox
  Friend WithEvents cbBriefgruss As System.Windows.Forms.ComboBox
  Friend WithEvents lblBriefgruss As System.Windows.Forms.Label
  Friend WithEvents cbBriefanrede As System.Windows.Forms.ComboBox
  Friend WithEvents lblBriefanrede As System.Windows.Forms.Label
  Friend WithEvents gbKlassifikation As System.Windows.Forms.GroupBox
  Friend WithEvents gbTyp As System.Windows.Forms.GroupBox
  Friend WithEvents rbPrivat As System.Windows.Forms.RadioButton
  Friend WithEvents rbFirma As System.Windows.Forms.RadioButton
  Friend WithEvents tpProjektinfo As System.Windows.Forms.TabPage
  Friend WithEvents gbProjektleiter As System.Windows.Forms.GroupBox
  Friend WithEvents llblAuswahl As System.Windows.Forms.LinkLabel
  Friend WithEvents gbProjektBeschreibung As System.Windows.Forms.GroupBox
  Friend WithEvents llblAuswahLoeschen As System.Windows.Forms.LinkLabel
  Friend WithEvents lblPLAdresse As System.Windows.Forms.Label
  Friend WithEvents gbStammadresse As System.Windows.Forms.GroupBox
  Friend WithEvents cbStammadresse As System.Windows.Forms.ComboBox
  Friend WithEvents txbLfdNummer As System.Windows.Forms.TextBox
  Friend WithEvents lblLfdNummer As System.Windows.Forms.Label
  Friend WithEvents scBB__Titel As System.Windows.Forms.SplitContainer
  Friend WithEvents cbBB As System.Windows.Forms.ComboBox
  Friend WithEvents lblBB As System.Windows.Forms.Label
  Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
  Friend WithEvents cmstAdressennummer As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents cmstAdressennummer_miUebersicht As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents rtbProjektbeschreibung As System.Windows.Forms.RichTextBox

  ''' <summary>
  ''' These are the adapter, dataset, command, command builder, connection, view and binding source.
  ''' The constructor creates none of them, so each is Nothing until assigned, and code using them
  ''' must run after that assignment.
  ''' </summary>
  Private daAlternativAdressenSng As SqlDataAdapter
  Private dsAlternativAdressenSng As DataSet
  Private cmd As SqlClient.SqlCommand
  Private cmb As SqlClient.SqlCommandBuilder
  Private con As SqlClient.SqlConnection
  Private dvAAdressen As DataView
  Private bsAlternativAdressenSng As BindingSource

  ''' <summary>
  ''' These fields have no initializer, so they start at their type defaults: 0 for the Integers,
  ''' Nothing for the Strings and False for the Boolean.
  ''' </summary>
  Private intAnzahlAlternativAdressen As Integer
  Private strAktion As String
  Private strGruppe As String
  Private intAdressenIdent As Integer
  Private intAlternativAdressenIdent As Integer
  Private bolDelFlagArtikelIdent As Boolean
  Private strLastClickedField As String
  Private intTitelOld As Integer
  Private intAnredeOld As Integer
  Private intBBOld As Integer
  ''' <summary>
  ''' strClose starts as "CANCEL" and keeps that value unless other code changes it, so a close with
  ''' no explicit assignment reports "CANCEL". Start begins at 0.
  ''' </summary>
  Private bolSizeReset As Boolean = False
  Private strClose As String = "CANCEL"
  Private Start As Integer = 0
  ''' <summary>
  ''' Both views are set to Nothing explicitly, which is the same as their default.
  ''' </summary>
  Private dvBB As DataView = Nothing
  Private dvTitel As DataView = Nothing

  ''' <summary>
  ''' These underscore-prefixed fields are separate storage from the similarly named fields above,
  ''' for example _intAdressenIdent and intAdressenIdent. Nothing shown here copies values between
  ''' the two sets, so a maintainer must check which one a given method reads.
  ''' </summary>
  Private _intAlternativAdressenIdent As Integer
  Private _intAdressenIdent As Integer
  Private _strAktion As String
  Private _bolGruppe As Boolean
  Private _bolProjekt As Boolean
  Private _intCounter As Integer
  Private _intBuchungsArt As Integer

  ''' <summary>
  ''' InitializeComponent creates and lays out the controls declared above. Any code that touches
  ''' those controls must run after this call, or it will find them Nothing.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

  'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' The check on disposing means managed components are released only on an explicit Dispose,
    ' not from the finalizer path. The Nothing check covers a form whose designer code added no
    ' components to the container.
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    ' The base Dispose runs on both paths and regardless of the components check, so the form's
    ' own resources are still released when disposing is False.
    MyBase.Dispose(disposing)
  End Sub
End Class
