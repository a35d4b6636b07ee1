' Builds the "FENBETO-Daten" tab of the article form for the characteristic set chosen in
' cbFENBETO. It loads that set's metadata and the article's stored values through two stored
' procedures into datasets, binding sources and an adapter with a command builder. For each
' metadata row it lays out a numbered, labelled line with an input control whose type, limits,
' items and tooltip come from the row; an optional second control goes in a right-hand column.
' Every input is prefilled from the matching data row and wired to subMerkmaleAktualisieren and
' subFENBETOUpdate. The width of the right-hand column comes from a stored setting, and a rejected
' setting is reset to 25.
Option Compare Text

Imports System.Data.SqlClient
Imports NumericBox

Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called with "DATA", it skips loading and building and reuses dsFENBETOMeta, bsFENBETOData,
    ''' pan and both split containers, so a call with another action must already have run. Any
    ''' other action rebuilds everything and adds a new tab page.
    ''' </summary>
    Public Sub subFENBETOMeta_Data(ByVal strFENBETOAktion As String)
        ' Set to True only around the Panel2MinSize assignment, so the first Catch handles only
        ' exceptions raised there.
        Dim blnTrenner As Boolean = False
        Try
            ' With no characteristic set selected (value 0 or less), the method does nothing.
            If cbFENBETO.SelectedValue > 0 Then
                ' ToUpper makes the test case-insensitive: "data", "Data" and "DATA" all take the
                ' reuse path.
                If strFENBETOAktion.ToUpper = "DATA" Then
                Else
                    'MetaDaten besorgen
                    dsFENBETOMeta = New DataSet
                    cmd = New SqlCommand
                    cmd.Connection = con
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandText = "usp_SelectFENBETOMetaMulti"
                    With cmd.Parameters
                        ' The selected set's ident is the only parameter for the metadata query.
                        .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = IIf(cbFENBETO.SelectedValue, cbFENBETO.SelectedValue, 0)
                    End With
                    daFENBETOMeta = New SqlDataAdapter(cmd)
                    ' AddWithKey copies the result's primary key into the table. Constraints are
                    ' off during Fill and switched back on afterwards, which validates the filled
                    ' rows at that point.
                    daFENBETOMeta.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    dsFENBETOMeta.EnforceConstraints = False
                    Dim intMetaCount As Integer = daFENBETOMeta.Fill(dsFENBETOMeta, "FENBETOMeta")
                    dsFENBETOMeta.EnforceConstraints = True
                    bsFENBETOMeta = New BindingSource
                    bsFENBETOMeta.DataMember = "FENBETOMeta"
                    bsFENBETOMeta.DataSource = dsFENBETOMeta
                    'FENBETO-Datencontainer generieren
                    dsFENBETOData = New DataSet
                    cmd = New SqlCommand
                    cmd.Connection = con
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandText = "usp_SelectFENBETODataMulti"
                    With cmd.Parameters
                        ' Stored values are loaded for the current article (intArtikelIdent)
                        ' within the selected set.
                        .Add("@FENBETODataIdent", SqlDbType.Int).Value = intArtikelIdent
                        .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = IIf(cbFENBETO.SelectedValue, cbFENBETO.SelectedValue, 0)
                        .Add("@DatenQuelle", SqlDbType.TinyInt).Value = 2
                    End With
                    daFENBETOData = New SqlDataAdapter(cmd)
                    daFENBETOData.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    dsFENBETOData.EnforceConstraints = False
                    Dim intFENBETOCount As Integer = daFENBETOData.Fill(dsFENBETOData, "FENBETOData")
                    dsFENBETOData.EnforceConstraints = True
                    ' The builder derives insert, update and delete commands for daFENBETOData
                    ' from its select command, so later code can write dsFENBETOData back through
                    ' this adapter.
                    cmbFENBETOData = New SqlCommandBuilder(daFENBETOData)
                    bsFENBETOData = New BindingSource
                    bsFENBETOData.DataMember = "FENBETOData"
                    bsFENBETOData.DataSource = dsFENBETOData
                    ' TCReiter is a new page on every non-"DATA" call. It is added to tcStammdaten
                    ' only after all rows are built.
                    TCReiter = New TabPage
                    With TCReiter
                        .Text = "FENBETO-Daten"
                        .Name = "FENBETODaten"
                    End With

                    Dim gbFENBETO As New GroupBox
                    With gbFENBETO
                        .Name = "gbFENBETO"
                        .Dock = DockStyle.Fill
                        .Text = "Sachmerkmale"
                        .BackColor = Color.Gainsboro
                    End With
                    TCReiter.Controls.Add(gbFENBETO)

                    ' pan is the scrolling host. Number labels go directly on it, and the split
                    ' container sits 40 pixels to their right.
                    pan = New Panel
                    With pan
                        .Name = "panFENBETODaten"
                        .AutoScroll = True
                        .AutoScrollMinSize = New Size(5, 5)
                        .Dock = DockStyle.Fill
                        .BackColor = Color.Gainsboro
                    End With
                    gbFENBETO.Controls.Add(pan)

                    Dim intWBreiteVomDatenContainer As Integer
                    Dim intWUebrig As Integer
                    Dim intHUebrig As Integer

                    'Breite nach links als Space
                    intWUebrig = 40
                    ' The split container is sized from the panel's size at creation time and then
                    ' follows resizes through its anchors.
                    intWBreiteVomDatenContainer = pan.Width - intWUebrig
                    intHUebrig = pan.Height

                    scMerkmalen_Daten = New SplitContainer
                    With scMerkmalen_Daten
                        .Name = "scMerkmalen_Daten"
                        .AutoScroll = True
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
                        .Location = New Point(intWUebrig, 0)
                        .Size = New Size(intWBreiteVomDatenContainer, intHUebrig)
                        .TabStop = False
                    End With
                    pan.Controls.Add(scMerkmalen_Daten)
                    ' The label column gets 30% of the width, converted to Integer by rounding. A
                    ' width of 500, for example, puts the splitter at 150.
                    scMerkmalen_Daten.SplitterDistance = scMerkmalen_Daten.Width * 0.3

                    scHMM_MeMM = New SplitContainer
                    With scHMM_MeMM
                        .Name = "scHMM_MeMM"
                        .Dock = DockStyle.Fill
                        .TabStop = False
                    End With
                    scMerkmalen_Daten.Panel2.Controls.Add(scHMM_MeMM)
                    ' The value column takes 80% of the right-hand area and the second column the
                    ' rest. Both panels keep at least 10 pixels.
                    scHMM_MeMM.SplitterDistance = scHMM_MeMM.Width * 0.8
                    scHMM_MeMM.Panel1MinSize = 10
                    scHMM_MeMM.Panel2MinSize = 10

                    Dim lblMMN As New Label
                    With lblMMN
                        .AutoSize = False
                        .Name = "MerkmalNummer"
                        .Location = New Point(1, 1)
                        .Font = New Font("Tahoma", 9.0, FontStyle.Bold)
                        .TextAlign = ContentAlignment.TopLeft
                        .Text = "Nr."
                        .TextAlign = ContentAlignment.MiddleLeft
                    End With
                    ' Header row: "Nr." on pan, and "Bezeichnung", "Wert" and "Me" at y=6 in their
                    ' columns. With height 21 they end at y=27, where the first data row starts.
                    pan.Controls.Add(lblMMN)

                    Dim lblMMBez As New Label
                    With lblMMBez
                        .AutoSize = False
                        .Name = "MerkmalBezeichnung"
                        .Location = New Point(1, 6)
                        .Size = New Size(100, 21)
                        .Font = New Font("Tahoma", 9.0, FontStyle.Bold)
                        .Text = "Bezeichnung"
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    End With
                    scMerkmalen_Daten.Panel1.Controls.Add(lblMMBez)

                    Dim lblMMWert As New Label
                    With lblMMWert
                        .AutoSize = False
                        .Name = "MerkmalWert"
                        .Location = New Point(1, 6)
                        .Size = New Size(100, 21)
                        .Font = New Font("Tahoma", 9.0, FontStyle.Bold)
                        .Text = "Wert"
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    End With
                    scHMM_MeMM.Panel1.Controls.Add(lblMMWert)

                    Dim lblMMMe As New Label
                    With lblMMMe
                        .AutoSize = False
                        .Name = "MerkmalMe"
                        .Location = New Point(1, 6)
                        .Size = New Size(100, 21)
                        .Font = New Font("Tahoma", 9.0, FontStyle.Bold)
                        .Text = "Me"
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    End With
                    scHMM_MeMM.Panel2.Controls.Add(lblMMMe)
                End If

                ' These characters are trimmed from both ends of each tooltip segment. Spaces are
                ' kept.
                Dim chrTA() As Char = {ControlChars.Cr, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}
                Dim strWPattern As String = "(\vbCrLf|\vbTab|\vbCr|\vbLf)"

                Dim dtFENBETOMeta As DataTable = dsFENBETOMeta.Tables.Item("FENBETOMeta")
                Dim intY As Integer = 0
                Dim intYStep As Integer = 21
                Dim blnMohrerZeilen As Boolean = False
                ' Each metadata row becomes one line of controls. The controls share the same
                ' intY, and each carries FENBETOMerkmalIdent in Tag, the same key used to find the
                ' row's stored values.
                For Each drFENBETOMeta In dtFENBETOMeta.Rows
                    Dim lblMMN As New Label
                    Dim lblMMBez As New Label
                    Dim txbMM As New TextBox
                    Dim cbMM As New ComboBox
                    Dim nubMM As New NumericBox.NumericBox
                    Dim txbMe As New TextBox
                    Dim cbMe As New ComboBox

                    ' The characteristic number becomes part of every control name for the row,
                    ' e.g. "txb_" plus the number, so the controls can be found again by name.
                    Dim strSMLMNummer As String = drFENBETOMeta("FENBETOMerkmalNummer")
                    ' Rows step 27 pixels (21 plus 6) before placement, so the first row sits at
                    ' y=27, the second at 54, the third at 81.
                    intY = intY + intYStep + 6
                    With lblMMN
                        .AutoSize = False
                        .Name = "_01lblMM_" & strSMLMNummer
                        .Location = New Point(1, intY + 1)
                        .Font = New Font("Tahoma", 9.0, FontStyle.Regular)
                        .TextAlign = ContentAlignment.TopLeft
                        .Text = drFENBETOMeta("FENBETOMerkmalNummer")
                        .Tag = drFENBETOMeta("FENBETOMerkmalIdent")
                        .TextAlign = ContentAlignment.MiddleLeft
                    End With
                    pan.Controls.Add(lblMMN)

                    ' Label width follows the splitter. A splitter at 150 gives 148-pixel labels,
                    ' and AutoEllipsis shortens longer texts.
                    Dim intBezWidth As Integer = scMerkmalen_Daten.SplitterDistance - 2
                    With lblMMBez
                        .AutoSize = False
                        .Name = "_01lblBez_" & strSMLMNummer
                        .BackColor = Color.AliceBlue
                        .Location = New Point(1, intY + 1)
                        .Size = New Size(intBezWidth, intYStep)
                        .Font = New Font("Tahoma", 9.0, FontStyle.Regular)
                        .Text = drFENBETOMeta("LabelText")
                        .Tag = drFENBETOMeta("FENBETOMerkmalIdent")
                        ' LabelAusrichtung 1 aligns the text left; any other value aligns it
                        ' right.
                        .TextAlign = IIf(drFENBETOMeta("LabelAusrichtung") = 1, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight)
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                        .AutoEllipsis = True
                    End With
                    scMerkmalen_Daten.Panel1.Controls.Add(lblMMBez)

                    ' Value controls are 2 pixels narrower than the value column. A splitter at
                    ' 320 gives 318 pixels.
                    Dim intBTmmW As Integer = scHMM_MeMM.SplitterDistance - 2

                    'ContainerBreite - Bezeichnungsbreite - Border of nubMM 5
                    Dim intBTMeW As Integer = scHMM_MeMM.Width - scHMM_MeMM.SplitterDistance - 5

                    ' Only BoxTyp 1, 2 and 3 create a value control. For any other type the row
                    ' shows just its number and label.
                    Select Case drFENBETOMeta("BoxTyp")
                        Case 1 'TextBox eigene Werte
                            With txbMM
                                .AutoSize = False
                                .Name = "txb_" & strSMLMNummer
                                .Location = New Point(1, intY)
                                .Size = New Size(intBTmmW, intYStep + 1)
                                .Font = New Font("Tahoma", 9.0, FontStyle.Regular)
                                .Tag = drFENBETOMeta("FENBETOMerkmalIdent")
                                ' Lesend set to True disables the control. The same rule applies
                                ' to every control built below.
                                .Enabled = Not drFENBETOMeta("Lesend")
                                ' AnzahlStellen limits the input length. A value of 0 or less
                                ' means 50 characters.
                                .MaxLength = IIf(drFENBETOMeta("AnzahlStellen") > 0, drFENBETOMeta("AnzahlStellen"), 50)
                                .TextAlign = IIf(drFENBETOMeta("WertAusrichtung") = 1, HorizontalAlignment.Left, HorizontalAlignment.Right)
                                .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                                .Margin = New Padding(0, 0, 3, 0)
                            End With
                            ' Find returns an index in bsFENBETOData, which is then used directly
                            ' on dsFENBETOData.Tables(0).Rows. This depends on the binding source
                            ' showing the table in its own row order. Column 4 holds the stored
                            ' value; DBNull becomes an empty text.
                            Dim result As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta("FENBETOMerkmalIdent"))
                            If result >= 0 Then
                                txbMM.Text = IIf(IsDBNull(dsFENBETOData.Tables(0).Rows(result)(4)), "", dsFENBETOData.Tables(0).Rows(result)(4))
                            End If
                            If Not IsDBNull(drFENBETOMeta("Hilfe")) Then
                                ' Help text is split on "::" and each part becomes one tooltip
                                ' line. For example, "Länge::" & Tab & "in mm" gives "Länge" &
                                ' CrLf & "in mm".
                                Dim strHilfeMerk() As String = Split(drFENBETOMeta("Hilfe"), "::")
                                Dim i As Integer = 0
                                Dim strHMerk As String = Nothing
                                For Each item As String In strHilfeMerk
                                    i += 1
                                    strHMerk = strHMerk & IIf(i > 1, ControlChars.CrLf & item.Trim(chrTA), item.Trim(chrTA))
                                Next
                                ttFENBETO.SetToolTip(txbMM, strHMerk)
                            End If
                            ' TextChanged also fires for the prefill above, but that happened
                            ' before the handler was attached, so loading does not trigger it.
                            AddHandler txbMM.TextChanged, AddressOf subMerkmaleAktualisieren
                            AddHandler txbMM.Leave, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(txbMM)
                        Case 2 'Combobox aus Liste
                            With cbMM
                                .AutoSize = False
                                .Name = "cb_" & strSMLMNummer
                                .Font = New Font("Tahoma", 9.0, FontStyle.Regular)
                                .Location = New Point(1, intY)
                                .Size = New Size(intBTmmW, intYStep + 1)
                                .Tag = drFENBETOMeta("FENBETOMerkmalIdent")
                                .Enabled = Not drFENBETOMeta("Lesend")
                                .MaxLength = IIf(drFENBETOMeta("AnzahlStellen") > 0, drFENBETOMeta("AnzahlStellen"), 50)
                                .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                                .Margin = New Padding(0, 0, 3, 0)
                                ' BoxTypNurItemWerte set to True limits the combobox to its list
                                ' (DropDownList); otherwise free text is allowed.
                                .DropDownStyle = IIf(drFENBETOMeta("BoxTypNurItemWerte") = True, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
                                .Enabled = Not drFENBETOMeta("Lesend")
                            End With
                            If Not IsDBNull(drFENBETOMeta("BoxTypItemWerte")) Then
                                ' Line breaks are removed before splitting, so an item list stored
                                ' over several lines still splits cleanly. For example, "A::B" &
                                ' CrLf & "::C" gives A, B and C.
                                Dim strCBItems As String = drFENBETOMeta("BoxTypItemWerte").Replace(ControlChars.CrLf, "")
                                cbMM.BeginUpdate()
                                cbMM.Items.AddRange(Split(strCBItems, "::"))
                                cbMM.EndUpdate()
                            End If
                            Dim result As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta("FENBETOMerkmalIdent"))
                            If result >= 0 Then
                                ' The stored text is assigned after the items exist. In
                                ' DropDownList mode a value that is not in the list leaves no
                                ' selection.
                                cbMM.Text = IIf(IsDBNull(dsFENBETOData.Tables(0).Rows(result)(4)), "", dsFENBETOData.Tables(0).Rows(result)(4))
                            End If
                            If Not IsDBNull(drFENBETOMeta("Hilfe")) Then
                                Dim strHilfeMerk() As String = Split(drFENBETOMeta("Hilfe"), "::")
                                Dim i As Integer = 0
                                Dim strHMerk As String = Nothing
                                For Each item As String In strHilfeMerk
                                    i += 1
                                    strHMerk = strHMerk & IIf(i > 1, ControlChars.CrLf & item.Trim(chrTA), item.Trim(chrTA))
                                Next
                                ttFENBETO.SetToolTip(cbMM, strHMerk)
                            End If
                            'Bei Werteliste muss auf SelectedValueChanged reagiert werden; verhältnisausfall bei Menge tritt ansonsten auf
                            If cbMM.DropDownStyle = ComboBoxStyle.DropDownList Then
                                ' In DropDownList mode the text can only change through a
                                ' selection.
                                AddHandler cbMM.SelectedValueChanged, AddressOf subMerkmaleAktualisieren
                            Else
                                AddHandler cbMM.TextChanged, AddressOf subMerkmaleAktualisieren
                            End If
                            AddHandler cbMM.Leave, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(cbMM)
                        Case 3 'Numeric Box
                            'nub_010001
                            With nubMM
                                .AutoSize = False
                                .Name = "nub_" & strSMLMNummer
                                .Location = New Point(1, intY)
                                .Size = New Size(intBTmmW, intYStep + 1)
                                .Font = New Font("Tahoma", 9.0, FontStyle.Regular)
                                .Tag = drFENBETOMeta("FENBETOMerkmalIdent")
                                .Enabled = Not drFENBETOMeta("Lesend")
                                .TextAlign = IIf(drFENBETOMeta("WertAusrichtung") = 1, HorizontalAlignment.Left, HorizontalAlignment.Right)
                                .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                                .ErrorMsgTitle = "NumericBox"
                                .ErrorMsg = "Eingabewert ist fehlerhaft!"
                                .ErrorMsgPart = "Zurücksetzen?"
                                .NegativValue = CType(drFENBETOMeta("NegativWert"), Boolean)
                                ' The set's AnzahlDezimalstellen of 0 is passed on as -1. Anything
                                ' 0 or below gets the start text "0".
                                .Decimale = IIf(drFENBETOMeta("AnzahlDezimalstellen") = 0, -1, drFENBETOMeta("AnzahlDezimalstellen"))
                                .MinimumValue = drFENBETOMeta("MinWert")
                                .MaximumValue = drFENBETOMeta("MaxWert")
                                .CalculateExact = True
                                If .Decimale <= 0 Then
                                    .Text = "0"
                                Else
                                    Dim strDigits As String = "0."
                                    ' One zero is added per decimal place. For example, 2 decimals
                                    ' gives the start text "0.00".
                                    For intD As Integer = 1 To .Decimale
                                        strDigits = strDigits & "0"
                                    Next
                                    .Text = strDigits
                                End If

                            End With
                            ' A bound of 0 is left out of the range message. Min 0 with Max 100
                            ' gives only "Max.-Wert = 100", and with both at 0 no message is set.
                            If drFENBETOMeta("MinWert") <> 0 And drFENBETOMeta("MaxWert") <> 0 Then
                                nubMM.ErrorMinMaxMsg = "Min.-Wert = " & drFENBETOMeta("MinWert") & ControlChars.CrLf & "Max.-Wert = " & drFENBETOMeta("MaxWert")
                            ElseIf drFENBETOMeta("MinWert") <> 0 Then
                                nubMM.ErrorMinMaxMsg = "Min.-Wert = " & drFENBETOMeta("MinWert")
                            ElseIf drFENBETOMeta("MaxWert") <> 0 Then
                                nubMM.ErrorMinMaxMsg = "Max.-Wert = " & drFENBETOMeta("MaxWert")
                            End If
                            Dim result As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta("FENBETOMerkmalIdent"))
                            If result >= 0 Then
                                ' A stored value replaces the zero start text. The zero text stays
                                ' only when the article has no data row for this characteristic.
                                nubMM.Text = IIf(IsDBNull(dsFENBETOData.Tables(0).Rows(result)(4)), "", dsFENBETOData.Tables(0).Rows(result)(4))
                            End If
                            If Not IsDBNull(drFENBETOMeta("Hilfe")) Then
                                Dim strHilfeMerk() As String = Split(drFENBETOMeta("Hilfe"), "::")
                                Dim i As Integer = 0
                                Dim strHMerk As String = Nothing
                                For Each item As String In strHilfeMerk
                                    i += 1
                                    strHMerk = strHMerk & IIf(i > 1, ControlChars.CrLf & item.Trim(chrTA), item.Trim(chrTA))
                                Next
                                ttFENBETO.SetToolTip(nubMM, strHMerk)
                            End If
                            AddHandler nubMM.TextChanged, AddressOf subMerkmaleAktualisieren
                            AddHandler nubMM.Leave, AddressOf subFENBETOUpdate
                            scHMM_MeMM.Panel1.Controls.Add(nubMM)
                        Case Else
                    End Select

                    ' When BoxTypMe is DBNull, the second column stays empty for this row. Types
                    ' other than 1 and 2 also leave it empty.
                    If Not IsDBNull(drFENBETOMeta("BoxTypMe")) Then
                        Select Case CType(drFENBETOMeta("BoxTypMe"), Integer)
                            Case 1
                                With txbMe
                                    .AutoSize = False
                                    ' Second-column controls are named with a leading colon, e.g.
                                    ' ":txbMe_" plus the number, which keeps them apart from the
                                    ' value controls' names.
                                    .Name = ":txbMe_" & strSMLMNummer
                                    .Location = New Point(1, intY)
                                    .Size = New Size(intBTMeW - 2, intYStep)
                                    .Font = New Font("Tahoma", 9.0, FontStyle.Regular)
                                    .Tag = drFENBETOMeta("FENBETOMerkmalIdent")
                                    .Enabled = Not drFENBETOMeta("Lesend")
                                    .MaxLength = 10
                                    .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                                End With
                                ' Column 5 of the matched data row fills the second-column
                                ' control. DBNull leaves it empty.
                                Dim intMer As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta("FENBETOMerkmalIdent"))
                                If intMer >= 0 Then
                                    If Not IsDBNull(dsFENBETOData.Tables(0).Rows(intMer)(5)) Then
                                        txbMe.Text = dsFENBETOData.Tables(0).Rows(intMer)(5)
                                    End If
                                End If
                                If Not IsDBNull(drFENBETOMeta("HilfeMe")) Then
                                    Dim strHilfeMerk() As String = Split(drFENBETOMeta("HilfeMe"), "::")
                                    Dim i As Integer = 0
                                    Dim strHMerk As String = Nothing
                                    For Each item As String In strHilfeMerk
                                        i += 1
                                        strHMerk = strHMerk & IIf(i > 1, ControlChars.CrLf & item.Trim(chrTA), item.Trim(chrTA))
                                    Next
                                    ttFENBETO.SetToolTip(txbMe, strHMerk)
                                End If
                                AddHandler txbMe.TextChanged, AddressOf subMerkmaleAktualisieren
                                AddHandler txbMe.Leave, AddressOf subFENBETOUpdate
                                scHMM_MeMM.Panel2.Controls.Add(txbMe)
                                ' One row with a second-column control is enough to keep the
                                ' right-hand column open after the loop.
                                blnMohrerZeilen = True
                            Case 2
                                With cbMe
                                    .AutoSize = False
                                    .Name = ":cbMe_" & strSMLMNummer
                                    .Location = New Point(1, intY)
                                    .Size = New Size(intBTMeW - 2, intYStep)
                                    .Font = New Font("Tahoma", 9.0, FontStyle.Regular)
                                    .Tag = drFENBETOMeta("FENBETOMerkmalIdent")
                                    .Enabled = Not drFENBETOMeta("Lesend")
                                    .MaxLength = 10
                                    .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                                    ' BoxTypMeNurItemWerte chooses between list-only and free-text
                                    ' input, the same rule as for the value combobox.
                                    .DropDownStyle = IIf(drFENBETOMeta("BoxTypMeNurItemWerte") = True, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
                                End With
                                If Not IsDBNull(drFENBETOMeta("BoxTypMeItemWerte")) Then
                                    ' The item list is cleaned and split on "::" the same way as
                                    ' for the value combobox.
                                    Dim strCBItems As String = drFENBETOMeta("BoxTypMeItemWerte").Replace(ControlChars.CrLf, "")
                                    cbMe.BeginUpdate()
                                    cbMe.Items.AddRange(Split(strCBItems, "::"))
                                    cbMe.EndUpdate()
                                End If
                                Dim intMer As Integer = bsFENBETOData.Find("FENBETOMerkmalIdent", drFENBETOMeta("FENBETOMerkmalIdent"))
                                If intMer >= 0 Then
                                    If Not IsDBNull(dsFENBETOData.Tables(0).Rows(intMer)(5)) Then
                                        cbMe.Text = dsFENBETOData.Tables(0).Rows(intMer)(5)
                                    End If
                                End If
                                If Not IsDBNull(drFENBETOMeta("HilfeMe")) Then
                                    Dim strHilfeMerk() As String = Split(drFENBETOMeta("HilfeMe"), "::")
                                    Dim i As Integer = 0
                                    Dim strHMerk As String = Nothing
                                    For Each item As String In strHilfeMerk
                                        i += 1
                                        strHMerk = strHMerk & IIf(i > 1, ControlChars.CrLf & item.Trim(chrTA), item.Trim(chrTA))
                                    Next
                                    ttFENBETO.SetToolTip(cbMe, strHMerk)
                                End If
                                'Bei Werteliste muss auf SelectedValueChanged reagiert werden; Verhältnisverlust bei Menge tritt ansonsten auf
                                If cbMe.DropDownStyle = ComboBoxStyle.DropDownList Then
                                    ' The handler is chosen by style, the same way as for the
                                    ' value combobox.
                                    AddHandler cbMe.SelectedValueChanged, AddressOf subMerkmaleAktualisieren
                                Else
                                    AddHandler cbMe.TextChanged, AddressOf subMerkmaleAktualisieren
                                End If
                                AddHandler cbMe.Leave, AddressOf subFENBETOUpdate
                                scHMM_MeMM.Panel2.Controls.Add(cbMe)
                                blnMohrerZeilen = True
                            Case Else
                        End Select
                    End If
                Next
                ' The tab becomes visible only here, with all rows already built.
                tcStammdaten.TabPages.Add(TCReiter)
                ' With no second-column control in any row, the "Me" column is collapsed.
                If blnMohrerZeilen = False Then
                    scHMM_MeMM.Panel2Collapsed = True
                    scHMM_MeMM.Panel2MinSize = 10
                End If
                ' The setting key depends on the selected set. For example, set 7 gives
                ' "frmArtikelSng_FENBETO_7_scHMM_MeMM_Panel2MinSize".
                Dim strMen As String = "frmArtikelSng_" & "FENBETO_" & cbFENBETO.SelectedValue.ToString & "_" & "scHMM_MeMM" & "_" & "Panel2MinSize"
                blnTrenner = True
                ' A stored 0 keeps the current minimum (10). Any other stored value replaces it,
                ' and an InvalidOperationException raised here goes to the first Catch.
                scHMM_MeMM.Panel2MinSize = If(fctReadInt32(strMen, "A"c, Nothing) = 0, scHMM_MeMM.Panel2MinSize, fctReadInt32(strMen, "A"c, Nothing))
                blnTrenner = False
                ' The Enter handler is attached after the stored minimum has been applied.
                AddHandler scHMM_MeMM.Enter, AddressOf subscHMM_MeMM_Enter
                ' Each value combobox gets focus briefly and then focus moves to btnOK. If a
                ' combobox actually took focus, the move raises its Leave event, which is wired to
                ' subFENBETOUpdate.
                For Each ctrl As Control In scHMM_MeMM.Panel1.Controls
                    If TypeOf ctrl Is ComboBox Then
                        Dim aCB As ComboBox = CType(ctrl, ComboBox)
                        aCB.Focus()
                        btnOK.Focus()
                    End If
                Next
                ' Default values are set only for a new article, once all named controls exist.
                If strAktion = "NEW" Then
                    subSetDefaultWerte()
                End If
            End If
        Catch sex As InvalidOperationException When blnTrenner
            MessageBox.Show("Der Trenner wurde zu weit nach links geschoben" & ControlChars.CrLf & "Eine Darstellung ist nicht mehr möglich" & ControlChars.CrLf & ControlChars.CrLf & _
                            "Der Trenner wird auf einen Standardwert zurückgeschoben", "Darstellungsproblem bei den FENBETO-Daten", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If cbFENBETO.SelectedValue > 0 Then
                Dim strMen As String = "frmArtikelSng_" & "FENBETO_" & cbFENBETO.SelectedValue.ToString & "_" & "scHMM_MeMM" & "_" & "Panel2MinSize"
                ' Writing 25 back means the next build reads a non-zero 25 and uses it instead of
                ' the rejected value.
                subWriteInt32(strMen, 25, "A"c, Nothing)
                scHMM_MeMM.Panel2MinSize = 25
                ' The column is shown again even if the loop had collapsed it for lack of
                ' second-column controls.
                scHMM_MeMM.Panel2Collapsed = False
            End If
        Catch ex As Exception
            Dim strHead As String = "Datenbankzugriff"
            Dim strMessage() As String = {Me.Name, "subFENBETOMeta_Data", Err.Number, Err.Description _
                                         , "Fehler beim Generieren der FENBETO incl. Datenzugriff"}
            fctShowMessageError(strMessage, strHead, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
