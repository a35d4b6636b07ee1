' Rebuilds the extra-data area of the quick article form at run time. It first empties
' gbZusatzdaten and then docks three group boxes into it: stock, standard selling prices, and
' article variants with purchase prices. Each group box holds SplitContainer rows, and each column
' shows a caption label above one input. The labels and group boxes are created new on each run,
' while the inputs and split containers are form fields that are only positioned, sized and wired
' here. Every size comes from the width of an already-docked parent, so parents must be added
' before their children are measured.
Imports clsSQLcon.SQLcon
Imports clsDruck
Imports FktDruck.Zeilenumbrechen
Imports NumericBox.NumericBox
Imports clsLogin.Login
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

Partial Public Class frmArtikelQuickSng
    Inherits Form

    ''' <summary>
    ''' Builds in strict parent-before-child order. Each group box is docked into gbZusatzdaten
    ''' first. Each SplitContainer is then sized from its group box's width. Only after that are
    ''' labels and inputs sized from the SplitContainer panels. Moving a block earlier would read
    ''' widths that are not yet final.
    ''' </summary>
    Public Sub subQuickAngaben()

        ' Holds the five-entry detail array that the Catch block hands to fctShowMessageError; it
        ' is not used when the build succeeds.
        Dim argErrorFunction As String()
        Dim strTitel As String

        ' A failure stops the build at the failing step. Controls added before that step stay in
        ' place, and the error is shown instead of being passed on.
        Try

            'https://msdn.microsoft.com/en-us/library/system.windows.forms.control.dock.aspx
            ' -1 wegen zweitem Reinmachen --> Try-Catch
            For i = gbZusatzdaten.Controls.Count - 1 To 0 Step -1
                ' Dispose also removes the control from gbZusatzdaten.Controls. Counting down from
                ' the last index therefore keeps the remaining indices valid, whereas a forward
                ' loop would skip every second control.
                gbZusatzdaten.Controls(i).Dispose()
            Next

            ' Grp LAGER
            '-----------------------------------------------------------------------------
            Dim gbLager As New GroupBox

            ' Because of Dock Top, the box takes the parent's width and keeps only its 65-pixel
            ' height. The 30 in Size is replaced once the box is docked.
            With gbLager
                .Name = "gbLager"
                .Size = New System.Drawing.Size(30, 65)
                .Text = "Lager"
                .Dock = DockStyle.Top
                .TabIndex = 32
            End With

            ' Top-docked siblings are laid out from the back of the z-order, and Controls.Add puts
            ' each new control at the back. The box added last therefore ends up highest, giving
            ' the order Artikel-Varianten, Standard-Preise, Lager from top to bottom.
            gbZusatzdaten.Controls.Add(gbLager)

            ' Grp Standard-Preise
            '-----------------------------------------------------------------------------
            Dim gbStandardPreise As New GroupBox

            With gbStandardPreise
                .AutoSize = False
                .Name = "gbStandardPreise"
                .Size = New System.Drawing.Size(30, 65)
                .Text = "Standard-Preise VK"
                .Dock = DockStyle.Top
                .TabIndex = 31
            End With

            gbZusatzdaten.Controls.Add(gbStandardPreise)

            ' Grp ARTIKEL-Varianten
            '-----------------------------------------------------------------------------
            Dim gbArtikelVarianten As New GroupBox

            With gbArtikelVarianten
                .AutoSize = False
                .Name = "gbArtikelVarianten"
                ' Dock Top positions this box, so the layout replaces this Location.
                .Location = New Point(9, 20)
                ' The 115-pixel height leaves room for two 48-pixel rows, placed at y 13 and y 60.
                .Size = New System.Drawing.Size(30, 115)
                .Text = "Artikel-Varianten mit EK-Preise"
                .Dock = DockStyle.Top
                ' TabIndex values 30, 31 and 32 give the three boxes the same tab order as their
                ' visual order from top to bottom.
                .TabIndex = 30
            End With

            gbZusatzdaten.Controls.Add(gbArtikelVarianten)

            '*************************************************************************
            'FELDER 
            ' Scroll-Balken

            With scDynLieferant__QualID1
                ' This is the first row of the variants box, with the supplier on the left and
                ' QualID1 on the right.
                .Name = "scDynLieferant__QualID1"
                .AutoScroll = True
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right _
                    Or AnchorStyles.Bottom
                .Location = New Point(2, 13)
                ' The width is read after the group box has been docked, so the row spans the box
                ' minus 4 pixels. The four-side anchor then keeps it stretched when the box
                ' resizes.
                .Size = New System.Drawing.Size(gbArtikelVarianten.Width - 4, 48)
                .TabStop = False
            End With
            ' The row is added before its splitter is set so that the split uses the final width.
            ' The next statement halves that width: a 400-pixel row splits at 200, and the Double
            ' result is rounded when stored in the Integer property.
            gbArtikelVarianten.Controls.Add(scDynLieferant__QualID1)

            ' Entständen bei Erzeugung mehrerer gleichnamiger Panel ineinander
            scDynLieferant__QualID1.SplitterDistance = scDynLieferant__QualID1.Width * 0.5

            ' Lieferant
            Dim lblLieferant As New Label
            With lblLieferant
                .AutoSize = False
                .Name = "lblLieferant"
                .Location = New Point(2, -3)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                Or AnchorStyles.Left _
                Or AnchorStyles.Right
                .Text = "Lieferant"
                ' The label spans Panel1 minus 4 pixels. Placed at y -3, its 22-pixel height ends
                ' at 19, just above the combo box at y 20.
                .Size = New Size(scDynLieferant__QualID1.Panel1.Width - 4, 22)
                ' TextAlign is assigned twice in this block; the later MiddleLeft value is the one
                ' that takes effect.
                .TextAlign = ContentAlignment.MiddleLeft
            End With
            scDynLieferant__QualID1.Panel1.Controls.Add(lblLieferant)

            ' Only layout is set on this field. DropDownList limits the user to picking existing
            ' items, with no free text.
            With cbLieferant
                .AutoSize = False
                .Name = "cbLieferant"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 20)
                .Enabled = True
                .DropDownStyle = ComboBoxStyle.DropDownList
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynLieferant__QualID1.Panel1.Width - 5, 22)
                .Dock = DockStyle.None
                .TabIndex = 8

            End With
            scDynLieferant__QualID1.Panel1.Controls.Add(cbLieferant)

            ' Artikelvarianten QualID1
            With lblQualID1
                .AutoSize = False
                .Name = "lblQualID1"
                .Location = New Point(2, -3)
                .Text = "QualID1"
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                ' This control is sized from Panel2, the right half of the first row.
                .Size = New Size(scDynLieferant__QualID1.Panel2.Width - 4, 22)
                .TextAlign = ContentAlignment.MiddleLeft
            End With
            scDynLieferant__QualID1.Panel2.Controls.Add(lblQualID1)

            With txbQualID1
                .AutoSize = False
                .Name = "txbQualID1"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 20)
                .Enabled = True
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynLieferant__QualID1.Panel2.Width - 5, 22)
                .Dock = DockStyle.None
                ' MaxLength caps typed input at 10 characters; QualID2 gets the same limit further
                ' down.
                .MaxLength = 10
                .TextAlign = HorizontalAlignment.Left
                .TabIndex = 8
            End With
            scDynLieferant__QualID1.Panel2.Controls.Add(txbQualID1)

            '*************************************************************************
            ' Scroll-Balken

            With scDynEKPreisNetto__Mwst
                ' This is the second row of the variants box. Its top at y 60 overlaps the first
                ' row (13 + 48 = 61) by one pixel. It splits the net purchase price from the
                ' nested VAT/gross pair.
                .Name = "scDynEKPreisNetto__Mwst"
                .AutoScroll = True
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right _
                    Or AnchorStyles.Bottom
                .Location = New Point(2, 60)
                .Size = New System.Drawing.Size(gbArtikelVarianten.Width - 4, 48)
                .TabStop = False
            End With
            gbArtikelVarianten.Controls.Add(scDynEKPreisNetto__Mwst)

            ' 40 % goes to the net price column, and Panel2 receives a second SplitContainer for
            ' VAT and gross.
            scDynEKPreisNetto__Mwst.SplitterDistance = scDynEKPreisNetto__Mwst.Width * 0.4

            With scDynMwst__EKPreisBrutto
                .Name = "scDynMwst__EKPreisBrutto"
                ' Fill makes the inner SplitContainer take the whole outer Panel2, so its width is
                ' known when its splitter is set just below.
                .Dock = DockStyle.Fill
                .TabStop = False
            End With

            scDynEKPreisNetto__Mwst.Panel2.Controls.Add(scDynMwst__EKPreisBrutto)
            ' Worked example: with an outer width of 500 and the default 4-pixel splitter, the
            ' outer split is at 200 and Panel2 is 296 wide. This inner split then lands at 118,
            ' giving columns of about 200, 118 and 174 pixels for net, VAT and gross.
            scDynMwst__EKPreisBrutto.SplitterDistance = scDynMwst__EKPreisBrutto.Width * 0.4

            ' Preis EK (Netto)
            Dim lblPreisEKNetto As New Label
            With lblPreisEKNetto
                .AutoSize = False
                .Name = "lblPreisEKNetto"
                .Location = New Point(2, 0)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                .Text = "Preis EK (Netto)"
                .Size = New Size(scDynEKPreisNetto__Mwst.Panel1.Width - 4, 22)
                ' The right-aligned caption sits above the right-aligned amount in the box below
                ' it.
                .TextAlign = ContentAlignment.MiddleRight
            End With
            scDynEKPreisNetto__Mwst.Panel1.Controls.Add(lblPreisEKNetto)

            With nbPreisEKNetto
                .AutoSize = False
                .Name = "nbPreisEKNetto"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 23)
                .Enabled = True
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynEKPreisNetto__Mwst.Panel1.Width - 4, 22)
                .Dock = DockStyle.None
                ' Decimale is 4, matching the four decimal places and comma separator of the
                ' starting text 0,0000.
                .Decimale = 4
                ' The ErrorMsgPart text asks the user whether to reset to the default value.
                .ErrorMsgPart = "Zurücksetzen auf Standardwert?"
                .Text = "0,0000"
                .TextAlign = HorizontalAlignment.Right
                .TabIndex = 3
            End With
            scDynEKPreisNetto__Mwst.Panel1.Controls.Add(nbPreisEKNetto)
            ' Editing net EK, changing the EK VAT rate or editing gross EK all call
            ' subBerechnenEK, and focusing any of the three calls subEKSperre. The same pair of
            ' handlers therefore runs whichever of the three fields is involved.
            AddHandler nbPreisEKNetto.TextChanged, AddressOf subBerechnenEK
            AddHandler nbPreisEKNetto.GotFocus, AddressOf subEKSperre

            ' Mwst. EK
            Dim lblMwstEK As New Label
            With lblMwstEK
                .AutoSize = False
                .Name = "lblMwstEK"
                .Location = New Point(2, 0)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                .Text = "Mwst. EK (%)"
                .Size = New Size(scDynMwst__EKPreisBrutto.Panel1.Width - 4, 22)
                .TextAlign = ContentAlignment.MiddleRight
            End With
            scDynMwst__EKPreisBrutto.Panel1.Controls.Add(lblMwstEK)

            With cbMwstEK
                .AutoSize = False
                .Name = "cbMwstEK"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 23)
                .Enabled = True
                .DropDownStyle = ComboBoxStyle.DropDownList
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynMwst__EKPreisBrutto.Panel1.Width - 4, 22)
                .Dock = DockStyle.None
                .TabIndex = 4
            End With
            scDynMwst__EKPreisBrutto.Panel1.Controls.Add(cbMwstEK)
            ' The combo box uses SelectedIndexChanged instead of TextChanged because, in
            ' DropDownList mode, choosing another entry is the only way its value changes.
            AddHandler cbMwstEK.SelectedIndexChanged, AddressOf subBerechnenEK
            AddHandler cbMwstEK.GotFocus, AddressOf subEKSperre

            ' Preis EK (Brutto)
            Dim lblPreisEKBrutto As New Label
            With lblPreisEKBrutto
                .AutoSize = False
                .Name = "lblPreisEKBrutto"
                .Location = New Point(2, 0)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                .Text = "Preis EK (Brutto)"
                .Size = New Size(scDynMwst__EKPreisBrutto.Panel2.Width - 4, 22)
                .TextAlign = ContentAlignment.MiddleRight
            End With
            scDynMwst__EKPreisBrutto.Panel2.Controls.Add(lblPreisEKBrutto)

            With nbPreisEKBrutto
                .AutoSize = False
                .Name = "nbPreisEKBrutto"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 23)
                .Enabled = True
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynMwst__EKPreisBrutto.Panel2.Width - 5, 22)
                .Dock = DockStyle.None
                .Decimale = 4
                .ErrorMsgPart = "Zurücksetzen auf Standardwert?"
                .Text = "0,0000"
                .TextAlign = HorizontalAlignment.Right
                .TabIndex = 5
            End With
            scDynMwst__EKPreisBrutto.Panel2.Controls.Add(nbPreisEKBrutto)
            AddHandler nbPreisEKBrutto.TextChanged, AddressOf subBerechnenEK
            AddHandler nbPreisEKBrutto.GotFocus, AddressOf subEKSperre

            ' Scroll-Balken

            With scDynVKPreisNetto__Mwst
                ' This row holds the standard selling prices. It is built like the EK row but sits
                ' at the top of gbStandardPreise.
                .Name = "scDynVKPreisNetto__Mwst"
                .AutoScroll = True
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right _
                    Or AnchorStyles.Bottom
                .Location = New Point(2, 13)
                ' The width comes from gbArtikelVarianten. Both boxes are docked Top in
                ' gbZusatzdaten and so share the same width.
                .Size = New System.Drawing.Size(gbArtikelVarianten.Width - 4, 48)
                .TabStop = False
            End With
            gbStandardPreise.Controls.Add(scDynVKPreisNetto__Mwst)
            ' This uses the same 40/60 split and nested VAT/gross container as the EK row.
            scDynVKPreisNetto__Mwst.SplitterDistance = scDynVKPreisNetto__Mwst.Width * 0.4

            With scDynMwst__VKPreisBrutto
                .Name = "scDynMwst__VKPreisBrutto"
                .Dock = DockStyle.Fill
                .TabStop = False
            End With
            scDynVKPreisNetto__Mwst.Panel2.Controls.Add(scDynMwst__VKPreisBrutto)
            scDynMwst__VKPreisBrutto.SplitterDistance = scDynMwst__VKPreisBrutto.Width * 0.4

            ' Preis VK (Netto)
            Dim lblPreisVKNetto As New Label
            With lblPreisVKNetto
                .AutoSize = False
                .Name = "lblPreisVKNetto"
                ' Labels in this row sit at y -5 and inputs at y 18, five pixels higher than the
                ' EK row's y 0 and y 23.
                .Location = New Point(2, -5)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                .Text = "Preis VK (Netto)"
                .Size = New Size(scDynVKPreisNetto__Mwst.Panel1.Width - 4, 22)
                .TextAlign = ContentAlignment.MiddleRight
            End With
            scDynVKPreisNetto__Mwst.Panel1.Controls.Add(lblPreisVKNetto)

            With nbPreisVKNetto
                .AutoSize = False
                .Name = "nbPreisVKNetto"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 18)
                .Enabled = True
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynVKPreisNetto__Mwst.Panel1.Width - 4, 22)
                .Dock = DockStyle.None
                .Decimale = 4
                .ErrorMsgPart = "Zurücksetzen auf Standardwert?"
                .Text = "0,0000"
                .TextAlign = HorizontalAlignment.Right
                .TabIndex = 6
            End With
            scDynVKPreisNetto__Mwst.Panel1.Controls.Add(nbPreisVKNetto)
            ' The VK trio mirrors the EK trio: edits call subBerechnenVK and focus calls
            ' subVKSperre, for net, VAT and gross alike.
            AddHandler nbPreisVKNetto.TextChanged, AddressOf subBerechnenVK
            AddHandler nbPreisVKNetto.GotFocus, AddressOf subVKSperre

            ' Mwst. VK
            Dim lblMwstVK As New Label
            With lblMwstVK
                .AutoSize = False
                .Name = "lblMwstVK"
                .Location = New Point(2, -5)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                .Text = "Mwst. VK (%)"
                .Size = New Size(scDynMwst__VKPreisBrutto.Panel1.Width - 4, 22)
                .TextAlign = ContentAlignment.MiddleRight
            End With
            scDynMwst__VKPreisBrutto.Panel1.Controls.Add(lblMwstVK)

            With cbMwstVK
                .AutoSize = False
                .Name = "cbMwstVK"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 18)
                .Enabled = True
                .DropDownStyle = ComboBoxStyle.DropDownList
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynMwst__EKPreisBrutto.Panel1.Width - 4, 22)
                .Dock = DockStyle.None
                .TabIndex = 7
            End With
            scDynMwst__VKPreisBrutto.Panel1.Controls.Add(cbMwstVK)
            AddHandler cbMwstVK.SelectedIndexChanged, AddressOf subBerechnenVK
            AddHandler cbMwstVK.GotFocus, AddressOf subVKSperre

            ' Preis VK (Brutto)
            Dim lblPreisVKBrutto As New Label
            With lblPreisVKBrutto
                .AutoSize = False
                .Name = "lblPreisVKBrutto"
                .Location = New Point(2, -5)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                .Text = "Preis VK (Brutto)"
                .Size = New Size(scDynMwst__VKPreisBrutto.Panel2.Width - 4, 22)
                .TextAlign = ContentAlignment.MiddleRight
            End With
            scDynMwst__VKPreisBrutto.Panel2.Controls.Add(lblPreisVKBrutto)

            With nbPreisVKBrutto
                .AutoSize = False
                .Name = "nbPreisVKBrutto"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 18)
                .Enabled = True
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynMwst__VKPreisBrutto.Panel2.Width - 5, 22)
                .Dock = DockStyle.None
                .Decimale = 4
                .ErrorMsgPart = "Zurücksetzen auf Standardwert?"
                .Text = "0,0000"
                .TextAlign = HorizontalAlignment.Right
                .TabIndex = 8
            End With
            scDynMwst__VKPreisBrutto.Panel2.Controls.Add(nbPreisVKBrutto)
            AddHandler nbPreisVKBrutto.TextChanged, AddressOf subBerechnenVK
            AddHandler nbPreisVKBrutto.GotFocus, AddressOf subVKSperre

            '*************************************************************************
            'Artikel-QUAL2 
            ' Scroll-Balken

            With scDynQualID2__Bestand
                ' This is the only row of the stock box, holding QualID2 and the stock quantity.
                ' Unlike the other rows, it has a beige background.
                .Name = "scDynQualID2__Bestand"
                .AutoScroll = True
                .BackColor = Color.Beige
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right _
                    Or AnchorStyles.Bottom
                .Location = New Point(2, 13)
                ' The row is sized from gbLager, which is 65 pixels high. Starting at y 13, the
                ' 48-pixel row leaves 4 pixels below it.
                .Size = New System.Drawing.Size(gbLager.Width - 4, 48)
                .TabStop = False
            End With
            gbLager.Controls.Add(scDynQualID2__Bestand)

            ' The split is even, so a 400-pixel row gives 200 pixels each to QualID2 and stock.
            scDynQualID2__Bestand.SplitterDistance = scDynQualID2__Bestand.Width * 0.5

            ' QualId2
            With lblQualID2
                .AutoSize = False
                .Name = "lblQualID2"
                .Location = New Point(2, -3)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                Or AnchorStyles.Left _
                Or AnchorStyles.Right
                .Text = "QualID2"
                .Size = New Size(scDynQualID2__Bestand.Panel1.Width - 4, 22)
                .TextAlign = ContentAlignment.MiddleLeft
            End With
            scDynQualID2__Bestand.Panel1.Controls.Add(lblQualID2)

            With txbQualID2
                .AutoSize = False
                .Name = "txbQualID2"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 20)
                .Enabled = True
                .MaxLength = 10
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                .Size = New Size(scDynQualID2__Bestand.Panel1.Width - 5, 22)
                .Dock = DockStyle.None
                .TextAlign = HorizontalAlignment.Left
                .TabIndex = 8
            End With
            scDynQualID2__Bestand.Panel1.Controls.Add(txbQualID2)

            ' Bestand
            Dim lblBestand As New Label
            With lblBestand
                .AutoSize = False
                .Name = "lblBestand"
                .Location = New Point(2, -3)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .TextAlign = ContentAlignment.TopLeft
                .Anchor = AnchorStyles.Top _
                    Or AnchorStyles.Left _
                    Or AnchorStyles.Right
                .Text = "Bestand"
                .Size = New Size(scDynQualID2__Bestand.Panel2.Width - 4, 22)
                .TextAlign = ContentAlignment.MiddleRight
            End With
            scDynQualID2__Bestand.Panel2.Controls.Add(lblBestand)

            With nbBestand
                .AutoSize = False
                .Name = "nbBestand"
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .Location = New Point(2, 20)
                .Enabled = True
                .Anchor = AnchorStyles.Top _
                                Or AnchorStyles.Left _
                                Or AnchorStyles.Right
                .Size = New Size(scDynQualID2__Bestand.Panel2.Width - 5, 22)
                .Dock = DockStyle.None
                ' Decimale 3 with starting text 0,000 gives the stock three decimals, where the
                ' prices use four.
                .Decimale = 3
                .ErrorMsgPart = "Zurücksetzen auf Standardwert?"
                .Text = "0,000"
                .TextAlign = HorizontalAlignment.Right
                ' TabIndex only orders siblings within the same container, so this value is
                ' compared with the other controls in Panel2, not with the price boxes.
                .TabIndex = 8
            End With
            ' Unlike the price boxes, nbBestand gets no event handlers here.
            scDynQualID2__Bestand.Panel2.Controls.Add(nbBestand)

        Catch ex As Exception
            ' Err.Number and Err.Description are filled from the caught exception. The array
            ' therefore carries the form name, a method label, the error number, its text and a
            ' fixed description of the failed step.
            strTitel = "Start-Parameter"
            argErrorFunction = New String() {Me.Name, "subQuickDaten", CStr(Err.Number), Err.Description, "Fehler bei der Erzeugung der Felder"}
            ' The error is shown with an OK button and an error icon. The method then returns
            ' normally, leaving gbZusatzdaten only partly built.
            fctShowMessageError(argErrorFunction, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub


End Class
