Public Class StartTests
	Inherits SternTest

	<Fact>
	Sub StartZeichnetDenVorgabeStern()
		Assert.Equal(16S, Feld(f, "pMax"))
		Assert.Equal(9.5!, R(1))
		Assert.Equal(4.0!, R(2))
		' Tip 1 lies on the vertical axis; the outline closes on it.
		Assert.Equal(0, X(1), 3)
		Assert.Equal(9.5, Y(1), 3)
		Assert.Equal(X(1), X(17), 3)
		Assert.Equal(6.0, Math.Sqrt((X(2) - X(1)) ^ 2 + (Y(2) - Y(1)) ^ 2), 2)
		Assert.Equal(" Kp1= 0  Kp2= 0  Kp3= 0", f.lblKurvenWerte.Text)
	End Sub

End Class
