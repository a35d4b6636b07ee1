' Declares a Windows Forms dialog built from panels, a tab control, group boxes, split containers
' and input controls, together with private ADO.NET fields for SQL Server data access. The
' constructor builds the controls first, and Dispose releases the designer's component container
' before the base form does its own cleanup. The WithEvents control fields let event handlers
' attach through Handles clauses. The data-access objects, counter, action strings, identifiers
' and flags are shared state at class scope, and each starts at its language default except
' strClose and bolSizeReset.
Imports NumericBox
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFENBETOEinstellungenDetailsSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, because every WithEvents
    ''' field below is Nothing until it is assigned there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so the container is only disposed when disposing is True and the
        ' container was actually created; with no designer components it stays Nothing and calling
        ' Dispose on it would throw.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether disposing is True or False, so the base Form's cleanup is never
        ' skipped by the check above.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents means every assignment to one of them detaches handlers
    ''' from the old instance and attaches them to the new one, so replacing a control at runtime
    ''' keeps its Handles-bound events working.
    ''' </summary>
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panKundenpreise As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip is a component rather than a child control, so it is not released with
    ''' the form's controls; when it is created with the components container, Dispose above
    ''' releases it.
    ''' </summary>
    Friend WithEvents cmstKundenpreise As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstKundenpreise_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstVerweise_sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstVerweise_miMenuleiste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tcFENBETOVersuch As System.Windows.Forms.TabControl
    Friend WithEvents tpFENBETOEinstellungen As System.Windows.Forms.TabPage
    Friend WithEvents gbReferenzen As System.Windows.Forms.GroupBox
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents cbFENBETO As System.Windows.Forms.ComboBox
    Friend WithEvents lblMerkmalNr As System.Windows.Forms.Label
    Friend WithEvents lblFENBETO As System.Windows.Forms.Label
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents cbUnbekannt As System.Windows.Forms.ComboBox
    Friend WithEvents gbBeschreibungen As System.Windows.Forms.GroupBox
    Friend WithEvents cbGridLabelAusrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents lblGridLabelAusrichtung As System.Windows.Forms.Label
    Friend WithEvents lblGridLabelText As System.Windows.Forms.Label
    Friend WithEvents cbRepLabelAusrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents lblRepLabelAusrichtung As System.Windows.Forms.Label
    Friend WithEvents lblRepLabelText As System.Windows.Forms.Label
    Friend WithEvents cbLabelAusrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents lblLabelAusrichtung As System.Windows.Forms.Label
    Friend WithEvents lblLabelText As System.Windows.Forms.Label
    Friend WithEvents gbMerkmal As System.Windows.Forms.GroupBox
    Friend WithEvents panDefault As System.Windows.Forms.Panel
    Friend WithEvents panMerkmal As System.Windows.Forms.Panel
    Friend WithEvents scTyp__Anzahl As System.Windows.Forms.SplitContainer
    Friend WithEvents cbWertAusrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents lblWertAusrichtung As System.Windows.Forms.Label
    Friend WithEvents cbBoxTyp As System.Windows.Forms.ComboBox
    Friend WithEvents lblBoxTyp As System.Windows.Forms.Label
    Friend WithEvents scAnzahl__Werte As System.Windows.Forms.SplitContainer
    Friend WithEvents lblAnzahlDezimalstellen As System.Windows.Forms.Label
    Friend WithEvents lblAnzahlStellen As System.Windows.Forms.Label
    Friend WithEvents scWerte__Kenner As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' NumericBox.NumericBox is fully qualified here even though the namespace is imported, which
    ''' keeps the type name unambiguous against the namespace of the same name.
    ''' </summary>
    Friend WithEvents nbMaxWert As NumericBox.NumericBox
    Friend WithEvents lblMaxWert As System.Windows.Forms.Label
    Friend WithEvents nbMinWert As NumericBox.NumericBox
    Friend WithEvents lblMinwert As System.Windows.Forms.Label
    Friend WithEvents chbNegativwert As System.Windows.Forms.CheckBox
    Friend WithEvents chbLesend As System.Windows.Forms.CheckBox
    Friend WithEvents scDefault__Vorgabe As System.Windows.Forms.SplitContainer
    Friend WithEvents txbFENBETOMerkmalNummer As System.Windows.Forms.TextBox
    Friend WithEvents txbGridLabelText As System.Windows.Forms.TextBox
    Friend WithEvents txbRepLabelText As System.Windows.Forms.TextBox
    Friend WithEvents txbLabelText As System.Windows.Forms.TextBox
    Friend WithEvents txbBoxTypDefaultWert As System.Windows.Forms.TextBox
    Friend WithEvents lblBoxTypDefaultWert As System.Windows.Forms.Label
    Friend WithEvents chbBoxTypNurItemWerte As System.Windows.Forms.CheckBox
    Friend WithEvents _10txbBoxTypItemWerte As System.Windows.Forms.TextBox
    Friend WithEvents _10txbHilfe As System.Windows.Forms.TextBox
    Friend WithEvents gbMe As System.Windows.Forms.GroupBox
    Friend WithEvents scBoxtypMe__Kenner As System.Windows.Forms.SplitContainer
    Friend WithEvents cbWertAusrichtungMe As System.Windows.Forms.ComboBox
    Friend WithEvents lblWertAusrichtungMe As System.Windows.Forms.Label
    Friend WithEvents cbBoxTypMe As System.Windows.Forms.ComboBox
    Friend WithEvents lblBoxTypMe As System.Windows.Forms.Label
    Friend WithEvents _10txbBoxTypMeItemWerte As System.Windows.Forms.TextBox
    Friend WithEvents _10txbHilfeMe As System.Windows.Forms.TextBox
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents chbBoxTypMeNurItemWerte As System.Windows.Forms.CheckBox
    Friend WithEvents chbLesendMe As System.Windows.Forms.CheckBox
    Friend WithEvents lblSRF As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so reading it into an Integer needs a conversion, and the
    ''' value stays within the control's Minimum and Maximum.
    ''' </summary>
    Friend WithEvents nudAnzahlDezimalstellen As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAnzahlStellen As System.Windows.Forms.NumericUpDown
    Friend WithEvents txbBoxTypMeDefaultWert As System.Windows.Forms.TextBox
    Friend WithEvents lblBoxTypMeDefaultWert As System.Windows.Forms.Label
    Friend WithEvents nudSRF As System.Windows.Forms.NumericUpDown
    Friend WithEvents scKenner__Vorgabe As System.Windows.Forms.SplitContainer
    Friend WithEvents scVorgabe__HilfeMe As System.Windows.Forms.SplitContainer
    Friend WithEvents gbVorgabewerteMe As System.Windows.Forms.GroupBox
    Friend WithEvents gbHilfeMe As System.Windows.Forms.GroupBox
    Friend WithEvents scVorgabe__Hilfe As System.Windows.Forms.SplitContainer
    Friend WithEvents gbVorgabe As System.Windows.Forms.GroupBox
    Friend WithEvents gbHilfe As System.Windows.Forms.GroupBox
    Friend WithEvents chbAnzeigeDC As System.Windows.Forms.CheckBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like the context menu, a ToolTip is a component and depends on the components container to
    ''' be disposed.
    ''' </summary>
    Friend WithEvents ttFENBETO As System.Windows.Forms.ToolTip
    Friend WithEvents chbAnzeigeDCSML As System.Windows.Forms.CheckBox
    Friend WithEvents nudBoxHoehe As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBoxHoehe As System.Windows.Forms.Label

    ''' <summary>
    ''' The adapter fills the DataSet and writes changes back; the binding source sits between the
    ''' DataSet and the controls.
    ''' </summary>
    Private daFENBETOEinstellungenDetailsSng As SqlDataAdapter
    Private dsFENBETOEinstellungenDetailsSng As DataSet
    Private cmd As SqlCommand
    ''' <summary>
    ''' A SqlCommandBuilder derives the insert, update and delete statements from the SelectCommand
    ''' of the adapter it is attached to, so that query must return a key column.
    ''' </summary>
    Private cmb As SqlCommandBuilder
    ''' <summary>
    ''' SqlConnection is IDisposable and holds a pooled server connection while open.
    ''' </summary>
    Private con As SqlConnection
    Private bsFENBETOEinstellungenDetailsSng As BindingSource
    ''' <summary>
    ''' Starts at 0, the Integer default, until a count is assigned.
    ''' </summary>
    Private intAnzahlFENBETOEinstellungenDetailsSng As Integer
    ''' <summary>
    ''' strAktion is Nothing until assigned, while strClose holds "CANCEL" from construction until
    ''' other code changes it.
    ''' </summary>
    Private strAktion As String, strClose As String = "CANCEL"
    ''' <summary>
    ''' Both identifiers start at 0, which cannot be told apart from a stored 0 unless the code
    ''' treats 0 as unset.
    ''' </summary>
    Private intFENBETOMerkmalIdent, intFENBETOIdent As Integer
    Private bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' The explicit False matches the Boolean default, so the flag starts cleared for each new
    ''' instance.
    ''' </summary>
    Private bolSizeReset As Boolean = False

    ' Globale Deklarationen, zur Weitergabe
    ''' <summary>
    ''' intStart starts at 0 for every new instance of the form.
    ''' </summary>
    Private intStart As Integer = 0

End Class
