Option Compare Text

Partial Public Class frmAnwender
    Inherits System.Windows.Forms.Form

    '############################################################
    '######################### MODULWEIT ########################
    '############################################################

    ''' <summary> Public für passendes Icon im ShowMessageBox. </summary>
    Public Property Aussensteuerung As Boolean

    '############################################################
    '####################### MODULWEIT ENDE #####################
    '############################################################

    '############################################################
    '##################### Form - EVENTHANDLER ##################
    '############################################################

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' First step of the load sequence. Database access, binding, settings, title and style
        ' follow in this fixed order. The grid selection further down relies on the binding having
        ' run before it.
        MakeDatenPool(False)

        '...DATENBANK - ZUGRIFF
        subDBZugriff()

        '...BINDUNG - DATENPOOL
        subDatenBindung("")

        '...FENSTER - STATUS
        subLesenSettings()

        '...FORM TITEL
        Me.Text = arrFormText(0)

        '...FORM und "Kontrolle" - STYLE
        subControlStyle(Me, False, False)

        '...MARKIERUNG erste Zeile
        dgvDatenAnzeige.Focus()
        ' Selects the first grid row after the binding has filled the grid. If the grid has no
        ' rows, Rows(0) throws ArgumentOutOfRangeException and the rest of the load steps do not
        ' run. Focus is set first so the grid is the active control when the selection is made.
        dgvDatenAnzeige.Rows(0).Selected = True

        '...TOOLTIPP
        ttAnwender.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        '...Multi - Login - Deaktiviert
        chbMultiLogin.Enabled = False
        ' Multi-login is both disabled and hidden, so it can be neither seen nor changed here. The
        ' flag is untouched by anything else in this load routine.
        chbMultiLogin.Visible = False

        '...Login - Eingabe - Deaktiviert
        txbLogInName.Enabled = False
        ' Login name and password cannot be typed in on this screen. Only the other user fields
        ' are edited here.
        txbPasswort.Enabled = False

        '...Login aktiv - Deaktiviert(Angemeldet / Ausgemeldet)
        chbLoginAktiv.Enabled = False

        '...Settings - Update - Sperre
        AddHandler bs.PositionChanged, AddressOf bsAnwender_PositionChanged

        '...Einstellungen - Admin-Schutz
        subAdminEinstellung()

        '...ENDE - FORM - LOAD
        bolStart = True

    End Sub

    ''' <summary>
    ''' Admin-Schutz für den jeweils aktuellen Anwender.
    ''' </summary>
    Private Sub bsAnwender_PositionChanged(sender As Object, e As EventArgs)
        If bs.Current IsNot Nothing Then subAdminEinstellung()
    End Sub

End Class
