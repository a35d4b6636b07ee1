' Builds the form's controls in the constructor and, on disposal, releases the designer's
' component container before the base form cleanup.
Option Explicit On
Option Strict Off

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices


Partial Public Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

#Region "Declarations"
    Private intStart As Integer = 0
    Private bolDelFlag As Boolean = False
    Private bolSizeReset As Boolean = False
    Private strClose As String = "Kreuz"

#End Region

    Private Start As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only on explicit disposal, not finalization, and only if a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so base cleanup runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
