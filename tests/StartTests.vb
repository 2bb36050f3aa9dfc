Public Class StartTests

	<Fact>
	Sub StartZeichnetDenVorgabeStern()
		Dim f As frmStern = Starten()
		Dim rs As Single() = Feld(f, "rs"), xs As Single() = Feld(f, "xs"), ys As Single() = Feld(f, "ys")
		Assert.True(Feld(f, "AufstartFertig"))
		Assert.Equal(16S, Feld(f, "pMax"))
		Assert.Equal(9.5!, rs(1))
		Assert.Equal(4.0!, rs(2))
		' Tip 1 points up from the centre; the outline closes on it.
		Assert.Equal(0, xs(1), 3)
		Assert.Equal(9.5, ys(1), 3)
		Assert.Equal(xs(1), xs(17), 3)
		Assert.Equal(6.0, Math.Sqrt((xs(2) - xs(1)) ^ 2 + (ys(2) - ys(1)) ^ 2), 2)
		f.Close()
	End Sub

End Class
