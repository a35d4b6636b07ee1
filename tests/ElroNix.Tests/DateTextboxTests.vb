' Tests a date text box under the German culture by driving its key handlers directly. The cases
' are: keys accepted or swallowed, Enter turning the text into a formatted date, Delete clearing
' the box, an impossible date holding up form validation, and read-only blocking typing but not
' copy. The copy menu item and NullText are checked on two date box types. Each test takes its box
' from Neu, which sets the thread culture before the box is built.
Imports System.Globalization
Imports System.Threading

Public Class DateTextboxTests

    ''' <summary>Exposes the key handlers the box runs for each key.</summary>
    Private Class Box
        Inherits myDateTextBox.DateTextbox
        ''' <summary>
        ''' Runs OnKeyPress as a real key would and hands back the event args, so a test can read
        ''' Handled, which is True when the box swallowed the key.
        ''' </summary>
        Public Function Taste(c As Char) As KeyPressEventArgs
            Dim e As New KeyPressEventArgs(c)
            OnKeyPress(e)
            Return e
        End Function
        Public Sub Entf()
            ' Only the KeyDown path runs for Delete, with no KeyPress after it.
            OnKeyDown(New KeyEventArgs(Keys.Delete))
        End Sub
    End Class

    Private Shared Function Neu() As Box
        ' Set before construction so that day.month.year text is parsed and shown as dd.MM.yyyy;
        ' the culture stays on the test thread afterwards.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Return New Box()
    End Function

    <Fact>
    Public Sub Eingabe_wird_mit_Enter_zum_Datum()
        Dim db = Neu()
        Assert.Equal(DBNull.Value, db.DBValue)
        Assert.False(db.Taste("1"c).Handled)
        Assert.True(db.Taste("x"c).Handled)
        db.Text = "1.2.2026"
        ' ChrW(13) is Enter, which turns "1.2.2026" into 1 February 2026 and rewrites the text
        ' with two-digit day and month.
        db.Taste(ChrW(13))
        Assert.Equal("01.02.2026", db.Text)
        Assert.Equal(New Date(2026, 2, 1), db.DBValue)
        db.Entf()
        Assert.Equal("<Kein Datum>", db.Text)
        Assert.Equal(Date.MinValue, db.Value)
    End Sub

    <Fact>
    Public Sub Ungueltiges_Datum_haelt_die_Validierung_auf()
        Dim db = Neu()
        Using f As New Form
            f.Controls.Add(db)
            db.Taste("3"c)
            db.Text = "31.02.2026"
            Assert.False(f.ValidateChildren())
            db.DBValue = New Date(2026, 3, 31)
            Assert.True(f.ValidateChildren())
            Assert.Equal("31.03.2026", db.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadOnly_sperrt_Eingaben_ausser_Kopieren()
        Dim db = Neu()
        db.ReadOnly = True
        Assert.True(db.Taste("1"c).Handled)
        ' ChrW(3) is Ctrl+C, which must pass through while other keys are swallowed.
        Assert.False(db.Taste(ChrW(3)).Handled)
    End Sub

    <Fact>
    Public Sub Kopieren_eines_leeren_Felds_leert_nur_die_Zwischenablage()
        ' Both box types are typed as TextBox, so the same steps run unchanged on each.
        For Each db As TextBox In {Neu(), New ElroNix.DateTextbox}
            Clipboard.SetText("alt")
            db.Text = ""
            ' "alt" is on the clipboard beforehand, so an empty clipboard proves the click on an
            ' empty box cleared it.
            db.ContextMenu.MenuItems(0).PerformClick()
            Assert.False(Clipboard.ContainsText())
        Next
    End Sub

    <Fact>
    Public Sub Neuer_NullText_steht_gleich_im_leeren_Feld()
        ' NullText is set by the initializer after construction, yet the empty box must show it at
        ' once.
        For Each db As TextBox In {New myDateTextBox.DateTextbox With {.NullText = "..."}, New ElroNix.DateTextbox With {.NullText = "..."}}
            Assert.Equal("...", db.Text)
        Next
    End Sub
End Class
