' Creates a new article record through a stored procedure and restores the form's saved window and
' grid layout. fctIncludeRecord gathers the current rows of bsArtikel, bsVarianten, bsLager and
' bsPreise into one procedure call on the shared connection con. It then writes the returned
' article identity back into the ArtikelQuick table and intArtikelIdent, and hands over to
' subUpdateMulti. subLesenSettings reads size, location, splitter positions and column layouts
' under separate keys for the NEW mode and the other mode, and on failure clears the stored size.
' Under Option Compare Text, string comparisons such as strAktion = "NEW" ignore case.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    'Steuerelemente

    'Variablen

#Region "Properties"
#End Region

#End Region

#Region "Funktionen"

#Region "Record Aktionen"
    ''' <summary>
    ''' Sends one call to usp_IdentityNewArtikelQuick and returns True once that call and
    ''' subUpdateMulti finish. There is no Try block, so a failing open, procedure call or update
    ''' raises its exception to the caller. Each binding source's Current must already be on the row
    ''' of the article being created, because every input value is read from there.
    ''' </summary>
    Public Function fctIncludeRecord() As Boolean

        'Connection aufbauen
        con.ConnectionString = strConnectionString
        'Command Objeckt
        Dim cmd As New SqlCommand With {
            .Connection = con,
            .CommandType = CommandType.StoredProcedure,
            .CommandText = "usp_IdentityNewArtikelQuick"
        }

        'Parameter hinzufügen
        With cmd.Parameters
            'Tabelle tbl_Artikel
            .Add("@Artikelnummer", SqlDbType.VarChar, 30).Value = bsArtikel.Current("Artikelnummer")
            ' Values go out as they stand in the current row; the sizes given here set the most
            ' characters each VarChar parameter sends.
            .Add("@MatchCode", SqlDbType.VarChar, 30).Value = bsArtikel.Current("MatchCode")
            .Add("@WarengruppenIdent", SqlDbType.SmallInt).Value = bsArtikel.Current("WarengruppenIdent")
            .Add("@Artikelbezeichnung1", SqlDbType.VarChar, 70).Value = bsArtikel.Current("Artikelbezeichnung1")
            .Add("@Artikelbezeichnung2", SqlDbType.VarChar, 70).Value = bsArtikel.Current("Artikelbezeichnung2")
            .Add("@Serienbezeichnung", SqlDbType.VarChar, 50).Value = bsArtikel.Current("Serienbezeichnung")
            ' @MeIdent takes its value from the VKMeIdent column, so the row and procedure names
            ' differ here.
            .Add("@MeIdent", SqlDbType.SmallInt).Value = bsArtikel.Current("VKMeIdent")
            .Add("@Beschreibung", SqlDbType.NText).Value = bsArtikel.Current("Beschreibung")
            .Add("@Bemerkung", SqlDbType.Text).Value = bsArtikel.Current("Bemerkung")
            .Add("@MeStaffelAktiv", SqlDbType.Bit).Value = bsArtikel.Current("MeStaffelAktiv")
            .Add("@UmsatzsteuerNummer", SqlDbType.TinyInt).Value = bsArtikel.Current("UmsatzsteuerNummer")
            'Tabelle tbl_ArtikelLieferanten
            .Add("@LieferantenIdent", SqlDbType.Int).Value = bsVarianten.Current("LieferantenIdent")
            ' Supplier values come from bsVarianten, stock values from bsLager and the sales price
            ' from bsPreise, so those sources must already hold the new article's entries.
            .Add("@QualID1", SqlDbType.VarChar, 10).Value = bsVarianten.Current("QualID1")
            'Tabelle tbl_ArtikelLager
            .Add("@QualID2", SqlDbType.VarChar, 10).Value = bsLager.Current("QualID2")
            'Tabelle tbl_ArtikelPreise
            .Add("@VKPreisNetto", SqlDbType.Money).Value = bsPreise.Current("VKPreisNetto")
            'Variante
            .Add("@PreisEKNetto", SqlDbType.Money).Value = bsVarianten.Current("PreisEKNetto")
            .Add("@LagerBestand", SqlDbType.Decimal, 9).Value = bsLager.Current("LagerBestand")
            .Add("@Autobestellung", SqlDbType.Bit).Value = bsArtikel.Current("AutoBestellung")
            .Add("@AutoBestandsanpassung", SqlDbType.Bit).Value = bsArtikel.Current("AutoBestandsanpassung")
            .Add("@BuchungUnterbestand", SqlDbType.Bit).Value = bsArtikel.Current("BuchungUnterbestand")
            .Add("@Lagerhaltig", SqlDbType.Bit).Value = bsArtikel.Current("Lagerhaltig")
            .Add("@Provision", SqlDbType.Bit).Value = bsArtikel.Current("Provision")
            'Neu 13.12.2019
            .Add("@Skonto", SqlDbType.Bit).Value = bsArtikel.Current("Skonto")
            .Add("@Artikelrabatt", SqlDbType.Bit).Value = bsArtikel.Current("Artikelrabatt")
            'Output Variablen
            .Add("@identityArtikel", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@identityLager", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@identityPreis", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@identityVariante", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        'Verbindung aufbauen
        If con.State = ConnectionState.Closed Then
            ' The connection is opened only when closed and is not closed again in this method, so
            ' it stays open after the method returns.
            con.Open()
        End If

        'Query ausführen
        cmd.ExecuteNonQuery()

        'Dataset
        Dim dtArtikelQuick As DataTable = dsArtikel.Tables("ArtikelQuick")
        'neuen Key aktualisieren
        dtArtikelQuick.Columns("ArtikelIdent").ReadOnly = False
        ' The key column is writable only between the two ReadOnly assignments; writing a
        ' read-only DataColumn raises an exception. Setting ReadOnly back afterwards keeps the key
        ' from being edited through the bound controls.
        bsArtikel.Current("ArtikelIdent") = cmd.Parameters("@identityArtikel").Value
        'Für Programm: Ist wichtig, erzeugt einen bearbeiteten Record
        intArtikelIdent = cmd.Parameters("@identityArtikel").Value
        'KeyFeld wieder grauen
        dtArtikelQuick.Columns("ArtikelIdent").ReadOnly = True

        'Multilagerhaltung, Lieferantenverknüpfung und Bestand aktualisieren
        subUpdateMulti("")

        Return True

    End Function

#End Region

#Region "Settings"
    ''' <summary>
    ''' Restores the layout saved for the current mode. In the NEW mode it sets size, location and
    ''' seven splitters; otherwise it sets size, location, two splitters and the column order and
    ''' widths of three grids. Everything sits in one Try, so settings applied before a failure stay
    ''' in place.
    ''' </summary>
    Public Sub subLesenSettings()

        Try
            Dim astrZeilen, astrSpalten As String()
            Dim strZeile As String
            Dim astrSpalteP, astrSpalteL As String()

            If strAktion = "NEW" Then
                'Lesen der Grössen Position aus der Registry
                If Not fctReadSize("frmArtikelQuickSngNEW_Size", "A"c, Nothing).IsEmpty Then
                    With Me
                        .Size = fctReadSize("frmArtikelQuickSngNEW_Size", "A"c, Nothing)
                        .Location = fctReadPoint("frmArtikelQuickSngNEW_Location", "A"c, Nothing)

                        ' A stored 0 keeps the designer's distance: stored 0 leaves it as is,
                        ' stored 240 sets 240. The value is read twice, once to test and once to
                        ' assign.
                        .scKopf__Links_Rechts.SplitterDistance = If(fctReadInt32("frmArtikelQuickSngNEW_scKopf__Links_Rechts_SD", "A"c, Nothing) = 0,
                                                                    .scKopf__Links_Rechts.SplitterDistance, fctReadInt32("frmArtikelQuickSngNEW_scKopf__Links_Rechts_SD", "A"c, Nothing))
                        .scKopf__AdrNr_MatchCode.SplitterDistance = If(fctReadInt32("frmArtikelQuickSngNEW_scKopf__Adr_MatchCode_SD", "A"c, Nothing) = 0,
                                                                        .scKopf__AdrNr_MatchCode.SplitterDistance, fctReadInt32("frmArtikelQuickSngNEW_scKopf__Adr_MatchCode_SD", "A"c, Nothing))
                        ' These five splitters use keys without the NEW suffix, yet they are read
                        ' only in this branch.
                        scDynLieferant__QualID1.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scDynLieferant__QualID1_SD", "A"c, Nothing) = 0,
                                                                       scDynLieferant__QualID1.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scDynLieferant__QualID1_SD", "A"c, Nothing))
                        scDynEKPreisNetto__Mwst.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scDynEKPreisNetto__Mwst_SD", "A"c, Nothing) = 0,
                                                                       scDynEKPreisNetto__Mwst.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scDynEKPreisNetto__Mwst_SD", "A"c, Nothing))
                        scDynMwst__EKPreisBrutto.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scDynMwst__EKPreisBrutto_SD", "A"c, Nothing) = 0,
                                                                       scDynMwst__EKPreisBrutto.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scDynMwst__EKPreisBrutto_SD", "A"c, Nothing))
                        scDynVKPreisNetto__Mwst.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scDynVKPreisNetto__Mwst_SD", "A"c, Nothing) = 0,
                                                                       scDynVKPreisNetto__Mwst.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scDynVKPreisNetto__Mwst_SD", "A"c, Nothing))
                        scDynMwst__VKPreisBrutto.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scDynMwst__VKPreisBrutto_SD", "A"c, Nothing) = 0,
                                                                       scDynMwst__VKPreisBrutto.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scDynMwst__VKPreisBrutto_SD", "A"c, Nothing))
                        scDynQualID2__Bestand.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scDynQualID2__Bestand_SD", "A"c, Nothing) = 0,
                                                                       scDynQualID2__Bestand.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scDynQualID2__Bestand_SD", "A"c, Nothing))

                    End With
                End If
            Else
                'Lesen der Grössen Position aus der Registry
                If Not fctReadSize("frmArtikelQuickSng_Size", "A"c, Nothing).IsEmpty Then
                    With Me
                        .Size = fctReadSize("frmArtikelQuickSng_Size", "A"c, Nothing)
                        .Location = fctReadPoint("frmArtikelQuickSng_Location", "A"c, Nothing)
                        .scKopf__Links_Rechts.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scKopf__Links_Rechts_SD", "A"c, Nothing) = 0,
                                                                    .scKopf__Links_Rechts.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scKopf__Links_Rechts_SD", "A"c, Nothing))
                        .scKopf__AdrNr_MatchCode.SplitterDistance = If(fctReadInt32("frmArtikelQuickSng_scKopf__Adr_Matchcode_SD", "A"c, Nothing) = 0,
                                                                    .scKopf__AdrNr_MatchCode.SplitterDistance, fctReadInt32("frmArtikelQuickSng_scKopf__Adr_Matchcode_SD", "A"c, Nothing))

                        ' The saved string lists columns separated by ';', each as name:display
                        ' index:width. For example "colMenge:2:80" moves column colMenge to
                        ' display position 2 and, if it does not autosize, makes it 80 pixels
                        ' wide. The text parts are converted to Integer implicitly on assignment.
                        astrZeilen = fctReadString("frmArtikelQuickSng_dgvArtikelVarianten_SI", "A"c, Nothing).Split(";")
                        For Each strZeile In astrZeilen
                            astrSpalten = strZeile.Split(":")
                            ' A name matching no column, an entry with fewer than three parts, or
                            ' a non-numeric or out-of-range number throws, and the Catch then
                            ' clears the stored size.
                            With .dgvArtikelVarianten.Columns(astrSpalten(0))
                                ' Setting DisplayIndex shifts the other columns, so entries are
                                ' applied in stored order and a later entry can move a column
                                ' placed earlier.
                                .DisplayIndex = astrSpalten(1)
                                ' Width is written only when AutoSizeMode is NotSet or None; in
                                ' other modes the grid sizes the column itself.
                                If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                                    .Width = astrSpalten(2)
                                End If
                            End With
                        Next

                        ' Same format and rules, applied to dgvArtikelPreiseStd.
                        astrZeilen = fctReadString("frmArtikelQuickSng_dgvArtikelPreiseStd_SI", "A"c, Nothing).Split(";")
                        For Each strZeile In astrZeilen
                            astrSpalteP = strZeile.Split(":")
                            With .dgvArtikelPreiseStd.Columns(astrSpalteP(0))
                                .DisplayIndex = astrSpalteP(1)
                                If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                                    .Width = astrSpalteP(2)
                                End If
                            End With
                        Next

                        ' Same again for dgvLager; each grid splits into its own array, while all
                        ' three loops share astrZeilen and strZeile.
                        astrZeilen = fctReadString("frmArtikelQuickSng_dgvLager_SI", "A"c, Nothing).Split(";")
                        For Each strZeile In astrZeilen
                            astrSpalteL = strZeile.Split(":")
                            With .dgvLager.Columns(astrSpalteL(0))
                                .DisplayIndex = astrSpalteL(1)
                                If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                                    .Width = astrSpalteL(2)
                                End If
                            End With
                        Next

                    End With
                End If
            End If
        Catch ex As Exception
            ' The message array holds the form name, the method name, the error number and text
            ' from the Err object, which the Catch fills from ex, and a fixed explanation; it goes
            ' to fctShowMessageError together with msg.
            Dim msg As String = "Einstellungen"
            Dim strMessages(0 To 4) As String
            strMessages(0) = Me.Name
            strMessages(1) = "subLesenSettings"
            strMessages(2) = Err.Number
            strMessages(3) = Err.Description
            strMessages(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            fctShowMessageError(strMessages, msg, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            ' Writing an empty size makes the next call skip the restore entirely. The size key
            ' of the current mode is cleared.
            subWriteSize(If(strAktion = "NEW", "frmArtikelQuickSngNEW_Size", "frmArtikelQuickSng_Size"), New Size(0, 0), "A"c, Nothing)
            ' Records that this failure cleared the stored size of the current mode.
            bolSizeReset = True
        End Try

    End Sub

#End Region

#End Region

End Class
