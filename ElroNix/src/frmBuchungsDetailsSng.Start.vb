' Prepares a dialog for one booking position. The Load handler reads settings and start values,
' styles the controls, then loads and binds the position, article and main-group data before
' locking fields and adjusting the layout to the booking type and price basis. The Shown handler
' finishes focus, restores saved splitter positions and sets the flags `bolAktivierenScharf` and
' `intStart`. Both handlers and `subLesenStartwerte` branch on the shared `strAktion` value
' ("NEW", "DEL", "COPY", "EDIT"). Many Load steps read `bsDetailsSng.Current`, so the detail data
' must be loaded and bound before them.
Option Compare Text
Option Explicit On
Imports ElroNix.modDatenaustausch
Imports ElroNix.modDB

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Number of decimal places for the VAT rate box; Load copies it to nbMwstSatz.Decimale.
    ''' </summary>
    Public Property ADSUStProz() As Byte
        Get
            Return _ADSUStProz
        End Get
        Set(ByVal value As Byte)
            _ADSUStProz = value
        End Set
    End Property

    ''' <summary>
    ''' Together with a "DEL" action, this flag makes subControlStyle style the form as read-only.
    ''' </summary>
    Public Property bolOnlyRead() As Boolean
        Get
            Return _bolOnlyRead
        End Get
        Set(ByVal Value As Boolean)
            _bolOnlyRead = Value
        End Set
    End Property
    Public Property dtPositionen() As DataTable
        Get
            Return _Positionen
        End Get
        Set(ByVal value As DataTable)
            _Positionen = value
        End Set
    End Property
    Public Property dsBuchStamm() As DataSet
        Get
            Return _BuchStamm
        End Get
        Set(ByVal value As DataSet)
            _BuchStamm = value
        End Set
    End Property

#Region "Form-Data (DetailsMulti)"
    Public Property dsBuchDetailsMulti() As DataSet
        Get
            Return _pBuchDetailsMulti
        End Get
        Set(ByVal value As DataSet)
            _pBuchDetailsMulti = value
        End Set
    End Property
#End Region

#Region "Form-Data (StammSng)"
    Public Property dsBuchungsStammSng() As DataSet
        Get
            Return _pBuchungsStammSng
        End Get
        Set(ByVal Value As DataSet)
            _pBuchungsStammSng = Value
        End Set
    End Property

    Public Property daBuchungsStammSng() As SqlClient.SqlDataAdapter
        Get
            Return _pdaBuchungsStammSng
        End Get
        Set(ByVal Value As SqlClient.SqlDataAdapter)
            _pdaBuchungsStammSng = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Load always resets this to False, so a value set by the caller before Load does not survive.
    ''' </summary>
    Public Property CloseOnlyWithOK() As Boolean
        Get
            Return _CloseOnlyWithOK
        End Get
        Set(ByVal value As Boolean)
            _CloseOnlyWithOK = value
        End Set
    End Property

    Private Sub frmBuchungsDetailsSng_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim decTemp As Decimal

        ' The argument False is passed to MakeDatenPool before any data access below runs.
        modDB.MakeDatenPool(False)

        subLesenSettings()
        subLesenStartwerte()
        ' The last argument is True when the action is delete or the form is read-only.
        modStyleAndEvents.subControlStyle(Me, False, strAktion = "DEL" Or bolOnlyRead)

        ' Loading and binding the details must come first, because the following lines read fields
        ' of bsDetailsSng.Current.
        subDBZugriff_Details()
        subDatenBindung_Details()

        If Not strAktion = "NEW" Then
            ' The quantity and total price are captured before subDoAction runs. A new position
            ' skips this step.
            Me.DetailMengeOld = bsDetailsSng.Current.Item("Menge")
            Me.DetailPreisGesamtOld = bsDetailsSng.Current.Item("PreisGesamt")
        End If

        subDoAction()

        If Not strAktion = "NEW" Then
            ' The article is looked up by the ArtikelIdent of the current detail row. A new
            ' position has no article yet, so this step is skipped.
            subDBZugriff_Artikel(CInt(bsDetailsSng.Current.Item("ArtikelIdent")))
            subDatenBindung_Artikel()
        End If

        subDBZugriff_HG()

        ' Every column of the Hauptgruppen table is made writable before binding, so that bound
        ' controls can write into it.
        For Each c As DataColumn In dsBuchungsDetailsHGMulti.Tables("Hauptgruppen").Columns
            c.ReadOnly = False
        Next

        subDatenBindung_HG()

        subSetLagerFelder()

        lblQualID1.Text = modSettings.fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
        lblQualID2.Text = modSettings.fctReadString("StrgLagerQualID2Name", "S"c, Nothing)

        cmstQualID2_miAktivieren.Text = modSettings.fctReadString("StrgLagerQualID2Name", "S"c, Nothing) & " aktivieren"

        '' Qualifikation-Fenster ausblenden, wenn nichts aktiviert ist
        '' ---------------------------------------------------------------
        If modSettings.subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing) <> True And modSettings.subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing) <> True Then
            scArtikelnummer__QualID1.Panel2Collapsed = True
        Else
            ' At least one qualification is active here. If the second is not, only its panel is
            ' collapsed.
            If modSettings.subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing) <> True Then
                scQualID1__QualID2.Panel2Collapsed = True
            End If
        End If

        If Not strAktion = "NEW" Then
            subWechselFelpTypen()
        End If

        chbKategorieRabatt.Enabled = False
        chbWarengruppenRabatt.Enabled = False
        chbAktionsRabatt.Enabled = False

        '' Artikelbestand immer gesperrt
        '' -------------------------------
        chbLagerhaltig.Enabled = False

        '' Bestandseinheit immer gesperrt
        '' --------------------------------
        cbLagerMe.DropDownStyle = ComboBoxStyle.Simple
        ' The Simple style with the control disabled shows only the bound text and offers no list
        ' to choose from.
        cbLagerMe.Enabled = False
        cbVKMe.DropDownStyle = ComboBoxStyle.Simple
        cbVKMe.Enabled = False

        txbLID1.Enabled = False
        txbLID2.Enabled = False
        txbLID3.Enabled = False
        txbLID4.Enabled = False
        txbLID5.Enabled = False

        txbAdressenKK.Enabled = False

        cbPEGruppe.DropDownStyle = ComboBoxStyle.Simple
        cbPEGruppe.Enabled = False
        cbPEVerfahren.DropDownStyle = ComboBoxStyle.Simple
        cbPEVerfahren.Enabled = False

        txbQualID1.Enabled = False
        ' The second qualification box stays enabled but read-only: it cannot be typed in, yet an
        ' enabled control can still show the context menu attached for orders further down.
        txbQualID2.Enabled = True : txbQualID2.ReadOnly = True

        ' Decimal places come from the ADS* properties. With a gross basis (2), the total box uses
        ' the gross precision, otherwise the net precision.
        nbAktuellerBestand.Decimale = Me.ADSMenge
        nbBuchMenge.Decimale = Me.ADSMenge
        nbPreisSTD.Decimale = Me.ADSPreisNetto
        nbRabatt.Decimale = Me.ADSPreisNetto
        nbVerkaufsPreis.Decimale = Me.ADSPreisNetto
        nbMwstSatz.Decimale = Me.ADSUStProz
        If Me.BuchungsBasisIdent = 2 Then
            Me._02nbPreisGesamt.Decimale = Me.ADSPreisBrutto
        Else
            Me._02nbPreisGesamt.Decimale = Me.ADSPreisNetto
        End If

        If modSettings.subReadBoolean("DefPosNumericOnly", "S"c, Nothing) Then
            Me.txbPosition.TextAlign = HorizontalAlignment.Right
        Else
            Me.txbPosition.TextAlign = HorizontalAlignment.Left
        End If
        ' The maximum length of the position number comes from the DefPosStellen setting.
        txbPosition.MaxLength = modSettings.fctReadByte("DefPosStellen", "S"c, Nothing)

        If Not modSettings.subReadBoolean("DefPosMitHG", "S"c, Nothing) Then
            panHG.Visible = False
        End If

        If Not Me.strAktion = "NEW" Then
            ' A positive LagerIdent selects the stock-info path. Zero or less falls back to
            ' reading the supplier by LieferantenIdent.
            If Me.bsDetailsSng.Current.Item("LagerIdent") > 0 Then
                subReadAktuelleLagerInfo(Me.bsDetailsSng.Current.Item("LagerIdent"))
                subDBZugriff_Lager(Me.bsDetailsSng.Current.Item("LagerIdent"))
            Else
                subReadAktuellerLieferant(Me.bsDetailsSng.Current.Item("LieferantenIdent"))
            End If
        End If


        If Me.byteBuchungsArtIdent = eSysBuchart.Angebot Then
            Me.chbAlternativProdukt.Visible = True
        Else
            Me.chbAlternativProdukt.Visible = False
        End If

        If Me.BuchungsBasisIdent = 2 Then
            Me._05lblGesamtPreis_Waehrung.Text = "€uro (Brutto)"
            ' In gross mode the unit price is turned into a gross price and rounded before it is
            ' multiplied by the quantity. Example: Preis 10, UmsatzsteuerSatz 19 and 2 decimals
            ' give 11.90, and Menge 3 then gives 35.70.
            decTemp = Math.Round(CDec(Me.bsDetailsSng.Current.Item("Preis")) * (1 + (CDec(Me.bsDetailsSng.Current.Item("UmsatzsteuerSatz")) / 100)), Me.ADSPreisBrutto)
            Me._02nbPreisGesamt.Text = (decTemp * CDec(Me.bsDetailsSng.Current.Item("Menge"))).ToString("N" & Me.ADSPreisBrutto)
        Else
            Me._05lblGesamtPreis_Waehrung.Text = "€uro (Netto)"
            ' In net mode the stored PreisGesamt is shown unchanged, formatted with the net
            ' precision.
            Me._02nbPreisGesamt.Text = CType(Me.bsDetailsSng.Current.Item("PreisGesamt"), Decimal).ToString("N" & Me.ADSPreisNetto)
        End If

        ' These values are read for every action, including "NEW", after subDoAction has run.
        Me.decBuchmengeOld = Me.bsDetailsSng.Current.Item("Menge")
        Me.bolAlternativProduktOld = Me.bsDetailsSng.Current.Item("AlternativProdukt")

        Me.chbBestandAngepasst.Enabled = False
        If strAktion = "NEW" Then Me.chbBestandAngepasst.Visible = False

        ' Orders and delivery notes get no pricing and no booking group. The subtotal checkbox is
        ' cleared and locked.
        If Me.byteBuchungsArtIdent = eSysBuchart.Bestellung Or Me.byteBuchungsArtIdent = eSysBuchart.Lieferschein Then
            Me._01btnPreisermittlung.Enabled = False
            Me.gbPreise.Enabled = False
            Me.gbPreisgestaltung.Enabled = False

            Me.gbBuchung.Enabled = False
            Me.chbZS.Checked = False
            Me.chbZS.Enabled = False
            Me.txbZSText.Enabled = False

            If Me.byteBuchungsArtIdent = eSysBuchart.Bestellung Then
                Me.lblMe_BuchMenge.Text = "Bestell-ME"
            End If
        End If

        If Me.byteBuchungsArtIdent = eSysBuchart.Bestellung Then
            Me.txbQualID2.ContextMenuStrip = Me.cmstQualID2
            cmstQualID2_miAktivieren.Text = modSettings.fctReadString("StrgLagerQualID2Name", "S"c, Nothing) & " aktivieren"
        End If

        Me.CloseOnlyWithOK = False

        ' Each listed booking type gets its own icon. Any other type keeps the form's default
        ' icon.
        Select Case Me.byteBuchungsArtIdent
            Case Is = eSysBuchart.Rechnung : Me.Icon = My.Resources.Invoice
            Case Is = eSysBuchart.Lieferschein : Me.Icon = My.Resources.Packing_list2
            Case Is = eSysBuchart.Gutschrift : Me.Icon = My.Resources.Credit_Note
            Case Is = eSysBuchart.Bestellung : Me.Icon = My.Resources.Order
            Case Is = eSysBuchart.Angebot : Me.Icon = My.Resources.Delivery_Note
            Case Is = eSysBuchart.Auftragsbestaetigung : Me.Icon = My.Resources.Complaint
        End Select

        ' The price-lookup button ends up disabled for every booking type, not only for orders and
        ' delivery notes.
        Me._01btnPreisermittlung.Enabled = False
    End Sub

    ''' <summary>
    ''' Each numeric box receives focus once in turn. Three of them are disabled right after their
    ''' focus call. Final focus goes to the position field when editing and to the article selector
    ''' for a new position.
    ''' </summary>
    Private Sub frmBuchungsDetailsSng_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.nbAktuellerBestand.Focus() : Me.nbAktuellerBestand.Enabled = False
        Me.nbBuchMenge.Focus()
        Me.nbPreisSTD.Focus() : Me.nbPreisSTD.Enabled = False
        Me.nbRabatt.Focus()
        Me.nbVerkaufsPreis.Focus()
        Me.nbMwstSatz.Focus() : Me.nbMwstSatz.Enabled = False
        Me._02nbPreisGesamt.Focus()

        If Not Me.strAktion = "NEW" Then
            Me.txbPosition.Focus()
        Else
            Me.cbArtikelIdent.Focus()
        End If
        ' The flag is set only after the focus sequence above.
        bolAktivierenScharf = True

        ' A stored splitter distance of 0 counts as "not saved" and keeps the designer value. For
        ' example, a stored 0 keeps the existing distance, and a stored 250 sets it to 250. Each
        ' setting is read twice.
        Me.scPreisgestaltung__Buchung.SplitterDistance = If(modSettings.fctReadInt32("frmBuchungsDetailsSng_scPreisgestaltung__Buchung_SD", "A"c, Nothing) = 0, Me.scPreisgestaltung__Buchung.SplitterDistance, modSettings.fctReadInt32("frmBuchungsDetailsSng_scPreisgestaltung__Buchung_SD", "A"c, Nothing))
        Me.scDruck__Preisgestaltung.SplitterDistance = If(modSettings.fctReadInt32("frmBuchungsDetailsSng_scDruck__Preisgestaltung_SD", "A"c, Nothing) = 0, scDruck__Preisgestaltung.SplitterDistance, modSettings.fctReadInt32("frmBuchungsDetailsSng_scDruck__Preisgestaltung_SD", "A"c, Nothing))
        Me.scBeschreibung__Bemerkung.SplitterDistance = If(modSettings.fctReadInt32("frmBuchungsDetailsSng_scBeschreibung__Bemerkung_SD", "A"c, Nothing) = 0, Me.scBeschreibung__Bemerkung.SplitterDistance, modSettings.fctReadInt32("frmBuchungsDetailsSng_scBeschreibung__Bemerkung_SD", "A"c, Nothing))
        Me.scKopf__Fuss.SplitterDistance = If(modSettings.fctReadInt32("frmBuchungsDetailsSng_scKopf__Fuss_SD", "A"c, Nothing) = 0, Me.scKopf__Fuss.SplitterDistance, modSettings.fctReadInt32("frmBuchungsDetailsSng_scKopf__Fuss_SD", "A"c, Nothing))

        ' For a delete action, focus moves to Cancel, after the focus calls above.
        If strAktion = "DEL" Then btnAbbrechen.Focus()

        ' intStart is set to 1 as the last step of Shown.
        intStart = 1
    End Sub
    ''' <summary>
    ''' Sets the window caption from strAktion. "EDIT" and any unknown action get the same view/edit
    ''' caption. Only "NEW" also resets intAnsprechpartnerIdent to 0.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Dim strForm As String
        Dim strErrorMessage(4) As String
        Try
            strForm = "Position"

            Select Case strAktion
                Case Is = "NEW"
                    Me.Text = strForm & " neu anlegen"
                    intAnsprechpartnerIdent = 0
                Case Is = "DEL"
                    Me.Text = strForm & " - löschen"
                Case Is = "COPY"
                    Me.Text = strForm & " - kopieren"
                Case Is = "EDIT"
                    Me.Text = strForm & " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strForm & " - anzeigen / bearbeiten"
            End Select
        Catch ex As Exception
            ' The five error fields hold the form name, method name, error number, error text and
            ' a context message, and are passed to fctShowMessageError.
            strErrorMessage(0) = Me.Name
            strErrorMessage(1) = "subLesenStartwerte"
            strErrorMessage(2) = CStr(Err.Number)
            strErrorMessage(3) = Err.Description
            strErrorMessage(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strErrorMessage, "Start-Parameter", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

End Class
