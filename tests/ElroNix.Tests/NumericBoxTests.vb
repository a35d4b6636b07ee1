' Tests the NumericBox input control under the German culture: its key filter, how CheckValue
' formats the text and sets NumValue, refusing negative values, checking the minimum and maximum,
' and the error colour. A nested subclass makes the protected OnKeyPress callable. Neu builds
' every box after switching the thread culture. Dialogs raised by CheckValue or validation are
' answered by a Bediener, and the tests compare the messages it records.
Imports System.Globalization
Imports System.Threading

Public Class NumericBoxTests

    ''' <summary>Exposes the key filter the box runs for each typed character.</summary>
    Private Class Box
        Inherits NumericBox.NumericBox
        ''' <summary>
        ''' Raises the key event directly, so a test can read Handled and any replaced KeyChar
        ''' without a focused window.
        ''' </summary>
        Public Function Taste(c As Char) As KeyPressEventArgs
            Dim e As New KeyPressEventArgs(c)
            OnKeyPress(e)
            Return e
        End Function
    End Class

    Private Shared Function Neu(Optional dezimale As Integer = 2) As Box
        ' Set before the box exists, so that comma is the decimal separator and dot the group
        ' separator, as in the expected text 1.234,57.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Return New Box With {.Decimale = dezimale, .ErrorMsg = "keine Zahl", .ErrorNegativMsg = "negativ", .ErrorMinMaxMsg = "außerhalb"}
    End Function

    <Fact>
    Public Sub Formatiert_auf_Decimale_Stellen_und_rundet_NumValue_ausser_bei_CalculateExact()
        Dim nb = Neu()
        nb.Text = "1234,567"
        Assert.True(nb.CheckValue())
        Assert.Equal("1.234,57 ", nb.Text)
        Assert.Equal(1234.57, nb.NumValue)

        nb = Neu(0)
        nb.CalculateExact = True
        nb.Text = "1234,567"
        Assert.True(nb.CheckValue())
        ' With no decimals the text shows 1.235, but CalculateExact keeps the unrounded 1234,567
        ' in NumValue; the first box's NumValue is rounded like its text.
        Assert.Equal("1.235  ", nb.Text)
        Assert.Equal(1234.567, nb.NumValue)
    End Sub

    <Fact>
    Public Sub Negativer_Wert_nur_mit_NegativValue()
        Dim nb = Neu()
        Assert.True(nb.Taste("-"c).Handled)
        Assert.Equal(","c, nb.Taste("."c).KeyChar)
        Assert.True(nb.Taste("a"c).Handled)
        nb.Text = "-5"
        ' The first dialog is answered No and CheckValue fails; the second is answered Yes and it
        ' passes, leaving the text at 0,00.
        Using d As New Bediener(DialogResult.No, DialogResult.Yes)
            Assert.False(nb.CheckValue())
            Assert.True(nb.CheckValue())
            Assert.Equal({"negativ", "negativ"}, d.Meldungen.Select(Function(t) t.Split(Chr(10))(0)))
        End Using
        Assert.Equal("0,00 ", nb.Text)

        nb = Neu()
        nb.NegativValue = True
        Assert.False(nb.Taste("-"c).Handled)
        nb.Text = "-5"
        Assert.True(nb.CheckValue())
        Assert.Equal(-5.0, nb.NumValue)
    End Sub

    <Fact>
    Public Sub Validierung_prueft_Minimum_und_Maximum()
        Dim nb = Neu()
        nb.MinimumValue = 1
        nb.MaximumValue = 10
        Using f As New Form, d As New Bediener()
            f.Controls.Add(nb)
            nb.Text = "11"
            Assert.False(f.ValidateChildren())
            Assert.Equal({"außerhalb"}, d.Meldungen)
            nb.Text = "10"
            Assert.True(f.ValidateChildren())
            ' With the maximum equal to the minimum, 11 passes validation, as the test expects.
            nb.MaximumValue = 1
            nb.Text = "11"
            Assert.True(f.ValidateChildren())
        End Using
    End Sub

    <Fact>
    Public Sub Gueltiger_Wert_nach_Fehler_verliert_die_Fehlerfarbe()
        Dim nb = Neu()
        nb.ErrorColor = Drawing.Color.Red
        nb.Text = "x"
        Using d As New Bediener(DialogResult.Yes)
            Assert.True(nb.CheckValue())
        End Using
        Assert.Equal(Drawing.Color.Red, nb.ForeColor)
        nb.Text = "5"
        Assert.True(nb.CheckValue())
        Assert.NotEqual(Drawing.Color.Red, nb.ForeColor)
    End Sub
End Class
