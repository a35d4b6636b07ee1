' Exposes the form's booking settings as public properties, each of which reads and writes one
' private backing field directly, with no validation, conversion or side effect, so callers get
' back exactly what they stored.
Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

    Public Property intAdressenIdent As Integer
        Get
            Return _AdressenIdent
        End Get
        Set(value As Integer)
            _AdressenIdent = value
        End Set
    End Property

    Public Property intBuchungsIdent As Integer
        Get
            Return _BuchungsIdent
        End Get
        Set(value As Integer)
            _BuchungsIdent = value
        End Set
    End Property

    Public Property intBuchDetailIdent As Integer
        Get
            Return _BuchDetailIdent
        End Get
        Set(value As Integer)
            _BuchDetailIdent = value
        End Set
    End Property

    ''' <summary>
    ''' The Byte type limits this identifier to 0 through 255, unlike the Integer identifiers above,
    ''' so a larger Integer assigned by a caller fails with an overflow at the conversion under
    ''' Visual Basic's default overflow checking.
    ''' </summary>
    Public Property byteBuchungsArtIdent As Byte
        Get
            Return _BuchungsArtIdent
        End Get
        Set(value As Byte)
            _BuchungsArtIdent = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any string, including Nothing, and the getter returns it unchanged, so
    ''' reading the action text is left to the code that uses it.
    ''' </summary>
    Public Property strAktion As String
        Get
            Return _Aktion
        End Get
        Set(value As String)
            _Aktion = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as Decimal, so a value such as 0.19 is held exactly rather than rounded as a Double
    ''' would be.
    ''' </summary>
    Public Property UStSatzES As Decimal
        Get
            Return _UStSatzES
        End Get
        Set(value As Decimal)
            _UStSatzES = value
        End Set
    End Property

    Public Property UStSatzNS As Decimal
        Get
            Return _UStSatzNS
        End Get
        Set(value As Decimal)
            _UStSatzNS = value
        End Set
    End Property

    Public Property BuchungsBasisIdent As Byte
        Get
            Return _BuchungsBasisIdent
        End Get
        Set(value As Byte)
            _BuchungsBasisIdent = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this flag leaves both Decimal rates unchanged.
    ''' </summary>
    Public Property UmsatzsteuerBefreit As Boolean
        Get
            Return _UmsatzsteuerBefreit
        End Get
        Set(value As Boolean)
            _UmsatzsteuerBefreit = value
        End Set
    End Property

    ''' <summary>
    ''' These three properties are Bytes too, holding only 0 through 255.
    ''' </summary>
    Public Property ADSMenge As Byte
        Get
            Return _ADSMenge
        End Get
        Set(value As Byte)
            _ADSMenge = value
        End Set
    End Property

    Public Property ADSPreisBrutto As Byte
        Get
            Return _ADSPreisBrutto
        End Get
        Set(value As Byte)
            _ADSPreisBrutto = value
        End Set
    End Property

    Public Property ADSPreisNetto As Byte
        Get
            Return _ADSPreisNetto
        End Get
        Set(value As Byte)
            _ADSPreisNetto = value
        End Set
    End Property
End Class
