' Enables or disables the dunning context-menu items from the flags of the row currently selected
' in bsDaten. It also writes one journal record through a stored procedure and prints a dunning
' notice after an access check. The remaining handlers open Windows tools or modal note and
' follow-up dialogs. Option Compare Text makes every string "=" comparison in this class
' case-insensitive, so a stored "bezahlt" still matches "Bezahlt".
Option Compare Text

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlTypes

Partial Public Class frmDataCenter
    Inherits Form

#Region "Mahnungen Kontextmenü"
    ''' <summary>
    ''' Each rule below reads the current row's MPAktiv, MPAbbruch, Mahnstufe, DoNextLevel and
    ''' BuchungsStatus columns. For example, with MPAktiv=1, MPAbbruch=0, Mahnstufe=2 and a null
    ''' DoNextLevel, the enabled items are Abbrechen, Bearbeiten, PreviousMahnstufe, Drucken and
    ''' MahnstufeDirektSetzen. Any cast error goes to the Catch, which shows an error message.
    ''' </summary>
    Private Sub cmstDCMahnungen_Aktiv(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstDataCenterMahnungen.Opening
        Try
            'Aktivieren, Abbrechen, Reaktivieren, Bearbeiten, nach Oben, nach Unten, Drucken, Löschen, Mahnstufe festlegen
            If bsDaten.Count = 0 Then
                ' With no rows, bsDaten.Current has nothing to read, so every item is disabled and
                ' the sub exits before any column is accessed.
                cmstDCMahnungen_miMPAktivieren.Enabled = False
                cmstDCMahnungen_miMPAbbrechen.Enabled = False
                cmstDCMahnungen_miMPReaktivieren.Enabled = False
                cmstDCMahnungen_miMPBearbeiten.Enabled = False
                cmstDCMahnungen_miMPNextMahnstufe.Enabled = False
                cmstDCMahnungen_miMPPreviousMahnstufe.Enabled = False
                cmstDCMahnungen_miMPDrucken.Enabled = False
                cmstDCMahnungen_miMPLoeschen.Enabled = False
                cmstDCMahnungen_miMPMahnstufeDirektSetzen.Enabled = False
                Exit Sub
            Else
                ' Each of these values is overwritten by the rule checks that follow. They remain
                ' in effect only if a later check throws before reaching its item.
                cmstDCMahnungen_miMPAktivieren.Enabled = True
                cmstDCMahnungen_miMPAbbrechen.Enabled = True
                cmstDCMahnungen_miMPReaktivieren.Enabled = True
                cmstDCMahnungen_miMPBearbeiten.Enabled = True
                cmstDCMahnungen_miMPNextMahnstufe.Enabled = True
                cmstDCMahnungen_miMPPreviousMahnstufe.Enabled = True
                cmstDCMahnungen_miMPDrucken.Enabled = True
                cmstDCMahnungen_miMPLoeschen.Enabled = False
                cmstDCMahnungen_miMPMahnstufeDirektSetzen.Enabled = True
            End If

            'Schon aktive Mahnungen können nicht wieder zum Aktivieren angeboten werden
            If CInt(bsDaten.Current("MPAktiv")) = 0 And CInt(bsDaten.Current("MPAbbruch")) = 0 Then
                ' Only a row that is neither active nor aborted (both flags 0) can be activated.
                ' CInt on a DBNull flag throws, so a null MPAktiv or MPAbbruch ends in the Catch.
                cmstDCMahnungen_miMPAktivieren.Enabled = True
            Else
                cmstDCMahnungen_miMPAktivieren.Enabled = False
            End If
            'Zum Abbrechen, musst du was von einer Mahnstufe haben
            If CInt(bsDaten.Current("MPAktiv")) = 1 And CInt(bsDaten.Current("MPAbbruch")) = 0 And CInt(If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)) > 0 Then
                ' A null Mahnstufe is read as 0 in all of these checks, so a row without a level
                ' fails every "> 0" test.
                cmstDCMahnungen_miMPAbbrechen.Enabled = True
            Else
                cmstDCMahnungen_miMPAbbrechen.Enabled = False
            End If
            'Reaktivierung ist nur möglich wenn MPAktiv = 1, MPAbbruch = 1 und Mahnstufe > 0
            If CInt(bsDaten.Current("MPAktiv")) = 1 And CInt(bsDaten.Current("MPAbbruch")) = 1 And CInt(If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)) > 0 Then
                ' Reactivation is the counterpart of Abbrechen: it needs the same active row with
                ' a level, but with MPAbbruch = 1 instead of 0.
                cmstDCMahnungen_miMPReaktivieren.Enabled = True
            Else
                cmstDCMahnungen_miMPReaktivieren.Enabled = False
            End If
            'Korrektur nur möglich wenn MPAktiv = 1, MAPabbruch = 0 und MahnStufe > 0 ist
            If CInt(bsDaten.Current("MPAktiv")) = 1 And CInt(bsDaten.Current("MPAbbruch")) = 0 And CInt(If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)) > 0 Then
                cmstDCMahnungen_miMPBearbeiten.Enabled = True
            Else
                cmstDCMahnungen_miMPBearbeiten.Enabled = False
            End If
            'Lässt eine Mahnstufe erhöhen
            If CInt(bsDaten.Current("MPAktiv")) = 1 And CInt(bsDaten.Current("MPAbbruch")) = 0 And (If(Not IsDBNull(bsDaten.Current("DoNextLevel")), bsDaten.Current("DoNextLevel"), "Mahnzeit läuft")) = "Mahnstufe erhöhen" And CInt(If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)) > 0 Then
                ' A null DoNextLevel is replaced by "Mahnzeit läuft". Only a stored value equal to
                ' "Mahnstufe erhöhen" (ignoring case) enables raising the level.
                cmstDCMahnungen_miMPNextMahnstufe.Enabled = True
            Else
                cmstDCMahnungen_miMPNextMahnstufe.Enabled = False
            End If
            'Lässt die vorherige Mahnstufe nehmen
            If CInt(bsDaten.Current("MPAktiv")) = 1 And CInt(bsDaten.Current("MPAbbruch")) = 0 And CInt(If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)) > 1 Then
                ' This rule needs a level of at least 2. Mahnstufe 1 leaves the item disabled,
                ' while Mahnstufe 2 enables it.
                cmstDCMahnungen_miMPPreviousMahnstufe.Enabled = True
            Else
                cmstDCMahnungen_miMPPreviousMahnstufe.Enabled = False
            End If
            'Druck ist möglich wenn MPAktiv = 1, MPAbruch = 0, Mahnstufe > 0
            If CInt(bsDaten.Current("MPAktiv")) = 1 And CInt(bsDaten.Current("MPAbbruch")) = 0 And CInt(If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)) > 0 Then
                cmstDCMahnungen_miMPDrucken.Enabled = True
            Else
                cmstDCMahnungen_miMPDrucken.Enabled = False
            End If
            'Löschen ist möglich wenn MPAktiv = 1, MPAbruch = 0, bei geschlossenen und Bezahlten
            If CInt(bsDaten.Current("MPAktiv")) = 1 And CInt(bsDaten.Current("MPAbbruch")) = 0 And ((If(Not IsDBNull(bsDaten.Current("BuchungsStatus")), bsDaten.Current("BuchungsStatus"), " ")) = "Bezahlt" Or (If(Not IsDBNull(bsDaten.Current("BuchungsStatus")), bsDaten.Current("BuchungsStatus"), " ")) = "Geschlossen") And CInt(If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)) >= 0 Then
                ' A null BuchungsStatus becomes a single blank, which matches neither "Bezahlt"
                ' nor "Geschlossen". The ">= 0" level test passes for a null Mahnstufe because it
                ' is read as 0.
                cmstDCMahnungen_miMPLoeschen.Enabled = True
            Else
                cmstDCMahnungen_miMPLoeschen.Enabled = False
            End If
            'Lässt eine Mahnstufe setzen
            If CInt(bsDaten.Current("MPAbbruch")) = 0 Then
                ' Only MPAbbruch is checked here, so rows that are not yet active can also have
                ' their level set directly.
                cmstDCMahnungen_miMPMahnstufeDirektSetzen.Enabled = True
            Else
                cmstDCMahnungen_miMPMahnstufeDirektSetzen.Enabled = False
            End If

        Catch ex As Exception
            ' The five slots (indices 0 to 4) carry the form name, routine name, Err.Number,
            ' Err.Description and a fixed text to fctShowMessageError. Err.Number is implicitly
            ' converted to a string.
            Dim strProzedur As String = "Kontextmenu Mahnungen"
            Dim strFehlermeldung(4) As String
            strFehlermeldung(0) = Me.Name
            strFehlermeldung(1) = "cmstDataCenterMahnungen_Aktiv"
            strFehlermeldung(2) = Err.Number
            strFehlermeldung(3) = Err.Description
            strFehlermeldung(4) = "Fehler beim Kontextmenu der Mahnungen"
            fctShowMessageError(strFehlermeldung, strProzedur, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Uses the class's shared con for one call of usp_IdentityNewJournal. No exception is caught
    ''' here, so SQL errors reach the caller, but the Finally still closes the connection and
    ''' disposes the command.
    ''' </summary>
    Public Sub subWriteJournalRecord(ByVal AdressenIdent As Integer, ByVal BuchungsIdent As Integer, ByVal LfdNr As Integer, ByVal Autobuchung As Boolean, ByVal BuchungsDatum As Date, ByVal BuchungsText As String, ByVal Soll As Decimal, ByVal Haben As Decimal, ByVal MahnBuchung As Boolean, ByVal NichtDrucken As Boolean, ByVal Bemerkung As String)
        con.ConnectionString = strConnectionString
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = con
            .CommandType = CommandType.StoredProcedure
            .CommandText = "usp_IdentityNewJournal"
            With .Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = AdressenIdent
                .Add("@BuchungsIdent", SqlDbType.Int).Value = BuchungsIdent
                ' LfdNr is declared as SmallInt, so only values within -32768..32767 fit the
                ' parameter.
                .Add("@LfdNr", SqlDbType.SmallInt).Value = LfdNr
                .Add("@AutoBuchung", SqlDbType.Bit).Value = Autobuchung
                .Add("@BuchungsDatum", SqlDbType.SmallDateTime).Value = BuchungsDatum
                .Add("@BuchungsText", SqlDbType.VarChar, 50).Value = BuchungsText
                .Add("@Soll", SqlDbType.Decimal, 9).Value = Soll
                .Add("@Haben", SqlDbType.Decimal, 9).Value = Haben
                .Add("@MahnBuchung", SqlDbType.Bit).Value = MahnBuchung
                .Add("@NichtDrucken", SqlDbType.Bit).Value = NichtDrucken
                .Add("@Bemerkung", SqlDbType.Text).Value = Bemerkung
                ' The identity output parameter is registered, but this sub returns nothing to the
                ' caller.
                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With
        End With

        Try
            ' The connection is opened only when closed. The Finally closes it in either case, so
            ' it is closed afterwards even if it was already open before the call.
            If (con.State = ConnectionState.Closed) Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
        Finally
            con.Close()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the "DV" right on "FI_MN" through ZRAlle. Without that right, the sub shows the
    ''' no-access message and returns before any printing.
    ''' </summary>
    Public Sub subDruckenMNG(ByVal MahnungIdent As Integer)
        'Zugriffsrechte überprüfen
        If ZRAlle("FI_MN", "DV", False) = False Then
            subZRMeldundNoAccessAlle("DV")
            Exit Sub
        End If

        ' The ident is passed on together with the fixed argument "1" to subDruckenMahnung, which
        ' does the actual printing.
        subDruckenMahnung(MahnungIdent, "1")
    End Sub

#Region "Werkzeugleiste Tools (alle Menüpunkte)"
    Private Sub mstDC_Werkzeuge_miTaschenrechner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstDC_Werkzeuge_miTaschenrechner.Click
        Try
            ' Process.Start resolves "calc.exe" by name through the system path. Any start failure
            ' shows a fixed message without the exception's details.
            Process.Start("calc.exe")
        Catch ex As Exception
            MessageBox.Show("Taschenrechner kann nicht geöffnet werden!", "Fehler beim Taschenrechner", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mstDC_Werkzeuge_miNotePad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstDC_Werkzeuge_miNotePad.Click
        Try
            ' "notepad" is given without an extension and is resolved the same way as calc.exe.
            Process.Start("notepad")
        Catch ex As Exception
            MessageBox.Show("NotePad kann nicht geöffnet werden!", "Fehler beim NotePad", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mstDC_Werkzeuge_miWordPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstDC_Werkzeuge_miWordPad.Click
        Try
            Process.Start("write.exe")
        Catch ex As Exception
            MessageBox.Show("WordPad kann nicht geöffnet werden!", "Fehler beim WordPad", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Hauptmenü Zusatzinfo"
    Private Sub mstDC_Zusatzinfo_miNotizenGlobal_Click(sender As Object, e As EventArgs) Handles mstDC_Zusatzinfo_miNotizenGlobal.Click
        ' ShowDialog blocks until the dialog closes, and the Using block then disposes the form,
        ' so each click creates a fresh instance.
        Using objNotizen As New frmNotizenSMMulti
            objNotizen.ShowDialog()
        End Using
    End Sub

    Private Sub mstDC_Zusatzinfo_miWiedervorlagen_Click(sender As Object, e As EventArgs) Handles mstDC_Zusatzinfo_miWiedervorlagen.Click
        ' Same modal pattern as the notes dialog: a new form per click, disposed once it is
        ' closed.
        Using objWiedervorlagen As New frmWiedervorlagenSMMulti
            objWiedervorlagen.ShowDialog()
        End Using
    End Sub
#End Region
End Class
