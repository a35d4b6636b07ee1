Imports System
Imports System.Net.HttpWebRequest
Imports System.Net.HttpWebResponse
Imports System.Xml.XPath
Imports system.io
Imports system.math

Partial Public Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

#Region "Start "
    Private intStart As Integer = 0                                         'Formstart grösser 0
    Private bolDelFlag As Boolean = False
    Private bolSizeReset As Boolean = False
    Private strClose As String = "Kreuz"
    Dim Start As Integer = 0
#End Region

    Public Sub New()
        InitializeComponent()
        ' Mono closes a modal form as soon as a button's DialogResult is set, before the button's Click
        ' runs; Übernehmen and Abbrechen close the form through their own handlers.
        btnUebernehmen.DialogResult = DialogResult.None
        btnAbbrechen.DialogResult = DialogResult.None
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is always disposed, even if releasing the
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and
            ' only if the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
