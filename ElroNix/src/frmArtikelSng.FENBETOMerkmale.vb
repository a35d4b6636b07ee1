Option Compare Text
Option Explicit On

Imports System.Data.SqlClient
Imports NumericBox
Imports System.ComponentModel

Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    ' ===================================================================================
    '   Name : frmArtikelSng
    '
    '   Beschreibung: Artikelsngfenster:
    '       Verwaltung und Anzeige von Artikeln
    ' ===================================================================================

    ' FENBETO


    ' ----------------------------------------------------------------------------------------------
    '   Name :      subMerkmaleAktualisieren
    '   Parameter:  Textbox FENBETOData
    '   Funktion:   Suchen,  Änderungen eintragen, neu anlegen in DataSet; Tabelle FENBETOData
    ' ----------------------------------------------------------------------------------------------
    Public Sub subMerkmaleAktualisieren(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ComboBox As System.Windows.Forms.ComboBox = Nothing
        Dim CheckBox As System.Windows.Forms.CheckBox = Nothing
        Dim strSplit() As String
        Dim DatePicker As DateTextbox = Nothing
        Dim iRow As Integer = 0
        Dim Textbox As System.Windows.Forms.TextBox = Nothing
        Dim NumericBox As NumericBox.NumericBox = Nothing
        Dim RichTextBox As System.Windows.Forms.RichTextBox = Nothing
        Dim strHmm As String = Nothing
        Dim strDatum As String = Nothing
        Dim strWert As String = Nothing
        Dim strWertRTB As String = Nothing
        Dim intControlType As Integer = 0
        Dim doubWert As Double
        Dim NewRow As DataRow
        Dim intMerkmalIdent As Integer
        Dim dt As DataTable
        Dim datum As Date

        Try
            If cbFENBETO.SelectedValue > 0 Then
                ' While FENBETOChange is False, no edits are written to dsFENBETOData.
                If FENBETOChange = False Then Exit Sub
                ' Only the last part of the full type name is used, so NumericBox.NumericBox
                ' matches "NumericBox". Option Compare Text makes these Select Case matches ignore
                ' case.
                strSplit = sender.GetType().ToString.Split(".")
                ' The first two characters of the control name choose the target column. Names
                ' starting ":t" or ":c" go to WertMe, including the ":txbMe" and ":cbMe" controls.
                ' A name shorter than two characters throws and ends up in the message box.
                strHmm = sender.name.ToString().Substring(0, 2)                     'strHmm = Haupt/Mehrfachmerkmal

                Select Case strSplit(strSplit.Length - 1)
                    Case Is = "TextBox"
                        intControlType = 1
                        Textbox = CType(sender, System.Windows.Forms.TextBox)
                        If strHmm = ":t" Then                                       'Hauptmerkal Text aus MerkmalText
                            strWert = Textbox.Text
                        Else
                            ' A TextBox whose name starts with "_10" is stored as plain text in
                            ' the WertRTB column, not in Wert.
                            If sender.name.ToString().StartsWith("_10") Then        'AV-Nr aus Sachnummern
                                intControlType = 7
                                strWertRTB = Textbox.Text
                            Else
                                strDatum = Textbox.Text
                            End If
                        End If

                    Case Is = "ComboBox"
                        intControlType = 2
                        ComboBox = CType(sender, System.Windows.Forms.ComboBox)
                        If strHmm = ":c" Then                                       'Hauptmerkmal aus MerkmalText
                            strWert = ComboBox.Text
                        Else
                            strDatum = ComboBox.Text
                        End If

                    Case Is = "NumericBox"
                        intControlType = 3
                        NumericBox = CType(sender, NumericBox.NumericBox)
                        If NumericBox.Text.Length > 0 Then
                            If IsNumeric(NumericBox.Text) Then
                                doubWert = CDbl(NumericBox.Text)
                                ' The "N" format uses the current culture with group separators.
                                ' For example, 1234.5 with Decimale 2 gives "1,234.50" under en-US
                                ' and "1.234,50" under de-DE. Empty or non-numeric text leaves
                                ' strDatum Nothing, which is stored as DBNull.
                                strDatum = doubWert.ToString("N" & NumericBox.Decimale)
                            End If
                        End If

                    Case Is = "RichTextBox"
                        intControlType = 5
                        RichTextBox = CType(sender, System.Windows.Forms.RichTextBox)
                        strWertRTB = RichTextBox.Rtf

                    Case Is = "DateTextbox"
                        intControlType = 8
                        DatePicker = CType(sender, DateTextbox)
                        If IsDate(DatePicker.Text) Then
                            datum = CDate(DatePicker.Text)
                            ' An unparsable date leaves strDatum Nothing, which is stored as
                            ' DBNull. A valid date is always stored as day.month.four-digit year.
                            strDatum = datum.ToString("dd.MM.yyyy")
                        End If

                    Case Is = "CheckBox"
                        intControlType = 9
                        CheckBox = CType(sender, System.Windows.Forms.CheckBox)
                        ' A checkbox is stored as the text "Ja" or "Nein", never as a boolean.
                        strDatum = If(CheckBox.Checked, "Ja", "Nein")

                End Select
                If intControlType = 1 Then
                    ' The control's Tag must hold an FENBETOMerkmalIdent that CInt can convert.
                    ' Otherwise the exception is caught below.
                    iRow = bsFENBETOData.Find("FENBETOMerkmalIdent", CInt(Textbox.Tag))
                ElseIf intControlType = 2 Then
                    iRow = bsFENBETOData.Find("FENBETOMerkmalIdent", CInt(ComboBox.Tag))
                ElseIf intControlType = 3 Then
                    iRow = bsFENBETOData.Find("FENBETOMerkmalIdent", CInt(NumericBox.Tag))
                ElseIf intControlType = 5 Then
                    iRow = bsFENBETOData.Find("FENBETOMerkmalIdent", CInt(RichTextBox.Tag))
                ElseIf intControlType = 7 Then
                    iRow = bsFENBETOData.Find("FENBETOMerkmalIdent", CInt(Textbox.Tag))
                ElseIf intControlType = 8 Then
                    iRow = bsFENBETOData.Find("FENBETOMerkmalIdent", CInt(DatePicker.Tag))
                ElseIf intControlType = 9 Then
                    iRow = bsFENBETOData.Find("FENBETOMerkmalIdent", CInt(CheckBox.Tag))
                End If

                ' iRow is a position in bsFENBETOData but is used as a row index into Tables(0), so
                ' the binding source must list the rows in table order. Find returns -1 when no
                ' row has this FENBETOMerkmalIdent, and a new row is created instead.
                If iRow >= 0 Then                     'FENBETOData exsitiert
                    ' Trims carriage returns, tabs and line feeds from both ends of a value.
                    ' Spaces inside and at the ends are kept.
                    Dim SplitChars() As Char = New Char() {ControlChars.Cr, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}
                    'Haupmerkmasl
                    If strHmm = ":t" Or strHmm = ":c" Then
                        ' Columns are addressed by position: 4, 5 and 6 take the same values that
                        ' the new-row branch below writes by name to Wert, WertMe and WertRTB. The
                        ' column order of Tables(0) must not change.
                        dsFENBETOData.Tables(0).Rows(iRow).Item(5) = If(Not String.IsNullOrEmpty(strWert), strWert.Trim(SplitChars), DBNull.Value)        'Wert =  strWert
                        'Merkmal Richtext
                    ElseIf (intControlType = 5 Or intControlType = 7) Then
                        dsFENBETOData.Tables(0).Rows(iRow).Item(6) = If(Not String.IsNullOrEmpty(strWertRTB), strWertRTB, DBNull.Value)        'WertRTB =  strWertRTB
                        'Merkmal Date
                    ElseIf intControlType = 8 Then
                        ' The text "..." counts as an empty date and is stored as DBNull.
                        dsFENBETOData.Tables(0).Rows(iRow).Item(4) = If(Not (String.IsNullOrEmpty(strDatum) Or strDatum = "..."), strDatum.Trim(SplitChars), DBNull.Value)  'Wert =  strDatum
                    Else                            'Merkmal, Int, Single, Double
                        dsFENBETOData.Tables(0).Rows(iRow).Item(4) = If(Not String.IsNullOrEmpty(strDatum), strDatum.Trim(SplitChars), DBNull.Value)            'Wert =  strDatum
                    End If
                Else    'FENBETOData neuer Record anlegen
                    intMerkmalIdent = 0
                    If intControlType = 1 Then          'MerkmalIdent ermitteln
                        intMerkmalIdent = Textbox.Tag
                    ElseIf intControlType = 2 Then
                        intMerkmalIdent = ComboBox.Tag
                    ElseIf intControlType = 3 Then
                        intMerkmalIdent = NumericBox.Tag
                    ElseIf intControlType = 5 Then
                        intMerkmalIdent = RichTextBox.Tag
                    ElseIf intControlType = 7 Then
                        intMerkmalIdent = Textbox.Tag
                    ElseIf intControlType = 8 Then
                        intMerkmalIdent = DatePicker.Tag
                    ElseIf intControlType = 9 Then
                        intMerkmalIdent = CheckBox.Tag
                    End If
                    'FENBETOData NewRow
                    Dim SplitChars() As Char = New Char() {ControlChars.Cr, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}
                    dt = dsFENBETOData.Tables("FENBETOData")
                    NewRow = dt.NewRow()
                    With NewRow
                        ' The new row is keyed by the current article ident.
                        .Item("FENBETODataIdent") = intArtikelIdent
                        .Item("FENBETOMerkmalIdent") = intMerkmalIdent
                        .Item("DatenQuelle") = 2
                        .Item("FENBETOIdent") = cbFENBETO.SelectedValue
                        If intControlType = 8 Then
                            .Item("Wert") = If(Not (String.IsNullOrEmpty(strDatum) Or strDatum = "..."), strDatum.Trim(SplitChars), DBNull.Value)      'Wert =  strDatum
                        Else
                            .Item("Wert") = If(Not String.IsNullOrEmpty(strDatum), strDatum.Trim(SplitChars), DBNull.Value)                          'Wert =  strDatum
                        End If
                        .Item("WertMe") = If(Not String.IsNullOrEmpty(strWert), strWert.Trim(SplitChars), DBNull.Value)                      'WertMe =  strWert
                        .Item("WertRTB") = If(Not String.IsNullOrEmpty(strWertRTB), strWertRTB, DBNull.Value)                                'WertRTB =  strWertRTB
                    End With
                    ' The row is only added to dsFENBETOData here. It reaches the database when
                    ' daFENBETOData.Update runs in subSetDefaultWerte.
                    dt.Rows.Add(NewRow)
                    NewRow.EndEdit()
                End If
            End If

        Catch ex As Exception
            ' Errors are shown and swallowed, so the caller never sees a failure.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ' Merkmale mit FENBETO-Defaultwert (nur bei der Neuanlage von Artikeln),
    '   kopieren der defaults in dsFENBETOData, ArtikelText in dsDatenPool - Tabelle Artikel
    '   aktualisieren bsSMLDAta, speichern dsFENBETOData in der Tabelle FENBETOData

    Public Sub subSetDefaultWerte()

        Dim iRow As Integer                             'Ergebnis vom DataView.Find
        Dim iRow2 As Integer                            '""         ""
        Dim iTag As Integer                             'Position von "_" im Controlnamen
        Dim dvFENBETOData As DataView                       'DataView
        Dim sId As String                               'Name des Controls
        Dim sName As String                             'FENBETOMerkmalNummer
        Dim sMe As String                               'Name des MeControls(nach "_" aus sId) 
        Dim sTyp As String                              'ControlTyp
        Dim strDefaultWert As String = ""               'Defaultwert von FENBETOMeta
        Dim strMeDefaultWert As String = ""             'Defaultwert Me von FENBETOMeta

        Try
            If cbFENBETO.SelectedValue > 0 Then             'Ist eine FENBETO ausgewählt

                ' ### HauptMerkmale ###
                For Each c As Control In scHMM_MeMM.Panel1.Controls

                    sId = c.Name
                    ' Names without "_" or starting with "_" are skipped. "txb_012" gives type
                    ' "txb" and number "012". Fewer than three characters after "_" throws, which
                    ' aborts all remaining defaults.
                    iTag = sId.IndexOf("_")                                          'Name des HauptMerkmalcontrols vor "_"
                    If iTag > 0 Then
                        sTyp = sId.Substring(0, iTag)                               'ControlTyp
                        sName = sId.Substring(iTag + 1, 3).Trim                     'FENBETOMerkmalNummer
                        strDefaultWert = ""
                        iRow2 = 0

                        dvFENBETOData = New DataView(dsFENBETOMeta.Tables("FENBETOMeta"))       'Dataview FENBETOMeta
                        ' The sort is required for Find. Find returns -1 when the number is
                        ' missing, and the control then keeps its value.
                        dvFENBETOData.Sort = "FENBETOMerkmalNummer"                         'sortieren und Find FENBETOMerkmalNummer (sName)

                        iRow = dvFENBETOData.Find(sName)
                        If iRow <> -1 Then
                            strDefaultWert = If(IsDBNull(dvFENBETOData(iRow)("BoxTypDefaultWert")), "", dvFENBETOData(iRow)("BoxTypDefaultWert"))   'Default des Feldes
                        End If

                        ' A default made only of trailing whitespace counts as no default.
                        If strDefaultWert.TrimEnd.Length > 0 Then
                            Dim SplitChars() As Char = New Char() {ControlChars.Cr, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}

                            Select Case sTyp                                        'Defaultwert eintragen
                                Case "txb"
                                    Dim txt As TextBox = CType(c, TextBox)
                                    txt.Text = strDefaultWert
                                Case "nup"
                                    Dim nBox As NumericBox.NumericBox = CType(c, NumericBox.NumericBox)
                                    nBox.Text = strDefaultWert
                                Case "cb"
                                    Dim cbFENBETOMerkmale As ComboBox = CType(c, ComboBox)
                                    ' The combo box gets focus before selection so that the posted
                                    ' edit-selection message applies to it.
                                    cbFENBETOMerkmale.Focus()
                                    ' FindString matches a prefix and ignores case. It returns -1
                                    ' when no item matches, and SelectedIndex -1 clears the
                                    ' selection.
                                    iRow = cbFENBETOMerkmale.FindString(strDefaultWert.Trim(SplitChars))
                                    cbFENBETOMerkmale.SelectedIndex = iRow
                                    cbFENBETOMerkmale.BeginInvoke(New MethodInvoker(Sub() cbFENBETOMerkmale.Select(0, 0)))  ' z.Z. zeigt SetEditSel nicht den Text der Combobox funktioniert nur über ein Post
                                Case Else
                            End Select
                        End If
                    End If
                Next

                ' ### MeMerkmale ###
                For Each c As Control In scHMM_MeMM.Panel2.Controls
                    sId = c.Name
                    iTag = sId.IndexOf("_")                                                  'Verweise auf den HauptMerkmalcontrol vor "_" 
                    If iTag > 0 Then
                        sTyp = sId.Substring(0, iTag)
                        sMe = sId.Substring(iTag + 1, 3).Trim
                        strDefaultWert = ""
                        strMeDefaultWert = ""
                        iRow2 = 0
                        iRow = 0

                        dvFENBETOData = New DataView(dsFENBETOMeta.Tables("FENBETOMeta"))
                        dvFENBETOData.Sort = "FENBETOMerkmalNummer"

                        iRow2 = dvFENBETOData.Find(sMe)
                        If iRow2 <> -1 Then
                            strMeDefaultWert = If(IsDBNull(dvFENBETOData(iRow2)("BoxTypMeDefaultWert")), "", dvFENBETOData(iRow2)("BoxTypMeDefaultWert"))         'Defaultwert Me des Feldes speichern
                        End If

                        If strMeDefaultWert.TrimEnd.Length > 0 Then 'Defaultwert Me eintragen
                            Dim SplitChars() As Char = New Char() {ControlChars.Cr, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}
                            Select Case sTyp
                                Case ":txbMe"
                                    Dim txt As TextBox = CType(c, TextBox)
                                    txt.Text = strMeDefaultWert
                                Case ":cbMe"
                                    Dim cbFENBETOMerkmale As ComboBox = CType(c, ComboBox)
                                    ' Unlike the main features, the Me combo boxes get no focus
                                    ' and no posted edit selection.
                                    iRow2 = cbFENBETOMerkmale.FindString(strMeDefaultWert.Trim(SplitChars))
                                    cbFENBETOMerkmale.SelectedIndex = iRow2
                                Case Else
                            End Select
                        End If
                    End If
                Next

                'Merkmale aktualisieren DatenQuelle=2
                bsFENBETOData.EndEdit()
                ' This saves every pending FENBETOData change, including rows added earlier by
                ' subMerkmaleAktualisieren.
                If dsFENBETOData.HasChanges Then
                    daFENBETOData.Update(dsFENBETOData, "FENBETOData")
                End If

                ' Hauptmerkmal beim Neuanlegen in ArtikelText kopieren
                Dim dtvArtikelDatenPool As DataView = New DataView(dsDatenPool.Tables("Artikel"))
                dtvArtikelDatenPool.Sort = "ArtikelIdent"

                ' bsArtikel.Current must be the new article. If its ident is not found in
                ' dsDatenPool, MerkmalText is left unchanged.
                iRow = dtvArtikelDatenPool.Find(bsArtikel.Current("ArtikelIdent"))    'neue Artikelzeile finden
                If iRow <> -1 Then
                    dtvArtikelDatenPool(iRow).BeginEdit()
                    dtvArtikelDatenPool(iRow)("MerkmalText") = fctDBFormatSMLDC(bsArtikel.Current("ArtikelIdent"), bsArtikel.Current("FENBETOIdent"))
                    dtvArtikelDatenPool(iRow).EndEdit()
                End If
            End If

        Catch ex As Exception
            ' Err.Number and Err.Description reflect the caught exception.
            fctShowMessageError(New String() {Me.Name, "subSetDefaultWerte", Err.Number, Err.Description, "Fehler beim Setzen der Defaultwerte"}, "FENBETO", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    '   Datepicker schreiben in Textbox
    Private Sub dtpTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim DtpName As String = sender.name.ToString()
        ' For example, "dtp_012" is mapped to the field "dtxb_012". Only Panel1 is searched.
        Dim strSplit As String = DtpName.Replace("dtp_", "dtxb_")
        For Each ct As System.Windows.Forms.Control In scHMM_MeMM.Panel1.Controls
            If TypeOf (ct) Is DateTextbox AndAlso ct.Name = strSplit Then
                ct.Focus()
                ' The picker text must convert with CDate, because this method has no error
                ' handler. The Date is written back as text in the current culture's format.
                ct.Text = CDate(sender.text)
            End If
        Next
    End Sub


    '   Sichtbarschalten des Panels2  
    Sub subscHMM_MeMM_Enter()

        If cbFENBETO.SelectedValue > 0 Then
            ' Panel2 is opened only when an FENBETO is chosen. It is never shrunk again here.
            scHMM_MeMM.Panel2MinSize = 10
        End If

    End Sub


End Class
