' Keeps the detail form's input fields consistent with the chosen box type by enabling, disabling,
' clearing or defaulting them. A right-click on cbFENBETO opens an article picker and copies its
' chosen ident into that combo. Changing cbBoxTyp or cbBoxTypMe re-runs subFelder or subFelderMe,
' but only while intStart is 1. subFelder first sets the main field group for the type and then
' opens or resets the "Me" group, whose fields subFelderMe narrows further. Changes to decimal
' places or the negative flag are pushed into both min and max number boxes through
' subMinMaxWerte.
Option Compare Text
Option Explicit On
Option Infer Off

Partial Public Class frmFENBETOEinstellungenDetailsSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name this handles cbFENBETO; only the right button opens the modal picker, and
    ''' the Using block disposes it after it closes.
    ''' </summary>
    Private Sub cbArtikelnummer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbFENBETO.MouseDown
        If e.Button = MouseButtons.Right Then 'Prüft ob Rechte Maustaste gedrückt wurde.'
            Try
                Using s As New ElroNix.frmArtikelSMMulti
                    If s.ShowDialog() = DialogResult.OK Then
                        ' The combo is changed only when the picker returns OK; cancelling leaves
                        ' the current selection as it was.
                        cbFENBETO.SelectedValue = s.ArtikelSMMulti_ArtikelIdent
                    End If
                End Using
            Catch ex As Exception
                ' Any exception from the dialog or the assignment ends here. The message shows the
                ' form and handler names and the exception text.
                MessageBox.Show(Me.Name & " cbArtikelnummer_MouseDown" & Environment.NewLine & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Wired to SelectedValueChanged; when intStart is anything other than 1, changing the type
    ''' leaves all other fields untouched.
    ''' </summary>
    Private Sub cbBoxTyp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBoxTyp.SelectedValueChanged
        If intStart = 1 Then
            subFelder()
        End If
    End Sub

    Public Sub subFelder()
        ' A type matching no label here, such as 4 or 6, changes none of the main fields; the
        ' second Select below still runs for it.
        Select Case cbBoxTyp.SelectedValue
            Case 1 'String
                ' Only an unset alignment (0) gets the default, so a user's choice survives a type
                ' change: 2 stays 2, 0 becomes 1.
                If cbWertAusrichtung.SelectedValue = 0 Then
                    cbWertAusrichtung.SelectedValue = 1
                End If
                cbWertAusrichtung.Enabled = True
                nudAnzahlStellen.Enabled = True
                ' Setting the decimals to 0 and clearing chbNegativwert raise their change events
                ' when the values actually differ, which runs subMinMaxWerte and updates the
                ' min/max boxes.
                nudAnzahlDezimalstellen.Value = 0
                nudAnzahlDezimalstellen.Enabled = False
                nbMinWert.Text = "0"
                nbMinWert.Enabled = False
                nbMaxWert.Text = "0"
                nbMaxWert.Enabled = False
                chbLesend.Enabled = True
                chbNegativwert.Checked = False
                chbNegativwert.Enabled = False ' Negativ wert ist unwichtig.
                ' Minimum is lowered before Value is set because a NumericUpDown rejects a Value
                ' below its Minimum with an ArgumentOutOfRangeException.
                nudBoxHoehe.Minimum = 0
                nudBoxHoehe.Value = 0
                nudBoxHoehe.Enabled = False ' Nur ganz am Ende, Wenn Zeilenumbruch erlaubt ist.
                txbBoxTypDefaultWert.Enabled = True
                chbBoxTypNurItemWerte.Checked = False
                chbBoxTypNurItemWerte.Enabled = False
                ' Nur die Zugelassene werden erlaubt sein , wie bei Itemwerte von Vorwahl.
                _10txbBoxTypItemWerte.Text = ""
                _10txbBoxTypItemWerte.Enabled = False ' Nur die Zugelassene werden erlaubt sein , wie bei Itemwerte von Vorwahl.
                _10txbHilfe.Enabled = True
                chbAnzeigeDC.Enabled = True
                chbAnzeigeDCSML.Enabled = True

            Case 2 'STRINGLIST
                ' STRINGLIST matches the String case but enables the item list and the "only item
                ' values" checkbox, keeping their current contents.
                If cbWertAusrichtung.SelectedValue = 0 Then
                    cbWertAusrichtung.SelectedValue = 1
                End If
                cbWertAusrichtung.Enabled = True
                nudAnzahlStellen.Enabled = True
                nudAnzahlDezimalstellen.Value = 0
                nudAnzahlDezimalstellen.Enabled = False 'Text
                nbMinWert.Text = "0"
                nbMinWert.Enabled = False
                nbMaxWert.Text = "0"
                nbMaxWert.Enabled = False
                chbNegativwert.Checked = False
                chbNegativwert.Enabled = False
                nudBoxHoehe.Minimum = 0
                nudBoxHoehe.Value = 0
                nudBoxHoehe.Enabled = False ' Nur ganz am Ende, Wenn Zeilenumbruch erlaubt ist.
                txbBoxTypDefaultWert.Enabled = True ' Nur ganz am Ende , Wenn VorwahlListe gefüllt wurde.
                _10txbBoxTypItemWerte.Enabled = True
                chbBoxTypNurItemWerte.Enabled = True
                ' Nur ganz am Ende
                _10txbHilfe.Enabled = True
                chbAnzeigeDC.Enabled = True
                chbAnzeigeDCSML.Enabled = True

            ' Numeric is the only type that enables min, max, decimals and the negative flag; it
            ' defaults an unset alignment to 2 instead of 1.
            Case 3 'Numeric
                If cbWertAusrichtung.SelectedValue = 0 Then
                    cbWertAusrichtung.SelectedValue = 2
                End If
                cbWertAusrichtung.Enabled = True
                nudAnzahlStellen.Value = 0
                nudAnzahlStellen.Enabled = False
                nudAnzahlDezimalstellen.Enabled = True
                nbMinWert.Enabled = True
                nbMaxWert.Enabled = True
                chbNegativwert.Enabled = True
                nudBoxHoehe.Minimum = 0
                nudBoxHoehe.Value = 0
                nudBoxHoehe.Enabled = False ' Nur ganz am Ende, Wenn Zeilenumbruch erlaubt ist.
                txbBoxTypDefaultWert.Text = ""
                txbBoxTypDefaultWert.Enabled = False
                _10txbBoxTypItemWerte.Text = "" ' wird eh nicht gelesen , sieht also eh nich Verwand aus.
                _10txbBoxTypItemWerte.Enabled = False
                chbBoxTypNurItemWerte.Enabled = False
                _10txbHilfe.Enabled = True
                chbAnzeigeDC.Enabled = True
                chbAnzeigeDCSML.Enabled = True

            ' Types 5 and 7 force alignment 0 and disable it, so any earlier alignment is
            ' discarded rather than kept.
            Case 5, 7 ' FileName Symbol
                cbWertAusrichtung.SelectedValue = 0
                cbWertAusrichtung.Enabled = False
                nudAnzahlStellen.Value = 0
                nudAnzahlStellen.Enabled = False
                nudAnzahlDezimalstellen.Value = 0
                nudAnzahlDezimalstellen.Enabled = False 'Text
                nbMinWert.Text = "0"
                nbMinWert.Enabled = False
                nbMaxWert.Text = "0"
                nbMaxWert.Enabled = False
                chbLesend.Enabled = True ' Soll sich schnell aktualisieren.
                chbNegativwert.Checked = False
                chbNegativwert.Enabled = False
                ' Unlike the other cases this one neither resets Minimum nor zeroes the height; it
                ' only raises it to at least 30, so 12 becomes 30 and 45 stays 45.
                nudBoxHoehe.Enabled = True
                If nudBoxHoehe.Value < 30 Then
                    nudBoxHoehe.Value = 30
                End If
                txbBoxTypDefaultWert.Text = ""
                txbBoxTypDefaultWert.Enabled = False
                chbBoxTypNurItemWerte.Checked = False
                chbBoxTypNurItemWerte.Enabled = False
                _10txbBoxTypItemWerte.Text = ""
                _10txbBoxTypItemWerte.Enabled = False

                _10txbHilfe.Text = ""
                _10txbHilfe.Enabled = False ' Das will ich nicht sehen.

                ' Both display checkboxes are cleared and locked only for types 5 and 7; types 8
                ' and 9 leave them enabled with their current state.
                chbAnzeigeDC.Checked = False
                chbAnzeigeDC.Enabled = False

                chbAnzeigeDCSML.Checked = False
                chbAnzeigeDCSML.Enabled = False

            ' Bild follows the String defaults for alignment but locks every value-shaping field
            ' and clears the help text.
            Case 8 ' Bild

                If cbWertAusrichtung.SelectedValue = 0 Then
                    cbWertAusrichtung.SelectedValue = 1
                End If
                cbWertAusrichtung.Enabled = True
                nudAnzahlStellen.Value = 0
                nudAnzahlStellen.Enabled = False
                nudAnzahlDezimalstellen.Value = 0
                nudAnzahlDezimalstellen.Enabled = False 'Text
                nbMinWert.Text = "0"
                nbMinWert.Enabled = False
                nbMaxWert.Text = "0"
                nbMaxWert.Enabled = False
                chbLesend.Enabled = True
                chbNegativwert.Checked = False
                chbNegativwert.Enabled = False
                nudBoxHoehe.Minimum = 0
                nudBoxHoehe.Value = 0
                nudBoxHoehe.Enabled = False
                txbBoxTypDefaultWert.Text = ""
                txbBoxTypDefaultWert.Enabled = False
                chbBoxTypNurItemWerte.Checked = False
                chbBoxTypNurItemWerte.Enabled = False
                _10txbBoxTypItemWerte.Text = ""
                _10txbBoxTypItemWerte.Enabled = False

                _10txbHilfe.Text = ""
                _10txbHilfe.Enabled = False ' Das will ich nicht sehen.

                chbAnzeigeDC.Enabled = True

                chbAnzeigeDCSML.Enabled = True

            ' KeineEingabe resets the same fields as types 5 and 7, except that the box height
            ' goes to 0 and stays disabled.
            Case 9 ' KeineEingabe

                cbWertAusrichtung.SelectedValue = 0
                cbWertAusrichtung.Enabled = False
                nudAnzahlStellen.Value = 0
                nudAnzahlStellen.Enabled = False
                nudAnzahlDezimalstellen.Value = 0
                nudAnzahlDezimalstellen.Enabled = False 'Text
                nbMinWert.Text = "0"
                nbMinWert.Enabled = False
                nbMaxWert.Text = "0"
                nbMaxWert.Enabled = False
                chbLesend.Enabled = True
                chbNegativwert.Checked = False
                chbNegativwert.Enabled = False
                nudBoxHoehe.Minimum = 0
                nudBoxHoehe.Value = 0
                nudBoxHoehe.Enabled = False
                txbBoxTypDefaultWert.Text = ""
                txbBoxTypDefaultWert.Enabled = False
                chbBoxTypNurItemWerte.Checked = False
                chbBoxTypNurItemWerte.Enabled = False
                _10txbBoxTypItemWerte.Text = ""
                _10txbBoxTypItemWerte.Enabled = False

                _10txbHilfe.Text = ""
                _10txbHilfe.Enabled = False ' Das will ich nicht sehen.

                chbAnzeigeDC.Enabled = True

                chbAnzeigeDCSML.Enabled = True

        End Select


        ' Frei Text
        Select Case cbBoxTyp.SelectedValue
            ' The "Me" group is reset and locked for types 5, 7, 8 and 9; every other type,
            ' including unmatched ones, reaches Case Else.
            Case 5, 7, 8, 9
                ' Ist Hidden oder geofft, wird von der FenbeTo gelesen, aber nur von liefer-und Staldaten
                cbBoxTypMe.SelectedValue = 0
                cbBoxTypMe.Enabled = False
                cbWertAusrichtungMe.SelectedValue = 0
                cbWertAusrichtungMe.Enabled = False
                chbLesendMe.Checked = False
                chbLesendMe.Enabled = False

                chbBoxTypMeNurItemWerte.Checked = False
                chbBoxTypMeNurItemWerte.Enabled = False
                ' Nur die Zugelassene werden erlaubt sein , wie bei Itemwerte von VorwahlfrM
                txbBoxTypMeDefaultWert.Text = ""
                txbBoxTypMeDefaultWert.Enabled = False ' Nur ganz am Ende , Wenn VorwahlListe gefüllt wurde.
                _10txbBoxTypMeItemWerte.Text = ""
                _10txbBoxTypMeItemWerte.Enabled = False 'Nur ganz am Ende , Wenn VorwahlListe gefüllt wurde.
                _10txbHilfeMe.Text = ""
                _10txbHilfeMe.Enabled = False

            Case Else
                ' Case Else enables all "Me" fields without looking at cbBoxTypMe and keeps their
                ' values, so the narrowing made by subFelderMe is not reapplied here.
                cbBoxTypMe.Enabled = True
                cbWertAusrichtungMe.Enabled = True
                chbLesendMe.Enabled = True
                chbBoxTypMeNurItemWerte.Enabled = True
                txbBoxTypMeDefaultWert.Enabled = True ' Nur ganz am Ende , Wenn VorwahlListe gefüllt wurde.
                _10txbBoxTypMeItemWerte.Enabled = True
                _10txbHilfeMe.Enabled = True

        End Select

    End Sub
    ''' <summary>
    ''' Maps the "Me" type to a group name: 3 gives "Numerisch", 1 gives "Text", and any other
    ''' value, 0 included, gives "Vorwahl".
    ''' </summary>
    Private Sub cbBoxTypMe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBoxTypMe.SelectedValueChanged
        If intStart = 1 Then
            If cbBoxTypMe.SelectedValue = 3 Then
                subFelderMe("Numerisch")
            ElseIf cbBoxTypMe.SelectedValue = 1 Then
                subFelderMe("Text")

            Else
                subFelderMe("Vorwahl")

            End If

        End If
    End Sub

    Public Sub subFelderMe(ByVal Gruppe As String)
        ' Because of Option Compare Text, these string labels match without regard to case; any
        ' unmatched name takes the list (Case Else) branch.
        Select Case Gruppe
            Case "Numerisch"
                ' The numeric group clears and locks default and item values but, unlike "Text",
                ' leaves the "only item values" checkbox's checked state as it is.
                txbBoxTypMeDefaultWert.Text = ""
                txbBoxTypMeDefaultWert.Enabled = False
                _10txbBoxTypMeItemWerte.Text = ""
                _10txbBoxTypMeItemWerte.Enabled = False
                chbBoxTypMeNurItemWerte.Enabled = False
            Case "Text"
                ' Text keeps a default value but allows no item list, so the item text and its
                ' restriction checkbox are cleared and locked.
                txbBoxTypMeDefaultWert.Enabled = True
                _10txbBoxTypMeItemWerte.Text = ""
                _10txbBoxTypMeItemWerte.Enabled = False
                chbBoxTypMeNurItemWerte.Checked = False
                chbBoxTypMeNurItemWerte.Enabled = False
            Case Else
                txbBoxTypMeDefaultWert.Enabled = True
                _10txbBoxTypMeItemWerte.Enabled = True
                chbBoxTypMeNurItemWerte.Enabled = True
        End Select
    End Sub


    ''' <summary>
    ''' One handler serves both the decimals spinner and the negative checkbox, since either one
    ''' changes what the min and max boxes must accept.
    ''' </summary>
    Private Sub nudAnzahlDezimalstellen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs _
                                                     ) Handles nudAnzahlDezimalstellen.ValueChanged, chbNegativwert.CheckedChanged
        subMinMaxWerte()
    End Sub

    Public Sub subMinMaxWerte()
        ' Min and max always get the same settings; a decimals value of 2 sets Decimale to 2 on
        ' both boxes.
        nbMinWert.Decimale = Convert.ToInt32(nudAnzahlDezimalstellen.Value)
        nbMaxWert.Decimale = Convert.ToInt32(nudAnzahlDezimalstellen.Value)
        nbMinWert.NegativValue = chbNegativwert.Checked
        nbMaxWert.NegativValue = chbNegativwert.Checked
    End Sub

End Class
