' Holds the state of a partial Windows form: a DataSet, SqlDataAdapter and BindingSource trio for
' each of two data sets, a SQL connection, command and command builder, and flags and property
' backing fields. It also holds the designer's Dispose override and six grid column declarations.
' Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text

Imports ElroNix.Publics
Imports ElroNix.Klassen.clsString
Imports ElroNix.clsSQLcon

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

    '#######################################################
    'Deklarationen
    '#######################################################

    Friend Shared dsBuchungenSng As DataSet
    Private daBuchungenSng As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' The DataSet and BindingSource are Shared, so all open instances of this form use the same
    ''' objects, while each instance has its own adapter.
    ''' </summary>
    Public Shared bsBuchungenSng As BindingSource

    Friend Shared dsBuchDetailsMulti As DataSet
    Private daBuchDetailsMulti As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' This second trio follows the same pattern: shared DataSet and BindingSource, per-instance
    ''' adapter.
    ''' </summary>
    Public Shared bsBuchDetailsMulti As BindingSource
    '------------------------------------------------------------------
    Private cmd As SqlClient.SqlCommand
    Private cmb As SqlClient.SqlCommandBuilder
    Private con As SqlClient.SqlConnection
    Private intAnzahlBuchungen As Integer

    Private intStart As Integer = 0

    Private bolToogleAdresse As Boolean
    Private strClose As String = "KREUZ"

#Region "Declarations"
    'Const und Thread
    Private bolDelFlag As Boolean = False
    'Const und Thread

    Private strBuchungsnummerOld As String
    Private arrAdressenWerte() As Object
#End Region

    'Handler
    Public bolHandlerAktion As Boolean = True

    'Properties

    Private _BuchungsIdent As Integer
    Private _BuchungsNummer As String
    Private _AdressenIdent As Integer   ' Für Loader die AdressenIdent
    Private _Aktion As String
    Private _BuchungsArt As Byte
    Private _OnlyRead As Boolean
    Private _TP As String

    Private strAktion_MultiUpdate As String

    'Private 

    Private Mwst_NS As Decimal = 0, Mwst_ES As Decimal = 0

    Private CloseOnlyWithOK As Boolean = False
    Private bolSizeReset As Boolean = False
    Private strAktionOrig As String = Nothing

    Private intscProjekt__Adresse_Beschreibung As Integer = 0
    Private intscProjekt__Adresse_Zusatz As Integer = 0
    Private intscDokTexte__Kopf_Fuss As Integer = 0

    Private dt As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally runs the base Dispose even if disposing the components container throws.
        Try
            ' Components are disposed only on an explicit Dispose call, where disposing is True,
            ' and not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class attach to these columns'
    ''' events.
    ''' </summary>
    Friend WithEvents BD_PreisCopy As DataGridViewTextBoxColumn
    Friend WithEvents BD_PreisGesamtCopy As DataGridViewTextBoxColumn
    Friend WithEvents BD_HG_POS_SORT As DataGridViewTextBoxColumn
    Friend WithEvents BD_HGKennung As DataGridViewTextBoxColumn
    Friend WithEvents BD_Alternativ_Produkt As DataGridViewCheckBoxColumn
    Friend WithEvents BD_ArtikelNrLieferant As DataGridViewTextBoxColumn

End Class
