' Holds the form's state fields, builds the controls through InitializeComponent in the
' constructor, and overrides Dispose so the designer's component container is released before the
' base form cleans itself up.
Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Public ueber As String = "Über"

    Dim bolMerkmalen_Daten As Boolean = False
    Dim bolHMM_MeMM As Boolean = False

    Dim intMerkmalen_Daten_Distance As Integer = 0
    Dim intHMM_MeMM_Distance As Integer = 0

    Dim intStart As Integer = 0

    Dim intFENBETOOldRecordIndex As Integer = (-1)

    Dim intLoadGroup As Integer = 1

    Dim bolListboxStaffelMeLang As Boolean = True

    Dim bolSizeReset = False

    Private Start As Integer = 0

    Private MeStaffel_Update As Boolean = False

    Private cbVKMe_Index As Integer = 0

    Private a As Integer = 0
    Private b As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only when called with disposing True and when it exists,
            ' so a call with False or an unset container skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
