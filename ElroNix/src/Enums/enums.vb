Namespace Enums

    ''' <summary>
    ''' Forms für die Registry und den Datenpool - Name des Steuerelements
    ''' </summary>
    ''' <remarks>Der Name des Forms-Controls. Lowercase (klein geschrieben) ohne Modulbezug</remarks>
    Enum enumControlName
        ''' <summary>
        ''' Values follow declaration order from 0, so inserting or moving a member shifts every
        ''' later value and changes any number stored or compared elsewhere.
        ''' </summary>
        frmFirmen
        frmAnreden
        frmAdressen
        frmAuftraege
        frmRechnungen
        frmArtikel
        frmARTMengeME
        frmLieferanten
        frmArtikelDuplizieren
        frmKontrollListe
        frmBuchhaltung
        frmAuftraegeSelect
        frmRechnungSelect
        frmZahlungsarten
        frmZahlungskonditionen
        frmLFAnreden
        frmLFAdressen
        frmFkOptionen
        frmSucheAdressen
        frmWoche
        frmMonat
        frmDateiPfade
        frmMaxID
        frmUMSTELLUNG
        frmMailEmpfaenger
        frmLager
    End Enum

    ''' <summary>
    '''Das aktive Verzeichnisspanel in frmAdressen
    ''' </summary>
    ''' <remarks>Die aktuell sichtbar aktive Seite/Panel im Tab-Control</remarks>
    Enum enumListViews
        ''' <summary>
        ''' panKunden is 0, panInteressenten 1 and panLieferanten 2, so reordering changes every
        ''' stored or compared number.
        ''' </summary>
        panKunden
        panInteressenten
        panLieferanten
    End Enum

    ''' <summary>
    ''' Enum für den Versand von EMails
    ''' </summary>
    Enum enumMailClients
        ''' <summary>
        ''' Numbering starts at 0 in declaration order, so new mail clients belong at the end.
        ''' </summary>
        Outlook
        Thunderbird
        Eudora
        Opera
        OpenOffice
        MacOSX
    End Enum

End Namespace
