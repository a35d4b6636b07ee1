Option Compare Text

Partial Public Class frmAlternativAdressenQuickSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Schnittstelle (Variable zur Übergabe von Daten), die den Primärschlüssel zur anschliessenden Aktualisierung der Daten enthält
    ''' </summary>
    Public Property AAQuickSng_AlternativAdressenIdent() As Integer
        Get
            Return _intAlternativAdressenIdent
        End Get
        Set(ByVal value As Integer)
            _intAlternativAdressenIdent = value
        End Set
    End Property

    ''' <summary>
    ''' Schnittstelle (Variable zur Übergabe von Daten), welche die Adressenident enthält. 
    ''' Erforderlich, um bei einer Neueingabe die Daten der Adressenident zuzuordnen
    ''' </summary>
    Public Property AAQuickSng_AdressenIdent() As Integer
        Get
            Return _intAdressenIdent
        End Get
        Set(ByVal value As Integer)
            _intAdressenIdent = value
        End Set
    End Property

    ''' <summary>
    ''' Schnittstelle (Variable zur Übergabe von Daten), die mitteilt, welche Ausführung gewünscht wird (Neu, Ändern, Löschen, ...)
    ''' </summary>
    Public Property AAQuickSng_Aktion() As String
        Get
            Return _strAktion
        End Get
        Set(ByVal value As String)
            _strAktion = value
        End Set
    End Property

    ''' <summary>
    ''' Schnittstelle (Variable zur Übergabe von Daten), die einen boolischen Wert übergibt, ob es sich um den Datensatz einer Gruppe handelt
    ''' </summary>
    Public Property AAQuickSng_Gruppe() As Boolean
        Get
            Return _bolGruppe
        End Get
        Set(ByVal value As Boolean)
            _bolGruppe = value
        End Set
    End Property

    ''' <summary>
    ''' Schnittstelle (Variable zur Übergabe von Daten), die einen boolischen Wert übergibt, ob es sich um den Datensatz einer Projektgruppe handelt
    ''' </summary>
    Public Property AAQuickSng_Projekt() As Boolean
        Get
            Return _bolProjekt
        End Get
        Set(ByVal value As Boolean)
            _bolProjekt = value
        End Set
    End Property

    ''' <summary>
    ''' Schnittstelle (Variable zur Übergabe von Daten), die einen Zählerwert übergibt
    ''' </summary>
    Public Property AAQuickSng_Counter() As Integer
        Get
            Return _intCounter
        End Get
        Set(ByVal value As Integer)
            _intCounter = value
        End Set
    End Property

    ''' <summary>
    ''' Hilfsvariable, die anzeigt ob es sich um eine Aus- oder Eingangsrechnung handelt
    ''' </summary>
    Public Property intBuchungsArt() As Integer
        Get
            Return _intBuchungsArt
        End Get
        Set(ByVal value As Integer)
            _intBuchungsArt = value
        End Set
    End Property

End Class
