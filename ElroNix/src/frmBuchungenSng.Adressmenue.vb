' Handles the address and project-address context menus of the single-booking form. Each handler
' opens a modal quick-edit or selection dialog and acts only when that dialog returns OK. It then
' writes the returned idents into the current row of bsBuchungenSng, reloads arrAdressenWerte
' through fctSelectBuchungen_KD_Adresse_AA or fctSelectBuchungen_LI_Adresse_AA, and refreshes
' _lblAdresse and the caption of gbAdresse. byteBuchungsArt picks the path: Bestellung uses the
' supplier (LI) lookup and every other booking type uses the customer (KD) lookup, and only the
' customer path then calls subSetSteuerfelder_KD. Option Compare Text makes string comparisons
' here case-insensitive, including the "NEW"/"EDIT" actions and the "SA"/"AA" selectors.
Option Compare Text

Imports System.Windows.Forms
Imports NumericBox
Imports Microsoft.Reporting.WinForms
Imports sevDB_Funktionen = ElroNix.modDBZugriffe

Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new master address. The dialog starts with ident 0 and action "NEW", and on OK its
    ''' intAdressenIdent carries the ident of the saved record. Cancel leaves the booking row
    ''' untouched.
    ''' </summary>
    Private Sub cmstAdresse_miNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmstAdresse_miNeu.Click
        Dim strMessage() As String
        Dim ex As Exception
        Dim strTitel As String

        Try
            ' Bestellung uses the supplier dialog. Every other booking type uses the customer
            ' dialog and also reloads the tax fields.
            If Me.byteBuchungsArt <> eSysBuchart.Bestellung Then
                'DEBI-Buchungen:
                Using frm As New frmAdressenQuickSng
                    ' be aware: frmAdressenSM has changed to frmAdressenQuickSng:
                    frm.intAdressenIdent = 0
                    frm.strAktion = "NEW"

                    If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        ' Current is accessed late-bound, so this default-indexer assignment
                        ' writes straight into the current record of the binding source.
                        Me.bsBuchungenSng.Current("AdressenIdent") = frm.intAdressenIdent
                        'falls noch eine Alternative Adresse aufgerufen ist, muss diese überschrieben werden:
                        Me.bsBuchungenSng.Current("AlternativadressenIdent") = 0

                        ' "SA" asks for the master address; the returned array feeds both the tax
                        ' fields and the formatted label.
                        Me.arrAdressenWerte = fctSelectBuchungen_KD_Adresse_AA("SA", frm.intAdressenIdent, False)

                        ' Must run after arrAdressenWerte is reloaded, because it copies indexes
                        ' 18 to 21 of that array into the row.
                        subSetSteuerfelder_KD()

                        Me._lblAdresse.Text = fctFormatAdresseIntern(Me.arrAdressenWerte)
                        Me.gbAdresse.Text = "Stamm-Adresse"

                        ' Keeps the address combo box in step with the ident just written into the
                        ' row.
                        Me.cbAdressenIdent.SelectedValue = frm.intAdressenIdent
                    End If
                End Using
            Else
                Using frmSng As New frmLieferantenQuickSng
                    'CREDI-Buchungen
                    frmSng.intAdressenIdent = 0
                    frmSng.strAktion = "NEW"

                    If frmSng.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Me.bsBuchungenSng.Current("AdressenIdent") = frmSng.intAdressenIdent
                        Me.bsBuchungenSng.Current("AlternativadressenIdent") = 0

                        ' The supplier branch skips subSetSteuerfelder_KD, so the discount,
                        ' tax-exemption and booking-basis fields keep their previous values.
                        Me.arrAdressenWerte = fctSelectBuchungen_LI_Adresse_AA("SA", frmSng.intAdressenIdent, False)
                        'no Steuer-Felder for the time being:

                        Me._lblAdresse.Text = fctFormatAdresseIntern(Me.arrAdressenWerte)
                        Me.gbAdresse.Text = "Stamm-Adresse"

                        Me.cbAdressenIdent.SelectedValue = frmSng.intAdressenIdent
                    End If
                End Using
            End If

        Catch ex
            ' The message array always has five slots: form name, method name, Err.Number,
            ' Err.Description and a readable text, which fctShowMessageError receives together
            ' with the title.
            strTitel = "Adresse anlegen"
            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "cmstAdresse_miNeu_Click"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler bei Anlegen einer Adresse"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Edits whichever address is active: the master address when the alternative ident is DBNull
    ''' or 0, otherwise the alternative one. Any exception is swallowed here; both callees catch and
    ''' report their own errors.
    ''' </summary>
    Private Sub cmstAdresse_miBearbeiten_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmstAdresse_miBearbeiten.Click
        Dim ex As Exception

        Try
            ' OrElse makes the comparison with 0 run only on a value that is not DBNull.
            If IsDBNull(Me.bsBuchungenSng.Current("AlternativAdressenIdent")) OrElse Me.bsBuchungenSng.Current("AlternativAdressenIdent") = 0 Then
                subBearbeiten_KD_Adresse()
            Else
                subBearbeiten_KD_AlternativAdresse()
            End If
        Catch ex

        End Try
    End Sub

    ''' <summary>
    ''' Public, so it can be called from outside the menu as well; it exits with an information box
    ''' when the row has no master address.
    ''' </summary>
    Public Sub subBearbeiten_KD_Adresse()
        Dim strMessage() As String
        Dim ex As Exception
        Dim strTitel As String

        Try
            'check if an Adresse is present at all:
            If IsDBNull(Me.bsBuchungenSng.Current("AdressenIdent")) OrElse Me.bsBuchungenSng.Current("AdressenIdent") = 0 Then
                MessageBox.Show("Es liegt keine Adresse vor!", "Fehlende Adresse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Me.byteBuchungsArt <> eSysBuchart.Bestellung Then
                'DEBI-Buchungen:
                Using frm As New frmAdressenQuickSng
                    'AdressenIdent is of type INT and Nullable:
                    frm.intAdressenIdent = CInt(Me.bsBuchungenSng.Current("AdressenIdent"))
                    frm.strAktion = "EDIT"
                    ' Only the customer dialog receives the booking type; the supplier dialog
                    ' below gets just the ident and the action.
                    frm.intBuchungsArt = Me.byteBuchungsArt

                    If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        ' The ident is written back from the dialog rather than kept, since the
                        ' dialog returns the ident it saved.
                        Me.bsBuchungenSng.Current("AdressenIdent") = frm.intAdressenIdent
                        ' falls noch eine Alternative Adresse aufgerufen ist, dann muss diese überschrieben und freigegeben werden:
                        'Hintergrund: Für kompletten Ändern WHERE-Clause muss freie Alternative Adresse mitübergeben werden
                        Me.bsBuchungenSng.Current("AlternativadressenIdent") = 0

                        Me.arrAdressenWerte = fctSelectBuchungen_KD_Adresse_AA("SA", frm.intAdressenIdent, False)

                        subSetSteuerfelder_KD()

                        Me._lblAdresse.Text = fctFormatAdresseIntern(Me.arrAdressenWerte)
                        Me.gbAdresse.Text = "Stamm-Adresse"
                    End If
                End Using
            Else
                ' Supplier path for Bestellung: same write-back and reset of the alternative
                ' ident, with the "SA" lookup through the LI function.
                Using frmSng As New frmLieferantenQuickSng
                    frmSng.intAdressenIdent = CInt(Me.bsBuchungenSng.Current("AdressenIdent"))
                    frmSng.strAktion = "EDIT"

                    If frmSng.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Me.bsBuchungenSng.Current("AdressenIdent") = frmSng.intAdressenIdent
                        Me.bsBuchungenSng.Current("AlternativadressenIdent") = 0

                        Me.arrAdressenWerte = fctSelectBuchungen_LI_Adresse_AA("SA", frmSng.intAdressenIdent, False)
                        'no Steuer-Felder for the time being:
                        Me._lblAdresse.Text = fctFormatAdresseIntern(Me.arrAdressenWerte)
                        Me.gbAdresse.Text = "Stamm-Adresse"
                    End If
                End Using
            End If

        Catch ex
            strTitel = "Adresse bearbeiten"
            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "subBearbeiten_KD_Adresse"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Bearbeiten der Adress-Daten"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the alternative address and reloads its tax settings into the booking (an order, type
    ''' 6, takes none). The master address stays unchanged.
    ''' </summary>
    Public Sub subBearbeiten_KD_AlternativAdresse()
        Dim strMessage() As String
        Dim ex As Exception
        Dim strTitel As String

        Try
            ' Guard: without an alternative ident there is nothing to edit, so the user is told
            ' and the method returns.
            If IsDBNull(Me.bsBuchungenSng.Current("AlternativadressenIdent")) OrElse Me.bsBuchungenSng.Current("AlternativadressenIdent") = 0 Then
                MessageBox.Show("Es liegt keine alternative Adresse vor!", "Fehlende alternative Adresse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Using frmAA = New frmAlternativAdressenQuickSng
                ' Both idents are passed so the dialog can relate the alternative address to its
                ' master record.
                frmAA.AAQuickSng_AlternativAdressenIdent = CInt(Me.bsBuchungenSng.Current("AlternativadressenIdent"))
                frmAA.AAQuickSng_AdressenIdent = CInt(Me.bsBuchungenSng.Current("AdressenIdent"))
                frmAA.AAQuickSng_Aktion = "EDIT"
                frmAA.intBuchungsArt = Me.byteBuchungsArt
                'the following is not needed for Opening, but for Inserting a new AA:
                frmAA.AAQuickSng_Gruppe = False

                If frmAA.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' Only the alternative ident is written back; AdressenIdent stays as it is.
                    Me.bsBuchungenSng.Current("AlternativadressenIdent") = frmAA.AAQuickSng_AlternativAdressenIdent

                    ' The dialog is the same for both booking types, so the branch here only
                    ' chooses the lookup function and whether the tax fields are reloaded.
                    If Me.byteBuchungsArt = eSysBuchart.Bestellung Then
                        Me.arrAdressenWerte = fctSelectBuchungen_LI_Adresse_AA("AA", frmAA.AAQuickSng_AlternativAdressenIdent, False)
                    Else
                        Me.arrAdressenWerte = fctSelectBuchungen_KD_Adresse_AA("AA", frmAA.AAQuickSng_AlternativAdressenIdent, False)

                        subSetSteuerfelder_KD()
                    End If

                    Me._lblAdresse.Text = fctFormatAdresseIntern(Me.arrAdressenWerte)
                    Me.gbAdresse.Text = "Alternativ-Adresse"
                End If
            End Using


        Catch ex
            strTitel = "Alternativ-Adresse bearbeiten"
            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "subBearbeiten_KD_AlternativAdresse"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Bearbeiten der Adress-Daten"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the overview of alternative addresses, lets the user pick one, and switches the
    ''' booking to it.
    ''' </summary>
    Private Sub cmstAdresse_miAAUebersicht_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmstAdresse_miAAUebersicht.Click
        Dim strMessage() As String
        Dim ex As Exception
        Dim strTitel As String

        Try
            Using frm As New frmAlternativAdressenSMMulti
                'some preparatory parameters:
                frm.AASMMulti_BuchungsArt = Me.byteBuchungsArt

                'hand over the corresponding AdressenIdent (so the form is not run empty but has some values):
                If Me.bsBuchungenSng.Current("AlternativadressenIdent") IsNot DBNull.Value Then
                    If (Me.bsBuchungenSng.Current("AlternativadressenIdent") = 0) Then
                        frm.AASMMulti_AdressenIdent = CInt(Me.bsBuchungenSng.Current("AdressenIdent"))
                    End If
                Else
                    frm.AASMMulti_AdressenIdent = CInt(Me.bsBuchungenSng.Current("AdressenIdent"))
                End If

                If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' Written on every OK. A returned 0 therefore clears the alternative, but the
                    ' check below then skips the label and tax refresh.
                    Me.bsBuchungenSng.Current("AlternativadressenIdent") = frm.AASMMulti_AlternativadressenIdent

                    If frm.AASMMulti_AlternativadressenIdent > 0 Then
                        ' The chosen alternative can belong to another master, so AdressenIdent is
                        ' taken from the dialog to keep the pair consistent.
                        Me.bsBuchungenSng.Current("AdressenIdent") = frm.AASMMulti_AdressenIdent

                        If Me.byteBuchungsArt = eSysBuchart.Bestellung Then
                            Me.arrAdressenWerte = fctSelectBuchungen_LI_Adresse_AA("AA", frm.AASMMulti_AlternativadressenIdent, False)
                        Else
                            Me.arrAdressenWerte = fctSelectBuchungen_KD_Adresse_AA("AA", frm.AASMMulti_AlternativadressenIdent, False)

                            subSetSteuerfelder_KD()
                        End If

                        Me._lblAdresse.Text = fctFormatAdresseIntern(Me.arrAdressenWerte)
                        Me.gbAdresse.Text = "Alternativ-Adresse"
                    End If
                End If
            End Using
        Catch ex
            strTitel = "Alternativ-Adresse wählen"
            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "cmstAdresse_miAAUebersicht_Click"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler bei der Wahl der Alternativ-Adresse"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new alternative address for the current master. If AdressenIdent is DBNull, CInt
    ''' throws and the error box below is shown instead of the dialog.
    ''' </summary>
    Private Sub cmstAdresse_miAANeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmstAdresse_miAANeu.Click
        Dim strMessage() As String
        Dim ex As Exception
        Dim strTitel As String

        Try
            Using frmAA = New frmAlternativAdressenQuickSng
                'TabellenIdent of AlternativAdressenTable existing?, so in Buchungen: AlternativAdressenIdent:
                frmAA.AAQuickSng_AlternativAdressenIdent = 0
                frmAA.AAQuickSng_AdressenIdent = CInt(Me.bsBuchungenSng.Current("AdressenIdent"))
                frmAA.AAQuickSng_Aktion = "NEW"
                ' False marks a regular alternative address rather than a project address.
                frmAA.AAQuickSng_Projekt = False
                frmAA.intBuchungsArt = Me.byteBuchungsArt

                If frmAA.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' AdressenIdent is not changed; the new alternative belongs to the master that
                    ' was passed in.
                    Me.bsBuchungenSng.Current("AlternativadressenIdent") = frmAA.AAQuickSng_AlternativAdressenIdent

                    If Me.byteBuchungsArt = eSysBuchart.Bestellung Then
                        Me.arrAdressenWerte = fctSelectBuchungen_LI_Adresse_AA("AA", frmAA.AAQuickSng_AlternativAdressenIdent, False)
                    Else
                        Me.arrAdressenWerte = fctSelectBuchungen_KD_Adresse_AA("AA", frmAA.AAQuickSng_AlternativAdressenIdent, False)

                        'Set all Steuergroessen new:
                        subSetSteuerfelder_KD()
                    End If

                    Me._lblAdresse.Text = fctFormatAdresseIntern(Me.arrAdressenWerte)
                    Me.gbAdresse.Text = "Alternativ-Adresse"
                End If
            End Using
        Catch ex
            strTitel = "Alternativ-Adresse anlegen"
            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "cmstAdresse_miAANeu_Click"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler bei der Neuanlage einer alternativen Adresse"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Copies discount basis (18), discount (19), tax exemption (20) and booking basis (21) from
    ''' arrAdressenWerte into the row. A control is updated only while it is enabled, so a disabled
    ''' control keeps its old display while the row still receives the new value.
    ''' </summary>
    Private Sub subSetSteuerfelder_KD()
        Dim strMessage() As String
        Dim ex As Exception
        Dim strTitel As String

        Try
            Me.bsBuchungenSng.Current("SkontobasisIdent") = arrAdressenWerte(18)
            If Me.cbSkontoBasis.Enabled Then Me.cbSkontoBasis.SelectedValue = arrAdressenWerte(18)
            Me.bsBuchungenSng.Current("SkontoIdent") = arrAdressenWerte(19)
            If Me.cbSkonto.Enabled Then Me.cbSkonto.SelectedValue = arrAdressenWerte(19)
            Me.bsBuchungenSng.Current("UmsatzsteuerBefreit") = arrAdressenWerte(20)
            ' CBool throws on DBNull, which lands in the Catch below after indexes 18 and 19 have
            ' already been written.
            If Me.chbUmsatzsteuerBefreit.Enabled Then Me.chbUmsatzsteuerBefreit.Checked = CBool(arrAdressenWerte(20))
            Me.bsBuchungenSng.Current("BuchungsbasisIdent") = arrAdressenWerte(21)
            If Me.cbBuchungsBasis.Enabled Then Me.cbBuchungsBasis.SelectedValue = arrAdressenWerte(21)

        Catch ex
            strTitel = "Setzen Steuerdaten"
            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "subSetSteuerfelder_KD"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Setzen der Steuerdaten / -Felder für Kundenadresse"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the project address. ProjektIdent goes into the alternative-address ident slot, and
    ''' Projekt = True makes the dialog treat it as a project.
    ''' </summary>
    Private Sub cmstProjekt_miAABearbeiten_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmstProjekt_miAABearbeiten.Click
        Dim strMessage() As String
        Dim ex As Exception
        Dim strTitel As String

        Try
            Using frmAA As New frmAlternativAdressenQuickSng
                frmAA.AAQuickSng_AlternativAdressenIdent = CInt(Me.bsBuchungenSng.Current("ProjektIdent"))
                frmAA.AAQuickSng_Projekt = True
                frmAA.AAQuickSng_Aktion = "EDIT"

                If frmAA.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The ident the dialog returns replaces ProjektIdent before the display is
                    ' rebuilt from it.
                    Me.bsBuchungenSng.Current("ProjektIdent") = frmAA.AAQuickSng_AlternativAdressenIdent

                    ' subReadFormatProjektadresse is passed the ident just stored, so the shown
                    ' project address matches the row.
                    subReadFormatProjektadresse(CInt(Me.bsBuchungenSng.Current("ProjektIdent")))
                End If
            End Using
        Catch ex
            strTitel = "Projektadresse bearbeiten"
            ReDim strMessage(4)
            strMessage(0) = Me.Name
            strMessage(1) = "cmstProjekt_miAABearbeiten_Click"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Bearbeiten der Projekt-Adresse"

            fctShowMessageError(strMessage, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new project address and stores its ident as the booking's ProjektIdent.
    ''' </summary>
    Private Sub cmstProjekt_miAANeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstProjekt_miAANeu.Click
        Dim ex As Exception

        Try
            Using frmAA = New frmAlternativAdressenQuickSng
                frmAA.AAQuickSng_AlternativAdressenIdent = 0

                ' With no alternative address (0), the master ident is passed; with an alternative
                ' set, 0 is passed instead.
                If Me.bsBuchungenSng.Current("AlternativadressenIdent") = 0 Then
                    frmAA.AAQuickSng_AdressenIdent = CInt(Me.bsBuchungenSng.Current("AdressenIdent"))
                Else
                    frmAA.AAQuickSng_AdressenIdent = 0
                End If

                frmAA.AAQuickSng_Aktion = "NEW"
                'if no AA available, this new ProjektAdresse will be linked to StammAdresse:
                frmAA.AAQuickSng_Gruppe = (Me.bsBuchungenSng.Current("AlternativadressenIdent") = 0)
                'the urgent method to get a Projekt-Neuanlage opened !!!
                frmAA.AAQuickSng_Projekt = True

                If frmAA.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Me.bsBuchungenSng.Current("ProjektIdent") = frmAA.AAQuickSng_AlternativAdressenIdent

                    subReadFormatProjektadresse(CInt(Me.bsBuchungenSng.Current("ProjektIdent")))
                End If
            End Using
        Catch ex
            ' Unlike the other handlers, this one reports only the form and handler name, without
            ' Err.Number or Err.Description.
            MessageBox.Show(Me.Name & " cmstProjekt_miAANeu", "Fehler")
        End Try
    End Sub
End Class
