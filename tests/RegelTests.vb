''' <summary>
''' The rules that shaping, dragging, bending, laying out and splitting the star rest on.
''' </summary>
Public Class RegelTests
	Inherits SternTest

	<Fact>
	Sub RadiusKorrekturBehältGezogeneEckenImVerhältnis()
		EckeZiehen(1, 1, 0, 6)
		Dim Gezogen As Single = R(1)
		Pfeil(f.hsbAussen, 2)
		Assert.Equal(Gezogen * 20 / 19, R(1), 4)
		Assert.Equal({10.0!, 4.0!}, {R(3), R(2)})
		Pfeil(f.hsbInnen, 2)
		Assert.Equal({4.5!, 4.5!}, {R(2), R(16)})
		Assert.Equal(Gezogen * 20 / 19, R(1), 4)
	End Sub

	<Fact>
	Sub PositionenFürEinZweiVierSechsUndAufeinander()
		Dim Fälle = {(f.rbuAnzSterne1, {105, 148.5!}),
		             (f.rbuAnzSterne2, {127!, 82, 82, 220}),
		             (f.rbuAnzSterne4, {152!, 60, 60, 120, 152, 180, 60, 240}),
		             (f.rbuAnzSterne6, {152!, 60, 60, 60, 152, 148, 60, 148, 152, 236, 60, 236})}
		For Each Fall In Fälle
			Fall.Item1.PerformClick()
			Assert.Equal(Fall.Item2, Positionen())
		Next
		Klick(f.chkAufeinander)
		Assert.Equal(Enumerable.Repeat({105, 148.5!}, 6).SelectMany(Function(p) p), Positionen())
		' The screen positions follow at picStern's height per 297 mm.
		Dim Skala As Single = f.Controls.Find("picStern", True)(0).ClientRectangle.Height / 297.0!
		Assert.Equal(CInt(148.5 * Skala), CType(Feld(f, "PosYpixel"), Integer())(6))
	End Sub

	''' <summary>The star centres in mm, x and y in turn, up to the zero slot that ends them.</summary>
	Function Positionen() As Single()
		Dim x = CType(Feld(f, "PosXmm"), Single()), y = CType(Feld(f, "PosYmm"), Single())
		Return Enumerable.Range(1, 7).TakeWhile(Function(i) x(i) > 0).SelectMany(Function(i) {x(i), y(i)}).ToArray()
	End Function

	<Fact>
	Sub ZweiBlätterBeginnenBeiWinkelNull()
		Klick(f.chkZweiA4)
		Assert.Equal({9.5!, 0!}, {X(1), Y(1)})
		' The print splits the star at pMax / 2: that half lies on one side of the x axis.
		For p As Integer = 1 To 17
			If p <= 9 Then Assert.True(Y(p) >= -0.001, CStr(p)) Else Assert.True(Y(p) <= 0.001, CStr(p))
		Next
		Klick(f.chkZweiA4)
		Assert.Equal(9.5, Y(1), 4)
	End Sub

	<Fact>
	Sub BiegepunkteInReihenfolgeUndGespiegelt()
		GriffZiehen(1, 10)
		Dim Abw As Single = CType(Feld(f, "AbwKf"), Single())(1)
		Dim xK = CType(Feld(f, "xKfDat"), Single(,)), yK = CType(Feld(f, "yKfDat"), Single(,))
		For d As Integer = 1 To 2
			' Points 1 to 3 run from corner d to d + 1 at a quarter, half and three quarters.
			For i As Integer = 1 To 3
				Dim xg As Single = X(d) + (X(d + 1) - X(d)) * i / 4, yg As Single = Y(d) + (Y(d + 1) - Y(d)) * i / 4
				' Handle 1 bends only the quarter next to the inner corner 2: point 3 on the odd
				' edge 1, point 1 on the even edge 2.
				Dim Soll As Single = If(i = If(d = 1, 3, 1), Abw, 0)
				Assert.Equal(Soll, Math.Sqrt((xK(d, i) - xg) ^ 2 + (yK(d, i) - yg) ^ 2), 3)
			Next
		Next
		' The two bent points are mirror images about the ray through corner 2.
		Dim Winkel2 As Double = Math.Atan2(Y(2), X(2))
		Assert.Equal(Math.Sqrt(xK(1, 3) ^ 2 + yK(1, 3) ^ 2), Math.Sqrt(xK(2, 1) ^ 2 + yK(2, 1) ^ 2), 3)
		Assert.Equal(Winkel2 - Math.Atan2(yK(1, 3), xK(1, 3)), Math.Atan2(yK(2, 1), xK(2, 1)) - Winkel2, 3)
	End Sub

	<Fact>
	Sub BedienungSperrtZweiBlätterSternzahlUndKurveAus()
		Assert.False(f.cmdKurveAus.Enabled)
		GriffZiehen(3, -10)
		Warten(Function() f.cmdKurveAus.Enabled)
		Assert.True(f.cmdKurveAus.Enabled)
		f.cmdKurveAus.PerformClick()
		Klick(f.chkZweiA4)
		Warten(Function() Not f.gbxAnzahlSterne.Enabled)
		Assert.False(f.gbxAnzahlSterne.Enabled)
		Assert.False(f.cmdKurveAus.Enabled)
		Klick(f.chkZweiA4)
		f.rbuAnzSterne2.PerformClick()
		Warten(Function() f.gbxAnzahlSterne.Enabled AndAlso Not f.chkZweiA4.Enabled)
		Assert.False(f.chkZweiA4.Enabled)
		f.rbuAnzSterne1.PerformClick()
		Warten(Function() f.chkZweiA4.Enabled)
		Assert.True(f.chkZweiA4.Enabled)
	End Sub

End Class
