' Declares the controls of a settings dialog, covering print preview, a position column and an
' automatic refresh cycle, plus the SQL adapters, DataSets, BindingSources and DataViews it works
' with; Option Compare Text makes string comparison operators and Like in this file
' case-insensitive.
Option Compare Text
Option Explicit On
Option Infer Off

Imports System.Data.Sql
Imports System.Data.SqlClient

Imports ElroNix.UmwandlungN2Text
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer


    Friend WithEvents panDruckausgabeKopf As System.Windows.Forms.Panel
    Friend WithEvents scDruckausgabe__Nichts As System.Windows.Forms.SplitContainer
    Friend WithEvents gbDruckausgabe As System.Windows.Forms.GroupBox
    Friend WithEvents gbAusgabe As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons that share one parent exclude each other, so each Ja/Nein pair gives a single
    ''' yes/no choice only while both buttons sit in the same container.
    ''' </summary>
    Friend WithEvents rbVorschauNein As System.Windows.Forms.RadioButton
    Friend WithEvents rbVorschauJa As System.Windows.Forms.RadioButton
    Friend WithEvents panArtikelSteuerunganel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents gbSysDrucken As System.Windows.Forms.GroupBox
    Friend WithEvents rbSysPosSpalteNein As System.Windows.Forms.RadioButton
    Friend WithEvents rbSysPosSpalteJa As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents gbRefresh As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Its Value is a Decimal that must lie between Minimum and Maximum; assigning anything outside
    ''' that range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents nupRefreshZyklus As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRefreshZyklus As System.Windows.Forms.Label
    Friend WithEvents chbRefreshAktiv As System.Windows.Forms.CheckBox

    'Variables
    Dim daFENBETOMulti As SqlDataAdapter
    Dim daFENBETODetailsMulti As SqlDataAdapter
    ''' <summary>
    ''' dsFENBETOMulti and dsFENBETODetailsMulti are separate DataSets, and a DataRelation only links tables
    ''' within one DataSet. Any link between their rows therefore has to come from filtering rather
    ''' than from a relation.
    ''' </summary>
    Public dsFENBETOMulti As DataSet
    Public dsFENBETODetailsMulti As DataSet
    Public bsFENBETOMulti As BindingSource
    Public bsFENBETODetailsMulti As BindingSource

    Dim cmd As SqlCommand
    Dim con As SqlConnection
    ''' <summary>
    ''' A SqlCommandBuilder only generates INSERT, UPDATE and DELETE commands for an adapter whose
    ''' SELECT reads a single table with a primary key or unique column.
    ''' </summary>
    Dim cb As SqlCommandBuilder

    Private _TabNameLevel1 As String
    Private _TabNameLevel2 As String

    Dim dvEK As DataView
    Dim dvLager As DataView

End Class
