Imports System.Reflection

''' <summary>
''' Operates the program during a test as a user would: a timer on the UI thread answers every message box
''' (with the next prepared answer, else with its first button) and records its text, and runs the steps a
''' test waits for on a form as soon as that form is visible, inside modal dialogs too. A step that fails
''' closes its form; the failure is kept for the test to rethrow.
''' </summary>
Public Class Bediener
    Implements IDisposable

    Public ReadOnly Meldungen As New List(Of String)
    Public Fehler As Exception
    Private ReadOnly Antworten As New Queue(Of DialogResult)
    Private ReadOnly Schritte As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly Ende As Date
    Private WithEvents Uhr As New Timer With {.Interval = 50}

    Public Sub New(ParamArray antwort() As DialogResult)
        Antworte(antwort)
        Ende = Date.Now.AddMinutes(2)
        Uhr.Start()
    End Sub

    Public Sub Antworte(ParamArray antwort() As DialogResult)
        For Each a In antwort
            Antworten.Enqueue(a)
        Next
    End Sub

    ''' <summary>Runs tun once, when a form of type T is visible.</summary>
    Public Sub Wenn(Of T As Form)(tun As Action(Of T))
        Schritte.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) tun(DirectCast(f, T))))
    End Sub

    Private Shared Function Feld(f As Form, name As String) As Object
        Return f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Private Sub Uhr_Tick(sender As Object, e As EventArgs) Handles Uhr.Tick
        ' While a message box is open the user acts on no form: steps wait until it has gone.
        Dim meldung = Application.OpenForms.Cast(Of Form).Any(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm")
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                If f.DialogResult <> DialogResult.None Then Continue For
                Meldungen.Add(CStr(Feld(f, "msgbox_text")))
                Dim erste = Choose(CInt(Feld(f, "msgbox_buttons")) + 1, DialogResult.OK, DialogResult.OK, DialogResult.Abort,
                                   DialogResult.Yes, DialogResult.Yes, DialogResult.Retry)
                f.DialogResult = If(Antworten.Count > 0, Antworten.Dequeue(), CType(erste, DialogResult))
                Continue For
            End If
            Dim i = Schritte.FindIndex(Function(s) s.Key Is f.GetType())
            If i < 0 OrElse meldung OrElse f.DialogResult <> DialogResult.None OrElse Not f.Enabled Then Continue For
            Dim schritt = Schritte(i).Value
            Schritte.RemoveAt(i)
            ' Posted, not run here: Mono doesn't tick a timer again while its Tick runs, and a step may
            ' open dialogs that this timer must answer.
            f.BeginInvoke(New MethodInvoker(
                Sub()
                    Try
                        schritt(f)
                    Catch ex As Exception
                        If Fehler Is Nothing Then Fehler = ex
                        f.Close()
                    End Try
                End Sub))
        Next
        If Date.Now > Ende AndAlso Fehler Is Nothing Then
            Fehler = New TimeoutException("Der Test hat ein Formular nicht zu Ende bedient.")
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                f.Close()
            Next
        End If
    End Sub

    ''' <summary>Lets the program's messages run until bis is true (or the time is up).</summary>
    Public Sub Warte(bis As Func(Of Boolean))
        Do Until bis() OrElse Fehler IsNot Nothing
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Uhr.Dispose()
        If Fehler IsNot Nothing Then Throw New Exception("Fehler beim Bedienen: " & Fehler.Message, Fehler)
    End Sub
End Class
