' Option Compare Text makes string comparisons in this file case-insensitive, so checks such as
' strAktion = "NEW" also match "new". The Load handler prepares the data, reads start values,
' settings and database records, then binds the controls. It then applies settings that depend on
' the action: new articles get quality labels, panel layout and price decimals, while others get
' grid settings. After the form appears, the Shown handler sets focus and, for a new article,
' fills in the article number. Otherwise it restores the saved splitter positions.
Option Compare Text

Partial Public Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"
    '===================================================================

#Region "Eigenschaften"
#End Region 'Eigenschaften
#End Region 'Deklarationen

#Region "Methoden"
    '===================================================================
#Region "Allgemein"
    '-------------------------------------------------------------------
    Private Sub frmArtikelQuickSng_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        MakeDatenPool(False)

#Region "LesenStartwerte"
        subLesenStartwerte()
        ' Quick entries are only requested when a new article is being created.
        If strAktion = "NEW" Then
            subQuickAngaben()
        End If
#End Region

#Region "Globale Einstellungen Laden"
        subLesenSettings()
#End Region

#Region "DB-Methoden"
        subDBZugriff()
#End Region

#Region "Init-Methoden"
        ' When editing or deleting and no article was loaded, the form closes before any binding
        ' happens.
        If intAnzahlArtikelQuick = 0 And strAktion <> "NEW" Then
            Me.Close()
            Exit Sub
        End If
        subDatenBindung()
        ' Keeps the bound article number as it stood before subDoAction runs.
        strArtikelnummerOld = _01txbArtikelnummer.Text
        subDoAction()

        If strAktion = "NEW" Then
            lblQualID1.Text = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
            lblQualID2.Text = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
            ' A panel is collapsed whenever its quality setting is inactive.
            scDynLieferant__QualID1.Panel2Collapsed = Not subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
            scDynQualID2__Bestand.panel1Collapsed = Not subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)

            ' Purchase and sales prices share the same net and gross decimal settings.
            nbPreisEKNetto.Decimale = fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            nbPreisEKBrutto.Decimale = fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing)
            nbPreisVKNetto.Decimale = fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing)
            nbPreisVKBrutto.Decimale = fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing)
        Else
            subSettingsAlleDGV()
        End If
        ' Controls become read-only for DEL or OnlyRead, so the three grids are re-enabled
        ' afterwards; placed earlier, they would be disabled again.
        subControlStyle(Me, False, IIf(strAktion = "DEL" Or OnlyRead, True, False))
        dgvArtikelVarianten.Enabled = True
        dgvArtikelPreiseStd.Enabled = True
        dgvLager.Enabled = True

#Region "StandartIni"
        If strAktion <> "NEW" Then
            cbVKMe.Visible = False
            lblVKMe.Visible = False
        End If

        intStart = 1
#End Region
#End Region
    End Sub
    '-------------------------------------------------------------------
    Private Sub frmArtikelQuickSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Each Focus call moves the focus on, so only txbArtikelbezeichnung1 keeps it.
        nbPreisEKNetto.Focus()
        nbPreisEKBrutto.Focus()
        nbPreisVKNetto.Focus()
        nbPreisVKBrutto.Focus()
        nbBestand.Focus()
        txbArtikelbezeichnung1.Focus()

        ' Autogenerieren der Artikelnummer
        If strAktion = "NEW" Then
            Dim strResult() As String
            If subReadBoolean("StrgNumKreisArtikelAutogenerate", "S"c, Nothing) = True Then
                _01txbArtikelnummer.Text = ""

                strResult = fctNeueAutoNummerArray("Artikel")
                ' A non-empty first element signals an error; the number stays blank and the
                ' handler stops.
                If strResult(0) <> "" Then subFehlerFalschesFormat(strResult(0), strResult(2), strResult(3), strResult(4), strResult(5)) : Exit Sub

                _01txbArtikelnummer.Text = strResult(1)

                ' Writes the number into the current row of bsArtikel, not only into the textbox.
                bsArtikel.Current("Artikelnummer") = _01txbArtikelnummer.Text
            Else
                _01txbArtikelnummer.Text = ""
                bsArtikel.Current("Artikelnummer") = ""
            End If
        End If

        If strAktion <> "NEW" Then
            ' A stored value of 0 counts as unset and keeps the existing splitter distance.
            scZusatzdaten1.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scZusatzdaten1_SD", "A"c, Nothing) = 0, scZusatzdaten1.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scZusatzdaten1_SD", "A"c, Nothing))
            scZusatzdaten2.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scZusatzdaten2_SD", "A"c, Nothing) = 0, scZusatzdaten2.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scZusatzdaten2_SD", "A"c, Nothing))
        End If
    End Sub
    '-------------------------------------------------------------------
#End Region 'Allgemein

#End Region 'Methoden

End Class
