' A modal dialog that asks whether to write the Mahnkosten journal, whether to print, and
' optionally which Mahntext to use. The caller sets the properties before showing it and reads
' them back after it closes. Load restores the saved size and position. It then binds the combo
' box to the Mahntexte rows of every level except AktMahnstufe, and shows or hides the header
' panel according to SetMahnstufe. Shown copies MKJournal and Drucken into the check boxes. OK
' returns Yes and Abbrechen returns No, and FormClosing writes the controls back into the
' properties.
Option Compare Text
Option Explicit On
Imports System.Data.SqlClient

Public Class frmMahnungenSteuerung
    Private da As SqlDataAdapter
    Private dsOriginalTabellen As DataSet
    Private dsCopyTabellen As DataSet
    Private cmd As SqlCommand
    Private con As SqlConnection
    Private bs As BindingSource
    Private cb As SqlCommandBuilder
    Private NewArtikelIdent As Integer
    Private NewArtikelNummer As String
    Private bolStart As Boolean = False
    Private strAktion As Object = "EDIT"
    Private bolAktionOK As Boolean = False
    Private drResult As Windows.Forms.DialogResult
    ''' <summary>
    ''' Set only when reading the saved size fails, so that closing the form does not overwrite the
    ''' zero size written in that failure path.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    'Property für Rückgabewerte 
    Private _MKJournal As Boolean
    Private _Drucken As Boolean
    Private _SetMahnstufe As Boolean
    Private _MahntextIdent As Integer
    Private _AktMahnstufe As Integer
    ''' <summary>
    ''' Each of these properties is both an input set before the dialog opens and an output filled
    ''' in FormClosing.
    ''' </summary>
    Public Property MKJournal() As Boolean 'Rückgabewert des Dialoges für MahnkostenJournal
        Get
            Return _MKJournal
        End Get
        Set(ByVal Value As Boolean)
            _MKJournal = Value
        End Set
    End Property
    Public Property Drucken() As Boolean
        Get
            Return _Drucken
        End Get
        Set(ByVal Value As Boolean)
            _Drucken = Value
        End Set
    End Property

    Public Property SetMahnstufe() As Boolean
        Get
            Return _SetMahnstufe
        End Get
        Set(ByVal Value As Boolean)
            _SetMahnstufe = Value
        End Set
    End Property
    Public Property MahntextIdent() As Integer
        Get
            Return _MahntextIdent
        End Get
        Set(ByVal Value As Integer)
            _MahntextIdent = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before Load runs, because the combo box filter is built from it only once, at
    ''' load time.
    ''' </summary>
    Public Property AktMahnstufe() As Integer
        Get
            Return _AktMahnstufe
        End Get
        Set(ByVal Value As Integer)
            _AktMahnstufe = Value
        End Set
    End Property

#Region " --- Subs --- "
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Lesen der Einstellungen
            subLesenSettings()
            'Data Table Cross-Reference  Mahntexte
            Dim dvMahnbeschreibungen As DataView = New DataView(dsCrossRefZusatz.Tables("Mahntexte"))
            ' Rows are ordered by level, and within a level True favourites come before the
            ' others. For example, with AktMahnstufe 2 the filter becomes "Mahnstufe <> 2", so
            ' texts of levels 1 and 3 remain, level 1 first.
            dvMahnbeschreibungen.Sort = "Mahnstufe ASC, Favorit DESC, Mahnbeschreibung"
            dvMahnbeschreibungen.RowFilter = "Mahnstufe <> " & AktMahnstufe
            With cbMahnbeschreibung
                'Tabelle MahnbeschreibungPlusStufe 
                .DataBindings.Clear()
                ' Display and value members are set before DataSource, so the list is bound once
                ' with the right columns while repainting is suspended.
                .BeginUpdate()
                .DisplayMember = "MahnbeschreibungPlusStufe"
                .ValueMember = "MahntextIdent"
                .DataSource = dvMahnbeschreibungen
                .EndUpdate()
            End With
            'Setzen aller Control Styles und Routinen
            subControlStyle(Me, False, False)
            ' Only visibility changes here; the combo box stays bound, and its value is still read
            ' when the form closes.
            If SetMahnstufe = True Then
                panKopf.Visible = True
                lblMahnbeschreibung.Visible = True
                cbMahnbeschreibung.Visible = True
            Else
                panKopf.Visible = False
                lblMahnbeschreibung.Visible = False
                cbMahnbeschreibung.Visible = False
            End If
            'Start Defined
            bolStart = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            ' Setting DialogResult No is how the caller tells a cancel apart, since FormClosing
            ' stores the check box values in either case.
            Me.DialogResult = Windows.Forms.DialogResult.No
            Me.Close() 'Go To Form Closing
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen"},
                                 "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            'Rückgabewert auf Ja
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close() 'Go to Form Closing
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnOK_Click", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"},
                                "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
        End Try
    End Sub
    Sub subLesenSettings()
        Try
            'Size
            If Not fctReadSize("frmMahnungenSteuerung_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmMahnungenSteuerung_Size", "A"c, Nothing)
                'Location 
                Me.Location = fctReadPoint("frmMahnungenSteuerung_Location", "A"c, Nothing)
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"},
                                "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            'Default Size
            subWriteSize("frmMahnungenSteuerung_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub
    Sub subSchreibenSettings()
        Try
            ' Skipped after a failed read so the reset zero size is kept.
            If bolSizeReset Then Exit Sub
            'Size
            subWriteSize("frmMahnungenSteuerung_Size", Me.Size, "A"c, Nothing)
            'Location 
            subWritePoint("frmMahnungenSteuerung_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"},
                                "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub frmMahnungenSteuerung_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            'Schreiben der Einstellungen
            subSchreibenSettings()
            ' These run on every close, including cancel and the window close box. The caller must
            ' check DialogResult before trusting them.
            MKJournal = chbMahnkostenJournal.Checked
            Drucken = chbDrucken.Checked
            ' When nothing is selected, SelectedValue is Nothing and CInt yields 0. This happens
            ' when the filter leaves the list empty.
            MahntextIdent = CInt(cbMahnbeschreibung.SelectedValue)

        Catch ex As Exception
            fctShowMessageError({Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"},
                                "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "--- Form Shown ---"
    ''' <summary>
    ''' Runs after Load, so the check boxes show the values the caller assigned before opening the
    ''' dialog.
    ''' </summary>
    Private Sub frmMahnungenSteuerung_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        chbMahnkostenJournal.Checked = MKJournal
        chbDrucken.Checked = Drucken
    End Sub
#End Region

End Class
