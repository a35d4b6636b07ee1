' Holds one column name and its value as SQL literal text. CDatensatz creates these, and
' CDB.SaveDatensatz inserts SQLFormattedValue verbatim into INSERT and UPDATE statements, so the
' text must already be quoted and escaped.
Option Explicit On

Friend Class CDatensatzFeld
    Private mFeldname As String
    Private mSQLFormattedValue As String

#Region "Konstruktor/Destruktor"

    Sub New()
        MyBase.New()

    End Sub

    Sub New(ByVal parFeldname As String, ByVal parSQLFormattedValue As String)
        Me.New()
        mFeldname = parFeldname
        mSQLFormattedValue = parSQLFormattedValue
    End Sub


#End Region 'Konstruktor/Destruktor

    Public Property Feldname() As String
        Get
            Return mFeldname
        End Get
        Set(ByVal Value As String)
            mFeldname = Value
        End Set
    End Property

    Public Property SQLFormattedValue() As String
        Get
            Return mSQLFormattedValue
        End Get
        Set(ByVal Value As String)
            mSQLFormattedValue = Value
        End Set
    End Property
End Class
