' Declares the controls and class-level state of a Windows Forms dialog for editing user records:
' a data grid beside tab pages for login, contact, office and remark fields, plus header and
' footer panels with OK, cancel, insert and delete buttons. It also holds ADO.NET objects
' (adapter, data set, command, connection, binding source, command builder) and flags and strings
' shared by the form's methods. The constructor builds the controls first and only then changes
' the insert and cancel buttons. Dispose releases the designer's component container before the
' base form cleans up.
Imports System.Data.SqlClient, System.Text.RegularExpressions
Imports NumericBox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAnwender
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. components stays Nothing when the form holds no container-tracked
            ' components, which is why it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers in this class attach through Handles clauses. Friend makes
    ''' each control reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents scDGV__Daten As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvDatenAnzeige As System.Windows.Forms.DataGridView
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttAnwender As System.Windows.Forms.ToolTip
    Friend WithEvents tcAnwender As System.Windows.Forms.TabControl
    Friend WithEvents tpAnmeldung As System.Windows.Forms.TabPage
    Friend WithEvents gbAnmeldung As System.Windows.Forms.GroupBox
    Friend WithEvents tpKommunikation As System.Windows.Forms.TabPage
    Friend WithEvents tpBuero As System.Windows.Forms.TabPage
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents scAWName__Strg As System.Windows.Forms.SplitContainer
    Friend WithEvents gbName As System.Windows.Forms.GroupBox
    Friend WithEvents scAnrede__BB As System.Windows.Forms.SplitContainer
    Friend WithEvents cbAnrede As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents scBB__Titel As System.Windows.Forms.SplitContainer
    Friend WithEvents cbBB As System.Windows.Forms.ComboBox
    Friend WithEvents lblBB As System.Windows.Forms.Label
    Friend WithEvents cbTitel As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents txbVorname As System.Windows.Forms.TextBox
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents txbNachname As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents chbZRUmkehr As System.Windows.Forms.CheckBox
    Friend WithEvents txbPasswort As System.Windows.Forms.TextBox
    Friend WithEvents lblPasswort As System.Windows.Forms.Label
    Friend WithEvents txbLogInName As System.Windows.Forms.TextBox
    Friend WithEvents lblLogInName As System.Windows.Forms.Label
    Friend WithEvents lblLetzterLogin As System.Windows.Forms.Label
    Friend WithEvents chbMultiLogin As System.Windows.Forms.CheckBox
    Friend WithEvents chbLoginSperre As System.Windows.Forms.CheckBox
    Friend WithEvents chbLoginAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents gbKommunikation As System.Windows.Forms.GroupBox
    Friend WithEvents scTelefon__DW As System.Windows.Forms.SplitContainer
    Friend WithEvents txbTelefon2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefon2 As System.Windows.Forms.Label
    Friend WithEvents txbTelefon As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefon As System.Windows.Forms.Label
    Friend WithEvents txbFAX As System.Windows.Forms.TextBox
    Friend WithEvents lblFAX As System.Windows.Forms.Label
    Friend WithEvents txbeMailAdresse As System.Windows.Forms.TextBox
    Friend WithEvents lbleMailAdresse As System.Windows.Forms.Label
    Friend WithEvents txbMobilTelefon As System.Windows.Forms.TextBox
    Friend WithEvents lblMobilTelefon As System.Windows.Forms.Label
    Friend WithEvents txbFAXDW As System.Windows.Forms.TextBox
    Friend WithEvents lblFAXDW As System.Windows.Forms.Label
    Friend WithEvents txbTelefon2DW As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefon2DW As System.Windows.Forms.Label
    Friend WithEvents txbTelefonDW As System.Windows.Forms.TextBox
    Friend WithEvents lblFestnetzDW As System.Windows.Forms.Label
    Friend WithEvents gbBuero As System.Windows.Forms.GroupBox
    Friend WithEvents dtxbGeburtstag As DateTextbox
    Friend WithEvents lblGeburtstag As System.Windows.Forms.Label
    Friend WithEvents chbDruckenAbteilung As System.Windows.Forms.CheckBox
    Friend WithEvents txbFunktion As System.Windows.Forms.TextBox
    Friend WithEvents llblFunktion As System.Windows.Forms.LinkLabel
    Friend WithEvents txbAbteilung As System.Windows.Forms.TextBox
    Friend WithEvents llblAbteilung As System.Windows.Forms.LinkLabel
    Friend WithEvents txbPosition As System.Windows.Forms.TextBox
    Friend WithEvents llblPosition As System.Windows.Forms.LinkLabel
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents dtxbLetzterLogin As DateTextbox
    Friend WithEvents chbNewPWAfterReset As System.Windows.Forms.CheckBox
    Friend WithEvents gbBrief As System.Windows.Forms.GroupBox
    Friend WithEvents cbBriefgruss As System.Windows.Forms.ComboBox
    Friend WithEvents lblBriefgruss As System.Windows.Forms.Label
    Friend WithEvents cbBriefanrede As System.Windows.Forms.ComboBox
    Friend WithEvents lblBriefanrede As System.Windows.Forms.Label
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents gbAnwender As System.Windows.Forms.GroupBox
    Friend WithEvents cbAnwenderVerweis As System.Windows.Forms.ComboBox
    Friend WithEvents lblZRVerweis As System.Windows.Forms.Label
    Friend WithEvents scUmkehr__Verweis As System.Windows.Forms.SplitContainer
    Friend WithEvents btnZR As System.Windows.Forms.Button
    Friend WithEvents rtbUnterschrift As System.Windows.Forms.RichTextBox
    Friend WithEvents lblUnterschrift As System.Windows.Forms.Label

#Region "Variablen"
    '---------------------------------------
    'Variablen
    '---------------------------------------

    Dim da As SqlDataAdapter
    Dim ds As DataSet
    Dim cmd As SqlCommand
    Dim con As SqlConnection
    Dim bs As BindingSource
    Dim cb As SqlCommandBuilder

    ''' <summary>
    ''' These Boolean flags all start False and are shared state for the form's event handlers.
    ''' </summary>
    Dim bolStart As Boolean = False
    ''' <summary>
    ''' There is no As clause, and class fields are not type-inferred, so this field is typed Object
    ''' and holds the String "EDIT".
    ''' </summary>
    Dim strAktion = "EDIT"

    Dim bolAktionOK As Boolean = False
    Dim bolLostDGV As Boolean = False
    Dim bolChanges As Boolean = False

    Dim strWertvergleich As String
    ''' <summary>
    ''' Both integers default to 0, so before any assignment the current position reads as the first
    ''' index.
    ''' </summary>
    Dim intAktuellePosition As Integer
    Dim intAktion As Integer = 0
    ''' <summary>
    ''' Like strAktion, this field is an Object holding a String because it has no As clause.
    ''' </summary>
    Dim strTabelle = "AnwenderDetails"
    ''' <summary>
    ''' Holds three window captions at indices 0 to 2. Any other index raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim arrFormText() As String = {"Anwender / User", "Anwender / User einfügen", "Anwender / User löschen"}
    Dim strCloseWoher As String = "KREUZ"
    ''' <summary>
    ''' Like the other Booleans here, it starts False.
    ''' </summary>
    Dim ClosingFehlgeleitet As Boolean = False

    ''' <summary>
    ''' These fields keep message box text, a title and the resulting DialogResult at form level, so
    ''' several methods can reuse one set of values.
    ''' </summary>
    Dim strMessageboxText As String
    Dim strMessageboxTitel As String
    Dim drResult As DialogResult

    Dim bolSizeReset As Boolean = False

#End Region

    ''' <summary>
    ''' The explicit Nothing matches the default value. The view has to be assigned before its rows
    ''' or filter can be used.
    ''' </summary>
    Dim dvDetails As DataView = Nothing
    Dim Del_LogInName As String = Nothing

    ''' <summary>
    ''' InitializeComponent must run first because it creates btnInsert and btnAbbrechen. Setting
    ''' their DialogResult before that call would dereference Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Mono closes a modal form as soon as a button's DialogResult is set, before the button's Click
        ' runs; Insert and Abbrechen close the form through their own handlers.
        btnInsert.DialogResult = DialogResult.None
        ' With DialogResult.None, clicking either button does not end the dialog by itself. The
        ' button's own handler has to set the form's DialogResult or call Close, otherwise the
        ' form stays open.
        btnAbbrechen.DialogResult = DialogResult.None
    End Sub

End Class
