' Sets up the settings form when it loads and again when it is first shown. Load fills the
' document group list, runs the reading and display routines in a fixed order, and sets tooltip,
' refresh and control states from stored flags. It also disables many group boxes when ZRAlle
' returns False. Shown then selects the tab named by TabNameLevel1 and reads the split-container
' design settings while the window is locked.
Option Compare Text
Option Explicit On
Option Strict On
Option Infer Off


Partial Public Class frmEinstellungen
    Inherits System.Windows.Forms.Form

#Region "TestBereich"

#End Region

#Region "Variablendeklaration"


    ''' <summary>
    ''' Holds the title of the top-level tab to open. It is read only in the Shown handler, so it
    ''' must be assigned before the form is displayed.
    ''' </summary>
    Public Property TabNameLevel1() As String
        Get
            Return _TabNameLevel1
        End Get
        Set(ByVal value As String)
            _TabNameLevel1 = value
        End Set
    End Property

    Public Property TabNameLevel2() As String
        Get
            Return _TabNameLevel2
        End Get
        Set(ByVal value As String)
            _TabNameLevel2 = value
        End Set
    End Property

#End Region

#Region "ladefunktion"

    Private Sub frmEinstellungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call subControlStyle(Me, False, False)

        ' The seven document groups are added as fixed texts on each load rather than read from
        ' stored settings.
        ALL_cbDokumentenGruppe.Items.Add("Rechnung")
        ALL_cbDokumentenGruppe.Items.Add("Lieferschein")
        ALL_cbDokumentenGruppe.Items.Add("Gutschrift")
        ALL_cbDokumentenGruppe.Items.Add("Bestellung")
        ALL_cbDokumentenGruppe.Items.Add("Angebot")
        ALL_cbDokumentenGruppe.Items.Add("Auftragsbestätigung")
        ALL_cbDokumentenGruppe.Items.Add("Mahnung")

        Call subLesenDesignSettings()
        Call subLesenSettings("")
        Call subDBZugriff()
        Call subSettingsDezimalstellen()

        Call AnzeigeMe()
        Call subPositionen()

        ' One stored flag switches all three tooltip components, so they are always active or
        ' inactive together.
        Dim bolQuickInfo As Boolean = subReadBoolean("SysQuickInfo", "A"c, Nothing)
        ttNK.Active = bolQuickInfo
        ttDokumente.Active = bolQuickInfo
        ttMNG.Active = bolQuickInfo

        ' Controls leer oder Standardwert setzen
        intStart = 1
        cbPostleitzahl.Enabled = False
        cbLand.Enabled = False

        If subReadBoolean("DefDruckPosSpalteDruckenChgAnw", "S"c, Nothing) = False Then
            chbPosSpalteDrucken.Enabled = False
        End If

        Call subEKLager_MeGruppe()

        ' The cycle field's enabled state copies the refresh check box as it stands at the end of
        ' loading.
        If chbRefreshAktiv.Checked = True Then
            nupRefreshZyklus.Enabled = True
        Else
            nupRefreshZyklus.Enabled = False
        End If

        If My.Settings.CSA = True Then
            gbRefresh.Visible = True
        Else
            gbRefresh.Visible = False
        End If

        ' When ZRAlle returns False, the listed controls stay visible but cannot be edited. This
        ' includes gbRefresh, whose visibility depends separately on the CSA setting.
        If ZRAlle("SYS_SETT", "ADMIN", True) = False Then
            gbNKAdressen.Enabled = False
            gbNKArtikel.Enabled = False
            gbNKLieferanten.Enabled = False
            gbNKRechnungen.Enabled = False
            gbNKGutschriften.Enabled = False
            gbNKAngebote.Enabled = False
            gbNKLieferschein.Enabled = False
            gbNKAuftBest.Enabled = False
            gbNKBestellungen.Enabled = False
            gbPositionsbeschreibungen.Enabled = False
            gbQualitaeten.Enabled = False
            gbGueltigkeitszeitraum.Enabled = False
            gbPreise.Enabled = False
            gbSteuerungRabatte.Enabled = False
            gbSteuerungAllgemeines.Enabled = False
            chbDefPosMitHG.Enabled = False
            txbDefPosTZ.Enabled = False
            gbNumericAlpha.Enabled = False
            gbFENBETO.Enabled = False
            gbFENBETODetails.Enabled = False
            gbMahnung.Enabled = False
            gbRefresh.Enabled = False

        End If
        chbPosSpalteDrucken.Visible = False

        Start = 1
        Call subNamenAnzeigen()

        ' Nur Lesen zugelassen
        ALL_txbBildName.ReadOnly = True

    End Sub
#End Region

#Region "Erzeugung"
    Private Sub frmEinstellungen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If String.IsNullOrEmpty(TabNameLevel1) = False Then
            ' Option Compare Text makes this comparison case-insensitive, so "allgemein" matches a
            ' tab titled "Allgemein". The loop does not stop at a match, so if several pages share
            ' a title, the last one is selected.
            For Each tp As TabPage In tcDatenAlle.TabPages
                If tp.Text = TabNameLevel1 Then
                    tcDatenAlle.SelectedTab = tp
                End If
            Next
        End If

        panKopf.Visible = False
        panKopfFENBETO.Visible = False
        ' Decimal-place settings are applied again here, after the form is visible, in addition to
        ' the call during Load.
        Call subSettingsDezimalstellen()

        ' Aktiviere das LockWindow
        cLockUpdate.LockWindow(Me.Handle, True)

        ' Runs between LockWindow(True) and LockWindow(False) on the form's handle, so any layout
        ' changes it makes fall inside that locked span.
        Call subLesenDesignSettingsSplitContainer()

        ' Deaktiviere das LockWindow
        cLockUpdate.LockWindow(Me.Handle, False)

    End Sub

#End Region

End Class
