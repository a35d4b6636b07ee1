' Declares, for this part of the frmDataCenter form, the menu items, the WV context menu and a
' timer as WithEvents controls, together with the ADO.NET objects and state fields that the form's
' code shares. These objects are a connection, a command, data adapters, a command builder,
' DataSets and BindingSources. Option Compare Text makes =, <>, Like and the default string
' comparisons in this file case-insensitive. Three user32 imports let the form test whether a
' window is minimized, set its show state and bring it to the foreground.
Option Compare Text

Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, Handles clauses can attach event procedures to
    ''' them, and assigning a new object to a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents cmstDCMahnungen_miMPDrucken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDataCenterLager_miSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstDataCenterLager_miInventurliste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstDataCenter_miWerkzeuge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstDC_Werkzeuge_miTaschenrechner As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstDC_Werkzeuge_miNotePad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstDataCenter_MiZusatzinfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstDC_Zusatzinfo_miNotizenGlobal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstDC_Werkzeuge_miWordPad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDataCenterNotizen_miDirektNotizGlobal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstDC_Zusatzinfo_miWiedervorlagen As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch controls and
    ''' the fields below without marshalling.
    ''' </summary>
    Friend WithEvents timLogInAktivTime As System.Windows.Forms.Timer
    Friend WithEvents cmstDataCenterWV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstDCWV_miOverview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_miDirektanzeige As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_Sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstDCWV_miCopyWVNr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_Sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstDCWV_miCopyWahlfeld As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_miNotizOverArt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_miNotizOverAdr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_miNotizOverLief As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_miDirektanzeigeNotiz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDataCenterNotizen_miOVNotizenGlobal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDataCenterNotizen_miSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstDataCenterNotizen_miDirektNotiz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDataCenterAA_miOVLieferantenAA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDataCenterAA_miEinzelansicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDataCenterAA_miSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstDataCenterAP_miOVLieferantenAP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDataCenterAP_miEinzelansicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_Sep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstDCWV_miOVNotizenGlobal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstDCWV_miDirektanzeigeNotizGlobal As System.Windows.Forms.ToolStripMenuItem

    Private daFENBETOData As SqlDataAdapter
    ''' <summary>
    ''' Being Public, this DataSet and the two BindingSources can be read and rebound by code
    ''' outside the form.
    ''' </summary>
    Public dsFENBETOData As DataSet
    Private dsFENBETOOutBar As DataSet
    Private daFENBETOOutBar As SqlDataAdapter
    Private cmd As SqlCommand
    Private con As SqlConnection
    Public bsDaten As BindingSource
    ''' <summary>
    ''' When attached to a SqlDataAdapter, a SqlCommandBuilder derives insert, update and delete
    ''' commands from the adapter's select command, which works only if that select returns a
    ''' primary key or unique column.
    ''' </summary>
    Private cb As SqlCommandBuilder
    Public bsArtikel As BindingSource
    Private dgvDaten As DataGridView
    Private intFENBETOIdent As Integer
    Private strSQLScript As String
    Private dsFENBETOMeta As DataSet
    Private daFENBETOMeta As SqlDataAdapter
    Public strDatenGruppe As String 'Grundaktion und Userrechte beim Start
    Private strTabText As String
    Private intSuchaktion As Integer
    Private intAdressenIdentLast As Integer
    Private strAktualisierungsZeit As String
    Private bolStoppFENBETO As Boolean
    Private _Demo As Boolean 'Z28208 Hinweissystem
    Private _Demodatum As Date
    Private _Anwender As String

    ''' <summary>
    ''' These are the Win32 nCmdShow values for ShowWindow: 1 restores a window to its normal size
    ''' and position, 2 minimizes it and 3 maximizes it.
    ''' </summary>
    Private Const ShowNormal = 1
    Private Const ShowMinimized = 2
    Private Const ShowMaximized = 3

    ''' <summary>
    ''' ShowWindow returns True when the window was visible before the call, not whether the call
    ''' succeeded.
    ''' </summary>
    Public Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean

    ''' <summary>
    ''' IsIconic is True for a minimized window, so it can decide whether ShowWindow with ShowNormal
    ''' is needed before activation.
    ''' </summary>
    Public Declare Auto Function IsIconic Lib "user32" (ByVal hwnd As IntPtr) As Boolean

    ''' <summary>
    ''' This returns nonzero on success; Windows may refuse to activate a window for a process that
    ''' is not in the foreground, so a zero result is possible.
    ''' </summary>
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

End Class
