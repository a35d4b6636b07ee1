' Declares, as one part of the partial form class frmLieferantenSng, the designer-created controls
' and the data-access state the form keeps between its event handlers. Data flows through matching
' SqlDataAdapter, DataSet and BindingSource fields: an adapter fills its DataSet, and a
' BindingSource presents that data to bound controls, so each set of three belongs together. The
' sets for notes, alternative addresses, contact persons and customer prices are Shared, so all
' instances of this form, and any other form, see one copy of each. Option Compare Text makes
' string comparisons written in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLieferantenSng
    Inherits System.Windows.Forms.Form

    'Wird von Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets other code in the same assembly reach these controls, and lets
    ''' methods of this class attach to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents cbBriefanrede As System.Windows.Forms.ComboBox
    Friend WithEvents lblBriefanrede As System.Windows.Forms.Label
    Friend WithEvents cmstRTB_Alt As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstRTB_miSchrift As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstRTB_miFarbe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstRTB_miRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstRTB_miLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstRTB_miMitte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstRTB_miRechts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _05cbLand As System.Windows.Forms.ComboBox
    Friend WithEvents tpSteuerung As System.Windows.Forms.TabPage
    Friend WithEvents gbSteuerung1 As System.Windows.Forms.GroupBox
    Friend WithEvents txbAdressenKurzkennung As System.Windows.Forms.TextBox
    Friend WithEvents lblAdressenKurzkennung As System.Windows.Forms.Label
    Friend WithEvents txbEigeneKundennummer As System.Windows.Forms.TextBox
    Friend WithEvents lblEigeneKundenNummer As System.Windows.Forms.Label
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Columns that share a name prefix belong to the same grid; as DataGridViewTextBoxColumn each
    ''' shows its cell values as text.
    ''' </summary>
    Friend WithEvents NOZ_NotizenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOZ_AllgemeinIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOZ_AdressenNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOZ_ArtikelNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOZ_LieferantenNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOZ_Kurznotiz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOZ_DatenAnlageAm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOZ_DatenAnlageVon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APP_AnsprechpartnerIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APP_AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APP_LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APP_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APP_Abteilung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APP_Telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APP_MobilTelefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_AlternativAdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_LieferantenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_Adressart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_LfdNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_Strasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_Postleitzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AA_ProjektNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmstNotizen_sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstNotizen_miWVSetzen As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Adapter and DataSet for the single address record; unlike the sets below they are instance
    ''' fields, so each open form keeps its own copy.
    ''' </summary>
    Private daAdressenSng As SqlDataAdapter
    Private dsAdressenSng As DataSet

    Private cmd As SqlCommand
    ''' <summary>
    ''' A SqlCommandBuilder generates insert, update and delete commands from an adapter's select
    ''' command, which only works when that select returns a primary key or unique column.
    ''' </summary>
    Private cmb As SqlCommandBuilder

    Private con As SqlConnection

    Private bsAdressen As BindingSource

    Dim cb As SqlCommandBuilder 'damit changes ind atabase übernommen werden.

    ''' <summary>
    ''' Because this field is Shared, assigning a new DataSet here from any instance replaces the
    ''' object that every other form is reading.
    ''' </summary>
    Friend Shared dsNotizenMultiAdresse As DataSet ' Shares to allow other forms to reference and use it.
    Private daNotizen As SqlDataAdapter ' Private fields for DataAdapters
    ''' <summary>
    ''' Shared like its DataSet, so a binding position or pending edit set through one form is the
    ''' one the others see.
    ''' </summary>
    Public Shared bsNotizenMultiAdresse As BindingSource 'Autosavedatensatz

    Friend Shared dsAlternativAdressenMulti As DataSet ' Shares to allow other forms to reference and use it.
    Private daAlternativAdressenMulti As SqlDataAdapter ' Private fields for DataAdapters
    Public Shared bsAlternativAdressenMulti As BindingSource 'Autosavedatensatz

    Friend Shared dsAnsprechpartnerMulti As DataSet ' Shares to allow other forms to reference and use it.
    Private daAnsprechpartnerMulti As SqlDataAdapter ' Private fields for DataAdapters
    Public Shared bsAnsprechpartnerMulti As BindingSource 'Autosavedatensatz

    Friend Shared dsKundenPreiseMultiAdressen As DataSet ' Shares to allow other forms to reference and use it.
    Private daKundenPreiseMultiAdressen As SqlDataAdapter ' Private fields for DataAdapters
    Public Shared bsKundenPreiseMultiAdressen As BindingSource 'Autosavedatensatz

    Private daAllgemein As SqlDataAdapter
    Private intHoehe As Integer

    ''' <summary>
    ''' Several fields share one Private statement; each starts at 0 for Integer and Nothing for
    ''' String until code assigns it.
    ''' </summary>
    Private intTitelOld, intAnredeOld, intBBOld As Integer
    Private strLastClickedField As String

    Private strAdressennummerOld, strMatchcodeOld, strNameOld As String

    Private intAdressenIdent As Integer
    Private strAdressenNummer As String
    Private strAktion As String


    Private bolDelFlag As Boolean

    ''' <summary>
    ''' Stored as a field rather than a local, so a dialog answer stays available to later handlers.
    ''' </summary>
    Private drResult As System.Windows.Forms.DialogResult
    Private intAnzahlAdressenSng As Integer

    Private strClose As String

    ''' <summary>
    ''' A DataView gives a sorted or filtered view over a DataTable without copying its rows, and
    ''' edits made through it change that table.
    ''' </summary>
    Private dvBB, dvTitel As DataView

End Class
