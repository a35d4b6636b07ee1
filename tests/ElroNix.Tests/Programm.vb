Imports System.Data.SqlClient
Imports System.Reflection
Imports ElroNix

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as its user does (frmAnmeldung, Demo, Start) on the ElroNix database behind the
''' SQL Server stand-in, and reaches into the database for a test's own setup and checks.
''' </summary>
Public Module Programm

    Private ReadOnly Wurzel As String = FindeWurzel()

    ''' <summary>ELRONIX_SQL_PORT points the program at a stand-in on another port (start.sh takes the same).</summary>
    Sub New()
        Dim port = Environment.GetEnvironmentVariable("ELRONIX_SQL_PORT")
        If Not String.IsNullOrEmpty(port) Then ElroNix.My.MySettings.Default("SQLServerName") = "localhost," & port
    End Sub

    Private Function FindeWurzel() As String
        Dim d = New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until IO.File.Exists(IO.Path.Combine(d.FullName, "ElroNix.slnx"))
            d = d.Parent
        Loop
        Return d.FullName
    End Function

    ''' <summary>Makes the ElroNix database anew from ElroNix/sql (stubs/SqlServer/start.sh).</summary>
    Public Sub NeueDatenbank()
        Dim psi As New ProcessStartInfo("bash", "stubs/SqlServer/start.sh") With {.WorkingDirectory = Wurzel, .UseShellExecute = False}
        psi.EnvironmentVariables("ELRONIX_DB_NEU") = "1"
        Using p = Process.Start(psi)
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
        SqlConnection.ClearAllPools()
    End Sub

    ''' <summary>
    ''' Starts the program: the login form as My.Application shows it, then its Start button in the mode the
    ''' form chose (Demo on a new database); vorStart may change the form first. Returns when the login form
    ''' has closed or stopped the start; the Bediener runs the main window meanwhile.
    ''' </summary>
    Public Sub Starten(b As Bediener, Optional vorStart As Action(Of frmAnmeldung) = Nothing)
        modDB.bolDatenPoolExists = False
        ' The fonts of the windows before are finalized now, while no window draws (libgdiplus deletes fonts
        ' on the finalizer thread; see ./test).
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Dim f As New frmAnmeldung
        f.Show()
        Application.DoEvents()
        vorStart?.Invoke(f)
        f.btnStart.PerformClick()
        ' The program ends when the login form closes; here the forms it left open go instead.
        For Each rest In Application.OpenForms.Cast(Of Form).ToList()
            rest.Dispose()
        Next
    End Sub

    ''' <summary>Runs tun on the main window after a demo start, then closes it.</summary>
    Public Function Hauptfenster(tun As Action(Of frmDataCenter, Bediener)) As List(Of String)
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(Sub(dc)
                                         tun(dc, b)
                                         dc.Close()
                                     End Sub)
            Starten(b)
            Return b.Meldungen
        End Using
    End Function

    ''' <summary>Clicks an item of the main window's OutBar as the mouse does.</summary>
    Public Sub Klick(dc As frmDataCenter, gruppe As String, item As String)
        Dim mi = dc.OutBar.GroupItems(gruppe).MenuItems(item)
        GetType(sevSoft.OutBar).GetMethod("ClickPart", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dc.OutBar, {mi})
    End Sub

    ''' <summary>The data grid a form shows (the first visible one among its controls).</summary>
    Public Function Gitter(c As Control) As DataGridView
        For Each k As Control In c.Controls
            Dim g = If(TryCast(k, DataGridView), Gitter(k))
            If g IsNot Nothing AndAlso g.Visible Then Return g
        Next
        Return Nothing
    End Function

    ''' <summary>Whether the control shows whole, inside each control around it.</summary>
    Public Function Lesbar(c As Control) As Boolean
        Dim r = c.RectangleToScreen(c.ClientRectangle)
        Dim p = c.Parent
        Do Until p Is Nothing
            If Not p.RectangleToScreen(p.ClientRectangle).Contains(r) Then Return False
            p = p.Parent
        Loop
        Return True
    End Function

    Private Function Befehl(sql As String, werte() As Object) As SqlCommand
        modDB.subAktuelleDatenbank()
        Dim cmd As New SqlCommand(sql, New SqlConnection(modDB.strConnectionString))
        For i = 0 To werte.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, werte(i))
        Next
        cmd.Connection.Open()
        Return cmd
    End Function

    ''' <summary>The first value of a query, with @p0, @p1 … for werte.</summary>
    Public Function Wert(sql As String, ParamArray werte() As Object) As Object
        Using cmd = Befehl(sql, werte), con = cmd.Connection
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Sub Ausfuehren(sql As String, ParamArray werte() As Object)
        Using cmd = Befehl(sql, werte), con = cmd.Connection
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Runs a step while the table is renamed away, so that the program's writes to it fail.
    Public Sub OhneTabelle(tabelle As String, schritt As Action)
        Ausfuehren($"RENAME TABLE {tabelle} TO {tabelle}Weg")
        schritt()
        Ausfuehren($"RENAME TABLE {tabelle}Weg TO {tabelle}")
    End Sub
End Module
