' Declares the designer-generated part of a settings form: its tab pages, split containers, group
' boxes, rich text boxes, picture box, combo boxes and text boxes, plus fields for SQL data
' access, DataView objects and strings for tab names and document groups. No methods are shown
' here, so the controls are created and laid out, and the fields filled, in other parts of the
' class. Option Compare Text makes every `=`, `<>` and `Like` comparison of strings in this file
' case-insensitive, so "ABC" = "abc" is True.
Option Compare Text

Imports System.Data.SqlClient
Imports System.String
Imports FktDruck


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls. WithEvents lets handlers in
    ''' any part of this partial class attach with Handles clauses.
    ''' </summary>
    Friend WithEvents tpDEInterneGrafik As System.Windows.Forms.TabPage
    Friend WithEvents scAll_Infoblock__KopfFuss As System.Windows.Forms.SplitContainer
    Friend WithEvents MNG_gbInfoBlock As System.Windows.Forms.GroupBox
    Friend WithEvents scAll_Kopf__Folgeseiten As System.Windows.Forms.SplitContainer
    Friend WithEvents MNG_gbKopfbereichErsteSeite As System.Windows.Forms.GroupBox
    Friend WithEvents ALL_rtbKopfgrafikErsteSeite As System.Windows.Forms.RichTextBox
    Friend WithEvents scAll_Folgeseiten__Fuss As System.Windows.Forms.SplitContainer
    Friend WithEvents MNG_gbKopfbereichFolgeseiten As System.Windows.Forms.GroupBox
    Friend WithEvents ALL_rtbKopfgrafikFolgeseiten As System.Windows.Forms.RichTextBox
    Friend WithEvents MNG_gbFussbereich As System.Windows.Forms.GroupBox
    Friend WithEvents ALL_rtbFussgrafik As System.Windows.Forms.RichTextBox
    Friend WithEvents tpDEExterneGrafik As System.Windows.Forms.TabPage
    Friend WithEvents scALL_Grafikangaben__Bild As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents scGrafikZuweisen_LeerenAnzeigen As System.Windows.Forms.SplitContainer
    Friend WithEvents btnBildZuweisen As System.Windows.Forms.Button
    Friend WithEvents scGrafikLeeren_Anzeigen As System.Windows.Forms.SplitContainer
    Friend WithEvents btnBildLeeren As System.Windows.Forms.Button
    Friend WithEvents btnBildAnzeigen As System.Windows.Forms.Button
    Friend WithEvents ALL_txbBildName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ALL_cbGrafik As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ALL_gbGrafik As System.Windows.Forms.GroupBox
    Friend WithEvents ALL_pbGrafik As System.Windows.Forms.PictureBox
    Friend WithEvents ALL_cbDokumentenGruppe As System.Windows.Forms.ComboBox
    Friend WithEvents lblDokumentenGruppe As System.Windows.Forms.Label
    Friend WithEvents lblTrennerGüteTon As System.Windows.Forms.Label
    Friend WithEvents ALL_txbDefTrennerGueteTon As System.Windows.Forms.TextBox
    Friend WithEvents ttMNG As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A NumericUpDown holds a Decimal Value kept between its Minimum and Maximum properties.
    ''' </summary>
    Friend WithEvents nupZahlungsfrist As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblZahlungsfristr As System.Windows.Forms.Label
    Friend WithEvents ALL_rtbInformationsblock As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

#Region "Variablen"
    ''' <summary>
    ''' A field declared with Dim at class level is Private in VB.
    ''' </summary>
    Dim daFENBETOMulti As SqlDataAdapter
    Dim daFENBETODetailsMulti As SqlDataAdapter


    ''' <summary>
    ''' In VB a single As clause types every name listed before it, so dsFENBETOMulti and
    ''' dsFENBETODetailsMulti are both DataSet. Because they are Public, code outside the form can read
    ''' or replace them, and the same holds for the binding sources below.
    ''' </summary>
    Public dsFENBETOMulti, dsFENBETODetailsMulti As DataSet
    ''' <summary>
    ''' Unlike the line above, each name has its own As clause, so both are BindingSource.
    ''' </summary>
    Public bsFENBETOMulti As BindingSource, bsFENBETODetailsMulti As BindingSource
    Dim cmd As SqlClient.SqlCommand
    Dim con As SqlClient.SqlConnection
    ''' <summary>
    ''' A SqlCommandBuilder can generate insert, update and delete commands for an adapter, but only
    ''' when the adapter's select command returns a primary key or unique column.
    ''' </summary>
    Dim cb As SqlCommandBuilder


    '*** Aktuelle TabPage-Verarbeitung ***
    Private _TabNameLevel1 As String
    Private _TabNameLevel2 As String


    ''' <summary>
    ''' These views start as Nothing until assigned.
    ''' </summary>
    Dim dvEK As DataView
    Dim dvLager As DataView

    '*** Dokumentenverarbeitung ***
    Dim DokumentenGruppe As String
    ''' <summary>
    ''' Both strings start as Nothing. Under Option Compare Text, comparing them with = ignores
    ''' case.
    ''' </summary>
    Dim DokumentenGruppeOld As String

#End Region

End Class
