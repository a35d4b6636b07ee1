' Controls the position number field of the booking detail form and a few other controls on it.
' Each key press is checked against stored settings for maximum length, digits only and capitals
' only. When focus leaves the field, fctFormatPositionsnummer pads the number with leading zeros.
' The form can also swap the article combo box for a read-only text box and restore saved splitter
' positions. A context menu unlocks the second qualifier field, and any price checkbox change
' enables price determination.
Imports System.Data.SqlClient

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

    Private Sub txbPosition_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txbPosition.KeyPress

        ' The length limit is checked before the character filter, so once it is reached only
        ' Backspace gets through. For example, with DefPosStellen = 4 and text "0012", any other
        ' key is swallowed and the message is shown.
        If txbPosition.Text.Length >= fctReadByte("DefPosStellen", "S", Nothing) Then
            If e.KeyChar <> ChrW(Keys.Back) Then
                e.Handled = True
                MessageBox.Show("Anzahl Zeichen für die Pos.-Nr. zu groß!" & vbCrLf & vbCrLf & _
                                "Anpassung: Einstellungen --> Buchungen", "Anzahl Stellen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        ' In numeric-only mode only the digits and Backspace pass. Keys.D0 to Keys.D9 have the
        ' character codes of '0' to '9', so ChrW gives the digit characters.
        If subReadBoolean("DefPosNumericOnly", "S", Nothing) Then
            'Verarbeitung von nur Ziffern
            Select Case e.KeyChar
                Case ChrW(Keys.D0) To ChrW(Keys.D9)
                    'Ziffern
                Case ChrW(Keys.Back)
                    '<--, löschen
                Case Else
                    e.Handled = True
            End Select
        Else
            'Verarbeitung von allen Zeichen - Verarbeitung abhängig von Positionsnummernausprägung
            Select Case e.KeyChar
                Case ChrW(Keys.D0) To ChrW(Keys.D9)
                    'Ziffern
                Case "A"c To "Z"c
                    'Großbuchstaben
                Case "a"c To "z"c
                    'Kleinbuchstaben
                    If subReadBoolean("DefPosCapitalsOnly", "S", Nothing) Then
                        e.Handled = True
                    End If
                ' Backspace, space and this fixed set of punctuation are the only non-alphanumeric
                ' characters let through; all others are swallowed below.
                Case ChrW(Keys.Back), " "c, "!"c, "#"c, "("c, ")"c, "*"c, "+"c, "-"c, "."c, "/"c, ":"c, "["c, "\"c, "]"c, "_"c
                    '<--, Leerzeichen, !, #, (, ), *, +, -, ., /, :, [, <\>, ], _, <löschen>
                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub

    Private Sub txbPosition_Leave(sender As Object, e As System.EventArgs) Handles txbPosition.Leave
        ' Pasted or typed text is normalised only here, on leaving the field, not per key.
        txbPosition.Text = fctFormatPositionsnummer(txbPosition.Text)
    End Sub

    ''' <summary>
    ''' Returns the input unchanged unless numeric-only mode and leading zeros are both set and the
    ''' text is numeric. For example, "42" with DefPosStellen = 5 becomes "00042".
    ''' </summary>
    Public Function fctFormatPositionsnummer(ByVal PosNr As String) As String
        fctFormatPositionsnummer = ""

        Dim strPosNr As String
        strPosNr = PosNr

        If subReadBoolean("DefPosNumericOnly", "S", Nothing) Then
            If IsNumeric(PosNr) Then
                If subReadBoolean("DefPosLeadingZero", "S", Nothing) Then
                    ' Appending the stored length gives a format string such as "D5", which pads
                    ' the integer with zeros to that width.
                    strPosNr = CInt(PosNr).ToString("D" & fctReadByte("DefPosStellen", "S", Nothing))
                End If
            End If
        End If

        fctFormatPositionsnummer = strPosNr
    End Function

    Public Sub subWechselFelpTypen()
        Dim strMessage(4) As String
        Dim strCaption As String

        Try

            ' The text box takes over the combo box's location and size, which are copied before
            ' the combo box is disposed.
            With txbArtikelnummer
            'Artikelnummer 
            .AutoSize = False
            .Name = "txbArtikelnummer"
            .Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
            .Location = cbArtikelIdent.Location
            .Enabled = True
            .Anchor = System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
            .Size = cbArtikelIdent.Size
            .Dock = System.Windows.Forms.DockStyle.None
            .MaxLength = 30
            .TextAlign = System.Windows.Forms.HorizontalAlignment.Left
            .TabIndex = 7
            .AutoSize = False
            .Height = 20
            .ShortcutsEnabled = False
            End With
        cbArtikelIdent.Dispose()
        scArtikelnummer__QualID1.Panel1.Controls.Add(txbArtikelnummer)
        txbArtikelnummer.AutoSize = False
        ' Height, font and border are matched to the position field so the swapped box looks like
        ' the other text fields.
        txbArtikelnummer.Height = txbPosition.Height
        txbArtikelnummer.Font = txbPosition.Font
        txbArtikelnummer.BorderStyle = txbPosition.BorderStyle
        txbArtikelnummer.Enabled = True
            txbArtikelnummer.ReadOnly = True

            txbQualID1.Enabled = False
            txbQualID1.ReadOnly = True

            ' QualID2 stays read-only until the context menu item below unlocks it.
            txbQualID2.Enabled = True
            txbQualID2.ReadOnly = True

        Catch ex As Exception
        strCaption = "Feldtypen-Wechsel"

        ' Form name, method name, error number, error text and a fixed message fill the five-slot
        ' array passed to fctShowMessageError.
        strMessage(0) = Me.Name
        strMessage(1) = "subWechselFelpTypen"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
        strMessage(4) = "Beim Wechsel con ComboBox auf TextBox ist ein Fehler aufgetreten"

            fctShowMessageError(strMessage, strCaption,
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try


    End Sub

    Private Sub tcDaten_Click(sender As Object, e As System.EventArgs) Handles tcDaten.Click
        Select Case tcDaten.SelectedIndex
            Case 1
                ' A stored value of 0 is treated as no saved position, so the current splitter
                ' distance is kept.
                scPreisgestaltung__Buchung.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scPreisgestaltung__Buchung_SD", "A", Nothing) = 0, scPreisgestaltung__Buchung.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scPreisgestaltung__Buchung_SD", "A", Nothing))
                scDruck__Preisgestaltung.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scDruck__Preisgestaltung_SD", "A", Nothing) = 0, scDruck__Preisgestaltung.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scDruck__Preisgestaltung_SD", "A", Nothing))
        End Select
    End Sub

    ''' <summary>
    ''' Makes the second qualifier editable, undoing the read-only state set in subWechselFelpTypen,
    ''' and moves focus there.
    ''' </summary>
    Private Sub cmstQualID2_miAktivieren_Click(sender As Object, e As System.EventArgs) Handles cmstQualID2_miAktivieren.Click
        txbQualID2.Enabled = True

        txbQualID2.ReadOnly = False
        txbQualID2.Focus()
    End Sub

    Private Sub chbSonderPreis_CheckedChanged(sender As Object, e As System.EventArgs) Handles chbSonderPreis.CheckedChanged, chbArtikelRabatt.CheckedChanged, chbKundenPreis.CheckedChanged
        ' This one handler serves all three price checkboxes, so any change makes price
        ' determination available again.
        _01btnPreisermittlung.Enabled = True
    End Sub

End Class
