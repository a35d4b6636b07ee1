' Drives the single-document booking form (invoice, delivery note, credit note, order, quote,
' order confirmation); Option Compare Text makes every string comparison here, such as strAktion =
' "NEW", case-insensitive. The caller sets the public properties before showing the form. Load
' then runs a fixed chain of setup calls, fills address and tax labels from bsBuchungenSng.Current
' and enables controls per document type. Shown does the layout work that needs a visible form,
' splits a delete request on invoices and credit notes into position-level deletion, and fetches
' an automatic document number for new documents.
Option Compare Text

Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

    Public Property intBuchungsIdent As Integer
        Get
            Return _BuchungsIdent
        End Get
        Set(value As Integer)
            _BuchungsIdent = value
        End Set
    End Property

    Public Property strBuchungsNummer As String
        Get
            Return _BuchungsNummer
        End Get
        Set(value As String)
            _BuchungsNummer = value
        End Set
    End Property

    ''' <summary>
    ''' Typed as String but stored as a number: the setter runs CInt, so text that is not numeric
    ''' throws, and the getter hands the number back as text.
    ''' </summary>
    Public Property intAdressenIdent As String
        Get
            Return CStr(_AdressenIdent)
        End Get
        Set(value As String)
            _AdressenIdent = CInt(value)
        End Set
    End Property

    ''' <summary>
    ''' Action mode used throughout as "NEW", "DEL", "COPY" or "EDIT"; Shown can change "DEL" to
    ''' "EDIT", which is why Load keeps a copy in strAktionOrig.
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
    ''' Compared against eSysBuchart members to choose the window icon, which controls are enabled,
    ''' address lookup variants and which price columns are visible.
    ''' </summary>
    Public Property byteBuchungsArt As Byte
        Get
            Return _BuchungsArt
        End Get
        Set(value As Byte)
            _BuchungsArt = value
        End Set
    End Property

    ''' <summary>
    ''' Passed into subControlStyle in Load as part of the read-only switch; print preview and the
    ''' positions grid are re-enabled afterwards so a read-only document can still be browsed and
    ''' printed.
    ''' </summary>
    Public Property bolOnlyRead As Boolean
        Get
            Return _OnlyRead
        End Get
        Set(value As Boolean)
            _OnlyRead = value
        End Set
    End Property

    Public Property TP As String
        Get
            Return _TP
        End Get
        Set(value As String)
            _TP = value
        End Set
    End Property

    Private Sub frmBuchungenSng_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Saved before anything runs so the later check for an opened-as-delete form still
            ' sees "DEL" even if strAktion is rewritten.
            strAktionOrig = strAktion

            ' The order of these calls matters: the address, tax and column code below reads
            ' bsBuchungenSng.Current, so it must run after the data access and binding steps.
            Call MakeDatenPool(False)

            Call subLesenSettings()

            Call subLesenStartwerte()

            Call subDBZugriff()

            Call subDatenBindung("")

            Call subDoAction()

            'ALTERNATIVE-ADRESSE
            If Not strAktion = "NEW" Then

                ' A positive AlternativadressenIdent selects the alternative address ("AA");
                ' otherwise the master address ("SA") is read via AdressenIdent. Orders
                ' (Bestellung) use the supplier lookup (LI), every other type the customer lookup
                ' (KD). For a new document none of this runs and the address label is left
                ' untouched.
                If bsBuchungenSng.Current("AlternativadressenIdent") > 0 Then
                    If byteBuchungsArt = eSysBuchart.Bestellung Then
                        arrAdressenWerte = fctSelectBuchungen_LI_Adresse_AA("AA", bsBuchungenSng.Current("AlternativadressenIdent"), False)
                    Else
                        arrAdressenWerte = fctSelectBuchungen_KD_Adresse_AA("AA", bsBuchungenSng.Current("AlternativadressenIdent"), False)
                    End If
                    gbAdresse.Text = "Alternativ-Adresse"
                Else
                    If byteBuchungsArt = eSysBuchart.Bestellung Then
                        arrAdressenWerte = fctSelectBuchungen_LI_Adresse_AA("SA", bsBuchungenSng.Current("AdressenIdent"), False)
                    Else
                        arrAdressenWerte = fctSelectBuchungen_KD_Adresse_AA("SA", bsBuchungenSng.Current("AdressenIdent"), False)
                    End If
                    gbAdresse.Text = "Stamm-Adresse"
                End If

                ' Context menu captions switch to supplier wording for orders, since the address
                ' there belongs to a supplier.
                If byteBuchungsArt = eSysBuchart.Bestellung Then
                    cmstAdresse_miUebersicht.Text = "Übersicht Lieferanten"
                    cmstAdresse_miNeu.Text = "Neuer Lieferant"
                    cmstAdresse_miAAUebersicht.Text = "Übersicht altern. Adressen"
                    cmstAdresse_miAANeu.Text = "Neue altern. Adresse"
                    cmstAdresse_miBearbeiten.Text = "Bearbeiten Lieferant"
                Else
                    cmstAdresse_miUebersicht.Text = "Übersicht Adressen"
                    cmstAdresse_miNeu.Text = "Neue Adresse"
                    cmstAdresse_miAAUebersicht.Text = "Übersicht altern. Adressen"
                    cmstAdresse_miAANeu.Text = "Neue altern. Adresse"
                    cmstAdresse_miBearbeiten.Text = "Bearbeiten Adresse"
                End If

                _lblAdresse.Text = fctFormatAdresseIntern(arrAdressenWerte)
            End If

            ' Reduced (ES) and normal (NS) VAT rates; ADSUStProz gives the number of decimals, so
            ' with ADSUStProz = 2 a rate of 19 shows as "Mwst. 19.00 %" (decimal separator follows
            ' the current culture).
            Dim decDerUST As Decimal = bsBuchungenSng.Current("UStSatzES")
            Dim decVollUST As Decimal = bsBuchungenSng.Current("UStSatzNS")

            _lblHalbeMwst.Text = "Mwst. " & decDerUST.ToString("N" & bsBuchungenSng.Current("ADSUStProz")) & " %"
            _lblVolleMwst.Text = "Mwst. " & decVollUST.ToString("N" & bsBuchungenSng.Current("ADSUStProz")) & " %"

            _lblBuchungsArt.Text = fctReadBuchungsArt(bsBuchungenSng.Current("BuchungsArtIdent"))

            ' Only quotes show the alternative-product column and only orders show the supplier
            ' article number column; these lines only ever switch a column on.
            If bsBuchungenSng.Current("BuchungsArtIdent") = eSysBuchart.Angebot Then
                dgvPositionen.Columns("BD_Alternativ_Produkt").Visible = True
            End If

            If bsBuchungenSng.Current("BuchungsArtIdent") = eSysBuchart.Bestellung Then
                dgvPositionen.Columns("BD_ArtikelNrLieferant").Visible = True
            End If

            ' The number snapshot is taken after binding and subDoAction, so it holds whatever
            ' number the text box carries at the end of loading.
            intStart = 1
            strBuchungsnummerOld = _01txbBuchungsNummer.Text

            ' Position totals are computed only for existing documents; a new one has no positions
            ' yet.
            If Not strAktion = "NEW" Then
                Call subComputePositionen()
            End If

            Call subSettingsDGV()

            Call subSettingsNumFields()

            'UST.-BEFREIT
            If chbUmsatzsteuerBefreit.Checked Then
                cbBuchungsBasis.Enabled = False
                cbSkontoBasis.Enabled = False
            End If

            'In den Einstellungen festgelegt ob Stammdaten oder Kundenbasierte Positionsanzeige als default =>
            If Not (subReadBoolean("DefPosMitHG", "S"c, Nothing)) AndAlso strAktion = "NEW" Then
                chbSummenBild.Checked = False
                chbSummenBild.Enabled = False
            End If

            If subReadBoolean("DefPosNumericOnly", "S"c, Nothing) Then
                cmstPositionen_miNeuNumAlle.Enabled = True
                cmstPositionen_miNeuNumHG.Enabled = True
            Else
                cmstPositionen_miNeuNumAlle.Enabled = False
                cmstPositionen_miNeuNumHG.Enabled = False
            End If

            ttKopfText.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)
            ttFussText.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

            ' Per document type: only invoices may change the booking status; credit notes allow a
            ' booking basis but no discount; orders and delivery notes lock all pricing and
            ' discount controls. The icon identifies the type in the title bar.
            Select Case byteBuchungsArt
                Case eSysBuchart.Rechnung
                    cbBuchungsStatus.Enabled = True

                    cbBuchungsBasis.Enabled = True
                    cbSkontoBasis.Enabled = True

                    cbSkonto.Enabled = True
                    btnSkonto.Enabled = True

                    Me.Icon = My.Resources.Invoice

                Case eSysBuchart.Lieferschein
                    cbBuchungsStatus.Enabled = False

                    cbBuchungsBasis.Enabled = False
                    cbSkontoBasis.Enabled = False

                    cbSkonto.Enabled = False
                    btnSkonto.Enabled = False

                    Me.Icon = My.Resources.Packing_list2


                Case eSysBuchart.Gutschrift
                    cbBuchungsStatus.Enabled = False

                    cbBuchungsBasis.Enabled = True
                    cbSkontoBasis.Enabled = False

                    cbSkonto.Enabled = False
                    btnSkonto.Enabled = False

                    Me.Icon = My.Resources.Credit_Note

                Case eSysBuchart.Bestellung
                    cbBuchungsStatus.Enabled = False

                    cbBuchungsBasis.Enabled = False
                    cbSkontoBasis.Enabled = False

                    cbSkonto.Enabled = False
                    btnSkonto.Enabled = False

                    Me.Icon = My.Resources.Order

                Case eSysBuchart.Angebot
                    cbBuchungsStatus.Enabled = False

                    cbBuchungsBasis.Enabled = True
                    cbSkontoBasis.Enabled = True

                    cbSkonto.Enabled = True
                    btnSkonto.Enabled = True

                    Me.Icon = My.Resources.Delivery_Note

                Case eSysBuchart.Auftragsbestaetigung
                    cbBuchungsStatus.Enabled = False

                    cbBuchungsBasis.Enabled = True
                    cbSkontoBasis.Enabled = True

                    cbSkonto.Enabled = True
                    btnSkonto.Enabled = True

                    Me.Icon = My.Resources.Complaint

            End Select

            If strAktion = "DEL" Then
                btnAbbrechen.Focus()
            End If

            ' Third argument is the read-only switch: true for a delete request or a read-only
            ' opening. The lines after it re-enable selected controls, so they must stay below
            ' this call.
            Call subControlStyle(Me, False, (strAktion = "DEL") Or bolOnlyRead)

            ' Even in delete mode the document can still be previewed for printing, but positions
            ' can no longer be added or edited.
            If strAktionOrig = "DEL" Then

                cmstPositionen_miBearbeiten.Enabled = False
                cmstPositionen_miNeu.Enabled = False

                btnDruckansicht.Enabled = True

            End If

            If bolOnlyRead Then
                btnDruckansicht.Enabled = True
                dgvPositionen.Enabled = True
            End If

            'Controls Flichern
            Me.DoubleBuffered = True

        Catch ex As Exception
            Call fctShowMessageError({Me.Name, "frmBuchungenSng_Load", Err.Number, Err.Description, "Fehler bei Laden der Form"}, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub frmBuchungenSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            '*FORCING CONTROL UPDATE*
            _03nbUmsatz.Focus()
            ' Focus is moved through each total field in turn so each one refreshes its displayed
            ' value; focus finally ends on the document number.
            _03nbUmsatzsteuerES.Focus()
            _03nbUmsatzsteuerNS.Focus()
            _03nbSummenRabatt.Focus()
            _04nbGesamtUmsatz.Focus()
            Me._01txbBuchungsNummer.Focus()

            If Not strAktion = "DEL" Then
                ' The DBNull test comes first because AndAlso then skips the numeric comparison,
                ' which would fail on a null ProjektIdent.
                If Not bsBuchungenSng.Current("ProjektIdent") Is DBNull.Value AndAlso bsBuchungenSng.Current("ProjektIdent") > 0 Then
                    Call subReadFormatProjektadresse(bsBuchungenSng.Current("ProjektIdent"))
                Else
                    _lblProjektadresse.Text = "Keine Projektadresse vergeben!"
                End If
            End If

            ' Both description columns wrap, and rows are resized for the displayed cells, so long
            ' article texts show in full.
            dgvPositionen.Columns("BD_Artikelbezeichnung1").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            dgvPositionen.Columns("BD_Artikelbezeichnung2").DefaultCellStyle.WrapMode = DataGridViewTriState.True

            dgvPositionen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            dgvPositionen.AutoResizeRows()

            ' Orders and delivery notes are quantity-only documents, so price and VAT columns are
            ' hidden and tax exemption, summary view and overall discount are locked.
            If byteBuchungsArt = eSysBuchart.Bestellung Or byteBuchungsArt = eSysBuchart.Lieferschein Then
                dgvPositionen.Columns("BD_UmsatzsteuerSatz").Visible = False
                dgvPositionen.Columns("BD_PreisStd").Visible = False

                dgvPositionen.Columns("BD_Preis").Visible = False
                dgvPositionen.Columns("BD_PreisGesamt").Visible = False

                'LI / LS => Umsatzsteuer ausgeschlossen da nur Mengenbasis
                chbUmsatzsteuerBefreit.Enabled = False

                chbSummenBild.Enabled = False

                _03nbSummenRabatt.Enabled = False
                cbRabattArt.Enabled = False
            End If

            ' Context menu icons for the positions grid match the document type, same mapping as
            ' the window icon in Load.
            Select Case bsBuchungenSng.Current("BuchungsartIdent")
                Case eSysBuchart.Rechnung
                    'Rechnung
                    cmstPositionen_miNeu.Image = My.Resources.Invoice_Add_24
                    cmstPositionen_miBearbeiten.Image = My.Resources.Invoice_Write_24
                    cmstPositionen_miKopieren.Image = My.Resources.Invoice_Copy_24
                    cmstPositionen_miLoeschen.Image = My.Resources.Invoice_Remove_24

                Case eSysBuchart.Lieferschein
                    'Lieferscheine
                    cmstPositionen_miNeu.Image = My.Resources.Packing_list2_Add_24
                    cmstPositionen_miBearbeiten.Image = My.Resources.Packing_list2_Write_24
                    cmstPositionen_miKopieren.Image = My.Resources.Packing_list2_Copy_24
                    cmstPositionen_miLoeschen.Image = My.Resources.Packing_list2_Remove_24

                Case eSysBuchart.Gutschrift
                    'Gutschrift
                    cmstPositionen_miNeu.Image = My.Resources.Credit_Note_Add_24
                    cmstPositionen_miBearbeiten.Image = My.Resources.Credit_Note_Write_24
                    cmstPositionen_miKopieren.Image = My.Resources.Credit_Note_Copy_24
                    cmstPositionen_miLoeschen.Image = My.Resources.Credit_Note_Remove_24

                Case eSysBuchart.Bestellung
                    'Lieferantenbestellung
                    cmstPositionen_miNeu.Image = My.Resources.Order_Add_24
                    cmstPositionen_miBearbeiten.Image = My.Resources.Order_Write_24
                    cmstPositionen_miKopieren.Image = My.Resources.Order_Copy_24
                    cmstPositionen_miLoeschen.Image = My.Resources.Order_Remove_24

                Case eSysBuchart.Angebot
                    'Angebot
                    cmstPositionen_miNeu.Image = My.Resources.Delivery_Note_Add_24
                    cmstPositionen_miBearbeiten.Image = My.Resources.Delivery_Note_Write_24
                    cmstPositionen_miKopieren.Image = My.Resources.Delivery_Note_Copy_24
                    cmstPositionen_miLoeschen.Image = My.Resources.Delivery_Note_Remove_24

                Case eSysBuchart.Auftragsbestaetigung
                    'Auftragsbestätigung
                    cmstPositionen_miNeu.Image = My.Resources.Complaint_Add_24
                    cmstPositionen_miBearbeiten.Image = My.Resources.Complaint_Write_24
                    cmstPositionen_miKopieren.Image = My.Resources.Complaint_Copy_24
                    cmstPositionen_miLoeschen.Image = My.Resources.Complaint_Remove_24
            End Select

            If strAktion = "DEL" Then

                ' Invoices and credit notes that still have positions cannot be deleted in one go:
                ' the form switches to EDIT so the user removes positions first and saves; opened
                ' again for deletion with no positions left, the header is flagged. Any other
                ' type, or an empty invoice/credit note, is only marked with DelFlag and committed
                ' to the binding source with EndEdit.
                Select Case byteBuchungsArt
                    Case eSysBuchart.Rechnung, eSysBuchart.Gutschrift
                        'Keine komplette Löschung
                        If bsBuchDetailsMulti.Count > 0 Then
                            MessageBox.Show("Aus Sicherheitsgründen kann keine komplette" & vbNewLine &
                                            "Rechnung oder Gutschrift gelöscht werden!" & vbNewLine & vbNewLine &
                                            "Die Löschung läuft in 2 Schritten:" & vbNewLine &
                                            "1. Schritt: Löschen der Einzel-Positionen und OK" & vbNewLine &
                                            "2. Schritt: Löschen der Stammdaten." & vbNewLine & vbNewLine &
                                            "Tipp:" & vbNewLine &
                                            "Nutzen Sie das zu löschende Dokument einfach als Basis" & vbNewLine &
                                            "für eine andere Rechnung bzw. Gutschrift!", "Keine Komplettlöschung möglich")
                            strAktion = "EDIT"
                            strAktion_MultiUpdate = "EDIT"

                            If byteBuchungsArt = eSysBuchart.Rechnung Then
                                Me.Text = "Rechnung - Löschen einzelner Artikel"
                            Else
                                Me.Text = "Gutschrift - Löschen einzelner Artikel"
                            End If

                            dgvPositionen.Enabled = True
                        Else
                            bsBuchungenSng.Current("DelFlag") = True
                            bsBuchungenSng.EndEdit()
                        End If

                    Case Else
                        bsBuchungenSng.Current("DelFlag") = True
                        bsBuchungenSng.EndEdit()
                End Select

            End If

            '--NUR JETZT NEU EINGETRAGEN => MUSS AUTOMATIK NR ABARBEITEN
            Dim strBelegTPDB As String = Nothing

            ' Automatic numbering runs only when the multi-update action is still "NEW", i.e. the
            ' document has just been created.
            If strAktion_MultiUpdate = "NEW" Then

                ' Maps the document type to the numbering key; an unmatched type leaves
                ' strBelegTPDB as Nothing.
                Select Case bsBuchungenSng.Current("BuchungsartIdent")
                    Case eSysBuchart.Rechnung
                        strBelegTPDB = "Rechnungen"

                    Case eSysBuchart.Lieferschein
                        strBelegTPDB = "LScheine"

                    Case eSysBuchart.Gutschrift
                        strBelegTPDB = "Gutschriften"

                    Case eSysBuchart.Bestellung
                        strBelegTPDB = "Bestellungen"

                    Case eSysBuchart.Angebot
                        strBelegTPDB = "Angebote"

                    Case eSysBuchart.Auftragsbestaetigung
                        strBelegTPDB = "AuftBest"

                End Select

                _01txbBuchungsNummer.Text = ""

                Dim strAutoGenNr() As String = fctNeueAutoNummerArray(strBelegTPDB)

                ' Reading of the returned array: element 0 carries a format error and elements 2
                ' to 5 its details, element 1 the generated number. Error without number shows the
                ' error and blanks the number; both empty blanks it; only a number (e.g. ("",
                ' "RE-100", ...)) writes it to the text box and the record. If both are filled no
                ' branch matches and the box stays cleared.
                If Not strAutoGenNr(0) = "" And strAutoGenNr(1) = "" Then
                    subFehlerFalschesFormat(strAutoGenNr(0), strAutoGenNr(2), strAutoGenNr(3), strAutoGenNr(4), strAutoGenNr(5))
                    _01txbBuchungsNummer.Text = ""
                    bsBuchungenSng.Current("BuchungsNummer") = ""

                ElseIf strAutoGenNr(0) = "" And strAutoGenNr(1) = "" Then
                    _01txbBuchungsNummer.Text = ""
                    bsBuchungenSng.Current("BuchungsNummer") = ""

                ElseIf strAutoGenNr(0) = "" And Not strAutoGenNr(1) = "" Then
                    _01txbBuchungsNummer.Text = strAutoGenNr(1)
                    bsBuchungenSng.Current("BuchungsNummer") = _01txbBuchungsNummer.Text

                End If

            End If

            ' Whether the user may toggle the print-position column comes from a system setting.
            chbPosDrucken.Enabled = subReadBoolean("DefDruckPosSpalteDruckenChgSys", "S"c, Nothing)

            'Zuletzt gespeicherte Splitter-Distanz laden
            scDokTexte__Kopf_Fuss.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scDokTexte__Kopf_Fuss_SD", "A"c, Nothing) = 0,
                         scDokTexte__Kopf_Fuss.SplitterDistance, fctReadInt32("frmBuchungenSng_scDokTexte__Kopf_Fuss_SD", "A"c, Nothing))

        Catch ex As Exception
            ' Any failure in Shown, not only in numbering, is reported under this
            ' automatic-numbering caption.
            Call fctShowMessageError({Me.Name, "Shown", Err.Number, Err.Description, "Fehler beim Generieren der autom. Buchungsnummer"}, "Automatische Nummerierung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the window title from the document type name and the action; called from Load before
    ''' data access, so it relies on byteBuchungsArt rather than the bound record. Unknown actions
    ''' get the same title as EDIT. Shown may later replace the title when a delete request turns
    ''' into position deletion.
    ''' </summary>
    Public Sub subLesenStartwerte()

        Try

            _lblBuchungsArt.Text = fctReadBuchungsArt(byteBuchungsArt)

            'TITELLEISTE
            Dim strBelegTitel As String = _lblBuchungsArt.Text

            Select Case strAktion
                Case "NEW"
                    Me.Text = strBelegTitel & " neu anlegen"

                Case "DEL"
                    Me.Text = strBelegTitel & " - löschen"

                Case "COPY"
                    Me.Text = strBelegTitel & " - kopieren"

                Case "EDIT"
                    Me.Text = strBelegTitel & " - anzeigen / bearbeiten"

                Case Else
                    Me.Text = strBelegTitel & " - anzeigen / bearbeiten"

            End Select

        Catch ex As Exception
            Call fctShowMessageError({Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}, "Start-Parameter", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

End Class
