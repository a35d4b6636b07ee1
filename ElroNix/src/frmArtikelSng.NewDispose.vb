Imports System.ComponentModel
Imports System.Timers

Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Public ueber As String = "Über"
    Private bolMerkmalen_Daten As Boolean = False
    Private bolHMM_MeMM As Boolean = False
    Private intMerkmalen_Daten_Distance As Integer = 0
    Private intHMM_MeMM_Distance As Integer = 0
    Private intStart As Integer = 0
    ''' <summary>
    ''' -1 marks that no earlier record index has been stored yet.
    ''' </summary>
    Private intFENBETOOldRecordIndex As Integer = -1
    Private intLoadGroup As Integer = 1
    Private bolListboxStaffelMeLang As Boolean = True
    ''' <summary>
    ''' Without an As clause this field is typed Object, so it accepts any value, not only a
    ''' Boolean.
    ''' </summary>
    Private bolSizeReset = False

    Private Start As Integer = 0
    Private MeStaffel_Update As Boolean = False
    Private cbVKMe_Index As Integer = 0

    Private a As Integer = 0
    Private b As Integer = 0

    Private FENBETOChange As Boolean = False

    ''' <summary>
    ''' Die FENBETOTimer-Variable ist nötig zur Erkennung der Eingabe von Suchgruppe + Artikelnummer, die als Suchergebnis als Datensatz geladen wird.
    ''' Zwischen der Eingabe der Suchgruppe und der des ersten Buchstabens der Artikelbezeichnung vergeht nur eine sehr kurze Zeitspanne, so dass ohne Timer
    ''' in der Regel kein Datensatz auffindbar ist (wenn die Suchgruppe alleine funktioniert hätte). Mit der zweiten Eingabeaktion wird der FENBETOTimer gestoppt (Me.FENBETOTimer.Stop)
    ''' und nach 500 ms wieder ausgelöst. Damit ist ausreichend Zeit, um die 2 Suchkriterien für einen Suchvorgang zu verbinden.
    ''' </summary>
    Private FENBETOTimer As New Timers.Timer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added none, and they are freed only on an
            ' explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its resources even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
