Imports ElroNix

Public Class ReferenzenTests

    Private Shared Sub Eingabe(c As Control, text As String)
        c.Text = text
        For Each bd As Binding In c.DataBindings
            bd.WriteValue()
        Next
    End Sub

    Private Shared Sub Log(s As String)
        IO.File.AppendAllText("/tmp/e1/dbg.txt", s & vbLf)
    End Sub

    Private Shared Function Zeilen(f As Form) As String
        Dim ds = CType(f.GetType().GetField("ds", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), DataSet)
        Dim r = ""
        For Each row As DataRow In ds.Tables(0).Rows
            r &= "[" & row.RowState.ToString & ":" & String.Join(",", row.ItemArray.Select(Function(o) If(IsDBNull(o), "NULL", o.ToString))) & "]"
        Next
        Return r
    End Function

    Private Shared Function K(f As Form, name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Knopf(f As Form, name As String)
        DirectCast(K(f, name), Button).PerformClick()
    End Sub

    ''' <summary>Adds two rows (and refuses an empty one), changes the last, reopens and deletes one.</summary>
    Private Shared Sub Pflege(Of T As Form)(b As Bediener, menu As ToolStripMenuItem, fuellen As Action(Of T, String, Integer))
        Dim nur = Environment.GetEnvironmentVariable("NUR")
        If Not String.IsNullOrEmpty(nur) AndAlso Not nur.Split(","c).Contains(GetType(T).Name) Then Return
        b.Wenn(Of T)(
            Sub(f)
                Dim dsx = CType(f.GetType().GetField("ds", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), DataSet)
                AddHandler dsx.Tables(0).ColumnChanged, Sub(o, e) If e.Column.ColumnName = "SRF" Then Log("SRF<-" & If(IsDBNull(e.ProposedValue), "NULL", e.ProposedValue.ToString) & vbLf & String.Join(vbLf, Environment.StackTrace.Split(CChar(vbLf)).Where(Function(l) l.Contains("ElroNix.frm") Or l.Contains("Forms.Binding") Or l.Contains("DataGridView") Or l.Contains("Currency") Or l.Contains("NumericUp") Or l.Contains("UpDown")).Take(12)))
                For i = 1 To 2
                    Knopf(f, "btnInsert")
                    Log("after ins " & Zeilen(f))
                    fuellen(f, "Neu" & i, i)
                    Log("after fill " & Zeilen(f))
                    Knopf(f, "btnOK")
                    Log("after ok " & Zeilen(f))
                    Log(GetType(T).Name & " ins " & i & ": " & f.Text & " M=" & String.Join("|", b.Meldungen))
                Next
                Knopf(f, "btnInsert")
                Log("leer ins done")
                fuellen(f, "", 3)
                Log("leer fill done")
                Knopf(f, "btnOK")
                Log(GetType(T).Name & " leer: " & f.Text & " M=" & String.Join("|", b.Meldungen))
                Knopf(f, "btnAbbrechen")
                fuellen(f, "Neu3", 3)
                Knopf(f, "btnOK")
                Log(GetType(T).Name & " ok: vis=" & f.Visible & " M=" & String.Join("|", b.Meldungen))
            End Sub)
        menu.PerformClick()
        b.Wenn(Of T)(
            Sub(f)
                Knopf(f, "btnDelete")
                Knopf(f, "btnOK")
                Log(GetType(T).Name & " del: vis=" & f.Visible & " M=" & String.Join("|", b.Meldungen))
            End Sub)
        menu.PerformClick()
        b.Meldungen.Clear()
    End Sub

    <Fact>
    Public Sub Alle_Erkunden()
        NeueDatenbank()
        IO.File.WriteAllText("/tmp/e1/dbg.txt", "")
        AddHandler AppDomain.CurrentDomain.FirstChanceException, Sub(o, e) If Not TypeOf e.Exception Is IO.IOException AndAlso Not e.Exception.Message.Contains("Could not load") Then Log("FCE " & e.Exception.GetType().Name & ": " & e.Exception.Message & vbLf & String.Join(vbLf, New Diagnostics.StackTrace(1, False).ToString().Split(CChar(vbLf)).Take(14)))
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Pflege(Of frmTitel)(b, dc.mstDC_RefTab_miTitel, Sub(f, s, i) Eingabe(f.txbTitel, s))
                    Pflege(Of frmBerufsbezeichnungen)(b, dc.mstDC_RefTab_miBB, Sub(f, s, i) Eingabe(f.txbBB, s))
                    Pflege(Of frmBriefanreden)(b, dc.mstDC_RefTab_miBriefanreden, Sub(f, s, i)
                                                                                          Eingabe(f.txbBriefanredeKBZ, s.Replace("Neu", "N"))
                                                                                          Eingabe(f.txbBriefanrede, s)
                                                                                      End Sub)
                    Pflege(Of frmBriefgruesse)(b, dc.mstDC_RefTab_miBriefgruesse, Sub(f, s, i)
                                                                                          Eingabe(f.txbBriefgrussKBZ, s.Replace("Neu", "N"))
                                                                                          Eingabe(f.txbBriefgruss, s)
                                                                                      End Sub)
                    Pflege(Of frmLaender)(b, dc.mstDC_RefTab_miLaender, Sub(f, s, i)
                                                                                Eingabe(f.txbLandKB, s.Replace("Neu", "N"))
                                                                                Eingabe(f.txbLand, s)
                                                                            End Sub)
                    Pflege(Of frmAdressArten)(b, dc.mstDC_RefTab_miAdressArten, Sub(f, s, i)
                                                                                        Eingabe(f.txbAdressartKBZ, s.Replace("Neu", "N"))
                                                                                        Eingabe(f.txbAdressart, s)
                                                                                    End Sub)
                    Pflege(Of frmAdressGruppen)(b, dc.mstDC_RefTab_miAdressGruppen, Sub(f, s, i)
                                                                                            Eingabe(f.txbAdressGruppenKBZ, s.Replace("Neu", "N"))
                                                                                            Eingabe(f.txbAdressGruppe, s)
                                                                                        End Sub)
                    Pflege(Of frmAnreden)(b, dc.mstDC_RefTab_miAnreden, Sub(f, s, i)
                                                                                Eingabe(f.txbAnredeKurzbezeichnung, s.Replace("Neu", "N"))
                                                                                Eingabe(f.txbAnrede, s)
                                                                            End Sub)
                    Pflege(Of frmZustellungsvermerke)(b, dc.mstDC_RefTab_miZustellungsvermerke, Sub(f, s, i)
                                                                                                        Eingabe(f.txbZustellungsvermerk, s)
                                                                                                        Eingabe(f.txbGruppe, "VF")
                                                                                                    End Sub)
                    Pflege(Of frmJournalTexte)(b, dc.mstDC_RefTab_miJournalTexte, Sub(f, s, i) Eingabe(f.txbJournalText, s))
                    Pflege(Of frmWarenGruppen)(b, dc.mstDC_RefTab_miWarengruppen, Sub(f, s, i) Eingabe(f.txbWarenGruppe, s))
                    Pflege(Of frmOrte)(b, dc.mstDC_RefTab_miOrte, Sub(f, s, i)
                                                                          Eingabe(f.txbPostleitzahl, If(s = "", "", "1000" & i))
                                                                          Eingabe(f.txbOrt, s)
                                                                      End Sub)
                    Pflege(Of frmMe)(b, dc.mstDC_RefTab_miMengeneinheiten, Sub(f, s, i)
                                                                                   Eingabe(f.txbMeKB, s.Replace("Neu", "N"))
                                                                                   Eingabe(f.txbMeBez, s)
                                                                                   Eingabe(f.cbMeGruppe, "Sonstige")
                                                                               End Sub)
                    Pflege(Of frmUmsatzsteuer)(b, dc.mstDC_RefTab_miSteuersaetze, Sub(f, s, i)
                                                                                          If s <> "" Then Eingabe(f.txbUStNr, CStr(i))
                                                                                          Eingabe(f.nbUStSatz, CStr(5 * i))
                                                                                          Eingabe(f.txbUstArt, "V")
                                                                                      End Sub)
                    Pflege(Of frmSkontos)(b, dc.mstDC_RefTab_miSkontos, Sub(f, s, i)
                                                                                Eingabe(f.txbSkontoBezeichnung, s)
                                                                                f.tcAllgemein.SelectedTab = f.tpMaskentext
                                                                                Eingabe(f._10txbMaskentext, "M " & s)
                                                                                f.tcAllgemein.SelectedTab = f.tpRechnungstext
                                                                                Eingabe(f._10txbRechnungstext, "R " & s)
                                                                                Eingabe(f.nbSkontoSatz1, "2")
                                                                                Eingabe(f.nudSkontoZeitraum1, "10")
                                                                                Eingabe(f.nudZahlungsziel, "30")
                                                                            End Sub)
                    Pflege(Of frmMahntexte)(b, dc.mstDC_RefTab_miMahntexte, Sub(f, s, i)
                                                                                    Eingabe(f.txbMahnbeschreibung, s)
                                                                                    Eingabe(f.nupMahnstufe, CStr(i))
                                                                                    Eingabe(f.txbMahntitel, "T " & s)
                                                                                End Sub)
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
    End Sub
End Class
