' Handles part of the settings form's interactions: a right-click toggle of the postcode combo
' between short and long display, narrowing the purchase and stock unit lists to the sales unit's
' group, enabling dependent controls, and switching the document group whose settings are being
' edited. On a group change, the old group's settings are written and the new group's read, each
' under the short code mapped from the displayed name. That mapping also switches which tooltip
' set is active. Option Compare Text makes the string comparisons here, including the Select Case
' labels, case-insensitive.
Option Compare Text

Imports System
Imports Microsoft.VisualBasic
Imports NumericBox
Imports NullableDateTimePicker
Imports myDateTextBox
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class frmEinstellungen
    Inherits System.Windows.Forms.Form

#Region "Variablen"

#End Region

#Region "Designer"
#End Region

#Region "cbPFPlz_..."
    Private Sub cbPFPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPFPostleitzahl.MouseDown
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                cbPFPostleitzahl.Focus()
                ' The current OrtIdent is captured before rebinding because replacing DataSource
                ' resets the selection. It is restored through SelectedValue once the new members
                ' are set.
                Dim ID As Integer = CInt(cbPFPostleitzahl.SelectedValue)

                ' Each right-click flips the display: Postleitzahl becomes LongPlz, and anything
                ' else goes back to Postleitzahl, both sorted by SRF first.
                If (cbPFPostleitzahl.DisplayMember = "Postleitzahl") Then
                    Dim dvPFPlz1 As New DataView(dsCrossRefAdressen.Tables("PFPostleitzahlen"))
                    dvPFPlz1.Sort = "SRF, LongPlz"
                    ' BeginUpdate and EndUpdate keep the list from repainting during the rebind.
                    cbPFPostleitzahl.BeginUpdate()
                    cbPFPostleitzahl.DataSource = dvPFPlz1

                    cbPFPostleitzahl.DisplayMember = "LongPlz"

                    cbPFPostleitzahl.ValueMember = "OrtIdent"
                    cbPFPostleitzahl.SelectedValue = ID
                    cbPFPostleitzahl.EndUpdate()

                Else
                    Dim dvPFPlz1 As New DataView(dsCrossRefAdressen.Tables("PFPostleitzahlen"))
                    dvPFPlz1.Sort = "SRF, Postleitzahl"
                    cbPFPostleitzahl.BeginUpdate()
                    cbPFPostleitzahl.DataSource = dvPFPlz1
                    cbPFPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPFPostleitzahl.ValueMember = "OrtIdent"
                    cbPFPostleitzahl.SelectedValue = ID
                    cbPFPostleitzahl.EndUpdate()
                End If

            End If
        Catch ex As Exception
            ' Form name, method, error number and description go in one array so the message shows
            ' where the failure happened.
            Dim strError As String() = {Me.Name, "cbPFPostleitzahl_MouseDown", CStr(Err.Number), Err.Description, "Mausbetätigung beim Feld PFPlz"}
            fctShowMessageError(strError, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

        End Try
    End Sub


    Private Sub cbPFPlz_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPFPostleitzahl.LostFocus
        ' Leaving the field always returns to the short postcode display, so the long form shows
        ' only while the field has focus.
        cbPFPostleitzahl.DisplayMember = "Postleitzahl"
    End Sub

    Private Sub rbSysPosSpalteChgJa_CheckedChanged(sender As Object, e As EventArgs)
        ' Nothing changes unless intStart is 1.
        If intStart = 1 Then
            If rbSysPosSpalteChgJa.Checked = True Then
                chbPosSpalteDrucken.Enabled = True

            Else
                chbPosSpalteDrucken.Enabled = False
            End If
        End If
    End Sub


#End Region


    Public Sub subEKLager_MeGruppe()
        Try
            If Start = 1 Then
                Dim dvMe As DataView
                Dim MeGruppe As String = Nothing
                ' With a zero selection or an unknown MeIdent, MeGruppe stays Nothing and
                ' concatenates as an empty string. The filters then keep only 'VB' rows and rows
                ' with an empty group.
                If cbVKMe.SelectedValue <> 0 Then
                    dvMe = New DataView(dsCrossRefArtikel.Tables("MeVK"))

                    With dvMe
                        ' Find searches the sort key, so the view must be sorted by MeIdent first.
                        .Sort = "MeIdent"
                        Dim i As Integer = .Find(cbVKMe.SelectedValue)
                        If i <> -1 Then
                            MeGruppe = CStr(.Item(i).Item("MeGruppe"))
                        End If
                    End With
                End If
                ' Example: group "ST" gives "MeGruppe = 'ST' OR MeGruppe = 'VB'", so VB rows
                ' always stay visible in both lists.
                dvEK.RowFilter = "MeGruppe = '" & MeGruppe & "' OR MeGruppe = 'VB'"
                dvLager.RowFilter = "MeGruppe = '" & MeGruppe & "' OR MeGruppe = 'VB'"
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cbVKMe_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbVKMe.SelectedValueChanged
        subEKLager_MeGruppe()
        ' Earlier EK and Lager choices may be filtered out, so both are cleared after filtering.
        cbEKMe.SelectedValue = 0
        cbLagerMe.SelectedValue = 0
    End Sub


#Region "Druckeinrichtungen"

    Private Sub chbRefreshAktiv_CheckedChanged(sender As Object, e As EventArgs) Handles chbRefreshAktiv.CheckedChanged
        If chbRefreshAktiv.Checked = True Then
            nupRefreshZyklus.Enabled = True
        Else
            nupRefreshZyklus.Enabled = False
        End If
    End Sub

#End Region


    ' A drop-down list: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbDokumentenGruppe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALL_cbDokumentenGruppe.SelectedIndexChanged
        If Start = 1 Then
            ' The old group's settings are saved before the new group's are loaded, and
            ' DokumentenGruppeOld is updated last. Reversing this would save the new values under
            ' the wrong group.
            subSchreibenSettingsDokuGruppe(fctDokumentenGruppe_LangInKurz(DokumentenGruppeOld))
            subLesenSettingsDokuGruppe(fctDokumentenGruppe_LangInKurz(ALL_cbDokumentenGruppe.Text))
            DokumentenGruppeOld = ALL_cbDokumentenGruppe.Text
        End If
    End Sub

    ''' <summary>
    ''' Also toggles the tooltips: Mahnung activates ttMNG and disables ttDokumente, and every other
    ''' listed name does the reverse. An unmatched name returns Nothing and leaves both tooltips
    ''' unchanged. In the group handler the second call, for the new group, decides the final
    ''' tooltip state.
    ''' </summary>
    Public Function fctDokumentenGruppe_LangInKurz(ByVal DokuGruppe As String) As String
        Select Case DokuGruppe
            Case "Rechnung"
                fctDokumentenGruppe_LangInKurz = "RG"
                ttDokumente.Active = True
                ttMNG.Active = False
            Case "Lieferschein"
                fctDokumentenGruppe_LangInKurz = "LS"
                ttDokumente.Active = True
                ttMNG.Active = False
            Case "Gutschrift"
                fctDokumentenGruppe_LangInKurz = "GS"
                ttDokumente.Active = True
                ttMNG.Active = False
            Case "Bestellung"
                fctDokumentenGruppe_LangInKurz = "BG"
                ttDokumente.Active = True
                ttMNG.Active = False
            Case "Angebot"
                fctDokumentenGruppe_LangInKurz = "AG"
                ttDokumente.Active = True
                ttMNG.Active = False
            Case "Auftragsbestätigung"
                fctDokumentenGruppe_LangInKurz = "AGB"
                ttDokumente.Active = True
                ttMNG.Active = False
            Case "Mahnung"
                fctDokumentenGruppe_LangInKurz = "MNG"
                ttDokumente.Active = False
                ttMNG.Active = True
        End Select
    End Function

End Class
