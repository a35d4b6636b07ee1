' Sets up the settings form in two stages. The Load handler styles the controls and reads the
' stored design settings, program settings, database access and decimal places. It then derives
' which controls are enabled or visible from those settings and from the user's rights. The Shown
' handler opens the tab the caller asked for and restores the splitter layout. TabNameLevel1 only
' takes effect if it is set before the form is shown.
Option Compare Text

Partial Public Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Caption of the top-level tab to select when the form is shown. An empty or null value leaves
    ''' the current tab in place.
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

    Private Sub frmEinstellungen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' These reads run first, so the checks further down see the control states they load.
        subControlStyle(Me, False, False)
        subLesenDesignSettings()
        subLesenSettings("")
        subDBZugriff()
        subSettingsDezimalstellen()
        AnzeigeMe()
        subPositionen()

        ttNK.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)
        intStart = 1

        ' Uses the first graphic slot with a non-empty stored value, checked in this order:
        ' first-page header, following-page header, footer. If none is set, the combo box keeps
        ' its current text.
        If fctReadString("DefDruckKopfgrafikErsteSeite", "S"c, Nothing).Length > 0 Then cbGrafik.Text = "Kopfgrafik, 1. Seite" Else If _
        fctReadString("DefDruckKopfgrafikFolgeseiten", "S"c, Nothing).Length > 0 Then cbGrafik.Text = "Kopfgrafik, Folgeseiten" Else If _
        fctReadString("DefDruckFussgrafik", "S"c, Nothing).Length > 0 Then cbGrafik.Text = "Fußgrafik"

        cbPostleitzahl.Enabled = False
        cbLand.Enabled = False

        If subReadBoolean("DefDruckPosSpalteDruckenChgAnw", "S"c, Nothing) = False Then chbPosSpalteDrucken.Enabled = False

        subEKLager_MeGruppe()

        ' The refresh interval is editable only while automatic refresh is checked.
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

        ' Without the admin right for SYS_SETT, every settings group listed here is disabled.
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

            gbSteuerung.Enabled = False
            gbStrgGrafiken.Enabled = False
            gbDrucken.Enabled = False
            gbAllgemeines.Enabled = False
            gbKopfErsteSeite.Enabled = False
            gbKopfFolgeseiten.Enabled = False
            gbFuss.Enabled = False
            gbGrafikAuswahl.Enabled = False
            gbGrafik.Enabled = False
            gbRefresh.Enabled = False
        End If

        chbPosSpalteDrucken.Visible = False

        Start = 1
    End Sub

    Private Sub frmEinstellungen_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If Not String.IsNullOrEmpty(TabNameLevel1) Then
            ' Option Compare Text makes this caption match ignore case. If several tabs share the
            ' caption, the last one wins, because the loop does not exit early.
            For Each _tab As TabPage In tcDatenAlle.TabPages
                If _tab.Text = TabNameLevel1 Then
                    tcDatenAlle.SelectedTab = _tab
                End If
            Next
        End If

        panKopf.Visible = False
        panKopfFENBETO.Visible = False
        subSettingsDezimalstellen()

        ' Redrawing is suspended while the splitter positions are applied, and it must be released
        ' afterwards or the window stops repainting.
        cLockUpdate.LockWindow(Me.Handle, True)

        subLesenDesignSettingsSplitContainer()

        cLockUpdate.LockWindow(Me.Handle, False)
    End Sub

End Class
