' Shows a preview of an article's discounted selling price for one quantity. The caller sets the
' article ident, discount settings, sales unit, VAT rate and standard price through the properties
' before the form loads. Load binds the combo boxes and presets them from those properties. Shown
' locks the result fields and sets bolStart, which gates every calculation. After that, each text
' change in quantity, net standard price, qualifier or discount combos runs subBerechnen, which
' validates the input, gets net values from modDBZugriffe.fctVKPreisVorschau and derives the gross
' values. Option Compare Text makes string comparisons such as the Woher checks case-insensitive.
Option Compare Text
Imports System.Windows.Forms

Public Class frmArtikelRabatte_PreisVorschauSng
    Private bsArtikelRabatteSng As BindingSource

    Private _ArtikelIdent As Integer
    ''' <summary>
    ''' Passed unchanged as the first argument of fctVKPreisVorschau; the form never reads it
    ''' otherwise.
    ''' </summary>
    Property ArtikelIdent As Integer
        Get
            Return Me._ArtikelIdent
        End Get
        Set(value As Integer)
            Me._ArtikelIdent = value
        End Set
    End Property


    Private _RabattBasis As Short
    ''' <summary>
    ''' subBerechnen checks it against VKMe: basis 1 together with VKMe 255 is rejected, and basis 2
    ''' or 3 together with any VKMe other than 255 is rejected, before any price is fetched.
    ''' </summary>
    Property RabattBasis As Short
        Get
            Return Me._RabattBasis
        End Get
        Set(value As Short)
            Me._RabattBasis = value
        End Set
    End Property

    Private _RabattArt As Short
    ''' <summary>
    ''' Only presets cbRabattArt; the calculation passes the combo's SelectedValue, not this
    ''' property.
    ''' </summary>
    Property RabattArt As Short
        Get
            Return Me._RabattArt
        End Get
        Set(value As Short)
            Me._RabattArt = value
        End Set
    End Property

    Private _RabattVerfahren As Short
    ''' <summary>
    ''' Only presets cbRabattVerfahren; the calculation passes the combo's SelectedValue.
    ''' </summary>
    Property RabattVerfahren As Short
        Get
            Return Me._RabattVerfahren
        End Get
        Set(value As Short)
            Me._RabattVerfahren = value
        End Set
    End Property

    Private _QualID1 As String
    ''' <summary>
    ''' Only presets cbQualID1.Text; the calculation reads the combo text, which the user can
    ''' change.
    ''' </summary>
    Property QualID1 As String
        Get
            Return Me._QualID1
        End Get
        Set(value As String)
            Me._QualID1 = value
        End Set
    End Property

    Private _VKMe As Short
    ''' <summary>
    ''' Used directly in the rule checks and the price call; cbMe only displays it and is disabled,
    ''' so it cannot change while the form is open.
    ''' </summary>
    Property VKMe As Short
        Get
            Return Me._VKMe
        End Get
        Set(value As Short)
            Me._VKMe = value
        End Set
    End Property

    Private _Umsatzsteuersatz As Decimal
    ''' <summary>
    ''' A percentage: gross = net * (1 + rate / 100), so a rate of 19 gives the factor 1.19.
    ''' </summary>
    Property UmsatzsteuerSatz As Decimal
        Get
            Return Me._Umsatzsteuersatz
        End Get
        Set(value As Decimal)
            Me._Umsatzsteuersatz = value
        End Set
    End Property

    Private _Standardpreis As Decimal
    ''' <summary>
    ''' Only the starting text of nbStandardpreisNetto; later calculations read the text box.
    ''' </summary>
    Property Standardpreis As Decimal
        Get
            Return Me._Standardpreis
        End Get
        Set(value As Decimal)
            Me._Standardpreis = value
        End Set
    End Property

    ''' <summary>
    ''' Set when reading the window settings fails, so subSchreibenSettings does not overwrite the
    ''' zero size written there; the next load then finds an empty size and keeps the designer
    ''' geometry.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    ''' <summary>
    ''' False during setup and around programmatic text resets, so TextChanged events raised then do
    ''' not reach subBerechnen.
    ''' </summary>
    Private bolStart As Boolean = False

#Region "Initialisierung"
    ''' <summary>
    ''' The combos are bound before they are preset, because SelectedValue can only match an item
    ''' once the DataSource is set.
    ''' </summary>
    Private Sub frmPreisVorschau_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        subLesenSettings()
        subDatenBindung()

        ' With the qualifier feature off, the combo is only hidden: its text is still passed to
        ' the price call.
        If modSettings.subReadBoolean("StrgLagerQualID1Aktiv", "S") = False Then
            cbQualID1.Visible = False
            lblQualID1.Visible = False
        Else
            lblQualID1.Text = modSettings.fctReadString("StrgLagerQualID1Name", "S")
        End If
        ' These assignments run while bolStart is False, so they only preset the combos and
        ' trigger no calculation.
        ' Mono matches SelectedValue by type as well: the lists hold Byte idents
        cbRabattBasis.SelectedValue = CByte(Me.RabattBasis)
        cbRabattArt.SelectedValue = CByte(Me.RabattArt)
        cbRabattVerfahren.SelectedValue = CByte(Me.RabattVerfahren)
        cbQualID1.Text = Me.QualID1
        cbMe.SelectedValue = Me.VKMe
        nbStandardpreisNetto.Text = Me.Standardpreis


        ' All net fields share one decimal setting and all gross fields share another, matching
        ' the format strings used in subBerechnen.
        nbMenge.Decimale = modSettings.fctReadByte("DefAnzDezBestandMenge", "S")
        nbStandardpreisNetto.Decimale = modSettings.fctReadByte("DefAnzDezPreisNetto", "S")
        nbStandardpreisBrutto.Decimale = modSettings.fctReadByte("DefAnzDezPreisBrutto", "S")
        nbEinzelpreisNetto.Decimale = modSettings.fctReadByte("DefAnzDezPreisNetto", "S")
        nbGesamtpreisNetto.Decimale = modSettings.fctReadByte("DefAnzDezPreisNetto", "S")
        nbEinzelpreisBrutto.Decimale = modSettings.fctReadByte("DefAnzDezPreisBrutto", "S")
        nbGesamtpreisBrutto.Decimale = modSettings.fctReadByte("DefAnzDezPreisBrutto", "S")

        subLesenSettings()
        modStyleAndEvents.subControlStyle(Me, False)
        ' The unit is fixed to the VKMe the caller passed.
        cbMe.DropDownStyle = ComboBoxStyle.Simple
        cbMe.Enabled = False
        Me.ttVorschau.Active = modSettings.subReadBoolean("SysQuickInfo", "A")

    End Sub

    ''' <summary>
    ''' bolStart turns True only as the last step, so none of the TextChanged events raised while
    ''' the fields are focused and disabled start a calculation.
    ''' </summary>
    Private Sub frmPreisVorschlagSng_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Locking the basis keeps the combo in line with Me.RabattBasis: the rule checks use the
        ' property, while the price call passes the combo value.
        cbRabattBasis.DropDownStyle = ComboBoxStyle.Simple
        cbRabattBasis.Enabled = False
        nbMenge.Focus()
        nbStandardpreisNetto.Focus()
        nbStandardpreisBrutto.Focus()
        nbStandardpreisBrutto.Enabled = False
        nbEinzelpreisNetto.Focus()
        nbEinzelpreisNetto.Enabled = False
        nbGesamtpreisNetto.Focus()
        nbGesamtpreisNetto.Enabled = False
        nbEinzelpreisBrutto.Focus()
        nbEinzelpreisBrutto.Enabled = False
        nbGesamtpreisBrutto.Focus()
        nbGesamtpreisBrutto.Enabled = False
        cbQualID1.Focus()

        nbMenge.Focus()
        bolStart = True
    End Sub

    ''' <summary>
    ''' The qualifier list comes from the article form's variants table through a new DataView. The
    ''' unit and discount lists come from the shared cross-reference data sets.
    ''' </summary>
    Sub subDatenBindung()
        Dim dtvData As DataView
        Try
            dtvData = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
            With cbQualID1
                .BeginUpdate()
                .DisplayMember = "QualID1"
                ' Display and value are the same column, so cbQualID1.Text holds the qualifier
                ' value passed to the price call.
                .ValueMember = "QualID1"
                .DataSource = dtvData
                .EndUpdate()
            End With

            With cbMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dsCrossRefArtikel.Tables("MeVK")
                .EndUpdate()
            End With
            With cbRabattBasis
                .BeginUpdate()
                .DisplayMember = "RabattBasis"
                .ValueMember = "RabattBasisIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattBasen")
                .EndUpdate()
            End With
            With cbRabattVerfahren
                .BeginUpdate()
                .DisplayMember = "RabattVerfahren"
                .ValueMember = "RabattVerfahrenIdent"

                .DataSource = dsCrossRefZusatz.Tables("RabattVerfahren")
                .EndUpdate()
            End With
            With cbRabattArt
                .BeginUpdate()
                .DisplayMember = "RabattArt"
                .ValueMember = "RabattArtIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattArten")
                .EndUpdate()
            End With
        Catch oExcept As Exception
            Dim myEx = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            fctShowMessageError(myEx, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Berechnung"

    ''' <summary>
    ''' Woher is the name of the control that changed; only nbMenge and nbStandardpreisNetto get
    ''' field-specific checks, and every caller then passes the unit/basis rule checks.
    ''' </summary>
    Sub subBerechnen(Woher As String)
        Dim decVkPreisNetto As Decimal
        Dim decVkPreisBrutto As Decimal
        Dim Ergebnis As Object
        Dim decMenge As Decimal
        Dim decStandardpreis As Decimal

        Try
            If bolStart = True Then
                If Woher = "nbMenge" Then
                    ' bolStart is lowered around the reset so that assigning "0,000" does not
                    ' re-enter this method through TextChanged.
                    If nbMenge.Text.Length = 0 Then
                        MessageBox.Show("Feld Menge ist leer", "Feld leer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        bolStart = False
                        nbMenge.Text = "0,000"
                        bolStart = True
                        nbMenge.Focus()
                        Exit Sub
                    End If
                    ' A zero quantity stops before the price call, so the result fields keep their
                    ' previous values.
                    If CDec(nbMenge.Text) = 0 Then
                        MessageBox.Show("Menge wurde nicht zugewiesen", "Menge fehlt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        nbMenge.Focus()
                        Exit Sub
                    End If
                End If
                If Woher = "nbStandardpreisNetto" Then
                    If nbStandardpreisNetto.Text.Length = 0 Then
                        MessageBox.Show("Feld Standardpreis Netto ist leer", "Feld leer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        bolStart = False
                        nbStandardpreisNetto.Text = "0,000"
                        bolStart = True
                        nbStandardpreisNetto.Focus()
                        Exit Sub
                    End If
                    ' The zero check, unlike the empty check, leaves bolStart untouched because it
                    ' writes no text.
                    If CDec(nbStandardpreisNetto.Text) = 0 Then
                        MessageBox.Show("Standardpreis Netto wurde nicht zugewiesen", "Nettopreis fehlt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        nbStandardpreisNetto.Focus()
                        Exit Sub
                    End If
                End If

                    If Me.RabattBasis = 1 And Me.VKMe = 255 Then
                        MessageBox.Show("Die Konstellation aus Rabatt-Basis >Menge<" & vbCrLf &
                                    "und der Angabe Euro ist nicht zulässig!" & vbCrLf & vbCrLf &
                                    "Bitte die Konstellation prüfen und anpassen!", "Konstellation falsch", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        nbMenge.Focus()
                        Exit Sub
                    End If

                    If (Me.RabattBasis = 2 Or Me.RabattBasis = 3) And Not Me.VKMe = 255 Then
                        MessageBox.Show("Die Konstellation aus Rabatt-Basis >Preis oder Umsatz<" & vbCrLf &
                                    "in Verbindung mit einer Mengeneinheit ist nicht zulässig!" & vbCrLf & vbCrLf &
                                    "Bitte die Konstellation prüfen und anpassen!", "Konstellation falsch", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        nbMenge.Focus()
                        Exit Sub
                    End If

                ' Ergebnis is indexed as a sequence: element 0 is shown as net unit price, element
                ' 1 as net total price.
                Ergebnis = modDBZugriffe.fctVKPreisVorschau(Me.ArtikelIdent, cbQualID1.Text, CDec(nbMenge.Text), Me.VKMe, CDec(nbStandardpreisNetto.Text),
                                                                      modSettings.subReadBoolean("StrgLagerQualID1Aktiv", "S"), cbRabattBasis.SelectedValue, cbRabattArt.SelectedValue, cbRabattVerfahren.SelectedValue,
                                                                      modSettings.fctReadByte("DefAnzDezPreisNetto", "S"))

                decVkPreisNetto = Ergebnis(0)
                nbEinzelpreisNetto.Text = decVkPreisNetto.ToString("N" & fctReadByte("DefAnzDezPreisNetto", "S"))

                decStandardpreis = CDec(nbStandardpreisNetto.Text)
                ' Example: a net standard price of 10,00 at rate 19 gives 11,90.
                nbStandardpreisBrutto.Text = (decStandardpreis * (1 + (UmsatzsteuerSatz / 100))).ToString("N" & fctReadByte("DefAnzDezPreisBrutto", "S"))

                decMenge = Ergebnis(1)
                ' Despite its name, decMenge holds element 1 of the result and is shown as the net
                ' total.
                nbGesamtpreisNetto.Text = decMenge.ToString("N" & fctReadByte("DefAnzDezPreisNetto", "S"))

                ' Gross is computed from the rounded net text, not the raw result. Example with
                ' two decimals: a net price of 3,333 shows as 3,33; at 19 it gives 3,9627, shown
                ' 3,96; the total for quantity 3 is 3,96 * 3 = 11,88.
                nbEinzelpreisBrutto.Text = (CDec(nbEinzelpreisNetto.Text) * (1 + (UmsatzsteuerSatz / 100))).ToString("N" & modSettings.fctReadByte("DefAnzDezPreisBrutto", "S"))
                nbGesamtpreisBrutto.Text = (CDec(nbEinzelpreisBrutto.Text) * CDec(nbMenge.Text)).ToString("N" & modSettings.fctReadByte("DefAnzDezPreisBrutto", "S"))

                ' The zero result has already been written to the fields before this message
                ' appears.
                If Ergebnis(0) = 0 Then
                    MessageBox.Show("Das System konnte keinen Preis errechnen!" & vbCrLf &
                                        vbCrLf &
                                        "Folgende Gründe können vorliegen: " & vbCrLf &
                                        " - Die Menge liegt außerhalb der Grenzen" & vbCrLf &
                                        "     Nehmen Sie einen zusätzlichen Rabattsatz" & vbCrLf &
                                        "     auf mit einem Höchstwert oder der Menge 0,0" & vbCrLf &
                                        "     (Wird als unendlich interpretiert)" & vbCrLf &
                                        " - Rabatt-Art Menge verlangt eine Einheit ungleich Eur" & vbCrLf &
                                        " - Rabatt-Art Preis oder Umsatz verlangen die Einheit Eur", "Berechnungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        Catch oExcIndex As IndexOutOfRangeException
            MessageBox.Show("Fehler")

        Catch oExcept As Exception
            Dim myEx = {Me.Name, "subVorschaupreis", Err.Number, Err.Description, "Die Menge ist zu groß!"}
            fctShowMessageError(myEx, "Vorschaupreis berechnen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Interaktionen Icons, Buttons, Menupunkte"

    ''' <summary>
    ''' Only this path writes the window settings; FormClosing does nothing.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As System.EventArgs) Handles btnAbbrechen.Click
        subSchreibenSettings()
        Me.Close()
    End Sub

#End Region

#Region "Sonstige Ereignisse"

    Private Sub frmArtikelRabatte_PreisVorschauSng_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

#End Region

#Region "Eigenschaften das Frames"

    ''' <summary>
    ''' An empty stored size skips the restore entirely, and a stored splitter distance of 0 keeps
    ''' the current one. On error the size is reset to 0,0 so the next load falls back to the
    ''' designer layout.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            If Not fctReadSize("frmArtikelRabatte_PVSng_Size", "A").IsEmpty Then
                Me.Size = fctReadSize("frmArtikelRabatte_PVSng_Size", "A")
                Me.Location = fctReadPoint("frmArtikelRabatte_PVSng_Location", "A")
                Me.scPreisMenge.SplitterDistance = If(modSettings.fctReadInt32("frmArtikelRabatte_PVSng_scPreisMenge_SD", "A") = 0, scPreisMenge.SplitterDistance, modSettings.fctReadInt32("frmArtikelRabatte_PVSng_scPreisMenge_SD", "A"))
            End If
        Catch oExcept As Exception
            Dim myEx = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen " & "für das Frame lassen sich nicht lesen"}
            fctShowMessageError(myEx, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            subWriteSize("frmArtikelRabatte_PVSng_Size", New Size(0, 0), "A")
            bolSizeReset = True
        End Try

    End Sub

    ''' <summary>
    ''' Skipped after a failed read so the reset size survives.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset = False Then
                subWriteSize("frmArtikelRabatte_PVSng_Size", Me.Size, "A")
                subWritePoint("frmArtikelRabatte_PVSng_Location", Me.Location, "A")
                subWriteInt32("frmArtikelRabatte_PVSng_scPreisMenge_SD", Me.scPreisMenge.SplitterDistance, "A")
            End If
        Catch oExcept As Exception
            Dim myEx = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen " & "für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(myEx, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' sender.name is resolved at run time; the control name becomes Woher in subBerechnen.
    ''' </summary>
    Private Sub Aktion_Berechnen(sender As Object, e As EventArgs) Handles cbQualID1.TextChanged, cbRabattArt.TextChanged, cbRabattBasis.TextChanged, cbRabattVerfahren.TextChanged, nbMenge.TextChanged, nbStandardpreisNetto.TextChanged
        If bolStart = True Then
            subBerechnen(sender.name.ToString)
        End If

    End Sub
End Class
