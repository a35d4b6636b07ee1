''' <summary>
''' Buchungsarten (BuchungsartIdent) für den Druck; Codes wie FktDruck.CFakturaDruckObjekt und frmDataCenter.
''' </summary>
Public Enum eSysBuchart
    Rechnung = 2
    Lieferschein = 3
    Gutschrift = 4
    Bestellung = 6
    Barverkauf = 7
    Angebot = 8
    Auftragsbestaetigung = 10
    VerbrauchsgutschriftNN = 11
    Divers = 12
    AnlieferavisoNN = 13
    Mahnung = 14
End Enum

''' <summary>
''' Textbereiche der RTF-Texte (usp_UDF_RTFText @GrafikBereich).
''' </summary>
Public Enum eRTFTextTyp As Byte
    KopftextErsteSeite = 1
    KopftextFolgeseiten = 2
    Fuesstext = 3
    InformationsblockZusatz = 4
End Enum

''' <summary>
''' Aktionen der Einzelformulare (strAktion).
''' </summary>
Public NotInheritable Class ConstAction
    Public Const conNEW As String = "NEW"
    Public Const conEDIT As String = "EDIT"
    Public Const conDEL As String = "DEL"
    Public Const conCOPY As String = "COPY"
End Class

''' <summary>
''' Zugriffsrechte-Kennungen (ZRAlle).
''' </summary>
Public NotInheritable Class ConstModul
    Public Const conLiefNot As String = "LIEF_NOT"
    Public Const conLiefAP As String = "LIEF_AP"
    Public Const conLiefAA As String = "LIEF_AA"
End Class

''' <summary>
''' Zugriffsrechte-Aktionen (ZRAlle).
''' </summary>
Public NotInheritable Class ConstZugriffRecht
    Public Const conNOZR As String = "NOZR"
End Class

''' <summary>
''' Adressentyp (strLastClickedField).
''' </summary>
Public NotInheritable Class ConstAdressenTyp
    Public Const conPrivat As String = "Privat"
    Public Const conFirma As String = "Firma"
End Class

''' <summary>
''' Index in das Array von ZRRef: 0 = Lesen.
''' </summary>
Public Enum Zugriff
    lesen = 0
End Enum

''' <summary>
''' Index in das Array von ZRRef: 5 = mindestens ein Recht (Auswahl aus der Liste).
''' </summary>
Public Enum GetZR
    Suchen = 5
End Enum
