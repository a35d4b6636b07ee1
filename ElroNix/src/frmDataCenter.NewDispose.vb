' Builds the form and releases its designer components on disposal, and holds form-level fields
' for filter scripts, lookup tables, refresh state and a stored position; Option Compare Text
' makes string comparisons here case-insensitive.
Option Compare Text

Imports ElroNix.GlobalConst
Imports Microsoft.Reporting.WinForms
Imports ElroNix.FirebirdSqlMisc

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Dim strQuickFilterScript As String = ""
    Dim strQuickFilterAnzeige As String = ""
    Dim strGrundfilterScript As String = ""
    Dim htSpaltennamen As New Hashtable


    Dim ht As New Hashtable
    Dim bolSizeReset As Boolean = False
    Dim bolStart As Boolean = False

    Dim bolBlitzSuche As Boolean = False
    'Refresh Aktion
    Dim htGruppenRefresh As New Hashtable
    Dim htGruppenRefreshUPD As New Hashtable
    Dim RefreshAktiv As Boolean = False
    Dim RefreshZyklus As Integer = 0
    Dim AktPosGemerkt As Boolean = False
    Dim AktPosSpalte As Integer = -1
    Dim AktPosZeile As Integer = -1

    ''' <summary>
    ''' InitializeComponent must run before any other use of the form's controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, not from the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs, so the base form's own resources are released in both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
