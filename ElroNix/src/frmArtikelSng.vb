' Declares the fields of one part of a Windows Forms form class: the menu items, tab pages, group
' boxes, combo boxes, split containers and grid columns the form shows; the ADO.NET objects
' (DataSet, SqlDataAdapter, BindingSource, SqlCommandBuilder) that hold and bind its table data;
' and a Win32 message call. Option Compare Text makes string comparisons in this file, such as =
' and Like, ignore letter case. Many DataSets and BindingSources are Shared, so every open
' instance of the form works on the same objects. Every adapter and command builder is an instance
' field.
Option Compare Text

Imports System.Timers
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports DateTextbox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets methods of this class attach handlers through Handles clauses. When
    ''' such a field is assigned a different control, VB detaches those handlers from the old
    ''' control and attaches them to the new one. Each context menu's items are named with the
    ''' menu's name followed by _mi, and its separators with _Sep.
    ''' </summary>
    Friend WithEvents cmstArtikelPreiseStd_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelPreiseStd_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelPreiseStd_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelPreiseStd_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tpSonderpreise As System.Windows.Forms.TabPage
    Friend WithEvents gbSonderpreise As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSonderPreise As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The fields for this context menu and for its items are separate references. Replacing one
    ''' field does not change which items the menu's Items collection holds.
    ''' </summary>
    Friend WithEvents cmstSonderPreise As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstSonderPreise_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstSonderPreise_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstSonderPreise_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstSonderPreise_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tpArtikelrabatte As System.Windows.Forms.TabPage
    Friend WithEvents gbArtikelrabatte As System.Windows.Forms.GroupBox
    Friend WithEvents gbRabattsteuerung As System.Windows.Forms.GroupBox
    Friend WithEvents gbRabatte As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both combo boxes below and their labels are declared as separate fields. This SplitContainer
    ''' field only gives access to the container itself, not to its panels' contents.
    ''' </summary>
    Friend WithEvents scRabattBasis__RabattArt As System.Windows.Forms.SplitContainer
    Friend WithEvents cbRabattBasis As System.Windows.Forms.ComboBox
    Friend WithEvents lblRabattBasis As System.Windows.Forms.Label
    Friend WithEvents cbRabattArt As System.Windows.Forms.ComboBox
    Friend WithEvents lbRabattArt As System.Windows.Forms.Label
    Friend WithEvents cbRabattVerfahren As System.Windows.Forms.ComboBox
    Friend WithEvents lblRabattVerfahren As System.Windows.Forms.Label
    Friend WithEvents dgvArtikelRabatte As System.Windows.Forms.DataGridView
    Friend WithEvents cmstArtikelRabatte As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstArtikelRabatte_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelRabatte_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelRabatte_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelRabatte_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelRabatte_sep1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The AnzeigeArt items on the Rabatte, SonderPreise, ArtikelPreiseStd and Kundenpreise menus
    ''' are each set off from the other items by the separator field declared beside them.
    ''' </summary>
    Friend WithEvents cmstArtikelRabatte_miAnzeigeArt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelPreiseStd_Sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstSonderPreise_Sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstSonderPreise_miAnzeigeArt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelPreiseStd_miAnzeigeArt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_Sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstKundenpreise_miAnzeigeArt As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Grid column fields are grouped by a shared name prefix. A DataGridViewTextBoxColumn shows
    ''' its cell value as text, while a DataGridViewCheckBoxColumn shows a ticked or cleared box, so
    ''' its value should be Boolean or convertible to it.
    ''' </summary>
    Friend WithEvents AUS_LagerAusnahmeIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AUS_LagerIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AUS_Gruppe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AUS_BuchungsIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AUS_Datum1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AUS_Datum2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AUS_LagerWert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmstArtikelVarianten As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstArtikelVarianten_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelVarianten_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelVarianten_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelVarianten_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstLager As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstLager_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstLager_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstLager_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KP_ArtikelvariantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_QualID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_MengeBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_Me As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_MengeBisString As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_KundenPreis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_GueltigVon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_GueltigBis As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Sperre and Aktiv appear as check box columns here and in the APS_, AR_ and LAG_ groups, so
    ''' their cells toggle on click rather than taking typed text.
    ''' </summary>
    Friend WithEvents KP_Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents KP_Aktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents KP_GroupedBezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_GroupedNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' One ToolTip component can hold a separate text for any number of controls, each set through
    ''' SetToolTip.
    ''' </summary>
    Friend WithEvents ttMe As System.Windows.Forms.ToolTip
    Friend WithEvents cmstMeStaffel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstMeStaffel_miVKTest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstMeStaffel_miEKTest As System.Windows.Forms.ToolStripMenuItem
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
    ''' <summary>
    ''' The panel and combo box are separate fields, so code can reach the combo box directly
    ''' without going through the panel's Controls collection.
    ''' </summary>
    Friend WithEvents panMeStaffelBezeichnung As System.Windows.Forms.Panel
    Friend WithEvents cbMeStaffelBezeichnung As System.Windows.Forms.ComboBox
    Friend WithEvents AR_ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_ArtikelRabattIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_ArtikelvariantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_MengeBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_MengeBisString As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_ME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_ArtikelRabatt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_GueltigVon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_GueltigBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AR_Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AR_Aktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AR_MeIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LagerIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_ArtikelIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_QualID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LagerMe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LID5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_LagerBestand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_AusnahmeWert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_AusnahmeAnzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These column fields carry no group prefix, unlike those around them, so the grid they belong
    ''' to cannot be read from the name.
    ''' </summary>
    Friend WithEvents ArtikelvariantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAG_Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NotizenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AllgemeinIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdressenNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOTArtikelNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LieferantenNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kurznotiz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatenAnlageAm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatenAnlageVon As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' cmstLager_mi1 is a ToolStripSeparator, not a menu item, despite its _mi name.
    ''' </summary>
    Friend WithEvents cmstLager_mi1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstLager_miLagerDrucken As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents KurzNameArtikel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KurzNameLieferant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AV_EKMe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmstNotizen_miWVSetzen As System.Windows.Forms.ToolStripMenuItem

#Region "Deklaration"

    ''' <summary>
    ''' Shared means one DataSet exists for the class, not one per form. Code outside the form can
    ''' reach it as frmArtikelSng.dsArtikelSng. If any instance assigns a new DataSet here, every
    ''' other open instance sees the new one.
    ''' </summary>
    Public Shared dsArtikelSng As DataSet
    Private daArtikelSng As SqlDataAdapter
    Private cmd As SqlCommand
    ''' <summary>
    ''' A SqlCommandBuilder builds INSERT, UPDATE and DELETE commands for its adapter from that
    ''' adapter's SelectCommand. This works only when the SELECT reads one table and returns its
    ''' primary key or a unique column. cmb and cb are two separate builders of this kind.
    ''' </summary>
    Private cmb As SqlCommandBuilder
    ''' <summary>
    ''' An SqlDataAdapter opens a closed connection for Fill or Update and closes it again
    ''' afterwards. It leaves an already open connection open.
    ''' </summary>
    Private con As SqlConnection
    ''' <summary>
    ''' A BindingSource keeps one current position. All controls bound through it move together, so
    ''' sharing it across instances also shares the current row between open forms.
    ''' </summary>
    Public Shared bsArtikel As BindingSource
    Private cb As SqlCommandBuilder

    'Artikelvarianten
    Private cmbFENBETOData As SqlCommandBuilder
    Public Shared dsZusatzArtikelVarianten As DataSet
    Private daZusatzArtikelVarianten As SqlDataAdapter
    Public Shared bsZusatzArtikelVarianten As BindingSource

    'Lager
    Friend Shared dsZusatzLager As DataSet
    Private daZusatzLager As SqlDataAdapter
    ''' <summary>
    ''' The binding source is Public while its DataSet is Friend. Code in another assembly can
    ''' therefore reach bsZusatzLager but not dsZusatzLager.
    ''' </summary>
    Public Shared bsZusatzLager As BindingSource

    'Lagerausnahmen
    Friend Shared dsZusatzLagerAusnahmen As DataSet
    Private daZusatzLagerAusnahmen As SqlDataAdapter
    Public Shared bsZusatzLagerAusnahmen As BindingSource

    'FENBETOMeta
    Private dsFENBETOMeta As DataSet
    Private daFENBETOMeta As SqlDataAdapter
    Private bsFENBETOMeta As BindingSource
    ''' <summary>
    ''' A DataRow reference stays tied to its table, so edits through it change that table. Once the
    ''' row is deleted and the deletion accepted, reading its fields throws.
    ''' </summary>
    Public drFENBETOMeta As DataRow

    'FENBETOData
    Private dsFENBETOData As DataSet
    ''' <summary>
    ''' Unlike the Shared data above, the FENBETOMeta and FENBETOData DataSets and BindingSources
    ''' belong to each form instance.
    ''' </summary>
    Private daFENBETOData As SqlDataAdapter
    Private bsFENBETOData As BindingSource

    'Notizen
    Friend Shared dsNotizenMultiArtikel As DataSet
    Private daNotizen As SqlDataAdapter
    Public Shared bsNotizenMultiArtikel As BindingSource

    ''' <summary>
    ''' The Kundenpreise group follows the same pattern as its neighbours: a Friend Shared DataSet,
    ''' a per-instance adapter and a Public Shared BindingSource.
    ''' </summary>
    Friend Shared dsKundenPreiseMultiArtikel As DataSet
    Private daKundenPreiseMultiArtikel As SqlDataAdapter
    Public Shared bsKundenPreiseMultiArtikel As BindingSource

    'ArtikePreiseStd
    Friend Shared dsArtikelPreiseStdMulti As DataSet
    Private daArtikelPreiseStdMulti As SqlDataAdapter
    Public Shared bsArtikelPreiseStd As BindingSource

    'SonderPreise
    Friend Shared dsSonderPreiseMulti As DataSet
    Private daSonderPreiseMulti As SqlDataAdapter
    Public Shared bsSonderPreiseMulti As BindingSource

    'ArtikelRabatte
    Friend Shared dsArtikelRabatteMulti As DataSet
    Private daArtikelRabatteMulti As SqlDataAdapter
    Public Shared bsArtikelRabatteMulti As BindingSource

    'MeStaffel
    Public dsMeStaffel As DataSet
    Private daMeStaffel As SqlDataAdapter
    Private bsMeStaffel As BindingSource
    Private cmbMeStaffel As SqlCommandBuilder

    ''' <summary>
    ''' One As clause types both names in VB.NET, so both fields are SplitContainers. Neither is
    ''' WithEvents, so Handles clauses cannot name them.
    ''' </summary>
    Private scMerkmalen_Daten, scHMM_MeMM As SplitContainer
    Private pan As Panel

    ' Tabcontrollelemente
    Private TCReiter As TabPage

    ' Variablen Artikelsuche
    Private strArtikelnummerOld As String
    ''' <summary>
    ''' Like the other String fields here, this starts as Nothing until assigned.
    ''' </summary>
    Private strMatchcodeOld As String

    ' Variablen Artikelbezeichnungen
    Private strArtikelbezeichnung1Old As String

    'Allgemein
    Private intArtikelIdent As Integer
    Private strArtikelNummer As String
    ''' <summary>
    ''' bolDelFlag starts as False, and intArtikelIdent starts as 0, until set.
    ''' </summary>
    Private strAktion As String
    Private bolDelFlag As Boolean

    ''' <summary>
    ''' A DialogResult field starts as DialogResult.None until assigned.
    ''' </summary>
    Private drResult As DialogResult
    ''' <summary>
    ''' This Integer starts at 0 for each new form instance.
    ''' </summary>
    Private intAnzahlArtikelSng As Integer

    Private strClose As String

    'FENBETO DragnDrop


    'Filter für TN-/Gruppendropbox
    Private strLoadGroupFilter As String

    'Funktionsvariable Kundenpreise
    Private tblKundenpreise_AddHandler As DataTable

    'MEStaffel
    Private strMeStaffel As String

    'Rabatte
    ''' <summary>
    ''' A DataView filters and sorts its DataTable without copying rows. Edits made through it
    ''' change the underlying table, and a change to RowFilter takes effect at once.
    ''' </summary>
    Dim dvEK As DataView
    ''' <summary>
    ''' Dim at class level declares Private fields. Setting RowFilter to a string that is not a
    ''' valid DataColumn expression throws, so EKFilter and LagerFilter must be built in that syntax
    ''' before they are applied.
    ''' </summary>
    Dim dvLager As DataView
    Dim dvAnzMeIdent As DataView
    Dim EKFilter, LagerFilter As String

    'Neue Kopie

    Private Const CB_SETEDITSEL As Integer = &H142

    ''' <summary>
    ''' PostMessageA is the ANSI export of PostMessage in user32. It queues the message for the
    ''' window's thread and returns at once, without waiting for the message to be handled. It
    ''' returns nonzero on success and zero on failure. Because the message is posted rather than
    ''' sent, it is processed only after the current event handler returns. The empty Shared
    ''' Function body is never run, since the runtime calls into user32 through the DllImport.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="PostMessageA")> _
    Private Shared Function PostMessage(ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

#End Region

End Class
