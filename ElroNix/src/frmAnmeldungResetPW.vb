' Lets a user set a new password in one of two modes, chosen through IsAdminReset before the form
' loads. In admin mode, Load hides the password panel and shows three 4-character key boxes. Once
' the joined key reaches 12 characters, KeyTextChanged checks it through fctCheckAnwenderKey,
' keeps the reset number it returns and reveals the password panel. In the other mode, the key
' panel is hidden and the password can be entered at once. subResetPW stores the result of
' fctDBMakePWWithMD5 in the shared dsAnwenderPool row for projAnwenderIdent, then writes the
' changed tables back through daAPLizenzen and daAPDetails.
Option Compare Text
Imports System.Data.SqlClient
Public Class frmAnmeldungResetPW
  ''' <summary>
  ''' Reset number taken from element 4 of the key check. subResetPW accepts an admin reset only
  ''' when this is exactly one above the stored ResetNr.
  ''' </summary>
  Private NewResetNr As Integer = 0
  ''' <summary>
  ''' Rebuilt from the three boxes on every text change in any of them.
  ''' </summary>
  Private Key As String = Nothing
  Private NewPWAfterResetOK As Boolean = False

  ''' <summary>
  ''' Both heights are captured in Load before either panel is hidden, so KeyTextChanged can later
  ''' grow the form by the full panel height.
  ''' </summary>
  Private panPasswort_Height As Integer = 0
  Private panKey_Height As Integer = 0

  'True  => Neues Passwort nach gewährung eines Reset-Schlüssels
  'False => Block Anmeldung ist gesetzt ubd Benutzer klickt mit Recht auf Anmeldung-Reset-Button
  Public Property IsAdminReset As Boolean

  ''' <summary>
  ''' Copied into projAnwenderIdent in Load, so it must be set before the form is shown; every row
  ''' lookup in this form uses that copy.
  ''' </summary>
  Public Property AWIdent As Integer

  ''' <summary>
  ''' Asc codes 8, 48-57 and 65-90 pass unchanged; 97-122 are rewritten in place, so a typed "a"
  ''' arrives as "A". Anything else is swallowed by Handled, so typed keys hold only digits and
  ''' capitals.
  ''' </summary>
  Private Sub txbOne_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txbOne.KeyPress
    'Nur Ziffern und Grossbuchstaben zulassen
    Select Case Asc(e.KeyChar)
      Case 8 : Exit Sub 'Rückschritt
      Case 48 To 57 : Exit Sub 'Ziffern
      Case 65 To 90 : Exit Sub 'Grossbuchstaben
      Case 97 To 122 : e.KeyChar = Char.ToUpper(e.KeyChar) 'Kleinbuchstaben in Grossbuchstaben wandeln
      Case Else : e.Handled = True
    End Select
  End Sub

  ''' <summary>
  ''' Same filter as txbOne_KeyPress; a change to the allowed characters must be made in all three
  ''' handlers.
  ''' </summary>
  Private Sub txbTwo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txbTwo.KeyPress
    'Nur Ziffern und Grossbuchstaben zulassen
    Select Case Asc(e.KeyChar)
      Case 8 : Exit Sub 'Rückschritt
      Case 48 To 57 : Exit Sub 'Ziffern
      Case 65 To 90 : Exit Sub 'Grossbuchstaben
      Case 97 To 122 : e.KeyChar = Char.ToUpper(e.KeyChar) 'Kleinbuchstaben in Grossbuchstaben wandeln
      Case Else : e.Handled = True
    End Select
  End Sub

  ''' <summary>
  ''' Same filter again, for the third key box.
  ''' </summary>
  Private Sub txbThree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txbThree.KeyPress
    'Nur Ziffern und Grossbuchstaben zulassen
    Select Case Asc(e.KeyChar)
      Case 8 : Exit Sub 'Rückschritt
      Case 48 To 57 : Exit Sub 'Ziffern
      Case 65 To 90 : Exit Sub 'Grossbuchstaben
      Case 97 To 122 : e.KeyChar = Char.ToUpper(e.KeyChar) 'Kleinbuchstaben in Grossbuchstaben wandeln
      Case Else : e.Handled = True
    End Select
  End Sub

  ''' <summary>
  ''' Runs after any key box validates and branches on the sender's Name, so renaming a box silently
  ''' drops its check. A box with fewer than 4 non-blank characters gets an error mark and focus
  ''' back. A full box has its error cleared with an empty string. Exceptions are swallowed.
  ''' </summary>
  Private Sub txbOne_LostFocus(sender As Object, e As EventArgs) Handles txbOne.Validated, txbTwo.Validated, txbThree.Validated
    Try
      Select Case sender.name
        Case "txbOne"
          If txbOne.Text.Trim.Length < 4 Then
            EPKey.SetError(txbOne, "4 Zeichen erforderlich")
            txbOne.Focus()
          Else
            EPKey.SetError(txbOne, String.Empty)
          End If

        Case "txbTwo"
          If txbTwo.Text.Trim.Length < 4 Then
            EPKey.SetError(txbTwo, "4 Zeichen erforderlich")
            txbTwo.Focus()
          Else
            EPKey.SetError(txbTwo, String.Empty)
          End If

        Case "txbThree"
          If txbThree.Text.Trim.Length < 4 Then
            EPKey.SetError(txbThree, "4 Zeichen erforderlich")
            txbThree.Focus()
          Else
            EPKey.SetError(txbThree, String.Empty)
          End If
      End Select
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Nothing happens until the trimmed join is exactly 12 characters. For example,
  ''' "AB12"+"CD34"+"EF5" gives 11 and is ignored; typing the last character triggers the check. Any
  ''' exception is swallowed silently.
  ''' </summary>
  Private Sub KeyTextChanged(sender As Object, e As EventArgs) Handles txbOne.TextChanged, txbTwo.TextChanged, txbThree.TextChanged
    Try
      Key = txbOne.Text & txbTwo.Text & txbThree.Text
      If Key.Trim.Length = 12 Then
        Dim AnmarrDaten() As Object = fctCheckAnwenderKey(Key)
        If AnmarrDaten(5) = 0 Then 'Key für den aktuellen anwender bestimmt
          If AnmarrDaten(0) = "R" Then 'Reset mit diesem Key zulässig
            ' Kept for the reset-number comparison in subResetPW.
            NewResetNr = AnmarrDaten(4)
            ' Read-only boxes stop further edits from rerunning the check once a key has been
            ' accepted.
            txbOne.ReadOnly = True
            txbTwo.ReadOnly = True
            txbThree.ReadOnly = True
            btnOK.Enabled = True
            'Key stimmt also auch für diese Tabelle die Markierung, dass ein neues Passwort (nach Reset) eingegeben wurde, setzen
            Dim dvDetails As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
            dvDetails.Sort = "AnwenderdetailsIdent"
            ' Find needs the Sort set just above and returns -1 when no row matches; in that case
            ' the flag is left untouched.
            Dim DatenIndexDetails As Integer = dvDetails.Find(projAnwenderIdent)
            If DatenIndexDetails <> -1 Then
              dvDetails(DatenIndexDetails).BeginEdit()
              dvDetails(DatenIndexDetails)("NewPWAfterReset") = True
              dvDetails(DatenIndexDetails).EndEdit()
            End If

            MessageBox.Show("Der Schl" & ChrW(252) & "ssel f" & ChrW(252) & "r das " & vbNewLine &
                            "Passwort-Reset ist richtig!" & vbNewLine & vbNewLine &
                            "Passwort-Reset mit OK")
            btnOK.Text = "Reset"

            'die Auswahl der Anmeldenamen-Passwort-Liste aktivieren
            lblAnmeldename.Visible = True
            cbAnwenderName.Visible = True
            'Liste mit Daten füllen und Daten anwender-bezogen binden
            Dim dvANamen As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
            ' Lists only rows that are neither deleted nor locked; if the current user's row is
            ' filtered out, the SelectedValue below matches nothing.
            dvANamen.RowFilter = "DelFlag = False AND Sperre = False"
            With cbAnwenderName
              .BeginUpdate()
              .DataSource = dvANamen
              .DisplayMember = "LogInName"
              .ValueMember = "AnwenderdetailsIdent"
              .EndUpdate()
            End With
            'Einstelllen auf den aktuellen Benutzer und deaktivieren der Auswahl
            cbAnwenderName.SelectedValue = projAnwenderIdent
            cbAnwenderName.Enabled = False

            'Reset ist damit freigeschalten
            panPasswort.Visible = True
            ' Load shrank the form by the panel height minus 10, so this leaves it 10 pixels short
            ' of its designer height. For example, 400 with a 120 panel becomes 290 in Load and
            ' 390 here.
            Size = New Size(Width, Height + panPasswort_Height - 20)
            txbPasswort.Focus()
          Else
            MessageBox.Show("Der Schl" & ChrW(252) & "ssel f" & ChrW(252) & "r das " &
                            vbNewLine &
                            vbNewLine &
                            "Passwort-Reset ist leider falsch" &
                            vbNewLine &
                            vbNewLine &
                            "Bitte den Schl" & ChrW(252) & "ssel korrigieren!")
            ' The boxes stay editable on failure, because ReadOnly is set only on success.
            txbOne.Focus()
          End If
        Else
          'Key gehört fremd und kann nicht verwendet werden
          MessageBox.Show("Der Schl" & ChrW(252) & "ssel kann nicht f" & ChrW(252) & "r ein" &
                          vbNewLine &
                          vbNewLine &
                          "Passwort-Reset verwendet werden" &
                          vbNewLine &
                          vbNewLine &
                          "Bitte den Schl" & ChrW(252) & "ssel korrigieren!")
          txbOne.Focus()
        End If
      End If
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Both fields must match after trimming and be non-empty. The trimmed text is what gets stored,
  ''' so leading and trailing spaces are dropped.
  ''' </summary>
  Private Sub subResetPW(sender As Object, e As EventArgs) Handles btnOK.Click
    Try
      If (txbPasswort.Text.Trim = txbPasswort2.Text.Trim) And (txbPasswort.Text.Trim.Length > 0) Then
        Dim NewPWAfterResetOK As Boolean = False
        'Passwort in die userpool.mdf speintragen
        Dim dvDetails As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
        dvDetails.Sort = "AnwenderdetailsIdent"
        Dim DatenIndexDetails As Integer = dvDetails.Find(projAnwenderIdent)

        If DatenIndexDetails <> -1 Then
          NewPWAfterResetOK = dvDetails(DatenIndexDetails)("NewPWAfterReset")
          If IsAdminReset Then
            'Es gibt 2 Fälle
            '1. Anmelden mit abgeschaltetem User und Passwort vergessen => kein neus PW => alter Key läuft mit + 1
            '2. Anmelden mit abgeschaltetem User und Passwort vorhanden,
            '   neuer PW-Key geben, neues Passwort eingeben
            '   => neuer Key darf nur einmal aktzeptiert werden => da ist der der Schutz

            'Anzahl der Resets auf der Lizenz-Zeile ermitteln
            Dim ResetKey As String = ""
            Dim ResetNrLic As Integer = 0
            ' Only the first licence row is used. If the table is empty, ResetKey stays "" and
            ' ResetNrLic stays 0.
            Dim dvLicenz As New DataView(dsAnwenderPool.Tables("AnwenderLizenzen"))
            If dvLicenz.Count > 0 Then
              ResetKey = dvLicenz.Item(0)("KeyInformation")
              ResetNrLic = dvLicenz.Item(0)("ResetNr")
            End If

            ' With a stored ResetNr of 3, a key carrying 4 gives 1, so the password is written and
            ' ResetNr becomes 4. Replaying the same key then gives 0 and is refused.
            If NewResetNr - ResetNrLic = 1 Then
              If ResetKey.Length > 0 Then
                dvDetails(DatenIndexDetails).BeginEdit()
                dvDetails(DatenIndexDetails)("Passwort") = fctDBMakePWWithMD5(txbPasswort.Text.Trim)
                dvDetails(DatenIndexDetails)("NewPWAfterReset") = False
                dvDetails(DatenIndexDetails).EndEdit()
                dvLicenz.Item(0).BeginEdit()
                ' Raising the stored number means the next accepted key must carry a number one
                ' higher.
                dvLicenz.Item(0)("ResetNr") += 1
                dvLicenz.Item(0).EndEdit()
                dvDetails(DatenIndexDetails).BeginEdit()
                dvDetails(DatenIndexDetails)("Passwort") = fctDBMakePWWithMD5(txbPasswort.Text.Trim)
                dvDetails(DatenIndexDetails)("NewPWAfterReset") = False
                dvDetails(DatenIndexDetails).EndEdit()
              End If
            Else
              MessageBox.Show("Die Reset-Nr aus dem Schlüssel passt" & vbNewLine &
                              "nicht zur gespeicherten Reset-Nr!" & vbNewLine & vbNewLine &
                              "Bitte wenden Sie sich an den Hersteller", "Unbekannte Reset-Nr")
              Close()
            End If
          Else
            'Eine PW-Rest für einen Normalbenutzer
            dvDetails(DatenIndexDetails).BeginEdit()
            dvDetails(DatenIndexDetails)("Passwort") = fctDBMakePWWithMD5(txbPasswort.Text.Trim)
            dvDetails(DatenIndexDetails)("NewPWAfterReset") = False
            dvDetails(DatenIndexDetails).EndEdit()
          End If
        End If

        ' SqlCommandBuilder generates the adapter's update commands. OverwriteChanges builds them
        ' to match rows on key columns only, so a concurrent edit is overwritten instead of
        ' raising a concurrency error.
        Dim SqlBuilderLizenz As New SqlCommandBuilder(daAPLizenzen)
        SqlBuilderLizenz.ConflictOption = ConflictOption.OverwriteChanges
        ' HasChanges looks at the whole dataset, so this can also be true when only detail rows
        ' changed. Update then sends nothing for the licence table. Licences are written before
        ' details.
        If dsAnwenderPool.HasChanges Then
          daAPLizenzen.Update(dsAnwenderPool, "AnwenderLizenzen")
        End If

        Dim SqlBuilderDetails As New SqlCommandBuilder(daAPDetails)
        SqlBuilderDetails.ConflictOption = ConflictOption.OverwriteChanges
        If dsAnwenderPool.HasChanges Then
          daAPDetails.Update(dsAnwenderPool, "AnwenderDetails")
        End If
        Close()
      Else
        MessageBox.Show("Passwort und die Passwort-Best" & ChrW(228) & "tigung haben " &
                        vbNewLine &
                        "unterschiedliche Werte oder sind leer!" &
                        vbNewLine &
                        vbNewLine &
                        "Bitte die Werte-Paare anpassen", "Unterschiedliche Werte-Paare")
        txbPasswort.Focus()
      End If
    Catch ex As Exception
      ' A failure while hashing or updating shows the message, and the form stays open for another
      ' try.
      MessageBox.Show("Das Passwort konnte nicht gespeichert werden!" &
                      vbNewLine &
                      vbNewLine &
                      ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' projAnwenderIdent must be assigned first, because the binding and every later lookup depend on
  ''' it.
  ''' </summary>
  Private Sub frmAnmeldungResetPW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    'Ident des benutzers, dessen PW zurückgesetzt wird
    projAnwenderIdent = AWIdent
    If IsAdminReset Then
      Text = "Zurücksetzen Admin-Passwort"
      btnOK.Text = "Zurücksetzen"
    Else
      Text = "Neues Passwort setzen"
      btnOK.Text = "OK"
      'die Auswahl der Anmeldenamen-Passwort-Liste aktivieren
      'Liste mit Daten füllen und Daten anwender-bezogen binden
      Dim dvANamen As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
      dvANamen.RowFilter = "DelFlag = False AND Sperre = False"
      With cbAnwenderName
        .BeginUpdate()
        .DataSource = dvANamen
        .DisplayMember = "LogInName"
        .ValueMember = "AnwenderdetailsIdent"
        .EndUpdate()
      End With
      'Einstelllen auf den aktuellen Benutzer und deaktivieren der Auswahl
      cbAnwenderName.SelectedValue = projAnwenderIdent
    End If

    ' Captured while both panels are still visible, before one is hidden below.
    panPasswort_Height = panPasswort.Height
    panKey_Height = panKey.Height

    If IsAdminReset Then
      panPasswort.Visible = False
      ' The admin form starts without the password panel but keeps 10 extra pixels; KeyTextChanged
      ' adds the panel back.
      Size = New Size(Width, Height - panPasswort.Height + 10)
    Else
      panKey.Visible = False
      Size = New Size(Width, Height - panKey.Height)
    End If

    subControlStyle(Me, False, False)
    If IsAdminReset Then
      txbOne.Focus()
      lblPasswort.Text = "Passwort"
      lblPasswort2.Text = "Passwort best" & ChrW(228) & "tigen"
    Else
      txbPasswort.Focus()
      lblPasswort.Text = "Neues Passwort"
      lblPasswort2.Text = "Neues Passwort best" & ChrW(228) & "tigen"
    End If

    ' Disabled in both modes, so the account shown cannot be switched. In admin mode, the list is
    ' bound only after a key is accepted.
    cbAnwenderName.Enabled = False
  End Sub

End Class
