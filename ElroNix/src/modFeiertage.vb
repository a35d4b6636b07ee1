' Calculates Easter Sunday of a year with an integer formula and derives from it the date 48 days
' earlier.
Option Strict On

Module modFeiertage

	Public Function Ostersonntag(ByVal year As Integer) As Date
		Dim a, b, c, d, e, m, n As Integer
		a = year Mod 19 + 1
		b = year \ 100 + 1
		c = 3 * b \ 4 - 12
		d = (8 * b + 5) \ 25 - 5
		Dim f, g, h As Integer
		f = 5 * year \ 4 - c - 10
		e = (11 * a + 20 + d - c) Mod 30
		If e < 0 Then e += 30
		If (e = 25 AndAlso a > 11) OrElse e = 24 Then e += 1
		g = 44 - e
		If g < 21 Then g += 30
		' Advances g to the following Sunday as a day of March, where values above 31 run into
		' April. For 2024: a=11, c=3, d=1, e=19, f=2517, g=25, (2517+25) Mod 7 = 1, so g becomes
		' 31, giving March 31.
		g += 7 - (f + g) Mod 7
		If g > 31 Then
			h = 4
			m = g - 31
		Else
			h = 3
			m = g
		End If
		Return New Date(year, h, m)
	End Function

	Function CompFeiertage(ByVal BuchungsDatum as Date, _
                           ByVal Skontozeitraum as Integer) as Date

        Dim dtFastnacht as Date
        Dim dtOstersonntag as Date

        dtOstersonntag = Ostersonntag(BuchungsDatum.Year).Date
        dtFastnacht = dtOstersonntag.ADDDays(-48)

        MessageBox.Show("Ostersonntag: " & Ostersonntag(BuchungsDatum.Year).Date.ToString & " " & dtFastnacht.Date.ToString)


    end Function


End Module
