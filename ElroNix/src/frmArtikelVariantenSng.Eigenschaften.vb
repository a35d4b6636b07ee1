' Holds the inputs for a single article-variant form and prepares the form when it loads. A caller
' sets the public properties, which read and write backing fields with no checks. The Load handler
' then reads settings and start values, opens the data, binds it and runs the requested action. It
' also records the current row's QualID1 and ident, computes gross prices and sets how many
' decimals the price fields show. Read-only mode, or a DEL action, locks the controls.
Option Compare Text
Imports ElroNix.clsMessages
Imports System.Math
Partial Public Class frmArtikelVariantenSng
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Load reads ArtikelVariantenSng_OnlyRead, so these properties must be set before the form is
    ''' shown; setting them afterwards has no effect on the styling done in Load.
    ''' </summary>
    Public Property ArtikelVariantenSng_ArtikelVariantenIdent As Integer
        Get
            Return _ArtikelVariantenSng_ArtikelvariantenIdent
        End Get
        Set(ByVal value As Integer)
            _ArtikelVariantenSng_ArtikelvariantenIdent = value
        End Set
    End Property

    Public Property ArtikelVariantenSng_LieferantenIdent As Integer
        Get
            Return _ArtikelVariantenSng_LieferantenIdent
        End Get
        Set(ByVal value As Integer)
            _ArtikelVariantenSng_LieferantenIdent = value
        End Set
    End Property


    Public Property ArtikelVariantenSng_ArtikelIdent As Integer
        Get
            Return _ArtikelVariantenSng_ArtikelIdent
        End Get
        Set(ByVal value As Integer)
            _ArtikelVariantenSng_ArtikelIdent = value
        End Set
    End Property

    Public Property ArtikelVariantenSng_Gruppe As String
        Get
            Return _ArtikelVariantenSng_Gruppe
        End Get
        Set(ByVal value As String)
            _ArtikelVariantenSng_Gruppe = value
        End Set
    End Property

    ''' <summary>
    ''' The delete check in Load tests strAktion rather than this property.
    ''' </summary>
    Public Property ArtikelVariantenSng_Aktion As String
        Get
            Return _ArtikelVariantenSng_Aktion
        End Get
        Set(ByVal value As String)
            _ArtikelVariantenSng_Aktion = value
        End Set
    End Property


    Public Property ArtikelVariantenSng_VKMe As Short
        Get
            Return _ArtikelVariantenSng_VKMe
        End Get
        Set(ByVal value As Short)
            _ArtikelVariantenSng_VKMe = value
        End Set
    End Property


    Public Property ArtikelVariantenSng_EKMe As Short
        Get
            Return _ArtikelVariantenSng_EKMe
        End Get
        Set(ByVal value As Short)
            _ArtikelVariantenSng_EKMe = value
        End Set
    End Property


    Public Property ArtikelVariantenSng_LagerMe As Short
        Get
            Return _ArtikelVariantenSng_LagerMe
        End Get
        Set(ByVal value As Short)
            _ArtikelVariantenSng_LagerMe = value
        End Set
    End Property


    Public Property ArtikelVariantenSng_MwstSatz As Decimal
        Get
            Return _ArtikelVariantenSng_MwstSatz
        End Get
        Set(ByVal value As Decimal)
            _ArtikelVariantenSng_MwstSatz = value
        End Set
    End Property

    Public Property ArtikelVariantenSng_OnlyRead As Boolean
        Get
            Return _ArtikelVariantenSng_OnlyRead
        End Get
        Set(ByVal value As Boolean)
            _ArtikelVariantenSng_OnlyRead = value
        End Set
    End Property

    Public Property ArtikelVariantenSng_AusBuchung As Boolean
        Get
            Return _ArtikelVariantenSng_AusBuchung
        End Get
        Set(ByVal value As Boolean)
            _ArtikelVariantenSng_AusBuchung = value
        End Set
    End Property


    Public Property ArtikelVariantenSng_Artikelnummer As String


        Get
            Return _ArtikelVariantenSng_ArtikelNummer
        End Get
        Set(ByVal value As String)
            _ArtikelVariantenSng_ArtikelNummer = value
        End Set
    End Property

    Public Property ArtikelVariantenSng_ArtikelBez1 As String
        Get
            Return _ArtikelVariantenSng_ArtikelBez1
        End Get
        Set(ByVal value As String)
            _ArtikelVariantenSng_ArtikelBez1 = value
        End Set
    End Property


    Public Property ArtikelVariantenSng_ArtikelBez2 As String
        Get
            Return _ArtikelVariantenSng_ArtikelBez2
        End Get
        Set(ByVal value As String)
            _ArtikelVariantenSng_ArtikelBez2 = value
        End Set
    End Property


    ''' <summary>
    ''' The data calls run first and in this order, because the lines after them read
    ''' bsArtikelVariantenSng.Current, so a current row must exist by then.
    ''' </summary>
    Private Sub frmArtikelVarianten_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Call MakeDatenPool(False)

        Call subLesenSettings()
        Call subLesenStartwerte()

        Call subDBZugriff()
        Call subDatenBindung()
        Call subDoAction()

        Me.lblQualID1.Text = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
        ' The value is negated: if StrgLagerQualID1Aktiv reads False, Panel1 collapses and the
        ' QualID1 input is hidden.
        Me.scQualID1__VKMe.Panel1Collapsed = Not subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)


        ' Under Option Compare Text the action test is case-insensitive, so "del" or "Del" also
        ' lock the controls. The third argument is True for a delete action or a read-only form.
        Call subControlStyle(Me, False, CBool(IIf(Me.strAktion = "DEL" Or Me.ArtikelVariantenSng_OnlyRead, True, False)))

        Me.Icon = My.Resources.Receipt

        ' IIf evaluates both branches, but the DBNull check decides which one is kept. A null
        ' QualID1 is stored as "" and a null ident as 0, so the old values are never DBNull.
        Me.strQualID1_Old = IIf(Not IsDBNull(Me.bsArtikelVariantenSng.Current("QualID1")), Me.bsArtikelVariantenSng.Current("QualID1"), "")
        Me.intArtikelvariantenIdent_Old = IIf(Not IsDBNull(Me.bsArtikelVariantenSng.Current("ArtikelvariantenIdent")), Me.bsArtikelVariantenSng.Current("ArtikelvariantenIdent"), 0)

        ' Start is set only after binding and after the old values are captured, just before the
        ' first subCompBrutto call.
        Start = 1

        Call subCompBrutto()

        'gilt für alle EK-Preisfelder
        nbEKPreisNetto.Decimale = fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
        nbEKMwst.Decimale = fctReadByte("DefAnzDezMwst", "S"c, Nothing)
        nbEKPreisBrutto.Decimale = fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing)

        'gilt für alle VK-Preisfelder
        nbVKPreisNetto.Decimale = fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
        nbVKPreisBrutto.Decimale = fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing)
        nbVKMwst.Decimale = fctReadByte("DefAnzDezMwst", "S"c, Nothing)
        ' In read-only mode, pressing Enter triggers Abbrechen instead of the disabled OK button.
        If Me.ArtikelVariantenSng_OnlyRead Then
            Me.AcceptButton = Me.btnAbbrechen
            Me.btnOK.Enabled = False
        End If
        ' The article-number box is disabled in every mode, including new entries.
        Me.cbArtikelnummer.Enabled = False

        Me.cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple

    End Sub


End Class
