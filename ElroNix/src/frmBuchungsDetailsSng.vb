' Declares the controls and the data-access fields of a Windows Forms dialog; the class is
' Partial, so its other members live in further declarations of the same class. The constructor
' calls InitializeComponent, and Dispose frees the component container before handing off to the
' base form. No control field is assigned in this file, so each starts as Nothing. The dataset and
' binding-source fields marked Shared belong to the class as a whole, not to one window. Option
' Compare Text makes string comparisons in this file case-insensitive, following the culture's
' text sort order.
Option Compare Text

Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs nothing but InitializeComponent, so any setup that reads the control fields below has
    ''' to come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's cleanup run even when disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched; components is Nothing when no component was ever placed
            ' in it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Always reached, so the base form releases its own resources whichever branch ran
            ' above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, Handles clauses attach to whatever control the field
    ''' currently holds, and assigning a new control moves those handlers to it.
    ''' </summary>
    Friend WithEvents gbSteuerung As System.Windows.Forms.GroupBox
    Friend WithEvents cmstHauptgruppe As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstHauptgruppe_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstHauptgruppe_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstHauptgruppe_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents scKopf__Fuss As System.Windows.Forms.SplitContainer
    Friend WithEvents gbKopfInfo As System.Windows.Forms.GroupBox
    Friend WithEvents rtbKopfInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents gbFussInfo As System.Windows.Forms.GroupBox
    Friend WithEvents rtbFussInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents scDruck__Preisgestaltung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbDruckgestaltung As System.Windows.Forms.GroupBox
    Friend WithEvents scPreisgestaltung__Buchung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbPreisgestaltung As System.Windows.Forms.GroupBox
    Friend WithEvents gbBuchung As System.Windows.Forms.GroupBox
    Friend WithEvents chbArtikelRabatt As System.Windows.Forms.CheckBox
    Friend WithEvents chbProvision As System.Windows.Forms.CheckBox
    Friend WithEvents chbSkonto As System.Windows.Forms.CheckBox
    Friend WithEvents chbAutoBestandsanpassung As System.Windows.Forms.CheckBox
    Friend WithEvents chbAutoBestellung As System.Windows.Forms.CheckBox
    Friend WithEvents chbSW As System.Windows.Forms.CheckBox
    Friend WithEvents chbBuchungUnterbestand As System.Windows.Forms.CheckBox
    Friend WithEvents chbAS As System.Windows.Forms.CheckBox
    Friend WithEvents chbFT As System.Windows.Forms.CheckBox
    Friend WithEvents chbTL As System.Windows.Forms.CheckBox
    Friend WithEvents chbZS As System.Windows.Forms.CheckBox
    Friend WithEvents rtbFTBeschreibung As System.Windows.Forms.RichTextBox
    Friend WithEvents lblLinienhoehe As System.Windows.Forms.Label
    Friend WithEvents nudTLDicke As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFreiraum As System.Windows.Forms.Label
    Friend WithEvents nudASHoehe As System.Windows.Forms.NumericUpDown
    Friend WithEvents txbZSText As System.Windows.Forms.TextBox
    Friend WithEvents lblZSText As System.Windows.Forms.Label
    Friend WithEvents scBeschreibung__Bemerkung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbBeschreibung As System.Windows.Forms.GroupBox
    Friend WithEvents rtbBeschreibung As System.Windows.Forms.RichTextBox
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents chbDruckenBeschreibung As System.Windows.Forms.CheckBox
    Friend WithEvents gbMerkmaleDokument As System.Windows.Forms.GroupBox
    Friend WithEvents chbAktionsRabatt As System.Windows.Forms.CheckBox
    Friend WithEvents chbWarengruppenRabatt As System.Windows.Forms.CheckBox
    Friend WithEvents chbKategorieRabatt As System.Windows.Forms.CheckBox
    Friend WithEvents chbKundenRabatt As System.Windows.Forms.CheckBox
    Friend WithEvents cmstArtikelnummer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstArtikelnummer_miUebersicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelnummer_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelnummer_miAnzeigen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbLagerMe As System.Windows.Forms.ComboBox
    Friend WithEvents cbPEVerfahren As System.Windows.Forms.ComboBox
    Friend WithEvents cbPEGruppe As System.Windows.Forms.ComboBox
    Friend WithEvents _01btnPreisermittlung As System.Windows.Forms.Button
    Friend WithEvents cmstArtikelnummer_miUebersichtAV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstArtikelnummer_Sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chbAlternativProdukt As System.Windows.Forms.CheckBox
    Friend WithEvents chbDruckenMerkmale As System.Windows.Forms.CheckBox
    Friend WithEvents cbHGKennung As System.Windows.Forms.ComboBox
    Friend WithEvents lblHGKennung As System.Windows.Forms.Label
    Friend WithEvents txbPosition As System.Windows.Forms.TextBox
    Friend WithEvents panPosition As System.Windows.Forms.Panel
    Friend WithEvents chbLagerhaltig As System.Windows.Forms.CheckBox
    Friend WithEvents chbBestandAngepasst As System.Windows.Forms.CheckBox
    Friend WithEvents cmstQualID2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstQualID2_miAktivieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txbQualID1 As System.Windows.Forms.TextBox
    Friend WithEvents txbQualID2 As System.Windows.Forms.TextBox
    Friend WithEvents scAdressenKK__ArtNrLief As System.Windows.Forms.SplitContainer
    Friend WithEvents txbAdressenKK As System.Windows.Forms.TextBox
    Friend WithEvents txbArtikelNrLieferant As System.Windows.Forms.TextBox
    Friend WithEvents lblLieferant As System.Windows.Forms.Label
    Friend WithEvents lblArtNrLief As System.Windows.Forms.Label
    Friend WithEvents rtbMerkmale As System.Windows.Forms.RichTextBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents gbPGRabatte As System.Windows.Forms.GroupBox
    Friend WithEvents gbPGPreise As System.Windows.Forms.GroupBox
    Friend WithEvents chbKategoriePreis As System.Windows.Forms.CheckBox
    Friend WithEvents chbKundenPreis As System.Windows.Forms.CheckBox
    Friend WithEvents chbSonderPreis As System.Windows.Forms.CheckBox
    Friend WithEvents gbPGSkonto As System.Windows.Forms.GroupBox

#Region "Declarations"

#Region "Deklarationen Datasets / DataAdapters / Commands"
    '------------------------------------------------------
    Friend Shared dsDetailsSng As DataSet
    ''' <summary>
    ''' The adapter is a per-instance field while the dataset and binding source next to it are
    ''' Shared, so two open windows of this form each have their own adapter but see the same
    ''' dataset and binding source.
    ''' </summary>
    Private daDetailsSng As SqlDataAdapter
    Public Shared bsDetailsSng As BindingSource
    '
    Friend Shared dsBuchungsDetailsHGMulti As DataSet
    Private daBuchungsDetailsHGMulti As SqlDataAdapter
    Public Shared bsBuchungsDetailsHGMulti As BindingSource
    '
    Friend Shared dsArtikelSng As DataSet
    Private daArtikelSng As SqlDataAdapter
    Public Shared bsArtikelSng As BindingSource
    '
    Friend Shared dsFENBETOSng As DataSet
    Private daFENBETOSng As SqlDataAdapter
    Public Shared bsFENBETOSng As BindingSource
    '
    Friend Shared dsFENBETODataPlusMetaMulti As DataSet
    Private daFENBETODataPlusMetaMulti As SqlDataAdapter
    Public Shared bsFENBETODataPlusMetaMulti As BindingSource
    '
    Private dsAVLagerMulti As DataSet
    Private daAVLagerMulti As SqlDataAdapter
    Private bsAVLagerMulti As BindingSource
    '
    Private dsLagerSng As DataSet
    Private daLagerSng As SqlDataAdapter
    Private bsLagerSng As BindingSource
    Private bsBuchungsStamm As BindingSource
    '
    Private cmd As SqlCommand
    Private cmb As SqlCommandBuilder
    ''' <summary>
    ''' Two separate connection fields exist; opening or closing one has no effect on the other.
    ''' </summary>
    Private con As SqlClient.SqlConnection
    Private conn As SqlClient.SqlConnection
    Private cmb1 As SqlCommandBuilder
    Private cmb2 As SqlCommandBuilder
    '
    Private ta As SqlTransaction

    ''' <summary>
    ''' These counters start at 0 as Integer fields, so 0 is the value before any load as well as
    ''' after a load that returned no rows.
    ''' </summary>
    Private intAnzahlBuchungsDetailsHGMulti As Integer
    Private intAnzahlArtikelSng As Integer
    Private intAnzahlDetailsSng As Integer
    Private intAnzahlFENBETODataPlusMetaMulti As Integer
    Private intAnzahlAVLagerMulti As Integer
    Private intAnzahlLagerSng As Integer

#End Region

#Region "Sonstige Deklarationen"
    '--------------------------
    'Lager
    Private intStart As Integer = 0
    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private declarations above.
    ''' </summary>
    Dim bolAktivierenScharf As Boolean = False
    Dim strArtikelnummerOld As String = Nothing
    Dim strWerDarf As String = Nothing
    Dim strClose As String = Nothing
    ''' <summary>
    ''' Assigning Nothing to a value type gives its default, so these Decimal, Boolean and Byte
    ''' fields start at 0 or False, and an unset value cannot be told apart from a real 0 or False.
    ''' </summary>
    Dim DetailMengeOld As Decimal = Nothing
    Dim DetailPreisGesamtOld As Decimal = Nothing
    Dim LagerNEW As Boolean = Nothing
    ''' <summary>
    ''' As a Byte this value is limited to 0 through 255, and assigning anything outside that range
    ''' throws an OverflowException.
    ''' </summary>
    Dim LagerNEW_MeIdent As Byte = Nothing
    Dim LagerNEW_Bestand As Decimal = Nothing
    Dim bolSizeReset As Boolean = Nothing
    Dim nbRabatt_old As Decimal = Nothing
    Dim cbRabattArt_Old As Integer = Nothing
    'Preisermittlung
    Dim decMindestBestand, decMindestBestellMenge, decMaximalBestellMenge As Decimal
    ''' <summary>
    ''' Starts at 0 because Nothing is the Integer default, so 0 is the only marker for "not set".
    ''' </summary>
    Dim intArtikelvariantenIdent As Integer = Nothing
#End Region

#End Region

#Region "Properties"
    ''' <summary>
    ''' Backing fields for properties; like the fields above, the value-type ones start at 0 or
    ''' False and the reference-type ones at Nothing.
    ''' </summary>
    Private _AdressenIdent As Integer
    Private _BuchungsIdent As Integer
    Private _BuchDetailIdent As Integer
    Private _BuchungsArtIdent As Byte
    Private _UmsatzsteuerBefreit As Boolean
    ''' <summary>
    ''' The Byte fields here hold 0 through 255 only; a larger value raises an OverflowException
    ''' when assigned.
    ''' </summary>
    Private _ADSMenge As Byte
    Private _ADSPreisBrutto As Byte
    Private _ADSPreisNetto As Byte
    Private _ADSUStProz As Byte
    Private _Aktion As String
    Private _UStSatzES As Decimal
    Private _UStSatzNS As Decimal
    Private _BuchungsBasisIdent As Byte
    Private _bolOnlyRead As Boolean
    ''' <summary>
    ''' Reference fields start as Nothing, so code reading the table, datasets or adapter has to
    ''' assign them first or check for Nothing.
    ''' </summary>
    Private _Positionen As DataTable
    Private _BuchStamm As DataSet
    Private _pBuchungsStammSng As DataSet
    Private _pBuchDetailsMulti As DataSet
    Private _pdaBuchungsStammSng As SqlDataAdapter
    Private _CloseOnlyWithOK As Boolean
    ''' <summary>
    ''' Although this field sits in the Properties region, it is declared with Dim, so it is a
    ''' Private field that starts at 0.
    ''' </summary>
    Dim intArtikelIdent As Integer = Nothing

#End Region

#Region "Deklarationen für Neuaufbau des GroupBox-Containers"
    ''' <summary>
    ''' KeineNeueRunde starts as False and PECountLoop as 0, because Nothing is each type's default.
    ''' </summary>
    Dim KeineNeueRunde As Boolean = Nothing
    ''' <summary>
    ''' As a Short this counter holds -32768 through 32767, and incrementing past the upper bound
    ''' throws an OverflowException.
    ''' </summary>
    Dim PECountLoop As Short = Nothing
    Dim decBuchmengeOld As Decimal = Nothing
    Dim bolAlternativProduktOld As Boolean = Nothing

#End Region

    ''' <summary>
    ''' Field initializers run before the constructor body, so this TextBox exists before
    ''' InitializeComponent; because it is not WithEvents, its handlers must be attached with
    ''' AddHandler rather than Handles.
    ''' </summary>
    Private txbArtikelnummer As TextBox = New TextBox

End Class
