' Modal dialog for editing the tab stops of a rich text box. The caller puts pixel positions into
' RTBTabs, and the form shows them as right-aligned millimetre strings. The user adds, selects or
' deletes entries through the numeric field and the list. On OK the list text is parsed back to
' millimetres and converted to pixels. Only an array that differs from the incoming one is written
' back to RTBTabs, with DialogResult OK; otherwise the result is No. The window position is
' restored on load and saved on closing.
Option Compare Text

Public Class frmRTBTabs

    ''' <summary>
    ''' Tab positions in pixels, filled by the caller before showing the form and replaced by
    ''' btnOK_Click only when the user's list differs from it.
    ''' </summary>
    Private _RTBTabs() As Integer

    ''' <summary>
    ''' Einklammern der Tabs, die an RTBox zurückgehen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property RTBTabs() As Integer()
        Get
            Return _RTBTabs
        End Get
        Set(ByVal value As Integer())
            _RTBTabs = value
        End Set
    End Property

    ''' <summary>
    ''' RTBTabs must already be set here: For Each over a Nothing array throws, and this handler has
    ''' no Try. Each pixel value is converted to millimetres and formatted before being listed.
    ''' </summary>
    Private Sub frmRTBTabs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Einstellungslesen
        Call subLesenSettings()

        ' Erscheinungsbild
        Call subControlStyle(Me, False, False)

        ' Icon
        Me.Icon = My.Resources.Columns_three

        ' Einklinken der Tabs durchführen
        For Each Wert As Integer In RTBTabs
            Me.lbTabstopps.Items.Add(fctFormatierenTS(fctPixelToMillimeter(Me, Wert)))
        Next

    End Sub

    ''' <summary>
    ''' Saving happens on every close path, whether OK, Abbrechen or the window's close box.
    ''' </summary>
    Private Sub frmRTBTabs_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Einstellungen sichern
        Call subSchreibenSettings()
    End Sub

    ''' <summary>
    ''' Lesen der Einstellungen des Forms
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subLesenSettings()
        ' Parameter lesen
        Try
            ' Position
            Me.Location = fctReadPoint("frmRTBTabs_Location", "A"c, Nothing)

        Catch ex As Exception
            ' A failed read leaves the form at its default location and only reports the error.
            fctShowMessageError({Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, _
                                "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Schreiben der Einstellungen des Forms
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subSchreibenSettings()
        ' Einstellungen schreiben
        Try
            ' Position
            Call subWritePoint("frmRTBTabs_Location", Me.Location, "A"c, Nothing)

        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, _
                                "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Starts each edit from 0 with the focus in the numeric field, so the user can type a value
    ''' right away.
    ''' </summary>
    Private Sub frmRTBTabs_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.nupTabStopp.Text = "0"
        Me.nupTabStopp.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Array bilden, übergeben der Werte und zurückübergeben
        ' Vorher noch prüfen, ob auch was verändert wurde
        Try
            ' Agieren
            Dim Index As Integer = Me.lbTabstopps.Items.Count - 1
            ' An array declared with upper bound Count - 1 has exactly Count elements; an empty
            ' list gives an empty array.
            Dim Tabstopps(Index) As Integer

            ' Übergabe vollziehen
            For i As Integer = 0 To Me.lbTabstopps.Items.Count - 1
                ' Each entry is first reduced to its millimetre number, e.g. "   25 Millimeter" to
                ' 25, and then converted back to pixels for the caller.
                Tabstopps(i) = fctMillimeterToPixel(Me, fctTSWert(Me.lbTabstopps.Items(i).ToString))
            Next

            ' Auf Gleichheit der Arrays noch testen
            If fctArrayGleich(Me.RTBTabs, Tabstopps) = False Then
                ' DialogResult is set before Close, so the caller's ShowDialog returns OK and
                ' finds the new array in RTBTabs.
                Me.DialogResult = Windows.Forms.DialogResult.OK

                ' Tabstopps übergeben
                Me.RTBTabs = Tabstopps
            Else
                ' No signals "nothing changed", the same result the cancel button gives.
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If

            ' Schliessen des Forms durchführen
            Me.Close()

        Catch ex As Exception
            MessageBox.Show("Fehler beim Setzen der Tabs", "Fehler")
        End Try
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnDelAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAlle.Click
        Try
            Me.lbTabstopps.Items.Clear()

            Me.nupTabStopp.Text = 0
        Catch ex As Exception
            MessageBox.Show("Komplette Liste kann nicht gelöscht werden!", "Lösch-Fehler")
        End Try
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Try
            Me.lbTabstopps.Items.Remove(Me.lbTabstopps.SelectedItem)

            Me.nupTabStopp.Text = 0

            ' An emptied list is disabled; btnTabBelegen_Click enables it again when a value is
            ' added.
            If Me.lbTabstopps.Items.Count = 0 Then Me.lbTabstopps.Enabled = False
        Catch ex As Exception
            MessageBox.Show("Der einzelne Eintrag kann nicht gelöscht werden!", "Lösch-Fehler")
        End Try
    End Sub

    Private Sub btnTabBelegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTabBelegen.Click
        Try
            ' At most 32 entries are allowed, so the add is refused once the list already holds
            ' 32.
            If Me.lbTabstopps.Items.Count >= 32 Then
                MessageBox.Show("Die max. Anzahl von 32" + vbNewLine + "Tabstopps wurde überschritten!", " Anzahl zu groß")

                Exit Sub

            Else
                For i As Integer = 0 To Me.lbTabstopps.Items.Count - 1
                    ' Duplicates are found by comparing the number parsed from each entry with the
                    ' field's text, not by comparing the formatted strings.
                    If fctTSWert(Me.lbTabstopps.Items(i).ToString) = Me.nupTabStopp.Text Then
                        MessageBox.Show("Der Wert von " + Me.nupTabStopp.Text.ToString.Trim + " Millimeter" + vbNewLine + "ist schon vorhanden!", "Duplikat")
                        Exit Sub
                    End If
                Next

                Me.lbTabstopps.Enabled = True

                Me.lbTabstopps.Items.Add(fctFormatierenTS(Me.nupTabStopp.Text))
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Setzen des Tabs", "Fehler")
        End Try
    End Sub

    ''' <summary>
    ''' Formatieren der Tabstopps für die Listbox
    ''' </summary>
    ''' <param name="Wert"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fctFormatierenTS(ByVal Wert As Integer) As String
        Try
            ' The number is padded with five spaces and the last 16 characters are kept, which
            ' right-aligns it. For example, 25 gives "     25 Millimeter" (18 characters), and
            ' Substring(2) yields "   25 Millimeter".
            Dim Buchstaben As String = "     " & Wert & " Millimeter"
            Return Buchstaben.Substring(Buchstaben.Length - 16)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufbereiten der Tabstopps", "Fehler")

            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Formatieren des Tabstopp-Strings in einen numerischen Wert
    ''' </summary>
    ''' <param name="StringWert"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function fctTSWert(ByVal StringWert) As Integer
        Try
            ' TS-Wert formatieren
            If StringWert.length = 0 Then Exit Function
            ' String.Trim with this set strips the unit's letters and the padding spaces from both
            ' ends, leaving the digits, e.g. "25". The resulting string is converted implicitly to
            ' the Integer return value.
            Dim Buchstaben() As Char = {"M"c, "i"c, "l"c, "m"c, "e"c, "t"c, "r"c, " "c}

            ' Formatieren
            Return StringWert.Trim(Buchstaben)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufbereiten des Tabstopps", "Fehler")

            Return 0
        End Try
    End Function

    Private Sub lbTabstopps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbTabstopps.Click
        Try
            If Me.lbTabstopps.Items.Count = 0 Then Exit Sub     ' Leere Box u.U.
            If Me.lbTabstopps.SelectedIndex < 0 Then Exit Sub   ' sonst fataler Fehler

            ' Loads the selected entry's millimetre value into the numeric field, so it can be
            ' edited or compared before adding.
            Me.nupTabStopp.Text = fctTSWert(Me.lbTabstopps.Items(Me.lbTabstopps.SelectedIndex).ToString)

        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Auslesen der ListBox", "Fehler")
        End Try

    End Sub

    ''' <summary>
    ''' Funktion vergleicht 2 Arrays miteinander - 
    ''' </summary>
    ''' <param name="arr1">Übermittlung von Array1</param>
    ''' <param name="arr2">Übermittlung von Array2</param>
    ''' <returns>Ergebnis des Vergleichs</returns>
    ''' <remarks>z.B. der Tabstopps im Textbereich mit denen aus den Maschstatus</remarks>
    Public Function fctArrayGleich(ByVal arr1() As Integer, ByVal arr2() As Integer) As Boolean
        Dim ArraysGleich As Boolean
        Try
            ArraysGleich = False

            ' Arrays of different length are unequal at once. With equal length, every element is
            ' ANDed in, so a single mismatch, e.g. {10,20} vs {10,25}, gives False. Two empty
            ' arrays count as equal.
            If arr1.Length = arr2.Length Then
                ArraysGleich = True
                For i As Integer = 0 To arr1.Length - 1
                    ArraysGleich = ArraysGleich And (arr1(i).Equals(arr2(i)))
                Next
            End If

            Return ArraysGleich
        Catch ex As Exception
            MessageBox.Show("Probleme aufgetreten beim Vergleich der Tabs" + vbNewLine _
                            + "aus dem Textbereich und den eingegebenen Tabs!")

            ' On any exception, such as a Nothing array, the arrays count as equal, so btnOK_Click
            ' returns No and leaves RTBTabs unchanged.
            Return True
        End Try
    End Function
End Class
