' Holds the settings for one print job: the number of copies, the printer name, a print title, a
' PDF file name and a default PDF export file name, plus flags for PDF-only output, preview-only
' mode and skipping the return at the end of RTF text. Each setting is a plain property over a
' private field. Clone gives callers their own copy to change without touching the shared
' instance.
Option Explicit On
Friend Class CH_PrintOptions
    Public Sub New()
        ' A new options object prints one copy. Every other field keeps its type default: False
        ' for the flags and Nothing for the strings.
        Me.AnzahlExemplare = 1
    End Sub
    Private _AnzahlExemplare As Integer
    Public Property AnzahlExemplare As Integer
        Get
            Return Me._AnzahlExemplare
        End Get
        Set(ByVal Value As Integer)
            Me._AnzahlExemplare = Value
        End Set
    End Property
    Private _CreatePDFOnly As Boolean
    Public Property CreatePDFOnly As Boolean
        Get
            Return Me._CreatePDFOnly
        End Get
        Set(ByVal Value As Boolean)
            Me._CreatePDFOnly = Value
        End Set
    End Property
    Private _DefaultPDFExportFilename As String
    Public Property DefaultPDFExportFilename As String
        Get
            Return Me._DefaultPDFExportFilename
        End Get
        Set(ByVal Value As String)
            Me._DefaultPDFExportFilename = Value
        End Set
    End Property
    Private _PDFFullFilename As String
    Public Property PDFFullFilename As String
        Get
            Return Me._PDFFullFilename
        End Get
        Set(ByVal Value As String)
            Me._PDFFullFilename = Value
        End Set
    End Property
    Private _Printername As String
    Public Property Printername As String
        Get
            Return Me._Printername
        End Get
        Set(ByVal Value As String)
            Me._Printername = Value
        End Set
    End Property
    Private _PrintTitle As String
    Public Property PrintTitle As String
        Get
            Return Me._PrintTitle
        End Get
        Set(ByVal Value As String)
            Me._PrintTitle = Value
        End Set
    End Property
    Private _PreviewOnly As Boolean
    Public Property PreviewOnly As Boolean
        Get
            Return Me._PreviewOnly
        End Get
        Set(ByVal Value As Boolean)
            Me._PreviewOnly = Value
        End Set
    End Property
    Private _SkipReturnAtEndOfRTF As Boolean
    Public Property SkipReturnAtEndOfRTF As Boolean
        Get
            Return Me._SkipReturnAtEndOfRTF
        End Get
        Set(ByVal Value As Boolean)
            Me._SkipReturnAtEndOfRTF = Value
        End Set
    End Property
    ''' <summary>
    ''' With the default True, a fresh instance is built and Me plus that instance are handed to
    ''' CGH.CopyObjectProperties. With False, MemberwiseClone makes a shallow field-by-field copy.
    ''' </summary>
    Public Function Clone(Optional ByVal NurWerteProperties As Boolean = True) As CH_PrintOptions
        Dim NeuOrigVar As New CH_PrintOptions

        If NurWerteProperties Then 'NUR WERTE-PROPERTIES KOPIEREN
            NeuOrigVar = New CH_PrintOptions
            CGH.CopyObjectProperties(Me, NeuOrigVar)
        Else
            ' MemberwiseClone returns Object, so CType is needed to give back the typed copy.
            NeuOrigVar = CType(Me.MemberwiseClone, CH_PrintOptions)
        End If
        Return NeuOrigVar
    End Function
End Class
