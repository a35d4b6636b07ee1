' Fills the current booking detail row and its form controls from the selected article, and reacts
' when the user switches between original and internal texts. subSetArtikelDaten reads
' bsArtikelSng.Current, writes each value into bsDetailsSng.Current and shows the same value in
' the matching control. The booking type in byteBuchungsArtIdent picks the unit and the displayed
' tax rate, and the article's InfoBasis flag picks which set of texts is copied. Both radio
' buttons share one click handler, and it acts only when the detail row already has a nonzero
' ArtikelIdent.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class frmBuchungsDetailsSng
 Inherits System.Windows.Forms.Form

 ''' <summary>
 ''' Copies the current article row into the current detail row and its controls. An exception stops
 ''' the copy at that step and is shown in a message, and fields set before it keep their new values.
 ''' </summary>
 Private Sub subSetArtikelDaten()
  Dim strFmt As String, deMwst As Decimal
  Try
   ' InfoBasis is copied first, and the radio buttons are set from it as exact opposites. The same
   ' flag later decides which set of texts is copied.
   bsDetailsSng.Current("InfoBasis") = bsArtikelSng.Current("InfoBasis")
   'Set Artikeldaten auf die Felder
   rbOriginal.Checked = bsArtikelSng.Current("InfoBasis")
   rbIntern.Checked = Not bsArtikelSng.Current("InfoBasis")
   ' Orders take the article's purchase unit (EKMeIdent), and every other booking type takes the
   ' sales unit (VKMeIdent). The row and cbVKMe always get the same unit.
   If byteBuchungsArtIdent = eSysBuchart.Bestellung Then
    bsDetailsSng.Current("MeIdent") = bsArtikelSng.Current("EKMeIdent")
    cbVKMe.SelectedValue = bsArtikelSng.Current("EKMeIdent")
   Else
    bsDetailsSng.Current("MeIdent") = bsArtikelSng.Current("VKMeIdent")
    cbVKMe.SelectedValue = bsArtikelSng.Current("VKMeIdent")
   End If
   ' The row always receives the article's own rate. Only the displayed rate below depends on the
   ' booking type.
   bsDetailsSng.Current("UmsatzsteuerSatz") = bsArtikelSng.Current("UmsatzsteuerSatz")
   '''''''''Preise werte aus
   deMwst = 0
   ' For orders and delivery notes the shown rate is forced to 0. An article with rate 19 shows 0
   ' there but 19 for any other booking type.
   If byteBuchungsArtIdent = eSysBuchart.Bestellung Or byteBuchungsArtIdent = eSysBuchart.Lieferschein Then 'kein ekbereich
    deMwst = 0
   Else
    deMwst = bsArtikelSng.Current("UmsatzsteuerSatz")
   End If
   ' ADSUStProz sets the number of decimals. With ADSUStProz = 2, a rate of 19 is shown as 19.00
   ' with the culture's separators.
   nbMwstSatz.Text = deMwst.ToString("N" & ADSUStProz.ToString)
   ' The storage unit is only shown in the combo box and is not written into the detail row.
   cbLagerMe.SelectedValue = bsArtikelSng.Current("LagerMeIdent")
   bsDetailsSng.Current("Skonto") = bsArtikelSng.Current("Skonto")
   chbSkonto.Checked = bsArtikelSng.Current("Skonto")
   bsDetailsSng.Current("Provision") = bsArtikelSng.Current("Provision")
   chbProvision.Checked = bsArtikelSng.Current("Provision")
   bsDetailsSng.Current("ArtikelRabatt") = bsArtikelSng.Current("Artikelrabatt")
   chbArtikelRabatt.Checked = bsArtikelSng.Current("Artikelrabatt")
   bsDetailsSng.Current("AutoBestellung") = bsArtikelSng.Current("AutoBestellung")
   chbAutoBestellung.Checked = bsArtikelSng.Current("AutoBestellung")
   bsDetailsSng.Current("AutoBestandsanpassung") = bsArtikelSng.Current("Autobestandsanpassung")
   chbAutoBestandsanpassung.Checked = bsArtikelSng.Current("AutoBestandsanpassung")
   bsDetailsSng.Current("BuchungUnterbestand") = bsArtikelSng.Current("BuchungUnterbestand")
   chbBuchungUnterbestand.Checked = bsArtikelSng.Current("BuchungUnterbestand")
   bsDetailsSng.Current("Lagerhaltig") = bsArtikelSng.Current("Lagerhaltig")
   chbLagerhaltig.Checked = bsArtikelSng.Current("Lagerhaltig")
   ' True copies the original texts, and False copies the internal ones, which are stored in the
   ' same detail columns.
   If bsArtikelSng.Current("InfoBasis") = True Then
    bsDetailsSng.Current("ArtikelBezeichnung1") = bsArtikelSng.Current("Artikelbezeichnung1")
    ' The row keeps a DBNull value as it is, while the text box shows an empty string instead.
    txbArtikelbezeichnung1.Text = If(Not IsDBNull(bsArtikelSng.Current("Artikelbezeichnung1")), bsArtikelSng.Current("Artikelbezeichnung1"), "")

    bsDetailsSng.Current("ArtikelBezeichnung2") = bsArtikelSng.Current("Artikelbezeichnung2")
    txbArtikelbezeichnung2.Text = If(Not IsDBNull(bsArtikelSng.Current("Artikelbezeichnung2")), bsArtikelSng.Current("Artikelbezeichnung2"), "")
    bsDetailsSng.Current("ArtikelBeschreibung") = bsArtikelSng.Current("Beschreibung")
    rtbBeschreibung.Rtf = If(Not IsDBNull(bsArtikelSng.Current("Beschreibung")), bsArtikelSng.Current("Beschreibung"), "")
    bsDetailsSng.Current("DruckenBeschreibung") = bsArtikelSng.Current("DruckenBeschreibung")
    ' A DBNull flag becomes 0, so the checkbox is left unchecked.
    chbDruckenBeschreibung.Checked = If(Not IsDBNull(bsArtikelSng.Current("DruckenBeschreibung")), bsArtikelSng.Current("DruckenBeschreibung"), 0)
   Else
    bsDetailsSng.Current("Artikelbezeichnung1") = bsArtikelSng.Current("InterneArtikelbezeichnung1")
    txbArtikelbezeichnung1.Text = If(Not IsDBNull(bsArtikelSng.Current("InterneArtikelbezeichnung1")), bsArtikelSng.Current("InterneArtikelbezeichnung1"), "")

    bsDetailsSng.Current("Artikelbezeichnung2") = bsArtikelSng.Current("InterneArtikelbezeichnung2")
    txbArtikelbezeichnung2.Text = If(Not IsDBNull(bsArtikelSng.Current("InterneArtikelbezeichnung2")), bsArtikelSng.Current("InterneArtikelbezeichnung2"), "")

    bsDetailsSng.Current("ArtikelBeschreibung") = bsArtikelSng.Current("InterneBeschreibung")
    rtbBeschreibung.Rtf = If(Not IsDBNull(bsArtikelSng.Current("InterneBeschreibung")), bsArtikelSng.Current("InterneBeschreibung"), "")

    bsDetailsSng.Current("DruckenBeschreibung") = bsArtikelSng.Current("DruckenBeschreibungIntern")
    chbDruckenBeschreibung.Checked = If(Not IsDBNull(bsArtikelSng.Current("DruckenBeschreibungIntern")), bsArtikelSng.Current("DruckenBeschreibungIntern"), 0)
   End If

  Catch exc As Exception
   ' The error text is shown with the form's title as the caption.
   System.Windows.Forms.MessageBox.Show(exc.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
  End Try
 End Sub
 Private Sub tpKopfFussinfo_Enter(sender As Object, e As EventArgs) Handles tpKopfFussinfo.Enter

 End Sub

 Private Sub rbOriginal_Click(sender As Object, e As EventArgs) Handles rbIntern.Click, rbOriginal.Click
  ' An ArtikelIdent of 0 means no article is assigned yet, so clicking either button then changes
  ' nothing.
  If bsDetailsSng.Current("ArtikelIdent") <> 0 Then
   Call subExternInternDaten()
  End If
 End Sub


End Class
