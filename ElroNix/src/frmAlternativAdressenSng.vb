' Declares the controls, ADO.NET data-access objects and per-record state fields of a Windows
' Forms dialog for one alternative address, laid out over address, remark and project-info tabs.
' The constructor leaves all control creation to InitializeComponent, and Dispose releases the
' components container before the base form disposes itself. Option Compare Text makes =, <>, Like
' and StrComp string comparisons in this file ignore letter case, so "cancel" and "CANCEL" compare
' equal.
Option Compare Text

Imports System.Data.SqlClient

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAlternativAdressenSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispose releases this container only when it is not Nothing; it stays Nothing unless
    ''' something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Every control field is declared WithEvents so that handlers can attach through Handles
    ''' clauses; assigning a new object to such a field moves those handlers to it.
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
    Friend WithEvents btnAdressArt As System.Windows.Forms.Button
    Friend WithEvents cbAdressArt As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdressArt As System.Windows.Forms.Label
    Friend WithEvents btnAnrede As System.Windows.Forms.Button
    Friend WithEvents cbAnrede As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents btnTitel As System.Windows.Forms.Button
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
    Friend WithEvents btnPFPlz As System.Windows.Forms.Button
    Friend WithEvents cbPFPostleitzahl As System.Windows.Forms.ComboBox
    Friend WithEvents lblPFPostleitzahl As System.Windows.Forms.Label
    Friend WithEvents btnPostleitzahl As System.Windows.Forms.Button
    Friend WithEvents cbPostleitzahl As System.Windows.Forms.ComboBox
    Friend WithEvents lblPlz As System.Windows.Forms.Label
    Friend WithEvents chbPFPrivileg As System.Windows.Forms.CheckBox
    Friend WithEvents txbPostfach As System.Windows.Forms.TextBox
    Friend WithEvents lblPostfach As System.Windows.Forms.Label
    Friend WithEvents btnOrt As System.Windows.Forms.Button
    Friend WithEvents cbOrt As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrt As System.Windows.Forms.Label
    Friend WithEvents lblLand As System.Windows.Forms.Label
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents _05cbLand As System.Windows.Forms.ComboBox
    Friend WithEvents gbAnredeGruss As System.Windows.Forms.GroupBox
    Friend WithEvents btnBriefgruss As System.Windows.Forms.Button
    Friend WithEvents cbBriefgruss As System.Windows.Forms.ComboBox
    Friend WithEvents lblBriefgruss As System.Windows.Forms.Label
    Friend WithEvents btnBriefanrede As System.Windows.Forms.Button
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
    Friend WithEvents rtbProjektBeschreibung As System.Windows.Forms.RichTextBox
    Friend WithEvents lblPLAdresse As System.Windows.Forms.Label
    Friend WithEvents txbLfdNummer As System.Windows.Forms.TextBox
    Friend WithEvents lblLfdNummer As System.Windows.Forms.Label
    Friend WithEvents scBB__Titel As System.Windows.Forms.SplitContainer
    Friend WithEvents btnBB As System.Windows.Forms.Button
    Friend WithEvents cbBB As System.Windows.Forms.ComboBox
    Friend WithEvents lblBB As System.Windows.Forms.Label
    Friend WithEvents txbProjektNr As System.Windows.Forms.TextBox
    Friend WithEvents lblProjektnummer As System.Windows.Forms.Label
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A SqlCommandBuilder, once attached to a SqlDataAdapter, generates the adapter's insert,
    ''' update and delete commands from its select command, which needs a primary key or unique
    ''' column in the selected table.
    ''' </summary>
    Private daAlternativAdressenSng As System.Data.SqlClient.SqlDataAdapter
    Private dsAlternativAdressenSng As System.Data.DataSet
    Private cmd As System.Data.SqlClient.SqlCommand
    Private cmb As System.Data.SqlClient.SqlCommandBuilder
    Private con As System.Data.SqlClient.SqlConnection
    Private bsAlternativAdressenSng As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Int32 and Integer are the same type, so this count mixes freely with the Integer fields
    ''' below.
    ''' </summary>
    Private intAnzahlAlternativAdressen As Int32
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
    ''' Field initializers like this one run as part of New, before InitializeComponent, so the flag
    ''' is False and the counter 0 by the time any control event can fire.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    Private intStart As Integer = 0
    ''' <summary>
    ''' Both views start as Nothing; any member access before they are assigned throws a
    ''' NullReferenceException, so code must assign them or test IsNot Nothing first.
    ''' </summary>
    Private dvBB As DataView = Nothing
    Private dvTitel As DataView = Nothing
    ''' <summary>
    ''' Starts as "CANCEL", so the dialog keeps this value unless code changes it; under Option
    ''' Compare Text a test against "Cancel" also matches.
    ''' </summary>
    Private strClose As String = "CANCEL"
    Private _AAGruppe As String
    ''' <summary>
    ''' An unassigned Boolean field is False, so this behaves as off until something sets it.
    ''' </summary>
    Private _DirektAnzeige As Boolean

    ''' <summary>
    ''' InitializeComponent must run first here, because every WithEvents control field is Nothing
    ''' until it creates and assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This attribute lets the debugger step over the method when only user code is being debugged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not from the finalizer, so managed
        ' components are released only then; AndAlso skips the Dispose call when the container is
        ' Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the form's window handle and its child controls are
        ' released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
