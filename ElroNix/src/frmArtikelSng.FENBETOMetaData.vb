' Builds a tab of generated input controls for the characteristics of the FENBETO chosen in
' cbFENBETO, and fills them with the values stored for the article in intArtikelIdent. Two stored
' procedures fill dsFENBETOMeta and dsFENBETOData. Each metadata row picks its control through
' BoxTyp and BoxTypMe and finds its stored value through FENBETOMerkmalIdent, which every
' generated control also keeps in Tag. Rows are stacked by a running y offset across two nested
' SplitContainers and a number strip on pan. Handlers defined elsewhere in the form are attached
' only after each control holds its loaded value.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class frmArtikelSng
    Inherits Form

    ''' <summary>
    ''' Builds the "FENBETO-Daten" tab for the FENBETO selected in cbFENBETO. It loads characteristic metadata
    ''' and the stored values for intArtikelIdent, then creates one row per characteristic with a
    ''' number, a name, an input chosen by BoxTyp and an optional unit field.
    ''' </summary>
    Public Sub subFENBETOMeta_Data(ByVal strFENBETOAktion As String)

        ' Two catch branches follow. Any InvalidOperationException raised anywhere in this block
        ' is reported as a splitter layout problem and resets the stored unit-column minimum.
        ' Every other exception goes to the general error dialogs. Because of Option Compare Text,
        ' the = tests on strFENBETOAktion and strAktion below ignore letter case, so "data" or
        ' "New" match as well.
        Try
            ' With no FENBETO selected, or a value of 0 or less, nothing is built or loaded.
            If cbFENBETO.SelectedValue > 0 Then
                ' "DATA" skips the rebuild. It relies on an earlier call having created dsFENBETOMeta,
                ' dsFENBETOData, bsFENBETOData, pan and both SplitContainers, and the loop below adds its
                ' controls to those.
                If strFENBETOAktion.ToUpper = "DATA" Then
                Else
                    '------------------------------------------------------------------------------
                    'FENBETO-Metadaten aufbauen 
                    '------------------------------------------------------------------------------
                    'Tabelle dsFENBETOMeta
                    '------------------------------------------------------------------------------

                    dsFENBETOMeta = New DataSet
                    ' cmd is a shared field that is reused for the data query below.
                    ' SqlDataAdapter keeps its own reference to this command as its SelectCommand,
                    ' so replacing the field later does not change what daFENBETOMeta queries.
                    cmd = New SqlCommand
                    With cmd
                        .Connection = con
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "usp_SelectFENBETOMetaMulti"
                        With .Parameters
                            ' IIf converts SelectedValue to Boolean, where any nonzero value is
                            ' True. Because the outer test already requires a value above 0, the
                            ' selected value itself is always passed here. The parameter is typed
                            ' SmallInt, so the ident must lie between -32768 and 32767.
                            .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = IIf(cbFENBETO.SelectedValue, cbFENBETO.SelectedValue, 0)
                        End With
                    End With
                    ' AddWithKey makes Fill read the result's key information into the table. The
                    ' command builder for the data adapter depends on this key information.
                    daFENBETOMeta = New SqlDataAdapter(cmd)
                    daFENBETOMeta.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    ' Constraints are switched off while the rows load, so a duplicate or null key
                    ' cannot stop Fill halfway. Turning them back on checks every loaded row and
                    ' throws if one of them breaks a key.
                    dsFENBETOMeta.EnforceConstraints = False
                    Dim intMetaRowCount As Integer = daFENBETOMeta.Fill(dsFENBETOMeta, "FENBETOMeta")
                    dsFENBETOMeta.EnforceConstraints = True

                    bsFENBETOMeta = New BindingSource
                    bsFENBETOMeta.DataMember = "FENBETOMeta"
                    bsFENBETOMeta.DataSource = dsFENBETOMeta

                    '------------------------------------------------------------------------------
                    'FENBETO-Daten aufbauen
                    '------------------------------------------------------------------------------
                    'Tabelle dsFENBETOData
                    '------------------------------------------------------------------------------

                    dsFENBETOData = New DataSet
                    cmd = New SqlCommand
                    With cmd
                        .Connection = con
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "usp_SelectFENBETODataMulti"
                        With .Parameters
                            ' The article key selects the stored values, and @DatenQuelle is fixed
                            ' at 2 for every call made here.
                            .Add("@FENBETODataIdent", SqlDbType.Int).Value = intArtikelIdent
                            .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = IIf(cbFENBETO.SelectedValue, cbFENBETO.SelectedValue, 0)
                            .Add("@DatenQuelle", SqlDbType.TinyInt).Value = 2
                        End With
                    End With
                    ' A separate adapter is kept in daFENBETOData, together with the command
                    ' builder below, so the loaded FENBETOData table can later be written back
                    ' through it.
                    daFENBETOData = New SqlDataAdapter(cmd)
                    daFENBETOData.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    dsFENBETOData.EnforceConstraints = False
                    Dim intDataRowCount As Integer = daFENBETOData.Fill(dsFENBETOData, "FENBETOData")
                    dsFENBETOData.EnforceConstraints = True
                    ' The builder derives insert, update and delete commands for daFENBETOData from
                    ' its select command. This works only when the result set carries a key
                    ' column.
                    cmbFENBETOData = New SqlCommandBuilder(daFENBETOData)

                    ' The loop searches bsFENBETOData with Find to locate the stored row for each
                    ' characteristic.
                    bsFENBETOData = New BindingSource
                    bsFENBETOData.DataMember = "FENBETOData"
                    bsFENBETOData.DataSource = dsFENBETOData

                    ' Every call that is not "DATA" creates a new tab page, and with it a new
                    ' group box, panel and pair of splitters.
                    TCReiter = New TabPage
                    With TCReiter
                        .Text = "FENBETO-Daten"
                        .Name = "FENBETODaten"
                    End With
                    tcStammdaten.TabPages.Add(TCReiter)

                    'Umrandung zeichnen
                    Dim gbReiter As New GroupBox
                    With gbReiter
                        .Name = "gbFENBETO"
                        .Dock = DockStyle.Fill
                        .Text = "Sachmerkmale"
                        .BackColor = Color.Gainsboro
                    End With
                    TCReiter.Controls.Add(gbReiter)

                    'Panel einfügen
                    pan = New Panel
                    With pan
                        .Name = "panFENBETODaten"
                        .AutoScroll = True
                        .AutoScrollMinSize = New Size(5, 5)
                        .Dock = DockStyle.Fill
                        .BackColor = Color.Gainsboro
                    End With
                    gbReiter.Controls.Add(pan)

                    'In der Mitte ein Splitter
                    Dim intSplitterBreite As Integer = 40
                    ' The width is read just after pan has been docked. Example: if pan is 600
                    ' pixels wide, the container is 560 pixels wide from x = 40, so it ends
                    ' exactly at pan's right edge.
                    Dim intW As Integer = pan.Width - intSplitterBreite
                    Dim intPanHeight As Integer = pan.Height
                    scMerkmalen_Daten = New SplitContainer
                    With scMerkmalen_Daten
                        .Name = "scMerkmalen_Daten"
                        .AutoScroll = True
                        ' It is anchored on all four sides, so it grows and shrinks with pan after
                        ' this initial sizing.
                        .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom
                        .Location = New System.Drawing.Point(40, 0)
                        .Size = New Size(intW, intPanHeight)
                        .TabStop = False
                    End With
                    ' Panel1 holds the characteristic names. With a distance of 200, each name
                    ' label further down is 198 pixels wide.
                    scMerkmalen_Daten.SplitterDistance = 200
                    pan.Controls.Add(scMerkmalen_Daten)

                    Dim strPfad As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_SD"
                    ' This inner container splits the right half into a value column (Panel1) and
                    ' a unit column (Panel2).
                    scHMM_MeMM = New SplitContainer
                    With scHMM_MeMM
                        .Name = "scHMM_MeMM"
                        .Dock = DockStyle.Fill
                        .TabStop = False
                    End With
                    ' FixedPanel.Panel2 keeps the unit column's width when the window is resized,
                    ' so only the value column stretches. Panel1MinSize 125 stops the value column
                    ' from getting narrower than 125 pixels when the splitter is dragged.
                    scHMM_MeMM.SplitterDistance = 300
                    scHMM_MeMM.FixedPanel = FixedPanel.Panel2
                    scHMM_MeMM.IsSplitterFixed = False
                    scHMM_MeMM.Panel1MinSize = 125
                    scHMM_MeMM.Panel2MinSize = 5
                    ' The inner container fills Panel2 of scMerkmalen_Daten, so its width is what
                    ' the outer splitter leaves over.
                    scMerkmalen_Daten.Panel2.Controls.Add(scHMM_MeMM)

                    'Label Nummer
                    Dim lblMNr As New Label
                    With lblMNr
                        .AutoSize = False
                        .Name = "MerkmalNummer"
                        .Location = New Point(1, 1)
                        .Font = New Font("Tahoma", 9, FontStyle.Bold)
                        .TextAlign = ContentAlignment.TopLeft
                        .Text = "Nr."
                        .TextAlign = ContentAlignment.MiddleLeft
                    End With
                    pan.Controls.Add(lblMNr)

                    'Label-Merkmal-Bezeichnung
                    Dim lblMerkmalBez As New Label
                    With lblMerkmalBez
                        .AutoSize = True
                        .Name = "MerkmalBezeichnung"
                        .Location = New Point(1, 6)
                        .Size = New Size(100, 21)
                        .Font = New Font("Tahoma", 9, FontStyle.Bold)
                        .Text = "Bezeichnung"
                        .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                    End With
                    ' Each header label goes into the same container as the column it heads:
                    ' names, values and units.
                    scMerkmalen_Daten.Panel1.Controls.Add(lblMerkmalBez)

                    'Label-Merkmal-Wert
                    Dim lblMerkmalWert As New Label
                    With lblMerkmalWert
                        .AutoSize = False
                        .Name = "MerkmalWert"
                        .Location = New Point(1, 6)
                        .Size = New Size(100, 21)
                        .Font = New Font("Tahoma", 9, FontStyle.Bold)
                        .Text = "Wert"
                        .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                    End With
                    scHMM_MeMM.Panel1.Controls.Add(lblMerkmalWert)

                    'Label-Merkmal-Messeinheit
                    Dim lblMerkmalMe As New Label
                    With lblMerkmalMe
                        .AutoSize = False
                        .Name = "MerkmalMe"
                        .Location = New Point(1, 6)
                        .Size = New Size(100, 21)
                        .Font = New Font("Tahoma", 9, FontStyle.Bold)
                        .Text = "Me"
                        .Anchor = AnchorStyles.Left Or AnchorStyles.Top
                    End With
                    scHMM_MeMM.Panel2.Controls.Add(lblMerkmalMe)

                End If

                'Die Merkmale und default-Werte festsetzen (oder aus dem Datensatz laden)
                '------------------------------------------------------------------------------

                Dim arrTrennZeichen() As Char = {vbCrLf, vbTab, vbCr, vbLf}
                Dim strTrennZeichen As String = "(\vbCrLf|\vbTab|\vbCr|\vbLf)" 'Regex-Muster: trenne alles bei CR,LF,TAB in Zellen
                Dim dtMerkmale As DataTable
                Dim intY As Integer
                ' Every row is 21 pixels high and rows are 27 pixels apart, which leaves a 6-pixel
                ' gap between them.
                Dim intH As Integer = 21
                Dim intLabelWidth As Integer
                Dim intBoxWidth As Integer
                Dim intInnerBoxWidth As Integer
                ' Used as the MaxLength when AnzahlStellen is 0 or less, and as the cut-off when
                ' stored text is displayed in boxes of type 1 and 2.
                Dim intMaxLength As Integer = 50
                ' Set to True as soon as any row gets a unit control. After the loop it decides
                ' whether the unit column stays visible.
                Dim blnMe As Boolean = False

                ' In "DATA" mode this is the table loaded by the earlier call. The rows built
                ' below are added to the containers of that call.
                dtMerkmale = dsFENBETOMeta.Tables("FENBETOMeta")
                intY = 0

                ' Rows appear in the order usp_SelectFENBETOMetaMulti returns them.
                For Each drFENBETOMeta In dtMerkmale.Rows

                    ' One control of each kind is created for every row. Only the ones chosen by
                    ' BoxTyp and BoxTypMe are placed in a container and wired to handlers.
                    Dim lblNr As New Label
                    Dim lblLabel As New Label
                    Dim txbMerkmal As New TextBox
                    Dim cbMerkmal As New ComboBox
                    Dim nubMerkmal As New NumericBox.NumericBox
                    Dim chkMerkmal As New CheckBox
                    Dim rtbMerkmal As New RichTextBox
                    Dim dtxbMerkmal As New DateTextbox
                    Dim txbMe As New TextBox
                    Dim cbMe As New ComboBox
                    Dim dtpMerkmal As New DateTimePicker
                    ' The characteristic number becomes the suffix of every control name in the
                    ' row. For example, number 7 yields txb_7, cb_7 or chk_7.
                    Dim strMerkmalNummer As String = drFENBETOMeta("FENBETOMerkmalNummer")

                    ' The offset is advanced before the row is placed. Example: the first row sits
                    ' at y = 27 and the second at y = 54 when neither has an extra BoxTypHeight.
                    intY += 27

                    '0. Label Nummer
                    With lblNr
                        .AutoSize = False
                        ' Names embed the characteristic number. Tag holds FENBETOMerkmalIdent, the
                        ' same key used to find the stored data row.
                        .Name = "_01lblMM_" & strMerkmalNummer
                        .Location = New Point(1, intY + 1)
                        .Font = New Font("Tahoma", 9, FontStyle.Regular)
                        .TextAlign = ContentAlignment.TopLeft
                        .Text = drFENBETOMeta.Item("FENBETOMerkmalNummer")
                        .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                        .TextAlign = ContentAlignment.MiddleLeft
                    End With
                    pan.Controls.Add(lblNr)

                    '1. Label Merkmalbezeichnung
                    intLabelWidth = scMerkmalen_Daten.SplitterDistance - 2
                    With lblLabel
                        .AutoSize = False
                        .Name = "_01lblBez_" & strMerkmalNummer
                        .BackColor = Color.AliceBlue
                        .Location = New Point(1, intY + 1)
                        .Size = New Size(intLabelWidth, intH)
                        .Font = New Font("Tahoma", 9, FontStyle.Regular)
                        .Text = drFENBETOMeta("LabelText")
                        .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                        ' Only LabelAusrichtung = 1 aligns the name to the left. A value such as 0
                        ' or 2 aligns it to the right.
                        .TextAlign = IIf(drFENBETOMeta("LabelAusrichtung") = 1, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight)
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                        .AutoEllipsis = True
                    End With
                    scMerkmalen_Daten.Panel1.Controls.Add(lblLabel)

                    'Datenfelder
                    intBoxWidth = scHMM_MeMM.SplitterDistance - 2
                    intInnerBoxWidth = scHMM_MeMM.Width - scHMM_MeMM.SplitterDistance - 5
                    ' Only BoxTyp values 1, 2, 3, 5, 7, 8 and 9 create an input. Any other value,
                    ' such as 4, leaves the row with only its number and name labels, though a
                    ' unit control can still follow.
                    Select Case drFENBETOMeta.Item("BoxTyp")
                        Case 1      'Wert einsetzbar als Text
                            With txbMerkmal
                                .AutoSize = False
                                .Name = "txb_" & strMerkmalNummer
                                .Multiline = False
                                .Location = New Point(1, intY)
                                .Size = New Size(intBoxWidth, intH + 1)
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                ' Characteristics flagged Lesend get a disabled box. They can be
                                ' seen but not edited.
                                .Enabled = Not drFENBETOMeta.Item("Lesend")
                                ' Example: AnzahlStellen 20 allows 20 typed characters, and
                                ' AnzahlStellen 0 allows 50.
                                .MaxLength = IIf(drFENBETOMeta("AnzahlStellen") > 0, drFENBETOMeta("AnzahlStellen"), intMaxLength)
                                .TextAlign = IIf(drFENBETOMeta("WertAusrichtung") = 1, HorizontalAlignment.Left, HorizontalAlignment.Right)
                                .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                .Margin = New Padding(0, 0, 3, 0)
                            End With
                            ' bsFENBETOData.Find returns a position in the binding list, and that
                            ' position is then used as a row index into dsFENBETOData.Tables(0). The
                            ' two agree only while bsFENBETOData has no sort or filter. A result of -1
                            ' means no stored row exists, and the control keeps its default.
                            Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                            If intFENBETODataRow >= 0 Then
                                ' Column 4 of the FENBETOData result holds the value text, column 5
                                ' the unit and column 6 the long text, so these positions must
                                ' stay fixed in usp_SelectFENBETODataMulti. The display is cut to
                                ' intMaxLength (50) whatever AnzahlStellen says: a 70-character
                                ' value shows only its first 50.
                                Dim strFENBETODataTextLine As String = If(IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4)), "", dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4))
                                If strFENBETODataTextLine.Length > intMaxLength Then
                                    txbMerkmal.Text = strFENBETODataTextLine.Substring(0, intMaxLength)
                                Else
                                    txbMerkmal.Text = strFENBETODataTextLine
                                End If
                            End If
                            'Tooltip
                            If Not IsDBNull(drFENBETOMeta.Item("Hilfe")) Then
                                ' The help text is split at "::", each part is trimmed of CR, TAB
                                ' and LF, and the parts are joined with line breaks. Example:
                                ' "Length::" followed by CRLF and "whole mm" becomes a two-line
                                ' tooltip. strHilfe starts as Nothing, which &= treats as an empty
                                ' string.
                                Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("Hilfe"), "::")
                                Dim intHilfeZeile As Integer = 0
                                Dim strHilfe As String = Nothing
                                For Each strHilfeZeile As String In arrStrHilfe
                                    intHilfeZeile += 1
                                    strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                Next
                                ttFENBETO.SetToolTip(txbMerkmal, strHilfe)
                            End If
                            ' Handlers are attached only after the stored value is loaded, so
                            ' filling the box does not raise subSetFENBETOChange. Keep this order when
                            ' adding new box types.
                            AddHandler txbMerkmal.TextChanged, AddressOf subSetFENBETOChange
                            ' Both Leave handlers run in the order they are attached:
                            ' subMerkmaleAktualisieren first, then subFENBETOUpdate.
                            AddHandler txbMerkmal.Leave, AddressOf subMerkmaleAktualisieren
                            AddHandler txbMerkmal.Leave, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(txbMerkmal)

                        Case 2          'Drop-Down-Liste
                            With cbMerkmal
                                .AutoSize = False
                                .Name = "cb_" & strMerkmalNummer
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .Location = New Point(1, intY)
                                .Size = New Size(intBoxWidth, intH + 1)
                                .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                .Enabled = Not drFENBETOMeta.Item("Lesend")
                                .MaxLength = IIf(drFENBETOMeta("AnzahlStellen") > 0, drFENBETOMeta("AnzahlStellen"), intMaxLength)
                                .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                .Margin = New Padding(0, 0, 3, 0)
                                ' When BoxTypNurItemWerte is True, the user can only pick from the
                                ' list. Otherwise free text may be typed as well.
                                .DropDownStyle = IIf(drFENBETOMeta("BoxTypNurItemWerte") = True, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
                                .Enabled = Not drFENBETOMeta.Item("Lesend")
                            End With
                            'Die Werte des Merkmals in die Combobox eintragen
                            If Not IsDBNull(drFENBETOMeta.Item("BoxTypItemWerte")) Then
                                ' Line breaks are removed before splitting, so "red::" followed by
                                ' CRLF and "blue" gives the two items "red" and "blue". Spaces
                                ' around the items are kept.
                                Dim strMerkmalWerte As String = drFENBETOMeta.Item("BoxTypItemWerte").Replace(vbCrLf, "")
                                cbMerkmal.BeginUpdate()
                                cbMerkmal.Items.AddRange(Split(strMerkmalWerte, "::"))
                                cbMerkmal.EndUpdate()
                            End If
                            Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                            If intFENBETODataRow >= 0 Then
                                ' The stored text is cut to at most 50 characters: a value of 70
                                ' characters shows its first 50, and a shorter one shows whole.
                                ' DBNull shows an empty box.
                                cbMerkmal.Text = If(IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4)), "", dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4).substring(0, If(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4).length > intMaxLength, intMaxLength, dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4).length)))
                            End If
                            'Tooltip
                            If Not IsDBNull(drFENBETOMeta.Item("Hilfe")) Then
                                Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("Hilfe"), "::")
                                Dim intHilfeZeile As Integer = 0
                                Dim strHilfe As String = Nothing
                                For Each strHilfeZeile As String In arrStrHilfe
                                    intHilfeZeile += 1
                                    strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                Next
                                ttFENBETO.SetToolTip(cbMerkmal, strHilfe)
                            End If
                            ' A pick-only list changes only by selection, so SelectedValueChanged
                            ' marks the change. An editable list also changes by typing, so
                            ' TextChanged is used instead.
                            If cbMerkmal.DropDownStyle = ComboBoxStyle.DropDownList Then
                                AddHandler cbMerkmal.SelectedValueChanged, AddressOf subSetFENBETOChange
                                AddHandler cbMerkmal.Leave, AddressOf subMerkmaleAktualisieren
                            Else
                                AddHandler cbMerkmal.TextChanged, AddressOf subSetFENBETOChange
                                AddHandler cbMerkmal.Leave, AddressOf subMerkmaleAktualisieren
                            End If
                            AddHandler cbMerkmal.Leave, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(cbMerkmal)

                        Case 3          'Nummerischer Wert
                            With nubMerkmal
                                .AutoSize = False
                                .Name = "nub_" & strMerkmalNummer
                                .Location = New Point(1, intY)
                                .Size = New Size(intBoxWidth, intH + 1)
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                .Enabled = Not drFENBETOMeta.Item("Lesend")
                                .TextAlign = IIf(drFENBETOMeta("WertAusrichtung") = 1, HorizontalAlignment.Left, HorizontalAlignment.Right)
                                .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                .ErrorMsgTitle = "NumericBox"
                                .ErrorMsg = "Eingabewert ist fehlerhaft!"
                                .ErrorMsgPart = "Zurücksetzen?"
                                .NegativValue = drFENBETOMeta.Item("NegativWert")
                                .Decimale = If(drFENBETOMeta.Item("AnzahlDezimalstellen") = 0, 0, drFENBETOMeta.Item("AnzahlDezimalstellen"))
                                .MinimumValue = drFENBETOMeta.Item("MinWert")
                                .MaximumValue = drFENBETOMeta.Item("MaxWert")
                                .CalculateExact = True
                                ' The starting text is zero written with as many decimals as
                                ' Decimale, using "." as separator. Example: Decimale 2 gives
                                ' "0.00", and 0 or less gives "0".
                                If .Decimale <= 0 Then
                                    .Text = "0"
                                Else
                                    Dim strZero As String = "0" & "."
                                    For i As Integer = 1 To .Decimale Step 1
                                        strZero &= "0"
                                    Next
                                    .Text = strZero
                                End If
                            End With
                            'Tooltip-Fehlermeldung
                            If drFENBETOMeta.Item("MinWert") <> 0 And drFENBETOMeta.Item("MaxWert") <> 0 Then
                                nubMerkmal.ErrorMinMaxMsg = "Min.-Wert = " & drFENBETOMeta.Item("MinWert") & vbCrLf & "Max.-Wert = " & drFENBETOMeta.Item("MaxWert")
                            ElseIf drFENBETOMeta.Item("MinWert") <> 0 Then
                                nubMerkmal.ErrorMinMaxMsg = "Min.-Wert = " & drFENBETOMeta.Item("MinWert")
                            ElseIf drFENBETOMeta.Item("MaxWert") <> 0 Then
                                nubMerkmal.ErrorMinMaxMsg = "Max.-Wert = " & drFENBETOMeta.Item("MaxWert")
                            End If
                            Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                            If intFENBETODataRow >= 0 Then
                                ' A stored value replaces the zero text set above. A DBNull value
                                ' clears the box.
                                nubMerkmal.Text = IIf(IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4)), "", dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4))
                            End If
                            'Tooltip
                            If Not IsDBNull(drFENBETOMeta.Item("Hilfe")) Then
                                Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("Hilfe"), "::")
                                Dim intHilfeZeile As Integer = 0
                                Dim strHilfe As String = Nothing
                                For Each strHilfeZeile As String In arrStrHilfe
                                    intHilfeZeile += 1
                                    strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                Next
                                ttFENBETO.SetToolTip(nubMerkmal, strHilfe)
                            End If
                            AddHandler nubMerkmal.TextChanged, AddressOf subSetFENBETOChange
                            AddHandler nubMerkmal.Leave, AddressOf subMerkmaleAktualisieren
                            AddHandler nubMerkmal.Leave, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(nubMerkmal)

                        Case 5          'Mehrzeilige Texte
                            With rtbMerkmal
                                .AutoSize = True
                                .Name = "rtb_" & strMerkmalNummer
                                .Multiline = True
                                .Location = New Point(1, intY)
                                ' BoxTypHeight is added to the normal row height. Example:
                                ' BoxTypHeight 60 gives a box 21 + 1 + 60 = 82 pixels high.
                                .Size = New Size(intBoxWidth, intH + 1 + drFENBETOMeta.Item("BoxTypHeight"))
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                .Enabled = Not drFENBETOMeta.Item("Lesend")
                                .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                .Margin = New Padding(0, 0, 3, 0)
                                .ScrollBars = RichTextBoxScrollBars.Vertical
                            End With
                            Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                            If intFENBETODataRow >= 0 Then
                                ' Long text is read from column 6, not column 4. DBNull or empty
                                ' text leaves the box empty.
                                If IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(6)) OrElse dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(6).length = 0 Then
                                    rtbMerkmal.Text = ""
                                Else
                                    ' Text starting with "{\rtf" is loaded as formatted RTF, and
                                    ' any other text as plain text. The StartsWith test is
                                    ' case-sensitive.
                                    If dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(6).startswith("{\rtf") Then
                                        rtbMerkmal.Rtf = dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(6)
                                    Else
                                        rtbMerkmal.Text = dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(6)
                                    End If

                                End If

                            End If
                            'Tooltip
                            If Not IsDBNull(drFENBETOMeta.Item("Hilfe")) Then
                                Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("Hilfe"), "::")
                                Dim intHilfeZeile As Integer = 0
                                Dim strHilfe As String = Nothing
                                For Each strHilfeZeile As String In arrStrHilfe
                                    intHilfeZeile += 1
                                    strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                Next
                                ttFENBETO.SetToolTip(rtbMerkmal, strHilfe)
                            End If
                            AddHandler rtbMerkmal.TextChanged, AddressOf subSetFENBETOChange
                            AddHandler rtbMerkmal.Leave, AddressOf subMerkmaleAktualisieren
                            AddHandler rtbMerkmal.Leave, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(rtbMerkmal)

                        Case 7          'Mehrzeilige Texte
                            With txbMerkmal
                                .AutoSize = True
                                .Name = "_10txb_" & strMerkmalNummer
                                .Multiline = True
                                .Location = New Point(1, intY)
                                .Size = New Size(intBoxWidth, intH + 1 + drFENBETOMeta.Item("BoxTypHeight"))
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                .Enabled = Not drFENBETOMeta.Item("Lesend")
                                ' MaxLength 0 sets no explicit length limit, unlike the
                                ' 50-character default of type 1.
                                .MaxLength = 0
                                .TextAlign = HorizontalAlignment.Left
                                .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                .Margin = New Padding(0, 0, 3, 0)
                                .ScrollBars = ScrollBars.Vertical
                            End With
                            Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                            If intFENBETODataRow >= 0 Then
                                ' Like type 5, this reads the long text from column 6 but always
                                ' shows it as plain text, without RTF detection.
                                txbMerkmal.Text = IIf(IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(6)), "", dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(6))
                            End If
                            'Tooltip
                            If Not IsDBNull(drFENBETOMeta.Item("Hilfe")) Then
                                Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("Hilfe"), "::")
                                Dim intHilfeZeile As Integer = 0
                                Dim strHilfe As String = Nothing
                                For Each strHilfeZeile As String In arrStrHilfe
                                    intHilfeZeile += 1
                                    strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                Next
                                ttFENBETO.SetToolTip(txbMerkmal, strHilfe)
                            End If
                            AddHandler txbMerkmal.TextChanged, AddressOf subSetFENBETOChange
                            AddHandler txbMerkmal.Leave, AddressOf subMerkmaleAktualisieren
                            AddHandler txbMerkmal.Leave, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(txbMerkmal)

                        Case 8          'Datum
                            With dtxbMerkmal
                                .AutoSize = False
                                .Name = "dtxb_" & strMerkmalNummer
                                .Multiline = False
                                .Location = New Point(1, intY)
                                ' The text box is 16 pixels narrower so the 15-pixel picker fits
                                ' to its right. Example: with intBoxWidth 298, the box spans x = 1
                                ' to 283 and the picker starts at x = 285 and ends at 300.
                                .Size = New Size(intBoxWidth - 16, intH + 1)
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                .Enabled = Not drFENBETOMeta.Item("Lesend")
                                ' The box accepts at most ten characters.
                                .MaxLength = 10
                                .TextAlign = IIf(drFENBETOMeta("WertAusrichtung") = 1, HorizontalAlignment.Left, HorizontalAlignment.Right)
                                .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                .Margin = New Padding(0, 0, 3, 0)
                            End With
                            Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                            If intFENBETODataRow >= 0 Then
                                ' Only text that IsDate accepts in the current culture is shown.
                                ' DBNull and any unparsable value both show "...".
                                Dim strFENBETODataTextLine As String = If(IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4)), "...", dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4))
                                If IsDate(strFENBETODataTextLine) Then
                                    dtxbMerkmal.Text = strFENBETODataTextLine
                                Else
                                    dtxbMerkmal.Text = "..."
                                End If
                            End If
                            'Tooltip
                            If Not IsDBNull(drFENBETOMeta.Item("Hilfe")) Then
                                Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("Hilfe"), "::")
                                Dim intHilfeZeile As Integer = 0
                                Dim strHilfe As String = Nothing
                                For Each strHilfeZeile As String In arrStrHilfe
                                    intHilfeZeile += 1
                                    strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                Next
                                ttFENBETO.SetToolTip(dtxbMerkmal, strHilfe)
                            End If
                            AddHandler dtxbMerkmal.TextChanged, AddressOf subSetFENBETOChange
                            AddHandler dtxbMerkmal.Leave, AddressOf subMerkmaleAktualisieren
                            AddHandler dtxbMerkmal.Leave, AddressOf subFENBETOUpdate

                            With dtpMerkmal
                                .AutoSize = False
                                .Name = "dtp_" & strMerkmalNummer
                                .Location = New Point(intBoxWidth - 15 + 2, intY)
                                .Size = New Size(15, intH + 1)
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                .Enabled = Not drFENBETOMeta.Item("Lesend")
                                ' The picker is anchored only to the right, so it stays beside the
                                ' right edge of the stretching text box when the column is
                                ' resized.
                                .Anchor = AnchorStyles.Right Or AnchorStyles.Top
                                .Margin = New Padding(0, 0, 3, 0)
                            End With
                            ' The picker's Value is not set from the stored date, and its changes
                            ' go to dtpTextChanged rather than to the change and update handlers
                            ' of the text box.
                            AddHandler dtpMerkmal.ValueChanged, AddressOf dtpTextChanged
                            scHMM_MeMM.Panel1.Controls.Add(dtxbMerkmal)
                            scHMM_MeMM.Panel1.Controls.Add(dtpMerkmal)

                        Case 9          'Boolean
                            With chkMerkmal
                                .Name = "chk_" & strMerkmalNummer
                                .Location = New Point(1, intY)
                                .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                .Text = String.Empty
                                .AutoCheck = True
                            End With
                            Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                            If intFENBETODataRow >= 0 Then
                                ' DBNull leaves the box unchecked.
                                If IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4)) Then
                                    chkMerkmal.Checked = False
                                Else
                                    ' The box is checked only when the stored text begins with
                                    ' "True" or "Ja". The test is case-sensitive, so "true" or
                                    ' "ja" stay unchecked.
                                    If dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4).startswith("True") Or dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(4).startswith("Ja") Then
                                        chkMerkmal.Checked = True
                                    Else
                                        chkMerkmal.Checked = False
                                    End If
                                End If
                            End If
                            'Tooltip
                            If Not IsDBNull(drFENBETOMeta.Item("Hilfe")) Then
                                Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("Hilfe"), "::")
                                Dim intHilfeZeile As Integer = 0
                                Dim strHilfe As String = Nothing
                                For Each strHilfeZeile As String In arrStrHilfe
                                    intHilfeZeile += 1
                                    strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                Next
                                ttFENBETO.SetToolTip(chkMerkmal, strHilfe)
                            End If
                            ' Checked is set before CheckedChanged is wired. If wired earlier,
                            ' loading the stored value would already run subMerkmaleAktualisieren
                            ' and subFENBETOUpdate.
                            AddHandler chkMerkmal.CheckedChanged, AddressOf subSetFENBETOChange
                            ' Unlike the other types, a checkbox runs all three handlers on every
                            ' change of Checked rather than on Leave.
                            AddHandler chkMerkmal.CheckedChanged, AddressOf subMerkmaleAktualisieren
                            AddHandler chkMerkmal.CheckedChanged, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(chkMerkmal)
                    End Select

                    'Messeinheit
                    If Not IsDBNull(drFENBETOMeta.Item("BoxTypMe")) Then
                        Select Case CInt(drFENBETOMeta.Item("BoxTypMe"))
                            Case 1           'Text
                                With txbMe
                                    .AutoSize = False
                                    .Name = ":txbMe_" & strMerkmalNummer
                                    .Location = New Point(1, intY)
                                    ' The unit box is 2 pixels narrower than the column space
                                    ' computed above, and it is only 21 pixels high, one less than
                                    ' the value boxes.
                                    .Size = New Size(intInnerBoxWidth - 2, intH)
                                    .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                    .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                    .Enabled = Not drFENBETOMeta.Item("Lesend")
                                    .MaxLength = 10
                                    .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                End With
                                Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                                If intFENBETODataRow >= 0 Then
                                    ' The unit is read from column 5 of the stored row. DBNull
                                    ' leaves the box empty.
                                    If Not IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(5)) Then
                                        txbMe.Text = dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(5)
                                    End If
                                End If
                                'Tooltip
                                If Not IsDBNull(drFENBETOMeta.Item("HilfeMe")) Then
                                    Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("HilfeMe"), "::")
                                    Dim intHilfeZeile As Integer = 0
                                    Dim strHilfe As String = Nothing
                                    For Each strHilfeZeile As String In arrStrHilfe
                                        intHilfeZeile += 1
                                        strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                    Next
                                    ttFENBETO.SetToolTip(txbMe, strHilfe)
                                End If
                                AddHandler txbMe.TextChanged, AddressOf subSetFENBETOChange
                                AddHandler txbMe.Leave, AddressOf subMerkmaleAktualisieren
                                AddHandler txbMe.Leave, AddressOf subFENBETOUpdate
                                scHMM_MeMM.Panel2.Controls.Add(txbMe)
                                blnMe = True

                            Case 2                     'Dropdown
                                With cbMe
                                    .AutoSize = False
                                    .Name = ":cbMe_" & strMerkmalNummer
                                    .Location = New Point(1, intY)
                                    .Size = New Size(intInnerBoxWidth - 2, intH)
                                    .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                    .Tag = drFENBETOMeta.Item("FENBETOMerkmalIdent")
                                    .Enabled = Not drFENBETOMeta.Item("Lesend")
                                    .MaxLength = 10
                                    .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
                                    ' BoxTypMeNurItemWerte decides between a pick-only list and an
                                    ' editable list, in the same way as BoxTypNurItemWerte does
                                    ' for the value list.
                                    .DropDownStyle = IIf(drFENBETOMeta("BoxTypMeNurItemWerte") = True, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
                                End With
                                If Not IsDBNull(drFENBETOMeta.Item("BoxTypMeItemWerte")) Then
                                    Dim strMerkmalWerte As String = drFENBETOMeta.Item("BoxTypMeItemWerte").Replace(vbCrLf, "")
                                    cbMe.BeginUpdate()
                                    cbMe.Items.AddRange(Split(strMerkmalWerte, "::"))
                                    cbMe.EndUpdate()
                                End If
                                Dim intFENBETODataRow As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta.Item("FENBETOMerkmalIdent"))
                                If intFENBETODataRow >= 0 Then
                                    If Not IsDBNull(dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(5)) Then
                                        cbMe.Text = dsFENBETOData.Tables(0).Rows(intFENBETODataRow).Item(5)
                                    End If
                                End If
                                'Tooltip
                                If Not IsDBNull(drFENBETOMeta.Item("HilfeMe")) Then
                                    Dim arrStrHilfe() As String = Split(drFENBETOMeta.Item("HilfeMe"), "::")
                                    Dim intHilfeZeile As Integer = 0
                                    Dim strHilfe As String = Nothing
                                    For Each strHilfeZeile As String In arrStrHilfe
                                        intHilfeZeile += 1
                                        strHilfe &= IIf(intHilfeZeile > 1, vbCrLf & strHilfeZeile.Trim(arrTrennZeichen), strHilfeZeile.Trim(arrTrennZeichen))
                                    Next
                                    ttFENBETO.SetToolTip(cbMe, strHilfe)
                                End If

                                ' The same rule as for the value lists applies: selection events
                                ' for pick-only lists, text events for editable ones.
                                If cbMe.DropDownStyle = ComboBoxStyle.DropDownList Then
                                    AddHandler cbMe.SelectedValueChanged, AddressOf subSetFENBETOChange
                                    AddHandler cbMe.Leave, AddressOf subMerkmaleAktualisieren
                                Else
                                    AddHandler cbMe.TextChanged, AddressOf subSetFENBETOChange
                                    AddHandler cbMe.Leave, AddressOf subMerkmaleAktualisieren
                                End If

                                AddHandler cbMe.Leave, AddressOf subFENBETOUpdate
                                scHMM_MeMM.Panel2.Controls.Add(cbMe)
                                blnMe = True
                        End Select
                    End If
                    ' Tall rows push the following rows down by BoxTypHeight. Example: a row at y
                    ' = 27 with BoxTypHeight 60 moves the next row to 27 + 60 + 27 = 114, leaving
                    ' a 5-pixel gap below an 82-pixel box.
                    intY = IIf(drFENBETOMeta.Item("BoxTypHeight") > 0, intY + drFENBETOMeta.Item("BoxTypHeight"), intY)
                Next

                ' With no unit control in any row, the unit column is hidden and the value column
                ' takes the full width.
                If Not blnMe Then
                    scHMM_MeMM.Panel2Collapsed = True
                    scHMM_MeMM.Panel2MinSize = 10
                End If

                ' A stored minimum per FENBETO overrides the current one, and a stored 0 keeps it.
                ' Example key for FENBETO 12: "frmArtikelSng_FENBETO_12_scHMM_MeMM_Panel2MinSize".
                Dim strPath As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_Panel2MinSize"
                ' Example: a stored 40 makes the minimum 40. A stored 0 keeps the current 5, or 10
                ' when the unit column was collapsed just above.
                scHMM_MeMM.Panel2MinSize = If(fctReadInt32(strPath, "A"c, Nothing) = 0, scHMM_MeMM.Panel2MinSize, fctReadInt32(strPath, "A"c, Nothing))

                ' The Enter handler is attached only after every row's controls exist.
                AddHandler scHMM_MeMM.Enter, AddressOf subscHMM_MeMM_Enter
                ' Each ComboBox gets the focus and then loses it again to btnOK. Where that focus
                ' change takes effect, its Leave handlers (subMerkmaleAktualisieren, subFENBETOUpdate)
                ' run once.
                For Each ctl As Control In scHMM_MeMM.Panel1.Controls
                    If TypeOf ctl Is ComboBox Then
                        Dim cbx As ComboBox = ctl
                        cbx.Focus()
                        btnOK.Focus()
                    End If
                Next
                ' Defaults are applied only for a new record, and only after every control and
                ' handler exists.
                If strAktion = "NEW" Then
                    subSetDefaultWerte()
                End If
            End If

        Catch ex As InvalidOperationException
            ' The message tells the user that the splitter was moved too far left and will be
            ' reset to a default.
            MessageBox.Show("Der Trenner wurde zu weit nach links geschoben" & vbCrLf &
                            "Eine Darstellung ist nicht mehr möglich" & vbCrLf & vbCrLf &
                            "Der Trenner wird auf einen Standardwert zurückgeschoben",
                            "Darstellungsproblem bei den FENBETO-Daten", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If cbFENBETO.SelectedValue > 0 Then
                Dim strKeyHMM_MEMM_Panel2MinSize As String = "frmArtikelSng_FENBETO_" & cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_Panel2MinSize"
                ' The stored minimum for this FENBETO is set to 25, so the next build reads 25
                ' instead of the failing value. The current container meanwhile gets a minimum of
                ' 50 and shows its unit column again. Example key for FENBETO 12:
                ' "frmArtikelSng_FENBETO_12_scHMM_MeMM_Panel2MinSize".
                subWriteInt32(strKeyHMM_MEMM_Panel2MinSize, 25, "A"c, Nothing)
                scHMM_MeMM.Panel2MinSize = 50
                scHMM_MeMM.Panel2Collapsed = False
            End If
        Catch ex As Exception
            ' The full exception text is shown first. Then the form name, the method name and the
            ' Err number and description are passed on to fctShowMessageError, so the user sees
            ' two dialogs.
            MessageBox.Show(ex.ToString)
            fctShowMessageError({Me.Name, "subFENBETOMeta_Data", Err.Number, Err.Description, "Fehler beim Generieren der FENBETO incl. Datenzugriff"},
                                "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
End Class
