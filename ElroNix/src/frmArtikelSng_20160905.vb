' Declares the state of a Windows Forms form and holds no logic: designer grid columns, tooltip,
' context menu, panel and combo box, plus SQL Server adapters, datasets, binding sources and
' command builders. Each dataset is paired by name with an adapter that fills it and a
' BindingSource that shows its rows in controls; some pairs also keep a SqlCommandBuilder for
' writing back. Many datasets and binding sources are Shared, so every open instance and outside
' code use the same objects. Option Compare Text makes string = and <> in this file ignore case;
' other files of the partial class keep their own setting.
Option Compare Text

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Win32 PostMessage in its ANSI form puts the message in the target window's queue and returns
    ''' at once, so the effect lands only after the current event handler finishes; a nonzero result
    ''' means the message was queued.
    ''' </summary>
    Private Declare Function PostMessage Lib "user32.dll" Alias "PostMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    ''' <summary>
    ''' Combo box message that selects characters in the edit part; lParam holds the start in its
    ''' low word and the end in its high word, so selecting 0 to 5 gives lParam = 5 * 65536 + 0 =
    ''' 327680, and a start of -1 removes the selection.
    ''' </summary>
    Private Const CB_SETEDITSEL As Integer = &H142

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in other parts of the class attach to these columns through Handles
    ''' clauses; columns sharing a prefix such as KP_, APS_, AV_, AR_ or LAG_ are grouped by that
    ''' prefix.
    ''' </summary>
    Friend WithEvents KP_ArtikelvariantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_QualID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_MengeBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_Me As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_MengeBisString As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_KundenPreis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_GueltigVon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_GueltigBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_Sperre As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents KP_Aktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents KP_GroupedBezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KP_GroupedNummer As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents panMeStaffelBezeichnung As System.Windows.Forms.Panel
    Friend WithEvents cbMeStaffelBezeichnung As System.Windows.Forms.ComboBox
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
    ''' dsArtikelSng and bsArtikel are Shared, so when a second instance of the form assigns them,
    ''' the first instance and outside code see the new objects too.
    ''' </summary>
    Dim daArtikelSng As System.Data.SqlClient.SqlDataAdapter
    Public Shared dsArtikelSng As DataSet
    Dim cmd As SqlCommand
    Dim cmb As SqlCommandBuilder
    Dim con As SqlConnection
    Public Shared bsArtikel As BindingSource
    ''' <summary>
    ''' A SqlCommandBuilder builds INSERT, UPDATE and DELETE commands from its adapter's SELECT,
    ''' which must return a primary key or unique column; otherwise generating the UPDATE or DELETE
    ''' command throws.
    ''' </summary>
    Dim cb As SqlCommandBuilder 'brauche ich, um Updates in die Datenbank zu schreiben

    Dim cmbFENBETOData As SqlCommandBuilder

    ''' <summary>
    ''' Shared like the main dataset, these stay Nothing until some code assigns them, and are then
    ''' the same objects for every instance.
    ''' </summary>
    Public Shared dsZusatzArtikelVarianten As DataSet
    Dim daZusatzArtikelVarianten As System.Data.SqlClient.SqlDataAdapter
    Public Shared bsZusatzArtikelVarianten As BindingSource

    ''' <summary>
    ''' Friend Shared keeps the dataset within the assembly, while its BindingSource two lines down
    ''' is Public Shared.
    ''' </summary>
    Friend Shared dsZusatzLager As DataSet
    Dim daZusatzLager As System.Data.SqlClient.SqlDataAdapter
    Public Shared bsZusatzLager As BindingSource

    Friend Shared dsZusatzLagerAusnahmen As DataSet
    Dim daZusatzLagerAusnahmen As System.Data.SqlClient.SqlDataAdapter
    Public Shared bsZusatzLagerAusnahmen As BindingSource

    ''' <summary>
    ''' Meta and data are kept in separate datasets, so filling or updating one adapter leaves the
    ''' other's rows untouched.
    ''' </summary>
    Dim dsFENBETOMeta As DataSet
    Dim daFENBETOMeta As System.Data.SqlClient.SqlDataAdapter
    Private bsFENBETOMeta As BindingSource
    ''' <summary>
    ''' drFENBETOMeta is Public while bsFENBETOMeta is Private, so code outside the form can read and change
    ''' this row but cannot move the BindingSource.
    ''' </summary>
    Public drFENBETOMeta As DataRow

    Dim dsFENBETOData As DataSet
    Dim daFENBETOData As System.Data.SqlClient.SqlDataAdapter
    Dim bsFENBETOData As BindingSource

    ' Multi
    Friend Shared dsNotizenMultiArtikel As DataSet
    ''' <summary>
    ''' The Multi datasets here are Friend Shared and their binding sources Public Shared, so they
    ''' belong to the type rather than to a form, and closing one form does not clear them for
    ''' another.
    ''' </summary>
    Dim daNotizen As System.Data.SqlClient.SqlDataAdapter
    Public Shared bsNotizenMultiArtikel As BindingSource

    Friend Shared dsKundenPreiseMultiArtikel As DataSet
    Dim daKundenPreiseMultiArtikel As System.Data.SqlClient.SqlDataAdapter
    Public Shared bsKundenPreiseMultiArtikel As BindingSource

    Friend Shared dsArtikelPreiseStdMulti As DataSet
    Dim daArtikelPreiseStdMulti As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' This binding source drops the Multi suffix its dataset carries, so a search for
    ''' dsArtikelPreiseStdMulti will not find it by name.
    ''' </summary>
    Public Shared bsArtikelPreiseStd As BindingSource

    Friend Shared dsSonderPreiseMulti As DataSet
    Dim daSonderPreiseMulti As System.Data.SqlClient.SqlDataAdapter
    Public Shared bsSonderPreiseMulti As BindingSource

    Friend Shared dsArtikelRabatteMulti As DataSet
    Dim daArtikelRabatteMulti As System.Data.SqlClient.SqlDataAdapter
    Public Shared bsArtikelRabatteMulti As BindingSource

    'Mengenstaffel
    Public dsMeStaffel As DataSet
    ''' <summary>
    ''' Unlike the Shared datasets above, dsMeStaffel and these fields belong to each instance, so
    ''' two open forms keep separate copies.
    ''' </summary>
    Dim daMeStaffel As System.Data.SqlClient.SqlDataAdapter
    Dim bsMeStaffel As BindingSource
    Dim cmbMeStaffel As SqlCommandBuilder

    ' 21.04.2010
    Dim scMerkmalen_Daten As SplitContainer
    ''' <summary>
    ''' Held as fields so controls created at run time can be reached after the method that built
    ''' them returns; they are Nothing until assigned.
    ''' </summary>
    Dim scHMM_MeMM As SplitContainer
    Dim pan As Panel
    ' 21.04.2010

    ' 25.09.2011
    ' 25.09.2011

    Dim TCReiter As TabPage
    ''' <summary>
    ''' These strings start as Nothing; under Option Compare Text an = or &lt;&gt; in this file
    ''' ignores case, so "ab" equals "AB", and Nothing equals "".
    ''' </summary>
    Dim strArtikelnummerOld As String
    Dim strMatchcodeOld As String
    Dim strArtikelbezeichnung1Old As String
    ''' <summary>
    ''' intArtikelIdent and intAnzahlArtikelSng start at 0 and bolDelFlag at False, so reading them
    ''' before they are set gives those values, not an error.
    ''' </summary>
    Dim intArtikelIdent As Integer
    Dim strArtikelNummer As String
    Dim strAktion As String
    Dim bolDelFlag As Boolean
    ''' <summary>
    ''' Starts as DialogResult.None until a result is stored.
    ''' </summary>
    Dim drResult As DialogResult
    Dim intAnzahlArtikelSng As Integer
    Dim strClose As String
    Dim strLoadGroupFilter As String
    Dim tblKundenpreise_AddHandler As DataTable
    Dim strMeStaffel As String
    ''' <summary>
    ''' A DataView does not copy rows, so changes in its table show in it at once; as fields, these
    ''' views keep their sort and filter between calls.
    ''' </summary>
    Dim dvEK As DataView
    Dim dvLager As DataView
    Dim dvAnzMeIdent As DataView
    ''' <summary>
    ''' Both start as Nothing; a DataView given Nothing or an empty RowFilter shows every row.
    ''' </summary>
    Dim EKFilter As String
    Dim LagerFilter As String

End Class
