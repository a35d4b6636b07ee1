' Copies either the article's original or internal texts into the current booking detail row and
' its editors, opens article dialogs from a context menu, and drives price determination from the
' booking quantity field. The quantity handlers share decBuchmengeOld and PECountLoop with
' subPreisermittlung: TextChanged prices each changed value and stores it, while Enter and the
' pricing button reset the round counter. Quantity changes have effect only while intStart is 1,
' and every pricing path skips the Bestellung and Lieferschein booking types.
' subKB_Preisgestaltung returns three pricing flags for an address through ByRef arguments. Option
' Compare Text makes string comparisons here, such as the menu-name Select Case, case-insensitive.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports ClassSmarty
Imports vb = Microsoft.VisualBasic
Imports System.Math

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The text source follows rbOriginal: when it is checked, the original texts are used and
    ''' rbIntern is cleared; otherwise rbIntern is forced on and the internal texts are used.
    ''' </summary>
    Private Sub subExternInternDaten()
        If rbOriginal.Checked Then
            rbIntern.Checked = False
            ' The bound row receives the article value as is, DBNull included, while the controls
            ' below get "" or 0 in its place.
            bsDetailsSng.Current("ArtikelBezeichnung1") = bsArtikelSng.Current("Artikelbezeichnung1")
            txbArtikelbezeichnung1.Text = If(Not IsDBNull(bsArtikelSng.Current("Artikelbezeichnung1")), bsArtikelSng.Current("Artikelbezeichnung1"), "")
            bsDetailsSng.Current("ArtikelBezeichnung2") = bsArtikelSng.Current("Artikelbezeichnung2")
            txbArtikelbezeichnung2.Text = If(Not IsDBNull(bsArtikelSng.Current("Artikelbezeichnung2")), bsArtikelSng.Current("Artikelbezeichnung2"), "")
            bsDetailsSng.Current("ArtikelBeschreibung") = bsArtikelSng.Current("Beschreibung")
            rtbBeschreibung.Rtf = If(Not IsDBNull(bsArtikelSng.Current("Beschreibung")), bsArtikelSng.Current("Beschreibung"), "")
            bsDetailsSng.Current("DruckenBeschreibung") = bsArtikelSng.Current("DruckenBeschreibung")
            ' A DBNull flag becomes 0, which converts to an unchecked box.
            chbDruckenBeschreibung.Checked = If(Not IsDBNull(bsArtikelSng.Current("DruckenBeschreibung")), bsArtikelSng.Current("DruckenBeschreibung"), 0)
        Else
            rbIntern.Checked = True
            ' Internal texts fill the same detail columns as the original ones, so the row keeps
            ' no record of which source was chosen.
            bsDetailsSng.Current("Artikelbezeichnung1") = bsArtikelSng.Current("InterneArtikelbezeichnung1")
            txbArtikelbezeichnung1.Text = If(Not IsDBNull(bsArtikelSng.Current("InterneArtikelbezeichnung1")), bsArtikelSng.Current("InterneArtikelbezeichnung1"), "")
            bsDetailsSng.Current("Artikelbezeichnung2") = bsArtikelSng.Current("InterneArtikelbezeichnung2")
            txbArtikelbezeichnung2.Text = If(Not IsDBNull(bsArtikelSng.Current("InterneArtikelbezeichnung2")), bsArtikelSng.Current("InterneArtikelbezeichnung2"), "")
            bsDetailsSng.Current("ArtikelBeschreibung") = bsArtikelSng.Current("InterneBeschreibung")
            rtbBeschreibung.Rtf = If(Not IsDBNull(bsArtikelSng.Current("InterneBeschreibung")), bsArtikelSng.Current("InterneBeschreibung"), "")
            bsDetailsSng.Current("DruckenBeschreibung") = bsArtikelSng.Current("DruckenBeschreibungIntern")
            chbDruckenBeschreibung.Checked = If(Not IsDBNull(bsArtikelSng.Current("DruckenBeschreibungIntern")), bsArtikelSng.Current("DruckenBeschreibungIntern"), 0)
        End If
    End Sub

    ''' <summary>
    ''' A single handler serves four menu items and dispatches on the late-bound sender.Name, so
    ''' each case string must match an item's Name.
    ''' </summary>
    Private Sub cmstArtikelnummer_Click(sender As Object, e As EventArgs) _
Handles cmstArtikelnummer_miNeu.Click, cmstArtikelnummer_miUebersicht.Click, cmstArtikelnummer_miAnzeigen.Click, cmstArtikelnummer_miUebersichtAV.Click
        Select Case sender.Name
            Case "cmstArtikelnummer_miUebersicht"
                Using frmASM As New frmArtikelSMMulti
                    If frmASM.ShowDialog = DialogResult.OK Then
                        ' The picked article is applied only when the overview closes with OK.
                        cbArtikelIdent.SelectedValue = frmASM.ArtikelSMMulti_ArtikelIdent
                    End If
                End Using
            Case "cmstArtikelnummer_miNeu"
                Using frmAQSng As New frmArtikelQuickSng
                    ' Ident 0 with action "NEW" opens the dialog for a new article; only a
                    ' positive returned ident is applied, so a cancelled or failed creation leaves
                    ' the selection unchanged.
                    frmAQSng.intArtikelIdent = 0
                    frmAQSng.strAktion = "NEW"
                    frmAQSng.OnlyRead = False
                    If frmAQSng.ShowDialog = DialogResult.OK Then
                        If frmAQSng.intArtikelIdent > 0 Then cbArtikelIdent.SelectedValue = frmAQSng.intArtikelIdent
                    End If
                End Using
            Case "cmstArtikelnummer_miAnzeigen"
                ' A value of 0 or below means no article is selected, so no dialog is opened.
                If cbArtikelIdent.SelectedValue <= 0 Then
                    MessageBox.Show("Keine Artikelnummer eingetragen!", "Fehlende Artikelnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Using frmAQSng As New frmArtikelQuickSng
                        frmAQSng.intArtikelIdent = CInt(cbArtikelIdent.SelectedValue)
                        frmAQSng.strAktion = "EDIT"
                        ' Opened read-only for viewing, so the dialog result is not used.
                        frmAQSng.OnlyRead = True
                        If frmAQSng.ShowDialog = DialogResult.OK Then

                        End If
                    End Using
                End If
            Case "cmstArtikelnummer_miUebersichtAV"
                ' The availability view is shown only when the multi-warehouse binding source
                ' exists and holds at least one row, the same guard as the right-click handler
                ' below.
                If Not IsNothing(bsAVLagerMulti) AndAlso bsAVLagerMulti.Count > 0 Then
                    subAVLager_Multianzeige()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' A right click on the quality field shows stock available in other warehouses; any exception
    ''' is swallowed so the click never produces an error.
    ''' </summary>
    Private Sub txbQualID1_MouseDown(sender As Object, e As MouseEventArgs) Handles txbQualID1.MouseDown
        Try
            If e.Button = MouseButtons.Right Then
                '---> Anzeige aktuell verfügbarer Lagerbestand in anderen Lagern, wenn verfügbar
                If Not IsNothing(bsAVLagerMulti) AndAlso bsAVLagerMulti.Count > 0 Then
                    subAVLager_Multianzeige()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entering the quantity field starts a fresh pricing round.
    ''' </summary>
    Private Sub nbBuchMenge_Enter(sender As Object, e As EventArgs) Handles nbBuchMenge.Enter
        KeineNeueRunde = False
        PECountLoop = 0    '---> Parameter für den Ablauf eines Durchganges bei der Preisermittlung
    End Sub
    Private Sub nbBuchmenge_Leave(sender As Object, e As EventArgs) Handles nbBuchMenge.Leave
        Try
            ' CDec throws InvalidCastException on input such as a lone "-" sign; the user is told
            ' and focus returns to the field.
            If intStart = 1 Then
                If Not decBuchmengeOld = CDec(nbBuchMenge.Text) Then
                    '---> Änderung Buchmenge und wieder verlassen der Buchmenge, das Nachkommastellenfenster für die Preisgestaltung freigeben
                    decBuchmengeOld = nbBuchMenge.Text
                    ' The pricing button is enabled for every booking type except Bestellung and
                    ' Lieferschein.
                    If Not (byteBuchungsArtIdent = eSysBuchart.Bestellung Or byteBuchungsArtIdent = eSysBuchart.Lieferschein) Then
                        _01btnPreisermittlung.Enabled = True
                    End If
                End If
            End If
        Catch inv_Cast As InvalidCastException
            MessageBox.Show("Es wurde nur ein Vorzeichen eingetragen!" & vbNewLine & vbNewLine _
                            & "Bitte den Eintrag kontrollieren!", "Kontrolle Buchungsmenge", MessageBoxButtons.OK, MessageBoxIcon.Information)
            nbBuchMenge.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub nbBuchMenge_TextChanged(sender As Object, e As EventArgs) Handles nbBuchMenge.TextChanged
        ' An InvalidCastException from partial input, such as a lone sign while typing, is ignored
        ' here; Leave reports it once the field is left.
        Try
            If intStart = 1 Then
                ' decBuchmengeOld is set here to the quantity being priced, so every keystroke that
                ' differs from the last priced value runs pricing again. Example: old 5, typing "12"
                ' prices at 1 and again at 12; Leave then finds 12 already stored.
                If Not decBuchmengeOld = CDec(nbBuchMenge.Text) Then
                    ' For Bestellung and Lieferschein decBuchmengeOld is not updated here, so
                    ' Leave stores the new quantity instead.
                    If Not (byteBuchungsArtIdent = eSysBuchart.Bestellung Or byteBuchungsArtIdent = eSysBuchart.Lieferschein) Then
                        _01btnPreisermittlung.Enabled = True
                        decBuchmengeOld = CDec(nbBuchMenge.Text)
                        ' While the user types, each new quantity starts a new pricing round.
                        If nbBuchMenge.Focused Then PECountLoop = 0
                        '---> Preisermittlung durchführen und auszeichnen, sobald eine Ziffer oder der Startknopf der Preisermittlung betätigt wird
                        subPreisermittlung()
                    End If
                End If
            End If
        Catch inv_Cast As InvalidCastException
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The button resets the round counter before pricing, so each click runs a complete round just
    ''' as a new keystroke does.
    ''' </summary>
    Private Sub _01btnPreisermittlung_Click(sender As Object, e As EventArgs) Handles _01btnPreisermittlung.Click
        If Not (byteBuchungsArtIdent = eSysBuchart.Bestellung Or byteBuchungsArtIdent = eSysBuchart.Lieferschein) Then
            PECountLoop = 0    '---> Parameter für den Ablauf eines Durchganges bei der Preisermittlung
            subPreisermittlung()
        End If
    End Sub

    ''' <summary>
    ''' The flags reach the caller only through the ByRef arguments; if the call fails before they
    ''' are assigned, they keep the values the caller passed in and an error box is shown.
    ''' </summary>
    Public Sub subKB_Preisgestaltung(ByVal AdressenIdent As Integer, ByVal DelFlag As Boolean,
                                     ByRef SonderpreisAktiv As Boolean,
                                     ByRef KategoriepreisAktiv As Boolean,
                                     ByRef KundenpreisAktiv As Boolean)
        Try
            Using SqlConPE As New SqlConnection
                SqlConPE.ConnectionString = strConnectionString
                Using sqlCmdPE As New SqlCommand
                    sqlCmdPE.Connection = SqlConPE
                    sqlCmdPE.CommandType = CommandType.StoredProcedure
                    '**** Store Procedure Preisgestaltung selektieren
                    sqlCmdPE.CommandText = "usp_SelectBuchungsDetails_KB_Preisgestaltung"
                    With sqlCmdPE.Parameters
                        .Add("@AdressenIdent", SqlDbType.Int).Value = AdressenIdent
                        .Add("@DelFlag", SqlDbType.Bit).Value = DelFlag
                        .Add("@SonderpreisAktiv", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@KategoriepreisAktiv", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@KundenpreisAktiv", SqlDbType.Bit).Direction = ParameterDirection.Output
                    End With
                    If SqlConPE.State = ConnectionState.Closed Then SqlConPE.Open()
                    ' ExecuteScalar only runs the procedure; its return value is discarded and the
                    ' results come from the output parameters.
                    sqlCmdPE.ExecuteScalar()
                    ' Closing before reading is fine because the output values already sit in the
                    ' Parameters collection once execution completes.
                    SqlConPE.Close()
                    ' A DBNull output counts as False, so an unset flag never switches that price
                    ' type on.
                    SonderpreisAktiv = IIf(IsDBNull(sqlCmdPE.Parameters("@SonderpreisAktiv").Value), False, sqlCmdPE.Parameters("@SonderpreisAktiv").Value)
                    KategoriepreisAktiv = IIf(IsDBNull(sqlCmdPE.Parameters("@KategoriepreisAktiv").Value), False, sqlCmdPE.Parameters("@KategoriepreisAktiv").Value)
                    KundenpreisAktiv = IIf(IsDBNull(sqlCmdPE.Parameters("@KundenpreisAktiv").Value), False, sqlCmdPE.Parameters("@KundenpreisAktiv").Value)

                End Using
            End Using
        Catch ex As Exception
            Dim strText, strTitel As String
            strTitel = "Datenbankverbindung"
            ' Inside the Catch, Err.Number and Err.Description reflect the caught exception.
            strText = "Funktion    : subKB_Preisgestaltung" & vbNewLine &
                "Fehlernummer: " & Err.Number & vbNewLine &
                "Fehlertext  : " & Err.Description
            MessageBox.Show(strText, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
