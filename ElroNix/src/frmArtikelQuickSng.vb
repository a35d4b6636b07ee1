' Declares the designer-side half of a Windows Forms article form: the Dispose override, the
' designer-created controls, and the fields used for data access and for controls built in code.
' Fields declared WithEvents stay Nothing until InitializeComponent assigns them, and the
' constructor calls it. The split containers, labels, combo boxes and NumericBox inputs further
' down are created by field initializers instead, as soon as an instance exists. Four adapter,
' data set and binding source triples, named for articles, variants, stock and prices, share one
' command, command builder and connection, and all of them start as Nothing.
Imports System.Data.Sql
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose can run with disposing False from a finalizer, and then managed objects must not
        ' be touched; the Nothing check covers a form whose designer code created no container of
        ' components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, outside the If, so Form can release its window handle and
        ' dispose the child controls in its Controls collection on both the disposing and
        ' finalizer paths.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any handler that uses a Handles clause on one of them
    ''' is attached when InitializeComponent assigns the field. The handler is moved over
    ''' automatically if the field is ever assigned a different control.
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
    Friend WithEvents tpArtikel As System.Windows.Forms.TabPage
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents gbKlassifikation As System.Windows.Forms.GroupBox
    Friend WithEvents scKopf__Links_Rechts As System.Windows.Forms.SplitContainer
    Friend WithEvents scKopf__AdrNr_MatchCode As System.Windows.Forms.SplitContainer
    Friend WithEvents tpBeschreibung As System.Windows.Forms.TabPage
    Friend WithEvents gbBeschreibung As System.Windows.Forms.GroupBox
    Friend WithEvents gbArtikelNummer As System.Windows.Forms.GroupBox
    Friend WithEvents gbMatchCode As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The _01 and _10 prefixes are part of the control names as they stand, so code that looks
    ''' controls up by name must use them exactly.
    ''' </summary>
    Friend WithEvents _01txbArtikelnummer As System.Windows.Forms.TextBox
    Friend WithEvents _01txbMatchCode As System.Windows.Forms.TextBox
    Friend WithEvents rtbBeschreibung As System.Windows.Forms.RichTextBox
    Friend WithEvents cbWarenGruppe As System.Windows.Forms.ComboBox
    Friend WithEvents lblGruppe As System.Windows.Forms.Label
    Friend WithEvents gbStammdaten As System.Windows.Forms.GroupBox
    Friend WithEvents cbVKMe As System.Windows.Forms.ComboBox
    Friend WithEvents lblVKMe As System.Windows.Forms.Label
    Friend WithEvents txbSerienbezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents txbArtikelbezeichnung2 As System.Windows.Forms.TextBox
    Friend WithEvents txbArtikelbezeichnung1 As System.Windows.Forms.TextBox
    Friend WithEvents gbZusatzdaten As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents scZusatzdaten1 As System.Windows.Forms.SplitContainer
    Friend WithEvents scZusatzdaten2 As System.Windows.Forms.SplitContainer
    Friend WithEvents gbArtikelVarianten As System.Windows.Forms.GroupBox
    Friend WithEvents gbStandardPreise As System.Windows.Forms.GroupBox
    Friend WithEvents gbLager As System.Windows.Forms.GroupBox
    Friend WithEvents dgvArtikelVarianten As System.Windows.Forms.DataGridView
    Friend WithEvents dgvArtikelPreiseStd As System.Windows.Forms.DataGridView
    Friend WithEvents dgvLager As System.Windows.Forms.DataGridView
    Friend WithEvents lblSerienbezeichnung As System.Windows.Forms.Label
    Friend WithEvents lblArtikelbezeichnung2 As System.Windows.Forms.Label
    Friend WithEvents lblArtikelbezeichnung1 As System.Windows.Forms.Label
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These column fields are typed per column kind; the Sperre, Aktiv and Favorit columns are
    ''' check box columns, so their cell values are Boolean-style rather than text.
    ''' </summary>
    Friend WithEvents APS_ArtikelPreisStdIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APS_ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APS_ArtikelvariantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APS_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APS_ME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APS_VKPreisNetto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APS_GueltigVon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APS_GueltigBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APS_Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents APS_Aktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AV_ArtikelvariantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_AdressenKK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_Mwst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_PreisEKNetto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_PreisEKBrutto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_PreisVKNetto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_PreisVKBrutto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_MindestBestand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_Favorit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AV_Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AV_KurzNameArtikel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_KurzNameLieferant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_EKMe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LagerIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_QualID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LagerBestand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_AusnahmeWert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_AusnahmeAnzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_ArtikelvariantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LagerMe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn

    ''' <summary>
    ''' Each triple follows the usual ADO.NET chain: the adapter fills a table in its DataSet, and
    ''' the BindingSource links that table to controls. None of the twelve fields is created here,
    ''' so using any of them before it is assigned throws a NullReferenceException.
    ''' </summary>
    Private daArtikel As SqlDataAdapter
    Private dsArtikel As DataSet
    Private bsArtikel As BindingSource

    Private daVarianten As SqlDataAdapter
    Private dsVarianten As DataSet
    Private bsVarianten As BindingSource

    Private daLager As SqlDataAdapter
    Private dsLager As DataSet
    Private bsLager As BindingSource

    Private daPreise As SqlDataAdapter
    Private dsPreise As DataSet
    Private bsPreise As BindingSource

    ''' <summary>
    ''' A single command, builder and connection are shared by all four triples. Whatever one
    ''' routine leaves in them, such as an open connection or command text, is visible to the next
    ''' routine that uses them.
    ''' </summary>
    Private cmd As SqlCommand
    ''' <summary>
    ''' A SqlCommandBuilder serves one adapter at a time through its DataAdapter property. This
    ''' field can therefore supply generated insert, update and delete commands to at most one of
    ''' the four adapters at any moment.
    ''' </summary>
    Private cmb As SqlCommandBuilder
    Private con As SqlConnection

    Private intAnzahlArtikelQuick As Integer
    Private strGruppe As String
    Private bolDelFlagArtikelIdent As Boolean
    Private strArtikelnummerOld As String
    ''' <summary>
    ''' These fields have no As clause, and local type inference does not apply to fields. They are
    ''' therefore typed Object, and any member access on them is late-bound, which compiles only
    ''' with Option Strict Off.
    ''' </summary>
    Dim scDynLieferant__QualID1 = New SplitContainer()
    Dim scDynEKPreisNetto__Mwst = New SplitContainer()
    Dim scDynMwst__EKPreisBrutto = New SplitContainer()
    Dim scDynVKPreisNetto__Mwst = New SplitContainer()
    Dim scDynMwst__VKPreisBrutto = New SplitContainer()
    Dim scDynQualID2__Bestand = New SplitContainer()
    ''' <summary>
    ''' These controls are constructed when the form instance is created, before InitializeComponent
    ''' runs. No code here adds them to a Controls collection, so they stay invisible until another
    ''' routine places them on the form.
    ''' </summary>
    Dim lblQualID1 As Label = New Label()
    Dim lblQualID2 As Label = New Label()
    Dim cbLieferant As ComboBox = New ComboBox()
    Dim txbQualID1 As TextBox = New TextBox()
    ''' <summary>
    ''' NumericBox.NumericBox comes from a separate NumericBox namespace rather than
    ''' System.Windows.Forms; four of these fields are declared for prices and one for a stock
    ''' quantity.
    ''' </summary>
    Dim nbPreisEKNetto As NumericBox.NumericBox = New NumericBox.NumericBox()
    Dim cbMwstEK As ComboBox = New ComboBox()
    Dim nbPreisEKBrutto As NumericBox.NumericBox = New NumericBox.NumericBox()
    Dim nbPreisVKNetto As NumericBox.NumericBox = New NumericBox.NumericBox()
    Dim cbMwstVK As ComboBox = New ComboBox()
    Dim nbPreisVKBrutto As NumericBox.NumericBox = New NumericBox.NumericBox()
    Dim txbQualID2 As TextBox = New TextBox()
    Dim nbBestand As NumericBox.NumericBox = New NumericBox.NumericBox()
    ''' <summary>
    ''' The four flags are named after the net and gross purchase and sales price boxes, and each
    ''' one starts False.
    ''' </summary>
    Dim EKNettoSperre As Boolean = False
    Dim EKBruttoSperre As Boolean = False
    Dim VKNettoSperre As Boolean = False
    Dim VKBruttoSperre As Boolean = False
    ''' <summary>
    ''' Starts as "CANCEL", so the form reports that value for its close state unless some code
    ''' replaces it before the form closes.
    ''' </summary>
    Private strClose As String = "CANCEL"
    Private intStart As Integer = 0
    ''' <summary>
    ''' The three integer identifier fields have no initializer and therefore start at zero, a value
    ''' that code reading them cannot tell apart from an identifier that was set to zero.
    ''' </summary>
    Private intArtikelVariantenIdent As Integer
    Private intLagerIdent As Integer
    Private intArtikelPreiseStdIdent As Integer
    Private bolSizeReset As Boolean = False
    Private _strAktion As String
    Private _OnlyRead As Boolean

    ''' <summary>
    ''' By the time InitializeComponent runs, the field initializers above have already run. Code
    ''' added after this call can rely on both the designer controls and the dynamically created
    ''' controls existing, but code added before it cannot use the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
