Option Explicit On
Option Infer On
Option Strict On

Partial Public Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads as 0 until a caller assigns it, so 0 cannot be told apart from an id that was never
    ''' set.
    ''' </summary>
    Public Property intArtikelIdent As Integer
    ' Aktion steuert Fkt. für buttons und startwerte
    ''' <summary>
    ''' Until a value is assigned, the getter returns Nothing. Code that compares the action must
    ''' therefore handle Nothing as well as an action string.
    ''' </summary>
    Public Property strAktion As String
        Get
            Return Me._strAktion
        End Get
        Set(ByVal strIn As String)
            ' ToUpper without a culture argument uses the thread's current culture. For example,
            ' "neu" is stored as "NEU", so comparisons must use upper-case literals. Assigning
            ' Nothing throws a NullReferenceException here.
            Me._strAktion = strIn.ToUpper
        End Set
    End Property
    ' Lesezugriff ... z.B. zur Anpassung der Buttons

    Public Property OnlyRead As Boolean
        Get
            Return Me._OnlyRead
        End Get
        Set(ByVal value As Boolean)
            ' The setter only stores the flag and changes no control. Buttons and fields reflect
            ' read-only mode only where other code reads OnlyRead.
            Me._OnlyRead = value
        End Set
    End Property


End Class
