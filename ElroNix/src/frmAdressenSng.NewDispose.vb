' Partial form with state flags, a constructor that runs InitializeComponent, and disposal that
' releases the components container before the base form.
Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Private bolIstKleiner As Boolean = False
    Private bolPingPongPlz As Boolean = False
    Private bolPingPongPFPlz As Boolean = False
    Private intLoadGroup As Integer = 1
    Private bolStart As Boolean = False
    Private bolSizeReset As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not from the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block lets the base form dispose even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
