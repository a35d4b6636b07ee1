' Declares one form that edits a single article-variant record, with controls for supplier,
' article numbers, purchase and sales prices, quantities, delivery time, flags and a remark. It
' also holds fields for SQL Server data access and for the form's working state. The constructor
' builds the controls through InitializeComponent, and Dispose releases the designer's component
' container before the base form cleans up. Option Compare Text makes every string comparison with
' = or <> in this file ignore case and follow the text sort order.
Option Compare Text

Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArtikelVariantenSng
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container exists only when the designer added non-visual components such as the
        ' HelpProvider, so it may be Nothing. It is released only on an explicit dispose
        ' (disposing True), never from the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the container existed, so the form's own window handle
        ' and child controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses. Friend
    ''' makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panKundenpreise As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents hpNotizen As System.Windows.Forms.HelpProvider
    Friend WithEvents tcKundenpreise As System.Windows.Forms.TabControl
    Friend WithEvents tpProduktVariante As System.Windows.Forms.TabPage
    Friend WithEvents gbReferenzen As System.Windows.Forms.GroupBox
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbProduktvariante As System.Windows.Forms.GroupBox
    Friend WithEvents cbLieferantennummer As System.Windows.Forms.ComboBox
    Friend WithEvents cbArtikelnummer As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdressennummer As System.Windows.Forms.Label
    Friend WithEvents lblArtikelnummer As System.Windows.Forms.Label
    Friend WithEvents panQualID_VKMe As System.Windows.Forms.Panel
    Friend WithEvents scQualID1__VKMe As System.Windows.Forms.SplitContainer
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txbQualID1 As System.Windows.Forms.TextBox
    Friend WithEvents lblQualID1 As System.Windows.Forms.Label
    Friend WithEvents lblEKMe As System.Windows.Forms.Label
    Friend WithEvents panEKPreis As System.Windows.Forms.Panel
    Friend WithEvents panVKPreis As System.Windows.Forms.Panel
    Friend WithEvents txbEKMe As System.Windows.Forms.TextBox
    Friend WithEvents panArtNr_EAN As System.Windows.Forms.Panel
    Friend WithEvents scArtNr__EAN As System.Windows.Forms.SplitContainer
    Friend WithEvents txbArtNrLieferer As System.Windows.Forms.TextBox
    Friend WithEvents lblArtNr As System.Windows.Forms.Label
    Friend WithEvents txbEANLieferer As System.Windows.Forms.TextBox
    Friend WithEvents lblEAN As System.Windows.Forms.Label
    Friend WithEvents panMengen As System.Windows.Forms.Panel
    Friend WithEvents scMengeBestand__ME As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' The minimum stock, order quantities, delivery time, prices and VAT values use this
    ''' NumericBox type, while unit and text fields use plain TextBoxes.
    ''' </summary>
    Friend WithEvents nbMinBestand As NumericBox.NumericBox
    Friend WithEvents lblMindestbestand As System.Windows.Forms.Label
    Friend WithEvents nbMaxBestMenge As NumericBox.NumericBox
    Friend WithEvents lblMaximalBestellmenge As System.Windows.Forms.Label
    Friend WithEvents nbMinBestMenge As NumericBox.NumericBox
    Friend WithEvents lblMindestbestellmenge As System.Windows.Forms.Label
    Friend WithEvents txbMEMinBestand As System.Windows.Forms.TextBox
    Friend WithEvents lblMe_MinBestand As System.Windows.Forms.Label
    Friend WithEvents txbMEMaxBestMenge As System.Windows.Forms.TextBox
    Friend WithEvents lblMe_MaxBestellmenge As System.Windows.Forms.Label
    Friend WithEvents txbMEMinBestMenge As System.Windows.Forms.TextBox
    Friend WithEvents lblMe_MinBestMenge As System.Windows.Forms.Label
    Friend WithEvents panSchalter As System.Windows.Forms.Panel
    Friend WithEvents nbLieferzeit As NumericBox.NumericBox
    Friend WithEvents lblLieferzeit As System.Windows.Forms.Label
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents chbFavorit As System.Windows.Forms.CheckBox
    Friend WithEvents scEKNetto__Mwst As System.Windows.Forms.SplitContainer
    Friend WithEvents nbEKPreisNetto As NumericBox.NumericBox
    Friend WithEvents lblEKPreisNetto As System.Windows.Forms.Label
    Friend WithEvents scMwst__EKBrutto As System.Windows.Forms.SplitContainer
    Friend WithEvents lblEKMwst As System.Windows.Forms.Label
    Friend WithEvents nbEKPreisBrutto As NumericBox.NumericBox
    Friend WithEvents lblEKPreisBrutto As System.Windows.Forms.Label
    Friend WithEvents nbEKMwst As NumericBox.NumericBox
    Friend WithEvents scVKNetto__Mwst As System.Windows.Forms.SplitContainer
    Friend WithEvents nbVKPreisNetto As NumericBox.NumericBox
    Friend WithEvents lbllblVKPreisNetto As System.Windows.Forms.Label
    Friend WithEvents scMwst__VKBrutto As System.Windows.Forms.SplitContainer
    Friend WithEvents nbVKMwst As NumericBox.NumericBox
    Friend WithEvents lblVKMwst As System.Windows.Forms.Label
    Friend WithEvents nbVKPreisBrutto As NumericBox.NumericBox
    Friend WithEvents lblVKPreisBrutto As System.Windows.Forms.Label
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A class-level Dim is Private by default, so none of these data-access fields is visible
    ''' outside the form. The adapter, dataset, command builder, connection and binding source are
    ''' only declared here and start as Nothing.
    ''' </summary>
    Dim daArtikelVariantenSng As SqlDataAdapter                 'SqlDataAdapter für Tabelle "ArtikelVariantenSng"
    Dim dsArtikelVariantenSng As DataSet                        'Dataset für Tabelle "ArtikelVariantenSng" (kann generell verwendet werden)
    Dim cmd As SqlCommand
    ''' <summary>
    ''' When a SqlCommandBuilder is attached to an adapter, it derives the insert, update and delete
    ''' commands from the adapter's SelectCommand. That requires the selected table to expose a
    ''' primary key or unique column.
    ''' </summary>
    Dim cmb As SqlCommandBuilder                                'CommandBuilder für SqlDataAdapter
    Dim con As SqlConnection
    ''' <summary>
    ''' A BindingSource sits between the dataset table and the bound controls and tracks the current
    ''' row position.
    ''' </summary>
    Dim bsArtikelVariantenSng As BindingSource
    Dim intAnzahlArtikelVarianten As Integer
    Dim strAktion As String
    Dim strGruppe As String
    Dim intAllgemeinIdent As Integer
    Dim intKundenPreisIdent As Integer
    Dim bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' The field starts as "CANCEL", so the closing state is the cancel case until something
    ''' reassigns it.
    ''' </summary>
    Dim strClose As String = "CANCEL"                      ' BOTH(OK, APPLICATION ENDING, "GO ON WORKING) / OK(OK, "GO ON WORKING") / CANCEL ("GO ON WORKING")
    Dim strNettoBruttoToggle As String = "N"
    ''' <summary>
    ''' Because of Option Compare Text, comparing this remembered value with a new entry treats "ab"
    ''' and "AB" as equal.
    ''' </summary>
    Dim strQualID1_Old As String = Nothing
    Dim intArtikelvariantenIdent_Old As Integer = 0
    Dim bolSizeReset As Boolean = False

    ''' <summary>
    ''' The underscore-prefixed fields are declared Private explicitly and, unlike the Dim fields
    ''' above, have no initializers, so they start at 0, Nothing or False.
    ''' </summary>
    Private _ArtikelVariantenSng_ArtikelvariantenIdent As Integer
    Private _ArtikelVariantenSng_LieferantenIdent As Integer
    Private _ArtikelVariantenSng_ArtikelIdent As Integer
    Private _ArtikelVariantenSng_Gruppe As String
    Private _ArtikelVariantenSng_Aktion As String
    ''' <summary>
    ''' Short holds only -32768 to 32767, so any unit value stored here must fit that range.
    ''' </summary>
    Private _ArtikelVariantenSng_VKMe As Short
    Private _ArtikelVariantenSng_EKMe As Short
    Private _ArtikelVariantenSng_LagerMe As Short
    ''' <summary>
    ''' Decimal keeps the VAT rate exact in base ten, avoiding the rounding drift that Double would
    ''' show in price arithmetic.
    ''' </summary>
    Private _ArtikelVariantenSng_MwstSatz As Decimal
    Private _ArtikelVariantenSng_OnlyRead As Boolean
    Private _ArtikelVariantenSng_AusBuchung As Boolean
    Private _ArtikelVariantenSng_ArtikelNummer As String
    Private _ArtikelVariantenSng_ArtikelBez1 As String
    Private _ArtikelVariantenSng_ArtikelBez2 As String

    Dim Start As Integer = 0

    ''' <summary>
    ''' The field initializers above, such as strClose and strNettoBruttoToggle, run before this
    ''' body. InitializeComponent must then run before any control field is used, because until it
    ''' does they are all Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
