' Declares the controls and data fields of a Windows Forms window for one address record, as one
' part of a partial class. The control fields cover the header (address number, matchcode,
' classification, control settings), the address block, and tab pages for master data, reminders
' and extra info. The data fields pair SqlClient adapters with DataSets and BindingSources: the
' main address data is per form instance, while notes, alternative addresses, contact persons and
' customer prices are held in Shared members. The remaining Integer, String and Boolean fields are
' state for the form's operations and start at their type defaults.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdressenSng
    Inherits System.Windows.Forms.Form

    'Windows Form-Designer benötigt diese Prozedur.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses, and assigning a
    ''' new control to one of these fields moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents panGrossschrift As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents panKopfdaten As System.Windows.Forms.Panel
    ''' <summary>
    ''' These SplitContainers nest inside one another and inside the panels above, so their splitter
    ''' positions set the sizes of the header, classification and address areas.
    ''' </summary>
    Friend WithEvents scBasisdaten As System.Windows.Forms.SplitContainer
    Friend WithEvents scAdresseTabcontrols As System.Windows.Forms.SplitContainer
    Friend WithEvents scKopfdaten As System.Windows.Forms.SplitContainer
    Friend WithEvents scAdressnrMatchcode As System.Windows.Forms.SplitContainer
    Friend WithEvents scKlassifizierungSteuerung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbAdressennummer As System.Windows.Forms.GroupBox
    Friend WithEvents gbMatchcode As System.Windows.Forms.GroupBox
    Friend WithEvents gbKlassifizierung As System.Windows.Forms.GroupBox
    Friend WithEvents gbSteuerung As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdressennummer As System.Windows.Forms.Button
    Friend WithEvents _01txbAdressennummer As System.Windows.Forms.TextBox
    Friend WithEvents scKlassifizierung As System.Windows.Forms.SplitContainer
    Friend WithEvents scKlassGruppenFelder As System.Windows.Forms.SplitContainer
    Friend WithEvents btnMatchcode As System.Windows.Forms.Button
    Friend WithEvents _01txbMatchcode As System.Windows.Forms.TextBox
    Friend WithEvents cbAdressGruppe As System.Windows.Forms.ComboBox
    Friend WithEvents lblGruppe As System.Windows.Forms.Label
    Friend WithEvents cbAdressStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cbFrei As System.Windows.Forms.ComboBox
    Friend WithEvents lblFrei As System.Windows.Forms.Label
    Friend WithEvents cbFENBETO As System.Windows.Forms.ComboBox
    Friend WithEvents lblSachmermalleiste As System.Windows.Forms.Label
    ''' <summary>
    ''' WinForms makes radio buttons that share a parent container mutually exclusive, so the
    ''' Firma/Privat pair and the two Favorit buttons only act as separate choices if each pair sits
    ''' in a different container.
    ''' </summary>
    Friend WithEvents rbFirma As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrivat As System.Windows.Forms.RadioButton
    Friend WithEvents gbAdresstyp As System.Windows.Forms.GroupBox
    Friend WithEvents gbFavorit As System.Windows.Forms.GroupBox
    Friend WithEvents lblGrossschrift As System.Windows.Forms.Label
    Friend WithEvents gbAdresse As System.Windows.Forms.GroupBox
    Friend WithEvents tcAlleZusatzdaten As System.Windows.Forms.TabControl
    Friend WithEvents btnStatus As System.Windows.Forms.Button
    Friend WithEvents btnAdressGruppen As System.Windows.Forms.Button
    Friend WithEvents btnFrei As System.Windows.Forms.Button
    Friend WithEvents btnFENBETO As System.Windows.Forms.Button
    Friend WithEvents scHorAdresseBemerkung As System.Windows.Forms.SplitContainer
    Friend WithEvents panAnredeTitel As System.Windows.Forms.Panel
    Friend WithEvents scAnrede__BB As System.Windows.Forms.SplitContainer
    Friend WithEvents cbAnrede As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents cbTitel As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents btnAnrede As System.Windows.Forms.Button
    Friend WithEvents btnTitel As System.Windows.Forms.Button
    Friend WithEvents txbStrasse As System.Windows.Forms.TextBox
    Friend WithEvents lblStrasse As System.Windows.Forms.Label
    Friend WithEvents txbAdressenzusatz As System.Windows.Forms.TextBox
    Friend WithEvents lblAdressenzusatz As System.Windows.Forms.Label
    Friend WithEvents txbName2 As System.Windows.Forms.TextBox
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents txbName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents scPlzOrt As System.Windows.Forms.SplitContainer
    Friend WithEvents btnPostleitzahl As System.Windows.Forms.Button
    Friend WithEvents cbPostleitzahl As System.Windows.Forms.ComboBox
    Friend WithEvents lblPlz As System.Windows.Forms.Label
    Friend WithEvents lblPostfach As System.Windows.Forms.Label
    Friend WithEvents btnOrt As System.Windows.Forms.Button
    Friend WithEvents cbOrt As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrt As System.Windows.Forms.Label
    Friend WithEvents btnPFPlz As System.Windows.Forms.Button
    Friend WithEvents cbPFPostleitzahl As System.Windows.Forms.ComboBox
    Friend WithEvents lblPFPostleitzahl As System.Windows.Forms.Label
    Friend WithEvents txbPostfach As System.Windows.Forms.TextBox
    Friend WithEvents lblLand As System.Windows.Forms.Label
    Friend WithEvents chbPFPrivileg As System.Windows.Forms.CheckBox
    Friend WithEvents tpZusatzinfos As System.Windows.Forms.TabPage
    Friend WithEvents rbFavorit_Privat As System.Windows.Forms.RadioButton
    Friend WithEvents rbFavorit_Allgemein As System.Windows.Forms.RadioButton
    Friend WithEvents tpStammdaten As System.Windows.Forms.TabPage
    Friend WithEvents tcStammdaten As System.Windows.Forms.TabControl
    ''' <summary>
    ''' DateTextbox is written without a namespace, unlike the standard controls here, so it must
    ''' resolve through the project's own types or its imports.
    ''' </summary>
    Friend WithEvents dtxbSonderpreisVon As DateTextbox
    Friend WithEvents lblRabattVon As System.Windows.Forms.Label
    Friend WithEvents chbSonderpreis As System.Windows.Forms.CheckBox
    Friend WithEvents scStrgSkonto__Provision As System.Windows.Forms.SplitContainer
    Friend WithEvents dtpProvisionBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpProvisionVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbProvisionBis As DateTextbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtxbProvisionVon As DateTextbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chbProvision As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dtpKundenpreisBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpKundenpreisVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbKundenpreisBis As DateTextbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtxbKundenpreisVon As DateTextbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chbKundenpreis As System.Windows.Forms.CheckBox
    Friend WithEvents TabMahnung As System.Windows.Forms.TabPage
    Friend WithEvents gbMahnung As System.Windows.Forms.GroupBox
    Friend WithEvents dtpMahnsperreBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMahnsperreVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbMahnsperreBis As DateTextbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtxbMahnsperreVon As DateTextbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chbMahnsperre As System.Windows.Forms.CheckBox
    Friend WithEvents cmstNotizen_sep1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ToolStripMenuItem is also unqualified and relies on System.Windows.Forms being in scope
    ''' through a project-level import, because the only import in this file is SqlClient.
    ''' </summary>
    Friend WithEvents cmstNotizen_miWVSetzen As ToolStripMenuItem

    ''' <summary>
    ''' The adapter fills the DataSet with Fill and writes changed rows back with Update, so the
    ''' DataSet holds the loaded rows between those two calls.
    ''' </summary>
    Private daAdressenSng As SqlDataAdapter
    Private dsAdressenSng As DataSet

    ''' <summary>
    ''' Dim at class level declares Private fields, so these have the same access as the Private
    ''' declarations around them.
    ''' </summary>
    Dim cmd As SqlCommand
    ''' <summary>
    ''' A SqlCommandBuilder generates insert, update and delete commands for an adapter whose select
    ''' command reads a single table that has a primary key; without such commands, Update cannot
    ''' save changes.
    ''' </summary>
    Dim cmb As SqlCommandBuilder
    Dim con As SqlConnection
    Dim bsAdressen As BindingSource
    Dim cb As SqlCommandBuilder
    ''' <summary>
    ''' Shared means one DataSet and one BindingSource for the whole frmAdressenSng type, so every
    ''' open instance reads and moves the same data and current position. The adapter is Private and
    ''' per instance, so each form may fill the shared DataSet through its own adapter. The same
    ''' layout repeats for the next three groups.
    ''' </summary>
    Friend Shared dsNotizenMultiAdresse As DataSet
    Private daNotizen As SqlDataAdapter
    ''' <summary>
    ''' The BindingSource is Public while its DataSet is Friend, so code outside the assembly can
    ''' bind to the records but cannot reach the DataSet field directly.
    ''' </summary>
    Public Shared bsNotizenMultiAdresse As BindingSource

    Friend Shared dsAlternativAdressenMulti As DataSet
    Private daAlternativAdressenMulti As SqlDataAdapter
    Public Shared bsAlternativAdressenMulti As BindingSource

    Friend Shared dsAnsprechpartnerMulti As DataSet
    Private daAnsprechpartnerMulti As SqlDataAdapter
    Public Shared bsAnsprechpartnerMulti As BindingSource

    Friend Shared dsKundenPreiseMultiAdressen As DataSet
    Private daKundenPreiseMultiAdressen As SqlDataAdapter
    Public Shared bsKundenPreiseMultiAdressen As BindingSource

    Private intHoehe As Integer
    ''' <summary>
    ''' These fields have no initializers, so the Integer "Old" fields start at 0 and the String
    ''' ones at Nothing until code assigns them. Any comparison against them before that sees those
    ''' defaults.
    ''' </summary>
    Private intTitelOld As Integer
    Private intAnredeOld As Integer
    Private intBBOld As Integer

    ''' <summary>
    ''' The field stays Nothing until it is set, so code that reads it must cope with Nothing.
    ''' </summary>
    Private strLastClickedField As String

    Private strAdressennummerOld As String
    Private strMatchcodeOld As String
    Private strNameOld As String

    ''' <summary>
    ''' intAdressenIdent and _AdressenIdent further down are separate fields, so writing one leaves
    ''' the other at its own value, which is 0 by default.
    ''' </summary>
    Private intAdressenIdent As Integer
    Private strAdressenNummer As String

    ''' <summary>
    ''' Because this is a plain String, the type does not limit it to the listed values, and a check
    ''' against them passes only on an exact match of spelling and case.
    ''' </summary>
    Private strAktion As String '"Von_MDIParent", "NeueAdresse", "BearbeiteAdresse"

    ''' <summary>
    ''' The flag starts as False.
    ''' </summary>
    Private bolDelFlag As Boolean

    ''' <summary>
    ''' DialogResult is an enum, so this field starts as DialogResult.None (0) until a result is
    ''' stored in it.
    ''' </summary>
    Private drResult As System.Windows.Forms.DialogResult
    Private intAnzahlAdressenSng As Integer

    Private strClose As String

    ''' <summary>
    ''' A DataView presents a filtered or sorted view of a DataTable without copying its rows, so
    ''' each of these can give a list its own order or filter over the same table.
    ''' </summary>
    Dim dvBB As DataView
    Dim dvTitel As DataView

    Private _AdressenIdent As Integer

End Class
