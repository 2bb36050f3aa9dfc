' Designs a star outline whose corners alternate between outer and inner radii, lets the user
' reshape it with scroll bars, corner dragging and a three-handle bend editor, and outputs it to
' the screen, a bitmap, a printer or a text file. Edits change shared fields such as rs, sp,
' YFaktor and AbwKf. SternBerechnung then turns the radii into corner points xs/ys in cm, and
' KurvenBerechnung adds three bend points per edge while bending is on. Zeichnen paints every star
' copy around the pixel centres from PositionenBerechnen. The same cm points are scaled by bk for
' the screen, by PixelpCm for the bitmap and by 10 mm per cm for printing. WerteInit must run
' before the first SternBerechnung because it sets pi and fills the radii, and the .stn reader and
' writer share one fixed field order.
Option Strict Off
Option Explicit On
Friend Class frmStern
    Inherits System.Windows.Forms.Form
	
	
	Private A4Höhe As Single '29.7 cm     Abmessungen mm-Blatt
	Private A4Breite As Single ' 21 cm
	''' <summary>
	''' PixelpCm is derived from this height, so the picture height stands for 12.8 cm; the
	''' on-screen star applies BildFaktor on top so that the full 29.7 cm sheet fits instead.
	''' </summary>
	Private BildHöhe As Single ' Höhe des Bildes
	''' <summary>
	''' False while a redraw is pending; TimerAufstart sets it to True once it has drawn.
	''' </summary>
	Private AufstartFertig As Boolean
	
	''' <summary>
	''' Sheet that the next PrintPage call produces in two-sheet mode. Both print buttons set it to
	''' 1, and PrintPage switches it from 1 to 2 and back to 1.
	''' </summary>
	Private Blatt As Integer
	
	
	''' <summary>
	''' Radii in cm, indexed from 1. After WerteInit, odd indices hold outer tips (ad/2) and even
	''' indices hold inner corners (id/2). SternBerechnung copies index 1 into pMax+1 to close the
	''' outline. Index 0 is not used.
	''' </summary>
	Private rs(100) As Single   ' Radien
	''' <summary>
	''' Corner coordinates in cm relative to the star centre, filled by SternBerechnung; each output
	''' multiplies them by its own scale and adds its own centre.
	''' </summary>
	Private xs(100) As Single
	Private ys(100) As Single
	
	''' <summary>
	''' Corner count of the outline, 2 * sp after SternBerechnung. Drawing loops run from 1 to pMax
	''' and also read p1 + 1, so the closing point at pMax + 1 must be filled.
	''' </summary>
	Private pMax As Short ' Zähler für die Anzahl der Radien
	''' <summary>
	''' Index of the corner found under the mouse by picStern_MouseMove, 0 for none. It is kept
	''' between mouse events so that a drag stays on the same corner.
	''' </summary>
	Private pGef As Short
	Private ad As Single  ' Aussenmass in cm
	Private id As Single  ' Innenmass in cm
	Private sp As Short   ' Anzahl Spitzen
	
	''' <summary>
	''' Target diameters from the scroll bars. RadiusKorrektur scales rs from ad/id to these values
	''' and then copies them into ad and id.
	''' </summary>
	Private adNeu As Single
	Private idNeu As Single
	
	' -  Zentrum des Sternes in Pixel
	Private ym As Single
	Private xm As Single
	
	''' <summary>
	''' Assigned only in WerteInit. SternBerechnung reads it, so WerteInit has to run first, as
	''' frmStern_Load does before the start timer draws.
	''' </summary>
	Private pi As Single   ' radiant für  pi
	
	
	' -  Zentrum des Sternes in mm (x, y)  zum Drucken
	Private xmDr As Single
	''' <summary>
	''' Print centre in mm. WerteInit sets it to the page centre (105, 148.5), and the single-sheet
	''' print loop overwrites it with each star position. The two-sheet print uses ymDr as its
	''' vertical centre, and checking the two-sheet box resets it through WerteInit.
	''' </summary>
	Private ymDr As Single
	
	
	' Drucken - Daten
	Private bkDr As Single
	
	''' <summary>
	''' Screen scale in pixels per cm, PixelpCm * BildFaktor. Zeichnen scales it for each nested
	''' copy and restores it at the end, so hit tests and margins always see the unscaled value.
	''' </summary>
	Private bk As Single
	''' <summary>
	''' Pixels per cm at the 12.8 cm picture height. It is also the bitmap export scale;
	''' SpeichernZeichnen changes it during export and resets it afterwards.
	''' </summary>
	Private PixelpCm As Single
	''' <summary>
	''' Factor that reduces PixelpCm to the on-screen sheet scale. In two-sheet mode it is divided
	''' by √2 so that a star spanning two sheets fits the picture.
	''' </summary>
	Private BildFaktor As Single
	Private BildFaktorA4 As Single
	
	' ----  Datei - Verwaltung
	
	Private Pfad As String
	Private DateiName As String
	Private DateiNameBild As String
	Private PfadUndDateiName As String    ' zu speichern mit Pfad und Name
	Private PfadUndDateiNameBild As String
	Private Titel As String
	
	
	Private YFaktor As Single
	
	''' <summary>
	''' Hit tolerance in pixels for corner dragging, set to 8 in picStern_MouseMove; the bend editor
	''' declares its own local Tol of 15 instead.
	''' </summary>
	Private Tol As Single ' Toleranz
	
	' ---  Zeichenfläche
	Private LRand As Single
	''' <summary>
	''' Drag limits in pixels: half a cm, at the bk of the last WerteInit call, inside each picture
	''' edge. picStern_MouseMove refuses positions outside them.
	''' </summary>
	Private RRand As Single
	Private ORand As Single
	Private URand As Single
	
	Private RahmenDurchmesser As Single
	
	
	' ---- Startwert / Schritte
	Private MassSchritte As Single
	''' <summary>
	''' Scroll bar units per cm: 2 for 0.5 cm steps and 10 for 0.1 cm steps. At factor 2, a bar
	''' value of 38 means 19 cm.
	''' </summary>
	Private MassSchrittFaktor As Integer
	
	Private SternForm As Short
	Private StrichDicke As Short
	''' <summary>
	''' The flags below are stored as 0/1 Shorts so they can be written to and read from the .stn
	''' file; each one mirrors a check box or option button.
	''' </summary>
	Private ZweiA4Blätter As Short
	Private Rückstellen As Short
	Private RahmenKreis As Short
	Private RahmenQuadrat As Short
	Private Aufeinander As Short
	
	
	' - --------  Kurvendeklarationen ( 3 )
	' -                       1                X------------X
	' -                       X              X               X
	' -                       X            X                ----X
	' -                       X          X                    X
	' -  +--|--------2--------|---------|---+                X
	' -                       X          X                    -X
	' -                       X            X                ---X
	' -                       X              X               X
	' -                       3                X------------X
	
	
	' Layout  --------------------------
	Private yKfMitte As Single
	''' <summary>
	''' Bend panel geometry in picKurvenForm pixels. The straight line runs from xKfAnfang to
	''' xKfEnde at yKfMitte, and handles may move only strictly between yKfMin and yKfMax.
	''' </summary>
	Private xKfAnfang As Single
	Private xKfEnde As Single
	Private yKfMin As Single
	Private yKfMax As Single
	Private LinienLänge As Single
	
	' Die  3  Kurven
	Private xKf2 As Single
	''' <summary>
	''' Handle positions in panel pixels. KurvenFormZeichnen recomputes x from the panel width,
	''' while y is where the user dragged the handle.
	''' </summary>
	Private xKf1 As Single
	Private xKf3 As Single
	Private yKf2 As Single
	Private yKf1 As Single
	Private yKf3 As Single
	
	Private xFakt As Single
	Private yFakt As Single
	Private xKorr As Single
	Private yKorr As Single
	
	''' <summary>
	''' True while edges are drawn through the bend points in xKfDat/yKfDat rather than as straight
	''' lines.
	''' </summary>
	Private KurveEin As Boolean
	
	'   Kurven-Werte  1  2  3  in cm
	Private Kp2 As Single
	Private Kp1 As Single
	Private Kp3 As Single
	''' <summary>
	''' Indices 1 to 3 hold the handle offsets in cm at the screen scale, negative when a handle is
	''' above the middle line. KurvenBerechnung shifts edge points perpendicular to the edge by
	''' these distances.
	''' </summary>
	Private AbwKf(4) As Single   'Abweichung von der Mitte
	
	'   Kurvenwerte rechnen (3 Stk)
	Private xKfDat(100, 4) As Single
	''' <summary>
	''' Bend points per edge. The first index is the edge (1 to pMax), and the second is the slot (1
	''' to 3), ordered from the edge's start corner to its end corner.
	''' </summary>
	Private yKfDat(100, 4) As Single
	
	''' <summary>
	''' Scratch offsets along the current edge at 1/4, 1/2 and 3/4 of its length, reused for every
	''' edge in KurvenBerechnung.
	''' </summary>
	Private ax(4) As Single
	Private by(4) As Single
	
	'  Bild speichern
	Private xmSp As Single
	''' <summary>
	''' Export centre and bitmap size in pixels, set by BildGrösseRechnen and read by
	''' SpeichernZeichnen.
	''' </summary>
	Private ymSp As Single
	Private SpBreite As Single ' Pixel
	Private SpHöhe As Single ' Pixel
	
	' mehrere Sterne
	Private AnzahlSterne As Integer
	''' <summary>
	''' Centres for up to six star copies, from index 1. Index 7 is never filled, and the drawing
	''' and printing loops stop at the first zero entry, so unused slots must stay cleared.
	''' </summary>
	Private PosXpixel(7) As Integer ' in Pixel
	Private PosYpixel(7) As Integer
	Private PosXmm(7) As Single     ' in Millimeter
	Private PosYmm(7) As Single
	
	
	''' <summary>
	''' Converts the radii into corner points. Neighbouring corners are half a tip angle apart: sp =
	''' 8 gives d = 45°, a step of π/8 and 16 corners. In two-sheet mode the angles start at 0,
	''' putting the first tip on +x. Otherwise they start at π/2, which puts the first tip below the
	''' centre because screen y grows downward. Each y is multiplied by YFaktor to squash or stretch
	''' the star vertically. The upper bound is lowered by 0.01 so that a corner at a full turn is
	''' not produced even with rounding.
	''' </summary>
	Public Sub SternBerechnung()
		
		Dim P As Short
		Dim FI As Single
		Dim d As Single
		Dim Winkel As Single
		
		d = CSng(360 / sp)
		
		FI = 2 * pi / 360 * d
		P = 1
		
		If ZweiA4Blätter = 1 Then
			For Winkel = 0 To 2 * pi - 1 / 100 Step FI / 2
				xs(P) = CSng(rs(P) * Math.Cos(Winkel))
				ys(P) = CSng(rs(P) * Math.Sin(Winkel) * YFaktor)
				P = P + 1
			Next
		Else
			For Winkel = pi / 2 To 5 / 2 * pi - 1 / 100 Step FI / 2
				xs(P) = CSng(rs(P) * Math.Cos(Winkel))
				ys(P) = CSng(rs(P) * Math.Sin(Winkel) * YFaktor)
				P = P + 1
			Next
		End If
		
		' -   der letzte Punkt
		
		rs(P) = rs(1)
		' After the loop, Winkel has advanced one step past the last corner, which is a full turn
		' past the start. The closing point at pMax + 1 therefore repeats corner 1 with the same
		' radius.
		xs(P) = CSng(rs(P) * Math.Cos(Winkel))
		ys(P) = CSng(rs(P) * Math.Sin(Winkel) * YFaktor)
		' P is one past the closing point: with sp = 8 the loop fills 1..16, the closing point is
		' 17, and pMax becomes 16.
		pMax = P - 1
		
	End Sub
	''' <summary>
	''' Switches between one sheet and two sheets. Two-sheet mode shrinks the screen scale by √2,
	''' resets the radii and the print centre through WerteInit, and disables bitmap export. It then
	''' recalculates everything, because SternBerechnung's start angle depends on ZweiA4Blätter.
	''' </summary>
	Private Sub chkZweiA4_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkZweiA4.CheckStateChanged
		
		If chkZweiA4.CheckState = System.Windows.Forms.CheckState.Checked Then
			ZweiA4Blätter = 1
			
			BildFaktor = CSng(BildFaktorA4 / Math.Sqrt(2))
			cmdBildSpeichern.Enabled = False
			WerteInit()
			
		Else
			ZweiA4Blätter = 0
			
			BildFaktor = BildFaktorA4
			cmdBildSpeichern.Enabled = True
			
		End If
		
		' Example: with a 486 px high picture, bk = 486 / 29.7 ≈ 16.4 px per cm on one sheet and ≈
		' 11.6 in two-sheet mode.
		bk = PixelpCm * BildFaktor
		
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
		
	End Sub
	
	Private Sub cmdBeenden_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBeenden.Click
		Me.Close()
	End Sub
	''' <summary>
	''' Returns all three handles to the middle line and turns bending off. KurvenFormZeichnen
	''' recomputes AbwKf from the handle heights, which now give zero offsets.
	''' </summary>
	Private Sub cmdKurveAus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdKurveAus.Click
		
		AbwKf(1) = 0
		yKf1 = yKfMitte
		
		
		AbwKf(2) = 0
		yKf2 = yKfMitte
		
		AbwKf(3) = 0
		yKf3 = yKfMitte
		
		KurvenFormZeichnen()
		cmdKurveAus.Enabled = False
		KurveEin = False
		
		KurvenWerteAnzeige()
		
		Zeichnen()
	End Sub
	
	
	''' <summary>
	''' Undoes corner drags: WerteInit refills rs from ad and id, and Rückstellen = 0 lets Zeichnen
	''' show the tip side length again.
	''' </summary>
	Private Sub cmdRückstellen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRückstellen.Click
		
		
		WerteInit()
		SternBerechnung()
		
		If KurveEin Then KurvenBerechnung()
		Rückstellen = 0
		Zeichnen()
		
		cmdRückstellen.Enabled = False
	End Sub
	
	''' <summary>
	''' Puts the height factor back to 100 %. The bar is inverted, so the position for 1.0 is
	''' Maximum − 10.
	''' </summary>
	Private Sub cmdSetFaktor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetFaktor.Click
		YFaktor = 1
		vsbYFaktor.Value = CInt(vsbYFaktor.Maximum - YFaktor * 10)
		lblYFaktor.Text = CStr(100 * YFaktor)
		
		If YFaktor = 1 Then
			cmdSetFaktor.Enabled = False
		Else
			cmdSetFaktor.Enabled = True
		End If
		
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
	End Sub
	''' <summary>
	''' Size and centre have to be computed first, because SpeichernZeichnen builds the bitmap from
	''' SpBreite, SpHöhe, xmSp and ymSp.
	''' </summary>
	Private Sub cmdBildSpeichern_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBildSpeichern.Click
		
		BildGrösseRechnen()
		SpeichernZeichnen()
		
	End Sub
	''' <summary>
	''' Writes the .stn file only when the dialog is confirmed, then keeps the chosen folder and
	''' name as defaults for the next dialog.
	''' </summary>
	Private Sub cmdDatenSpeichern_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDatenSpeichern.Click
		
		CommonDialogDateiSave.InitialDirectory = Pfad
		CommonDialogDateiSave.Filter = "Stern-Dateien (*.stn)|*.stn|Alle Dateien (*.*)|*.*"
		CommonDialogDateiSave.OverwritePrompt = True
		CommonDialogDateiSave.FileName = DateiName
		
		If CommonDialogDateiSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			PfadUndDateiName = CommonDialogDateiSave.FileName
			DateiSpeichern()
			lblDateiName.Text = PfadUndDateiName
			PfadDateinameTrennen()
		End If
		
	End Sub
	
	
	''' <summary>
	''' DateiLesen may stop early on a file with the wrong title; the chosen name is split into
	''' folder and file afterwards in either case.
	''' </summary>
	Private Sub cmdDatenLesen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDatenLesen.Click
		
		CommonDialogDateiOpen.InitialDirectory = Pfad
		CommonDialogDateiOpen.Filter = "Stern-Dateien (*.stn)|*.stn|Alle Dateien (*.*)|*.*"
		CommonDialogDateiOpen.FileName = ""
		
		If CommonDialogDateiOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			PfadUndDateiName = CommonDialogDateiOpen.FileName
			DateiLesen()
			PfadDateinameTrennen()
		End If
		
	End Sub
	
	''' <summary>
	''' Sets the defaults (19 cm outside, 8 cm inside, 8 tips, 20 cm frame, 0.5 cm steps) and the
	''' scales. It then arms TimerAufstart, which does the first calculation and drawing once the
	''' form runs.
	''' </summary>
	Private Sub frmStern_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Pfad = ""
		DateiName = "Stern_1.stn"
		DateiNameBild = "Stern_1.bmp"
		PfadUndDateiName = Pfad & DateiName
		PfadUndDateiNameBild = Pfad & DateiNameBild
		Titel = "Stern-Datei"
		AufstartFertig = False
		TimerAufstart.Enabled = True
		
		' A4      29.7  x  21  cm
		A4Höhe = 29.7!
		A4Breite = 21
		
		' einige Pixel sind am oberen und unteren Rand des Bildes ausserhalb des Papier
		BildHöhe = 12.8! ' Abstand  12.8 cm
		
		' Gives the picture the sheet's aspect ratio: 21 / 29.7 ≈ 1 / √2.
		picStern.Width = CInt(picStern.Height / Math.Sqrt(2))
		
		' With a 486 px high picture, PixelpCm ≈ 37.97 and BildFaktorA4 = 12.8 / 29.7 ≈ 0.431. The
		' product bk then maps the full 29.7 cm onto the picture height.
		PixelpCm = picStern.Height / BildHöhe
		
		BildFaktorA4 = picStern.Height / PixelpCm / A4Höhe
		
		BildFaktor = BildFaktorA4
		
		' --- Höhe des Bildes
		
		yKfMitte = CSng(picKurvenForm.Height / 2)
		yKf1 = yKfMitte
		yKf2 = yKfMitte
		yKf3 = yKfMitte
		
		ad = 19 ' aussen Durchmesser
		adNeu = 19
		id = 8 ' innen
		idNeu = 8
		
		RahmenDurchmesser = 20
		
		MassSchritte = 0.5!
		MassSchrittFaktor = 2
		
		' MassSchrittUmschaltung sets the factor and the bar maxima before the values below are
		' written, so 2 * 19 = 38 fits under the maximum of 60.
		optMassSchritte05cm.Checked = True
		MassSchrittUmschaltung()
		
		' Sets pi and the radii from ad and id; this has to happen before any SternBerechnung.
		WerteInit()
		
		hsbAnzahl.Value = 8
		sp = CShort(hsbAnzahl.Value)
		lblAnzahl.Text = CStr(sp)
		
		hsbAussen.Value = CInt(MassSchrittFaktor * ad)
		lblAussen.Text = FormatNumber(ad, 1)
		
		hsbInnen.Value = CInt(MassSchrittFaktor * id)
		lblInnen.Text = FormatNumber(id, 1)
		
		hsbRahmen.Value = CInt(MassSchrittFaktor * RahmenDurchmesser)
		lblRahmen.Text = FormatNumber(RahmenDurchmesser, 1)
		
		optStrichdickeDünn.Checked = True
		StrichDicke = 0
		
		optSternformDreiD.Checked = True
		SternForm = 1
		
		chkZweiA4.CheckState = System.Windows.Forms.CheckState.Unchecked
		ZweiA4Blätter = 0
		
		Rückstellen = 0
		
		chkRahmenKreis.Checked = False
		RahmenKreis = 0
		
		chkRahmenQuadrat.Checked = False
		RahmenQuadrat = 0
		
		chkPunktMitteAus.Checked = False
		
		AnzahlSterne = 1
		rbuAnzSterne1.Checked = True
		
		cmdRückstellen.Enabled = False
		cmdKurveAus.Enabled = False
		
		YFaktor = 1
		vsbYFaktor.Value = CInt(vsbYFaktor.Maximum - YFaktor * 10)
		lblYFaktor.Text = CStr(YFaktor * 100)
		
		cmdSetFaktor.Enabled = False
		lblZiehen.Text = "Mit der linken Maustaste können alle Stern-Ecken aussen und innen verkürzt oder verlängert werden. (Bei mehreren Sternen ändern alle!)"
		
		KurveEin = False
		lblKurvenFormText.Text = "Mit der linken Maustaste kann die Linie an den Punkten verbogen werden !"
		
	End Sub
	''' <summary>
	''' Drags the bend handles. With no button pressed, it only switches to the hand cursor when the
	''' mouse is within 15 px of a handle. With the left button held on the hand cursor, each handle
	''' within reach follows the mouse vertically as long as y stays strictly between yKfMin and
	''' yKfMax.
	''' </summary>
	Private Sub picKurvenForm_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picKurvenForm.MouseMove
		' MouseButtons.Left is &H100000, so the integer division gives 1 for the left button, 2
		' for the right and 0 for none.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim x As Single
		Dim y As Single
		Dim Tol As Single
		Dim erlaubt As Boolean
		Dim AufGriff As Boolean
		
		x = eventArgs.X
		y = eventArgs.Y
		Tol = 15
		
		If Button = 0 Then
			AufGriff = False
			If Math.Abs(x - xKf1) < Tol And Math.Abs(y - yKf1) < Tol Then AufGriff = True
			If Math.Abs(x - xKf2) < Tol And Math.Abs(y - yKf2) < Tol Then AufGriff = True
			If Math.Abs(x - xKf3) < Tol And Math.Abs(y - yKf3) < Tol Then AufGriff = True
			If AufGriff Then
				picKurvenForm.Cursor = System.Windows.Forms.Cursors.Hand
			Else
				
				picKurvenForm.Cursor = System.Windows.Forms.Cursors.Default
			End If
			
		End If
		
		If picKurvenForm.Cursor = System.Windows.Forms.Cursors.Hand Then
			If Button = 1 Then
				' linke Maustaste gedrückt
				erlaubt = False
				If Math.Abs(x - xKf1) < Tol And Math.Abs(y - yKf1) < Tol Then
					If y > yKfMin And y < yKfMax Then
						erlaubt = True
						yKf1 = y
						' Converts the pixel offset to cm at the screen scale: 20 px above the
						' middle with bk ≈ 16.4 gives about −1.22 cm.
						AbwKf(1) = (yKf1 - yKfMitte) / (PixelpCm * BildFaktor)
					End If
				End If
				If Math.Abs(x - xKf2) < Tol And Math.Abs(y - yKf2) < Tol Then
					If y > yKfMin And y < yKfMax Then
						erlaubt = True
						yKf2 = y
						AbwKf(2) = (yKf2 - yKfMitte) / (PixelpCm * BildFaktor)
					End If
				End If
				If Math.Abs(x - xKf3) < Tol And Math.Abs(y - yKf3) < Tol Then
					If y > yKfMin And y < yKfMax Then
						erlaubt = True
						yKf3 = y
						AbwKf(3) = (yKf3 - yKfMitte) / (PixelpCm * BildFaktor)
					End If
				End If
				
				' The order matters: KurvenFormZeichnen redraws the panel and recomputes AbwKf,
				' KurvenBerechnung builds the bend points from it, and Zeichnen uses those points.
				If erlaubt Then
					KurveEin = True
					KurvenFormZeichnen()
					KurvenBerechnung()
					Zeichnen()
					
				End If
				
			End If
		End If
	End Sub
	
	''' <summary>
	''' Performs one full calculation and redraw, then stops itself. frmStern_Load and every
	''' picStern paint re-arm it, so the star drawn through CreateGraphics is put back after the
	''' picture repaints.
	''' </summary>
	Private Sub TimerAufstart_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerAufstart.Tick
		
		If AufstartFertig = False Then
			
			KurvenFormZeichnen()
			SternBerechnung()
			If KurveEin Then KurvenBerechnung()
			
			Zeichnen()
			
			AufstartFertig = True
			TimerAufstart.Enabled = False
			
		End If
		
	End Sub
	
	
	''' <summary>
	''' Paints the star on picStern. It clears the picture, refreshes the centres, and writes the
	''' sheet labels and measurements unless these are switched off. It then draws every copy whose
	''' pixel centre is non-zero, using the shared xs/ys (and bend points) scaled by bk around that
	''' centre. The 3D form adds spokes to the centre; the other form adds a centre dot. Dashed
	''' frame circles and squares of RahmenDurchmesser cm are drawn when their boxes are checked.
	''' </summary>
	Public Sub Zeichnen()
		
		Dim p1 As Short
		Dim i As Integer
		Dim wnd As System.Drawing.Graphics = picStern.CreateGraphics
		Dim pen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		Dim fo As New System.Drawing.Font("courier new", 9)
		Dim PunktBreite As Single = 0.2
		Dim h As Single = 2
		wnd.Clear(picStern.BackColor)
		' Refreshes PosXpixel/PosYpixel, because AnzahlSterne or Aufeinander may have changed
		' since the last call.
		PositionenBerechnen()
		
		If ZweiA4Blätter = 1 Then
			pen.Width = 1
			pen.Color = System.Drawing.Color.DarkBlue
			pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
			wnd.DrawLine(pen, 0, ym, Me.picStern.Width, ym)
			If chkDatenBeschriftungAus.Checked = False Then
				wnd.DrawString("A4-Blatt 1", fo, System.Drawing.Brushes.DarkBlue, 3, h)
				wnd.DrawString("A4-Blatt 2", fo, System.Drawing.Brushes.DarkBlue, 3, picStern.Height - 20)
			End If
		Else
			If chkDatenBeschriftungAus.Checked = False Then
				wnd.DrawString("A4-Blatt", fo, System.Drawing.Brushes.DarkBlue, 3, h)
			End If
		End If
		
		If chkDatenBeschriftungAus.Checked = False Then
			If YFaktor = 1 Then
				h = h + 15
				wnd.DrawString("Radius aussen = " & Format(adNeu / 2, "0.00") & " cm", fo, System.Drawing.Brushes.Black, 3, h)
				h = h + 12
				wnd.DrawString("Radius innen = " & Format(idNeu / 2, "0.00") & " cm", fo, System.Drawing.Brushes.Black, 3, h)
				' The side length is shown only for an untouched star: no bends, no dragged
				' corners and, from the enclosing test, a height factor of 1.
				If Kp1 = 0 And Kp2 = 0 And Kp3 = 0 And Rückstellen = 0 Then
					Dim SpitzeSeite As Single
					' Distance from tip 1 to inner corner 2 in cm. With radii 9.5 and 4 cm and
					' 22.5° between them (8 tips), this is about 6.0 cm.
					SpitzeSeite = CSng(System.Math.Sqrt((xs(2) - xs(1)) * (xs(2) - xs(1)) + (ys(2) - ys(1)) * (ys(2) - ys(1))))
					h = h + 12
					wnd.DrawString("Spitze Seite = " & Format(Math.Abs(SpitzeSeite), "0.00") & " cm", fo, System.Drawing.Brushes.Black, 3, h)
				End If
			End If
		End If
		
		Dim bkStart As Single
		bkStart = PixelpCm * BildFaktor
		bk = bkStart
		
		
		Dim AufeinanderVRH As Single
		' In nested mode, copy i is scaled by (7 − i) / 6: copy 1 is full size, copy 2 is 5/6, and
		' so on down to 1/6 for copy 6.
		AufeinanderVRH = 1 / 6
		i = 1
		' PositionenBerechnen zeroes the unused slots and slot 7 is never filled, so the loop ends
		' after the last star.
		Do While PosXpixel(i) > 0
			
			xm = PosXpixel(i)
			ym = PosYpixel(i)
			
			If optStrichdickeDünn.Checked Then pen.Width = 1
			If optStrichdickeDick.Checked Then pen.Width = 2
			pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
			pen.Color = System.Drawing.Color.Black
			
			If Aufeinander = 1 Then
				' Zeichnen bei Aufeinander
				' i gibt den Faktor der Grösse
				bk = bkStart * (7 - i) * AufeinanderVRH
			End If
			
			If Not KurveEin Then
				For p1 = 1 To pMax
					wnd.DrawLine(pen, xs(p1) * bk + xm, ys(p1) * bk + ym, xs(p1 + 1) * bk + xm, ys(p1 + 1) * bk + ym)
				Next 
			Else
				' With bending on, each edge becomes four segments: corner p1, then bend points 1,
				' 2 and 3, then corner p1 + 1.
				For p1 = 1 To pMax
					wnd.DrawLine(pen, xs(p1) * bk + xm, ys(p1) * bk + ym, xKfDat(p1, 1) * bk + xm, yKfDat(p1, 1) * bk + ym)
					wnd.DrawLine(pen, xKfDat(p1, 1) * bk + xm, yKfDat(p1, 1) * bk + ym, xKfDat(p1, 2) * bk + xm, yKfDat(p1, 2) * bk + ym)
					wnd.DrawLine(pen, xKfDat(p1, 2) * bk + xm, yKfDat(p1, 2) * bk + ym, xKfDat(p1, 3) * bk + xm, yKfDat(p1, 3) * bk + ym)
					wnd.DrawLine(pen, xKfDat(p1, 3) * bk + xm, yKfDat(p1, 3) * bk + ym, xs(p1 + 1) * bk + xm, ys(p1 + 1) * bk + ym)
					
				Next 
				
			End If
			
			If optSternformDreiD.Checked Then
				For p1 = 1 To pMax
					
					wnd.DrawLine(pen, xs(p1) * bk + xm, ys(p1) * bk + ym, xm, ym)
					
				Next 
			Else
				
				If chkPunktMitteAus.Checked = False Then
					
					wnd.DrawEllipse(pen, xm - bk * PunktBreite / 2, ym - bk * PunktBreite / 2, bk * PunktBreite, bk * PunktBreite)
				End If
			End If
			
			If chkRahmenKreis.Checked Then
				pen.Color = System.Drawing.Color.Green
				pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
				pen.Width = 1
				
				wnd.DrawEllipse(pen, xm - bk * RahmenDurchmesser / 2, ym - bk * RahmenDurchmesser / 2, bk * RahmenDurchmesser, bk * RahmenDurchmesser)
			End If
			
			If chkRahmenQuadrat.Checked Then
				pen.Color = System.Drawing.Color.Green
				pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
				pen.Width = 1
				
				wnd.DrawRectangle(pen, xm - bk * RahmenDurchmesser / 2, ym - bk * RahmenDurchmesser / 2, bk * RahmenDurchmesser, bk * RahmenDurchmesser)
				
			End If
			
			
			i = i + 1
		Loop 
		' Restores the unscaled value, because picStern_MouseMove and WerteInit read bk between
		' drawings.
		bk = PixelpCm * BildFaktor
		
		wnd.Dispose()
		pen.Dispose()
		fo.Dispose()
	End Sub
	''' <summary>
	''' Resets the star to plain alternating radii and computes the drag margins and the print
	''' centre; any corner drags are discarded.
	''' </summary>
	Public Sub WerteInit() ' Sterndaten und Position initialisieren
		
		pi = 3.14159!
		
		Dim p As Short
		
		Dim adVRH As Single
		' The margin is half a cm at the bk current when this runs.
		adVRH = 1 / 2
		
		' Abstand der Seiten
		LRand = adVRH * bk
		RRand = picStern.Width - adVRH * bk
		' Abstand oben und unten
		ORand = adVRH * bk
		URand = picStern.Height - adVRH * bk
		'--------------------------- Druckdaten ----------------------------
		' Abstand zum Zentrum
		xmDr = A4Breite / 2 * 10
		' Page centre in mm: 21 * 10 / 2 = 105 and 29.7 * 10 / 2 = 148.5.
		ymDr = A4Höhe / 2 * 10
		
		' Fills the pairs 1/2 through 99/100, the whole array, regardless of the current sp.
		p = 1
		Do 
			
			rs(p) = ad / 2
			rs(p + 1) = id / 2
			
			p = p + 2
		Loop While p <= 99
		
		PositionenBerechnen()
		
	End Sub
	
	''' <summary>
	''' Applies a new outside or inside diameter to every radius proportionally, so dragged corners
	''' keep their relative length. For example, a tip dragged to 10 cm becomes 10 * 20 / 19 ≈ 10.53
	''' cm when ad goes from 19 to 20. ad and id are updated last, because the ratio needs their old
	''' values.
	''' </summary>
	Public Sub RadiusKorrektur()
		
		Dim p As Short
		
		p = 1
		
		Do 
			rs(p) = rs(p) * adNeu / ad
			rs(p + 1) = rs(p + 1) * idNeu / id
			
			p = p + 2
			
		Loop While p <= 99
		ad = adNeu
		id = idNeu
	End Sub
	''' <summary>
	''' Renders the star onto an in-memory bitmap at PixelpCm pixels per cm on white, then offers a
	''' save dialog and writes a BMP file. Single and nested stars are centred at xmSp/ymSp from
	''' BildGrösseRechnen. Several side-by-side stars use their millimetre positions on a
	''' sheet-sized bitmap.
	''' </summary>
	Public Sub SpeichernZeichnen()
		Dim pen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		Dim p1 As Short
		Dim i As Integer
		Dim bild As Bitmap
		bild = New Bitmap(CInt(SpBreite), CInt(SpHöhe), System.Drawing.Imaging.PixelFormat.Format32bppArgb)
		Dim g As Graphics = Graphics.FromImage(bild)
		
		
		PositionenBerechnen()
		
		
		g.Clear(System.Drawing.Color.White)
		
		Dim PixelpCmSp As Single
		' PixelpCm serves as the working scale and is changed for nested copies, so it is set back
		' to picture height / BildHöhe after the loop.
		PixelpCmSp = picStern.Height / BildHöhe
		PixelpCm = PixelpCmSp
		Dim AufeinanderVRH As Single
		AufeinanderVRH = 1 / 6
		i = 1
		Do While PosXpixel(i) > 0
			
			
			If Aufeinander = 1 Then
				' Zeichnen bei Aufeinander
				PixelpCm = PixelpCmSp * (7 - i) * AufeinanderVRH
			Else
				If AnzahlSterne > 1 Then
					
					' Einstellen für  zweiten Stern + 1 und+2 usw.
					xmSp = PosXmm(i) * PixelpCm / 10
					' Dividing mm by 10 gives cm, and multiplying by PixelpCm gives pixels: 127 mm
					' at 37.97 px per cm is about 482 px.
					ymSp = PosYmm(i) * PixelpCm / 10
				End If
				
			End If
			
			If optStrichdickeDünn.Checked Then pen.Width = 1
			If optStrichdickeDick.Checked Then pen.Width = 2
			
			
			If Not KurveEin Then
				For p1 = 1 To pMax
					
					g.DrawLine(pen, xs(p1) * PixelpCm + xmSp, ys(p1) * PixelpCm + ymSp, xs(p1 + 1) * PixelpCm + xmSp, ys(p1 + 1) * PixelpCm + ymSp)
					
				Next 
			Else
				For p1 = 1 To pMax
					
					g.DrawLine(pen, xs(p1) * PixelpCm + xmSp, ys(p1) * PixelpCm + ymSp, xKfDat(p1, 1) * PixelpCm + xmSp, yKfDat(p1, 1) * PixelpCm + ymSp)
					g.DrawLine(pen, xKfDat(p1, 1) * PixelpCm + xmSp, yKfDat(p1, 1) * PixelpCm + ymSp, xKfDat(p1, 2) * PixelpCm + xmSp, yKfDat(p1, 2) * PixelpCm + ymSp)
					g.DrawLine(pen, xKfDat(p1, 2) * PixelpCm + xmSp, yKfDat(p1, 2) * PixelpCm + ymSp, xKfDat(p1, 3) * PixelpCm + xmSp, yKfDat(p1, 3) * PixelpCm + ymSp)
					g.DrawLine(pen, xKfDat(p1, 3) * PixelpCm + xmSp, yKfDat(p1, 3) * PixelpCm + ymSp, xs(p1 + 1) * PixelpCm + xmSp, ys(p1 + 1) * PixelpCm + ymSp)
					
				Next 
				
			End If
			
			
			If optSternformDreiD.Checked Then
				For p1 = 1 To pMax
					g.DrawLine(pen, xs(p1) * PixelpCm + xmSp, ys(p1) * PixelpCm + ymSp, xmSp, ymSp)
				Next 
			Else
				If chkPunktMitteAus.Checked = False Then
					' The centre dot has a fixed 4 px diameter, whatever the scale.
					g.DrawEllipse(pen, xmSp - 2, ymSp - 2, 4, 4)
				End If
				
			End If
			
			
			i = i + 1
			
		Loop 
		PixelpCm = picStern.Height / BildHöhe
		
		CommonDialogDateiSave.FileName = DateiNameBild
		CommonDialogDateiSave.InitialDirectory = Pfad
		CommonDialogDateiSave.Filter = "Stern-Bild-Dateien (*.bmp)|*.bmp|Alle Dateien (*.*)|*.*"
		CommonDialogDateiSave.OverwritePrompt = True
		
		' The bitmap and pen are disposed below whether or not the dialog is confirmed.
		If CommonDialogDateiSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			PfadUndDateiNameBild = CommonDialogDateiSave.FileName
			bild.Save(PfadUndDateiNameBild, System.Drawing.Imaging.ImageFormat.Bmp)
			lblDateiName.Text = PfadUndDateiNameBild
			PfadDateinameBildTrennen()
		End If
		g.Dispose()
		bild.Dispose()
		pen.Dispose()
	End Sub
	''' <summary>
	''' Determines the export size. For one star or nested stars, it takes the bounding box of the
	''' corners and adds a 1.5 cm margin on each side; the box always contains the centre because
	''' the extremes start at 0. Otherwise it uses a whole sheet. Example: 8 tips with a 9.5 cm
	''' radius reach x = ±9.5, so the width is 22 cm, about 835 px at 37.97 px per cm.
	''' </summary>
	Public Sub BildGrösseRechnen()
		
		Dim PKt As Short
		
		Dim MaxX As Single
		Dim MinX As Single
		Dim MaxY As Single
		Dim MinY As Single
		
		Dim VornRand As Single
		
		
		MaxX = 0
		MinX = 0
		
		MaxY = 0
		MinY = 0
		
		
		VornRand = 1.5!
		
		If AnzahlSterne = 1 Or Aufeinander = 1 Then
			For PKt = 1 To pMax
				If xs(PKt) < MinX Then MinX = xs(PKt)
				If xs(PKt) > MaxX Then MaxX = xs(PKt)
				If ys(PKt) < MinY Then MinY = ys(PKt)
				If ys(PKt) > MaxY Then MaxY = ys(PKt)
				
			Next 
			xmSp = (Math.Abs(MinX) + VornRand) * PixelpCm
			ymSp = (Math.Abs(MinY) + VornRand) * PixelpCm
			SpBreite = (xmSp + (MaxX + VornRand) * PixelpCm)
			SpHöhe = (ymSp + (MaxY + VornRand) * PixelpCm)
		Else
			' For several stars, SpeichernZeichnen sets xmSp/ymSp per star from its millimetre
			' position.
			SpBreite = A4Breite * PixelpCm
			SpHöhe = A4Höhe * PixelpCm
			
		End If
		
		
	End Sub
	''' <summary>
	''' Lays out and paints the bend editor. The three handles sit at 1/4, 1/2 and 3/4 of the line
	''' length, and their heights are converted into AbwKf, which also refreshes the value label. It
	''' then draws the middle line, the vertical guides, the fixed end points and the polyline
	''' through the handles. Other methods also call it just to recompute AbwKf from yKf1..yKf3.
	''' </summary>
	Public Sub KurvenFormZeichnen()
		
		Dim wnd As System.Drawing.Graphics
		Dim br As System.Drawing.SolidBrush
		Dim pen As System.Drawing.Pen
		Dim r As Single
		
		wnd = picKurvenForm.CreateGraphics
		br = New System.Drawing.SolidBrush(System.Drawing.Color.DarkGreen)
		pen = New System.Drawing.Pen(System.Drawing.Color.Green, 1)
		
		r = 3 ' Point Kreis
		
		LinienLänge = picKurvenForm.Width - 5
		
		xKf1 = LinienLänge / 4
		xKf2 = LinienLänge / 2
		xKf3 = LinienLänge / 4 * 3
		
		xKfAnfang = 5
		xKfEnde = picKurvenForm.Width - 10
		
		yKfMin = 10
		yKfMax = picKurvenForm.Height - 10
		
		' Converts handle height to cm at the screen scale. Because BildFaktor differs between the
		' modes, the same handle height gives a smaller cm value on one sheet than on two.
		AbwKf(1) = (yKf1 - yKfMitte) / (PixelpCm * BildFaktor)
		AbwKf(2) = (yKf2 - yKfMitte) / (PixelpCm * BildFaktor)
		AbwKf(3) = (yKf3 - yKfMitte) / (PixelpCm * BildFaktor)
		
		KurvenWerteAnzeige()
		
		wnd.Clear(picKurvenForm.BackColor)
		pen.Color = System.Drawing.Color.Green
		pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		wnd.DrawLine(pen, xKfAnfang, yKfMitte, xKfEnde, yKfMitte)
		' - Linien punktiert
		
		wnd.DrawLine(pen, xKf1, yKfMin, xKf1, yKfMax)
		wnd.DrawLine(pen, xKf2, yKfMin, xKf2, yKfMax)
		wnd.DrawLine(pen, xKf3, yKfMin, xKf3, yKfMax)
		
		pen.Width = 2
		pen.Color = System.Drawing.Color.DarkGreen
		pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
		wnd.FillEllipse(br, xKfAnfang - r, yKfMitte - r, 2 * r, 2 * r)
		wnd.DrawEllipse(pen, xKf1 - r, yKf1 - r, 2 * r, 2 * r)
		wnd.DrawEllipse(pen, xKf2 - r, yKf2 - r, 2 * r, 2 * r)
		wnd.DrawEllipse(pen, xKf3 - r, yKf3 - r, 2 * r, 2 * r)
		wnd.FillEllipse(br, xKfEnde - r, yKfMitte - r, 2 * r, 2 * r)
		
		pen.Width = 1
		
		wnd.DrawLine(pen, xKfAnfang, yKfMitte, xKf1, yKf1)
		wnd.DrawLine(pen, xKf1, yKf1, xKf2, yKf2)
		wnd.DrawLine(pen, xKf2, yKf2, xKf3, yKf3)
		wnd.DrawLine(pen, xKf3, yKf3, xKfEnde, yKfMitte)
		wnd.Dispose()
		br.Dispose()
		pen.Dispose()
	End Sub
	''' <summary>
	''' Places three points on every edge, at 1/4, 1/2 and 3/4 of the way, and shifts each sideways
	''' by its AbwKf in cm. The shift (−Abw·yFakt, +Abw·xFakt) is perpendicular to the unit edge
	''' direction. Example: for an edge from (0,0) to (4,0), the unit vector is (1,0), so an even
	''' edge gets the points (1, Abw1), (2, Abw2) and (3, Abw3).
	''' </summary>
	Public Sub KurvenBerechnung()
		
		Dim d As Short
		
		Dim i As Short
		
		Dim XD As Single
		Dim YD As Single
		
		Dim KantenLänge As Single
		
		For d = 1 To pMax
			XD = xs(d + 1) - xs(d)
			YD = ys(d + 1) - ys(d)
			
			KantenLänge = CSng(System.Math.Sqrt(System.Math.Pow(XD, 2) + System.Math.Pow(YD, 2)))
			
			' Divides by the length to get a unit vector, so AbwKf is applied as a true distance
			' in cm.
			xFakt = XD / KantenLänge
			
			yFakt = YD / KantenLänge
			
			
			' wenden
			
			If d Mod 2 = 1 Then
				' Odd edges run from an outer tip to an inner corner, so the fractions are
				' swapped: AbwKf(1) lands 3/4 along and is stored in slot 3, keeping the slots
				' ordered from start to end. Kp1 therefore always sits near the inner corner and
				' Kp3 near the tip. For an unstretched star, the edges on both sides of a tip bend
				' as mirror images.
				ax(3) = XD / 4
				by(3) = YD / 4
				ax(2) = XD / 2
				by(2) = YD / 2
				ax(1) = ax(3) + ax(2)
				by(1) = by(3) + by(2)
				For i = 1 To 3
					
					xKorr = AbwKf(i) * yFakt
					yKorr = AbwKf(i) * xFakt
					
					xKfDat(d, 4 - i) = xs(d) + ax(i) - xKorr
					yKfDat(d, 4 - i) = ys(d) + by(i) + yKorr
				Next 
			Else
				ax(1) = XD / 4
				by(1) = YD / 4
				ax(2) = XD / 2
				by(2) = YD / 2
				ax(3) = ax(1) + ax(2)
				by(3) = by(1) + by(2)
				For i = 1 To 3
					xKorr = AbwKf(i) * yFakt
					yKorr = AbwKf(i) * xFakt
					xKfDat(d, i) = xs(d) + ax(i) - xKorr
					yKfDat(d, i) = ys(d) + by(i) + yKorr
				Next 
			End If
		Next 
		
		KurvenWerteAnzeige()
		
	End Sub
	''' <summary>
	''' Rounds each offset to one decimal and flips its sign, because the panel's y axis grows
	''' downward: a handle 1.22 cm above the line shows Kp = 1.2. With Option Strict Off, the
	''' formatted text is turned back into a number by the multiplication. Zeichnen tests Kp1..Kp3,
	''' and PrintPage prints them.
	''' </summary>
	Public Sub KurvenWerteAnzeige()
		
		' ---   Abweich-Werte an -y im Bild an  +y auf Papier
		
		Kp1 = FormatNumber(AbwKf(1), 1) * -1
		Kp2 = FormatNumber(AbwKf(2), 1) * -1
		Kp3 = FormatNumber(AbwKf(3), 1) * -1
		
		
		lblKurvenWerte.Text = " Kp1= " & CStr(Kp1) & "  Kp2= " & CStr(Kp2) & "  Kp3= " & CStr(Kp3)
		
		
	End Sub
	
	Private Sub rbuAnzSterne1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuAnzSterne1.CheckedChanged
		AnzahlSterne = 1
		Zeichnen()
	End Sub
	
	Private Sub rbuAnzSterne2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuAnzSterne2.CheckedChanged
		AnzahlSterne = 2
		Zeichnen()
	End Sub
	
	Private Sub rbuAnzSterne4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuAnzSterne4.CheckedChanged
		AnzahlSterne = 4
		Zeichnen()
	End Sub
	
	Private Sub rbuAnzSterne6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbuAnzSterne6.CheckedChanged
		AnzahlSterne = 6
		Zeichnen()
	End Sub
	
	
	''' <summary>
	''' Loads a .stn file written by DateiSpeichern, reading the fields in exactly the order they
	''' were written, and pushes each value into its control. If the first field differs from Titel,
	''' nothing more is read. Radii are read until the end of the file, and the remaining rs slots
	''' are then filled with alternating values. Finally, the corners, bend points and picture are
	''' rebuilt.
	''' </summary>
	Public Sub DateiLesen()
		Dim i As Short
		Dim LeererPlatz As Single
		Dim k As Short
		
		Dim f As Short
		
		
		Dim DateiTitel As String
		DateiTitel = ""
		
		' FreeFile supplies an unused file number for the VB file functions used below.
		f = CShort(FreeFile)
		FileOpen(f, PfadUndDateiName, OpenMode.Input)
		Try
		
			Input(f, DateiTitel)
		
			If Titel <> DateiTitel Then
				MsgBox(" Das ist keine Stern-Datei (*.stn) !! ", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Falsche Datei !!")
				Exit Sub
			End If
		
			Input(f, ZweiA4Blätter)
		
		
			' Changing the check box can fire chkZweiA4_CheckStateChanged, whose WerteInit refills
			' rs; the radii are read from the file only afterwards, so they are not overwritten.
			If ZweiA4Blätter = 0 Then
				chkZweiA4.CheckState = System.Windows.Forms.CheckState.Unchecked
				BildFaktor = BildFaktorA4
			Else
				chkZweiA4.CheckState = System.Windows.Forms.CheckState.Checked
				BildFaktor = CSng(BildFaktorA4 / Math.Sqrt(2))
			End If
			bk = PixelpCm * BildFaktor
		
			Input(f, adNeu)
			Input(f, idNeu)
		
			Input(f, sp)
			' Setting a scroll bar's Value does not raise its Scroll event, so sp and the label
			' are updated here directly.
			hsbAnzahl.Value = sp
			lblAnzahl.Text = CStr(sp)
		
		
			Input(f, YFaktor)
			vsbYFaktor.Value = CInt(vsbYFaktor.Maximum - YFaktor * 10)
			lblYFaktor.Text = CStr(YFaktor * 100)
		
			If YFaktor = 1 Then
				cmdSetFaktor.Enabled = False
			Else
				cmdSetFaktor.Enabled = True
			End If
		
			Input(f, AbwKf(1))
			Input(f, AbwKf(2))
			Input(f, AbwKf(3))
		
			' Bending is switched on exactly when at least one of the three offsets is non-zero.
			If AbwKf(1) = 0 And AbwKf(2) = 0 And AbwKf(3) = 0 Then
				KurveEin = False
			Else
				KurveEin = True
			End If
		
			' The handle x values are read, but KurvenFormZeichnen below recomputes them from the
			' panel width; only the y values place the handles.
			Input(f, xKf1)
			Input(f, yKf1)
			Input(f, xKf2)
			Input(f, yKf2)
			Input(f, xKf3)
			Input(f, yKf3)
		
			Input(f, SternForm)
		
			If SternForm = 0 Then optSternFormNormal.Checked = True
			If SternForm = 1 Then optSternformDreiD.Checked = True
		
			Input(f, StrichDicke)
		
			If StrichDicke = 0 Then optStrichdickeDünn.Checked = True
			If StrichDicke = 1 Then optStrichdickeDick.Checked = True
		
			Input(f, Rückstellen)
			If Rückstellen = 0 Then cmdRückstellen.Enabled = False
			If Rückstellen = 1 Then cmdRückstellen.Enabled = True
		
			Input(f, RahmenDurchmesser)
			Input(f, RahmenKreis)
			Input(f, RahmenQuadrat)
		
			Input(f, MassSchritte)
		
		
			Input(f, AnzahlSterne)
			' 0 becomes 1 so that PositionenBerechnen always has at least one star position.
			If AnzahlSterne = 0 Then AnzahlSterne = 1
		
			Input(f, Aufeinander)
		
			' --- leerer Platz ist gedacht für Blattabstand * 2 )
			' -  später wird aber immer mit 0 gerechnet
			Input(f, LeererPlatz)
		
			' After the loop, i is one past the last radius read. A file saved with 8 tips holds
			' 16 radii, leaving i = 17.
			i = 1
			Do
				Input(f, rs(i))
				i = i + 1
			Loop Until EOF(f)
		Catch
			' A file that ends early or holds a value outside a bar's range is no star file either;
			' what was read until then stays.
			MsgBox(" Das ist keine Stern-Datei (*.stn) !! ", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Falsche Datei !!")
			Exit Sub
		Finally
			FileClose(f)
		End Try
		
		' --- Prüfung ob innen > aussen
		Dim VertauschenAusInnen As Boolean
		
		
		' If rs(i − 1) > rs(i − 2), the slots from i onward start with idNeu/2; otherwise they
		' start with adNeu/2. Each of these is followed by the other value.
		If rs(i - 1) > rs(i - 2) Then
			VertauschenAusInnen = False
		Else
			VertauschenAusInnen = True
		End If
		
		If VertauschenAusInnen Then
			
			For k = i To 99 Step 2
				rs(k) = adNeu / 2
				rs(k + 1) = idNeu / 2
			Next 
			
		Else
			
			For k = i To 99 Step 2
				rs(k) = idNeu / 2
				rs(k + 1) = adNeu / 2
			Next 
			
		End If
		
		If MassSchritte = 0 Then
			MassSchritte = 0.5!
		End If
		
		' Only 0.5 and 0.1 are recognised; any other value leaves MassSchrittFaktor unchanged. A 0
		' was already replaced by 0.5 above.
		Select Case MassSchritte
			Case 0.5!
				optMassSchritte05cm.Checked = True
				MassSchrittFaktor = 2
			Case 0.1!
				optMassSchritte01cm.Checked = True
				MassSchrittFaktor = 10
		End Select
		MassSchrittUmschaltung()
		
		
		' --- Scrollbar einstellen
		
		hsbAussen.Value = CInt(adNeu * MassSchrittFaktor)
		lblAussen.Text = FormatNumber(adNeu, 1)
		' ad and id take the loaded sizes so that later RadiusKorrektur calls scale from them.
		ad = adNeu
		
		hsbInnen.Value = CInt(idNeu * MassSchrittFaktor)
		lblInnen.Text = FormatNumber(idNeu, 1)
		id = idNeu
		hsbRahmen.Value = CInt(RahmenDurchmesser * MassSchrittFaktor)
		lblRahmen.Text = FormatNumber(RahmenDurchmesser, 1)
		
		If RahmenKreis = 1 Then chkRahmenKreis.Checked = True Else chkRahmenKreis.Checked = False
		If RahmenQuadrat = 1 Then chkRahmenQuadrat.Checked = True Else chkRahmenQuadrat.Checked = False
		
		If AnzahlSterne = 1 Then rbuAnzSterne1.Checked = True
		If AnzahlSterne = 2 Then rbuAnzSterne2.Checked = True
		If AnzahlSterne = 4 Then rbuAnzSterne4.Checked = True
		If AnzahlSterne = 6 Then rbuAnzSterne6.Checked = True
		
		If Aufeinander = 0 Then chkAufeinander.Checked = False
		If Aufeinander = 1 Then chkAufeinander.Checked = True
		
		' Rebuilds the corners, then the bend panel and AbwKf from the loaded handle heights, then
		' the bend points and the picture. KurvenBerechnung runs even with bending off, in which
		' case it only fills xKfDat/yKfDat.
		SternBerechnung()
		
		KurvenFormZeichnen()
		'Subroutine Berechnet Kurven - Formel
		KurvenBerechnung()
		Zeichnen()
		lblDateiName.Text = PfadUndDateiName
		
	End Sub
	
	Private Sub chkDatenBeschriftungAus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDatenBeschriftungAus.CheckedChanged
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
		
	End Sub
	
	Private Sub chkPunktMitteAus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPunktMitteAus.CheckedChanged
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
		
	End Sub
	
	''' <summary>
	''' Nested mode changes both the centres from PositionenBerechnen and the per-copy scale in
	''' Zeichnen, and this redraw picks up both.
	''' </summary>
	Private Sub chkAufeinander_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAufeinander.CheckedChanged
		
		If chkAufeinander.Checked = False Then Aufeinander = 0
		If chkAufeinander.Checked = True Then Aufeinander = 1
		
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
		
	End Sub
	''' <summary>
	''' Writes the design as comma-delimited text using the VB WriteLine function, one field per
	''' call, in the order DateiLesen reads it. The order is: title, sheet flag, diameters, tip
	''' count, height factor, three offsets, six handle coordinates, style flags, frame, step size,
	''' star count, nesting flag and a spare 0, followed by rs(1) to rs(pMax). Any change here needs
	''' the same change in DateiLesen.
	''' </summary>
	Public Sub DateiSpeichern()
		
		Dim j As Short
		Dim f As Short
		Dim LeererPlatz As Single
		LeererPlatz = 0
		
		f = CShort(FreeFile)
		
		' OpenMode.Output replaces an existing file; the save dialog already asked about
		' overwriting.
		FileOpen(f, PfadUndDateiName, OpenMode.Output)
		
		WriteLine(f, Titel)
		WriteLine(f, ZweiA4Blätter)
		WriteLine(f, adNeu)
		WriteLine(f, idNeu)
		WriteLine(f, sp)
		WriteLine(f, YFaktor)
		WriteLine(f, AbwKf(1))
		WriteLine(f, AbwKf(2))
		WriteLine(f, AbwKf(3))
		
		WriteLine(f, xKf1)
		WriteLine(f, yKf1)
		WriteLine(f, xKf2)
		WriteLine(f, yKf2)
		WriteLine(f, xKf3)
		WriteLine(f, yKf3)
		
		WriteLine(f, SternForm)
		WriteLine(f, StrichDicke)
		WriteLine(f, Rückstellen)
		WriteLine(f, RahmenDurchmesser)
		WriteLine(f, RahmenKreis)
		WriteLine(f, RahmenQuadrat)
		WriteLine(f, MassSchritte)
		
		WriteLine(f, AnzahlSterne)
		
		WriteLine(f, Aufeinander)
		
		' - leerer Platz
		WriteLine(f, LeererPlatz)
		
		' Only the 2 * sp radii in use are written; DateiLesen fills the rest of rs after reading.
		For j = 1 To pMax
			WriteLine(f, rs(j))
		Next 
		
		FileClose(f)
		
	End Sub
	''' <summary>
	''' A new tip count changes pMax and every corner angle, so the corners and bend points are
	''' recomputed before drawing.
	''' </summary>
	Private Sub hsbAnzahl_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsbAnzahl.Scroll
		
		sp = CShort(hsbAnzahl.Value)
		lblAnzahl.Text = CStr(sp)
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
		
	End Sub
	Private Sub hsbAussen_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsbAussen.Scroll
		
		' Bar value divided by the factor gives cm, for example 40 / 2 = 20 cm. RadiusKorrektur
		' then rescales every outer radius from the old ad.
		adNeu = hsbAussen.Value / MassSchrittFaktor
		lblAussen.Text = FormatNumber(adNeu, 1)
		RadiusKorrektur()
		
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
		
	End Sub
	Private Sub hsbInnen_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsbInnen.Scroll
		
		idNeu = hsbInnen.Value / MassSchrittFaktor
		lblInnen.Text = FormatNumber(idNeu, 1)
		RadiusKorrektur()
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
		
	End Sub
	Private Sub vsbYFaktor_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles vsbYFaktor.Scroll
		
		' The bar is inverted: each unit further below Maximum adds 0.1 to YFaktor, shown as 10 %.
		YFaktor = (vsbYFaktor.Maximum - vsbYFaktor.Value) / 10
		lblYFaktor.Text = CStr(100 * YFaktor)
		
		If YFaktor = 1 Then
			cmdSetFaktor.Enabled = False
		Else
			cmdSetFaktor.Enabled = True
		End If
		SternBerechnung()
		If KurveEin Then KurvenBerechnung()
		Zeichnen()
		
	End Sub
	''' <summary>
	''' CheckedChanged fires on each option button whose state changes, so the value is stored and
	''' the star redrawn only for the button that becomes checked.
	''' </summary>
	Private Sub optSternFormNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSternFormNormal.CheckedChanged
		If optSternFormNormal.Checked Then
			SternForm = 0
			SternBerechnung()
			If KurveEin Then KurvenBerechnung()
			Zeichnen()
			
		End If
	End Sub
	
	Private Sub optSternformDreiD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSternformDreiD.CheckedChanged
		If optSternformDreiD.Checked Then
			SternForm = 1
			SternBerechnung()
			If KurveEin Then KurvenBerechnung()
			Zeichnen()
			
		End If
	End Sub
	Private Sub optStrichdickeDünn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStrichdickeDünn.CheckedChanged
		If optStrichdickeDünn.Checked Then
			StrichDicke = 0
			SternBerechnung()
			If KurveEin Then KurvenBerechnung()
			Zeichnen()
			
		End If
	End Sub
	Private Sub optStrichdickeDick_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStrichdickeDick.CheckedChanged
		If optStrichdickeDick.Checked Then
			StrichDicke = 1
			SternBerechnung()
			If KurveEin Then KurvenBerechnung()
			Zeichnen()
			
		End If
	End Sub
	''' <summary>
	''' Only redraws the bend panel, which also recomputes AbwKf from the handle heights.
	''' </summary>
	Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
		KurvenFormZeichnen()
	End Sub
	
	''' <summary>
	''' Prints in millimetre page units at 10 mm per cm, so printed stars have their real size. On
	''' one sheet, all star copies go on a single page at their PosXmm/PosYmm centres. In two-sheet
	''' mode, x and y are swapped, turning the star a quarter turn. The two halves of the outline
	''' then go on two pages, each with a dashed cut line, and Blatt carries which half comes next.
	''' </summary>
	Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
		
		Dim Fo As New Font("courier new", 10)
		Dim Stift As New Pen(Brushes.Black, 0.1!)
		e.Graphics.PageUnit = GraphicsUnit.Millimeter
		Dim p1 As Short
		Dim PKt As Short
		Dim xdmDr As Single
		Dim Punkt As Single
		Dim RandLinks As Single
		Dim RandOben As Single
		Dim RandLinksBlatt2 As Single
		Dim bkStart As Single
		Dim VRH As Single
		Dim BreiteDünn As Single = 0.2!
		Dim BreiteDick As Single = 0.5!
		Punkt = 1
		RandLinks = 10
		RandOben = 5
		RandLinksBlatt2 = 135
		
		If ZweiA4Blätter = 0 Then
			If chkDatenBeschriftungAus.Checked = False Then
				e.Graphics.DrawString("Dateiname = " & PfadUndDateiName, Fo, Brushes.Black, RandLinks, RandOben)
				e.Graphics.DrawString("Anzahl Spitzen = " & CStr(sp), Fo, Brushes.Black, RandLinks, RandOben + 4)
				e.Graphics.DrawString("Aussenmass = " & CStr(ad) & " cm", Fo, Brushes.Black, RandLinks, RandOben + 8)
				e.Graphics.DrawString("Innenmass = " & CStr(id) & " cm", Fo, Brushes.Black, RandLinks, RandOben + 12)
				e.Graphics.DrawString("Kp1= " & CStr(Kp1) & "  Kp2= " & CStr(Kp2) & "  Kp3= " & CStr(Kp3), Fo, Brushes.Black, RandLinks, RandOben + 16)
				e.Graphics.DrawString("Höhe = " & CStr(YFaktor * 100) & "%", Fo, Brushes.Black, RandLinks, RandOben + 20)
				If RahmenKreis > 0 Or RahmenQuadrat > 0 Then
					e.Graphics.DrawString("Rahmen = " & CStr(RahmenDurchmesser) & " cm", Fo, Brushes.Black, RandLinks, RandOben + 24)
				End If
			End If
			
			' bkDr is 10 mm per cm; nested copies scale it by (7 − i) / 6, just as on screen.
			bkStart = 10
			bkDr = bkStart
			
			VRH = 1 / 6
			Dim i As Integer
			i = 1
			Do While PosXmm(i) > 0
				xmDr = PosXmm(i)
				ymDr = PosYmm(i)
				
				If optStrichdickeDünn.Checked Then Stift.Width = BreiteDünn
				If optStrichdickeDick.Checked Then Stift.Width = BreiteDick
				Stift.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
				If Aufeinander = 1 Then
					bkDr = bkStart * (7 - i) * VRH
				End If
				If Not KurveEin Then
					For p1 = 1 To pMax
						e.Graphics.DrawLine(Stift, xs(p1) * bkDr + xmDr, ys(p1) * bkDr + ymDr, xs(p1 + 1) * bkDr + xmDr, ys(p1 + 1) * bkDr + ymDr)
						
					Next 
				Else
					For p1 = 1 To pMax
						e.Graphics.DrawLine(Stift, xs(p1) * bkDr + xmDr, ys(p1) * bkDr + ymDr, xKfDat(p1, 1) * bkDr + xmDr, yKfDat(p1, 1) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, xKfDat(p1, 1) * bkDr + xmDr, yKfDat(p1, 1) * bkDr + ymDr, xKfDat(p1, 2) * bkDr + xmDr, yKfDat(p1, 2) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, xKfDat(p1, 2) * bkDr + xmDr, yKfDat(p1, 2) * bkDr + ymDr, xKfDat(p1, 3) * bkDr + xmDr, yKfDat(p1, 3) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, xKfDat(p1, 3) * bkDr + xmDr, yKfDat(p1, 3) * bkDr + ymDr, xs(p1 + 1) * bkDr + xmDr, ys(p1 + 1) * bkDr + ymDr)
						
					Next 
					
				End If
				
				
				If optSternformDreiD.Checked Then
					For p1 = 1 To pMax
						e.Graphics.DrawLine(Stift, xs(p1) * bkDr + xmDr, ys(p1) * bkDr + ymDr, xmDr, ymDr)
					Next 
				Else
					If chkPunktMitteAus.Checked = False Then
						e.Graphics.DrawEllipse(Stift, xmDr - Punkt / 2, ymDr - Punkt / 2, Punkt, Punkt)
					End If
				End If
				
				
				If chkRahmenKreis.Checked Then
					Stift.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
					Stift.Width = BreiteDünn
					e.Graphics.DrawEllipse(Stift, xmDr - bkDr * RahmenDurchmesser / 2, ymDr - bkDr * RahmenDurchmesser / 2, bkDr * RahmenDurchmesser, bkDr * RahmenDurchmesser)
				End If
				
				If chkRahmenQuadrat.Checked Then
					Stift.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
					Stift.Width = BreiteDünn
					e.Graphics.DrawRectangle(Stift, xmDr - bkDr * RahmenDurchmesser / 2, ymDr - bkDr * RahmenDurchmesser / 2, bkDr * RahmenDurchmesser, bkDr * RahmenDurchmesser)
					
				End If
				
				
				i = i + 1
			Loop 
			
		Else
			' PKt = pMax \ 2 = sp. With the two-sheet start angle 0, corners sp + 1..pMax lie
			' between π and 2π, and their negative ys put them left of the cut on sheet 1. Corners
			' 1..sp lie right of the cut on sheet 2.
			PKt = pMax \ 2
			If Blatt = 1 Then
				
				
				If chkDatenBeschriftungAus.Checked = False Then
					e.Graphics.DrawString("Dateiname = " & PfadUndDateiName, Fo, Brushes.Black, RandLinks, RandOben)
					e.Graphics.DrawString("Anzahl Spitzen = " & CStr(sp), Fo, Brushes.Black, RandLinks, RandOben + 4)
					e.Graphics.DrawString("Aussenmass = " & CStr(ad) & " cm", Fo, Brushes.Black, RandLinks, RandOben + 8)
					e.Graphics.DrawString("Innenmass = " & CStr(id) & " cm", Fo, Brushes.Black, RandLinks, RandOben + 12)
					e.Graphics.DrawString("Kp1= " & CStr(Kp1) & "  Kp2= " & CStr(Kp2) & "  Kp3= " & CStr(Kp3), Fo, Brushes.Black, RandLinks, RandOben + 16)
					e.Graphics.DrawString("Höhe = " & CStr(YFaktor * 100) & "%", Fo, Brushes.Black, RandLinks, RandOben + 20)
					If RahmenKreis > 0 Or RahmenQuadrat > 0 Then
						e.Graphics.DrawString("Rahmen = " & CStr(RahmenDurchmesser) & " cm", Fo, Brushes.Black, RandLinks, RandOben + 24)
						e.Graphics.DrawString("Blatt 1", Fo, Brushes.Black, RandLinks, RandOben + 28)
					Else
						e.Graphics.DrawString("Blatt 1", Fo, Brushes.Black, RandLinks, RandOben + 24)
					End If
				End If
				
				' -----   für  Druckausgabe
				
				If optStrichdickeDünn.Checked Then Stift.Width = BreiteDünn
				If optStrichdickeDick.Checked Then Stift.Width = BreiteDick
				Stift.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
				' On sheet 1 the cut line is 10 mm from the right edge: 21 * 10 − 10 = 200 mm.
				xdmDr = A4Breite * 10 - RandLinks
				bkStart = 10 ' mm pro cm
				bkDr = bkStart
				If Not KurveEin Then
					For p1 = PKt + 1 To pMax
						
						e.Graphics.DrawLine(Stift, ys(p1) * bkDr + xdmDr, xs(p1) * bkDr + ymDr, ys(p1 + 1) * bkDr + xdmDr, xs(p1 + 1) * bkDr + ymDr)
					Next 
				Else
					For p1 = PKt + 1 To pMax
						e.Graphics.DrawLine(Stift, ys(p1) * bkDr + xdmDr, xs(p1) * bkDr + ymDr, yKfDat(p1, 1) * bkDr + xdmDr, xKfDat(p1, 1) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, yKfDat(p1, 1) * bkDr + xdmDr, xKfDat(p1, 1) * bkDr + ymDr, yKfDat(p1, 2) * bkDr + xdmDr, xKfDat(p1, 2) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, yKfDat(p1, 2) * bkDr + xdmDr, xKfDat(p1, 2) * bkDr + ymDr, yKfDat(p1, 3) * bkDr + xdmDr, xKfDat(p1, 3) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, yKfDat(p1, 3) * bkDr + xdmDr, xKfDat(p1, 3) * bkDr + ymDr, ys(p1 + 1) * bkDr + xdmDr, xs(p1 + 1) * bkDr + ymDr)
					Next 
				End If
				
				If optSternformDreiD.Checked Then
					For p1 = PKt + 1 To pMax
						e.Graphics.DrawLine(Stift, ys(p1) * bkDr + xdmDr, xs(p1) * bkDr + ymDr, xdmDr, ymDr)
					Next 
				Else
					If chkPunktMitteAus.Checked = False Then
						e.Graphics.DrawEllipse(Stift, xdmDr - Punkt / 2, ymDr - Punkt / 2, Punkt, Punkt)
					End If
				End If
				
				Stift.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
				Stift.Width = BreiteDünn
				e.Graphics.DrawLine(Stift, xdmDr, 0, xdmDr, A4Höhe * 10)
				If chkRahmenKreis.Checked Then
					e.Graphics.DrawEllipse(Stift, xdmDr - bkDr * RahmenDurchmesser / 2, ymDr - bkDr * RahmenDurchmesser / 2, bkDr * RahmenDurchmesser, bkDr * RahmenDurchmesser)
				End If
				
				If chkRahmenQuadrat.Checked Then
					e.Graphics.DrawRectangle(Stift, xdmDr - bkDr * RahmenDurchmesser / 2, ymDr - bkDr * RahmenDurchmesser / 2, bkDr * RahmenDurchmesser, bkDr * RahmenDurchmesser)
				End If
				' Requests a second page; the next PrintPage call takes the Blatt = 2 branch.
				e.HasMorePages = True
				Blatt = 2
			Else
				
				' Platz 2
				
				
				' ----- Datenausgabe
				If chkDatenBeschriftungAus.Checked = False Then
					
					e.Graphics.DrawString("  Dateiname = " & PfadUndDateiName, Fo, Brushes.Black, RandLinksBlatt2, RandOben)
					
					e.Graphics.DrawString("  Anzahl Spitzen = " & CStr(sp), Fo, Brushes.Black, RandLinksBlatt2, RandOben + 4)
					e.Graphics.DrawString("  Aussenmass = " & CStr(ad) & " cm", Fo, Brushes.Black, RandLinksBlatt2, RandOben + 8)
					e.Graphics.DrawString("  Innenmass = " & CStr(id) & " cm", Fo, Brushes.Black, RandLinksBlatt2, RandOben + 12)
					e.Graphics.DrawString("  Kp1= " & CStr(Kp1) & "  Kp2= " & CStr(Kp2) & "  Kp3= " & CStr(Kp3), Fo, Brushes.Black, RandLinksBlatt2, RandOben + 16)
					e.Graphics.DrawString("  Höhe = " & CStr(YFaktor * 100) & "%", Fo, Brushes.Black, RandLinksBlatt2, RandOben + 20)
					If RahmenKreis > 0 Or RahmenQuadrat > 0 Then
						e.Graphics.DrawString("  Rahmen = " & CStr(RahmenDurchmesser) & " cm", Fo, Brushes.Black, RandLinksBlatt2, RandOben + 24)
						e.Graphics.DrawString("  Blatt 2", Fo, Brushes.Black, RandLinksBlatt2, RandOben + 28)
					Else
						e.Graphics.DrawString("  Blatt 2", Fo, Brushes.Black, RandLinksBlatt2, RandOben + 24)
					End If
				End If
				
				
				If optStrichdickeDünn.Checked Then Stift.Width = BreiteDünn
				If optStrichdickeDick.Checked Then Stift.Width = BreiteDick
				
				Stift.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
				' On sheet 2 the cut line is 10 mm from the left edge. bkDr is a field, so it
				' still holds 10 from sheet 1, and the halves meet when sheet 2's dashed line is
				' laid on sheet 1's.
				xdmDr = RandLinks
				If Not KurveEin Then
					
					
					' 2- tes Bild
					For p1 = 1 To PKt
						e.Graphics.DrawLine(Stift, ys(p1) * bkDr + xdmDr, xs(p1) * bkDr + ymDr, ys(p1 + 1) * bkDr + xdmDr, xs(p1 + 1) * bkDr + ymDr)
						
					Next 
					
				Else
					For p1 = 1 To PKt
						e.Graphics.DrawLine(Stift, ys(p1) * bkDr + xdmDr, xs(p1) * bkDr + ymDr, yKfDat(p1, 1) * bkDr + xdmDr, xKfDat(p1, 1) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, yKfDat(p1, 1) * bkDr + xdmDr, xKfDat(p1, 1) * bkDr + ymDr, yKfDat(p1, 2) * bkDr + xdmDr, xKfDat(p1, 2) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, yKfDat(p1, 2) * bkDr + xdmDr, xKfDat(p1, 2) * bkDr + ymDr, yKfDat(p1, 3) * bkDr + xdmDr, xKfDat(p1, 3) * bkDr + ymDr)
						e.Graphics.DrawLine(Stift, yKfDat(p1, 3) * bkDr + xdmDr, xKfDat(p1, 3) * bkDr + ymDr, ys(p1 + 1) * bkDr + xdmDr, xs(p1 + 1) * bkDr + ymDr)
					Next 
				End If
				
				If optSternformDreiD.Checked Then
					For p1 = 1 To PKt
						e.Graphics.DrawLine(Stift, ys(p1) * bkDr + xdmDr, xs(p1) * bkDr + ymDr, xdmDr, ymDr)
					Next 
				Else
					If chkPunktMitteAus.Checked = False Then
						e.Graphics.DrawEllipse(Stift, xdmDr - Punkt / 2, ymDr - Punkt / 2, Punkt, Punkt)
					End If
				End If
				
				Stift.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
				Stift.Width = BreiteDünn
				e.Graphics.DrawLine(Stift, xdmDr, 0, xdmDr, A4Höhe * 10)
				If chkRahmenKreis.Checked Then
					e.Graphics.DrawEllipse(Stift, xdmDr - bkDr * RahmenDurchmesser / 2, ymDr - bkDr * RahmenDurchmesser / 2, bkDr * RahmenDurchmesser, bkDr * RahmenDurchmesser)
					
				End If
				If chkRahmenQuadrat.Checked Then
					e.Graphics.DrawRectangle(Stift, xdmDr - bkDr * RahmenDurchmesser / 2, ymDr - bkDr * RahmenDurchmesser / 2, bkDr * RahmenDurchmesser, bkDr * RahmenDurchmesser)
				End If
				' Last page. Blatt goes back to 1 so that the next job starts with sheet 1.
				e.HasMorePages = False
				Blatt = 1
			End If
		End If
		Fo.Dispose()
		Stift.Dispose()
	End Sub
	
	Private Sub cmdDruckenVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDruckenVorschau.Click
		' Starts the preview with sheet 1 in two-sheet mode.
		Blatt = 1
		' Mono's preview leaves its own print controller on the document; without this a later
		' "Drucken" would print nothing.
		Dim Steuerung As System.Drawing.Printing.PrintController = PrintDocument1.PrintController
		PrintPreviewDialog1.ShowDialog()
		PrintDocument1.PrintController = Steuerung
	End Sub
	
	Private Sub cmdDrucken_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDrucken.Click
		' Starts a two-sheet job with the first half.
		Blatt = 1
		PrintDocument1.Print()
	End Sub
	''' <summary>
	''' Splits the full name at the last backslash, and the folder keeps its trailing backslash:
	''' D:\Sterne\a.stn gives Pfad D:\Sterne\ and DateiName a.stn. Without a backslash, both values
	''' stay as they were.
	''' </summary>
	Private Sub PfadDateinameTrennen()
		Dim a As Integer
		a = PfadUndDateiName.LastIndexOf("\")
		If a >= 0 Then
			Pfad = PfadUndDateiName.Substring(0, a + 1)
			DateiName = PfadUndDateiName.Substring(a + 1, Len(PfadUndDateiName) - a - 1)
		End If
	End Sub
	''' <summary>
	''' Same split for the image name; it writes the same Pfad as the data file, so both dialogs
	''' open in the last folder used.
	''' </summary>
	Private Sub PfadDateinameBildTrennen()
		Dim a As Integer
		a = PfadUndDateiNameBild.LastIndexOf("\")
		If a >= 0 Then
			Pfad = PfadUndDateiNameBild.Substring(0, a + 1)
			DateiNameBild = PfadUndDateiNameBild.Substring(a + 1, Len(PfadUndDateiNameBild) - a - 1)
		End If
	End Sub
	
	''' <summary>
	''' Lets the user drag a corner. With no button pressed, it searches every star copy for a
	''' corner within 8 px and remembers it in pGef. With the left button held on the hand cursor,
	''' it sets that corner's radius to the mouse distance from the matching centre, which reshapes
	''' every copy.
	''' </summary>
	Private Sub picStern_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStern.MouseMove
		Dim Button As Short = e.Button \ &H100000
		Dim x As Single
		Dim y As Single
		Dim erlaubt As Boolean
		
		x = e.X
		y = e.Y
		Tol = 8
		
		Dim p As Short
		Dim rD As Single
		Dim i As Integer
		
		' Maus ohne Taste: Ecke suchen
		If Button = 0 Then
			pGef = 0
			For i = 1 To AnzahlSterne
				xm = PosXpixel(i)
				ym = PosYpixel(i)
				For p = 1 To pMax
					' The hit test uses the unscaled bk, so in nested mode only the corners of the
					' full-size copy react.
					If Math.Abs(x - (xs(p) * bk + xm)) < Tol Then
						If Math.Abs(y - (ys(p) * bk + ym)) < Tol Then
							pGef = p
							Exit For
						End If
					End If
				Next 
				If pGef > 0 Then Exit For
			Next 
			If pGef > 0 Then
				picStern.Cursor = Cursors.Hand
			Else
				picStern.Cursor = Cursors.Default
			End If
		End If
		
		' linke Maustaste gedrückt: Ecke ziehen
		If picStern.Cursor = Cursors.Hand Then
			' The test is repeated against the corner's current position, which follows the mouse
			' because rs changed on the previous move. If the mouse gets 8 px or more ahead, the
			' drag stops and the cursor returns to default.
			If Button = 1 And pGef > 0 Then
				erlaubt = False
				For i = 1 To AnzahlSterne
					xm = PosXpixel(i)
					ym = PosYpixel(i)
					If Math.Abs(x - (xs(pGef) * bk + xm)) < Tol Then
						If Math.Abs(y - (ys(pGef) * bk + ym)) < Tol Then erlaubt = True
					End If
					If erlaubt = True Then Exit For
				Next 
				If erlaubt = True Then
					' Outside the margins, the point is replaced by the corner's current position.
					' rD then equals the old radius times bk, so the shape does not change.
					If x < LRand Or x > RRand Then
						x = xs(pGef) * bk + xm
						y = ys(pGef) * bk + ym
					End If
					If y < ORand Or y > URand Then
						y = ys(pGef) * bk + ym
						x = xs(pGef) * bk + xm
					End If
					
					' Distance from the star centre in pixels, with the height factor removed;
					' dividing by bk gives cm. rs is shared, so the corner moves on every star.
					' A flat star (height 0) gives no distance, so its radii stay unchanged.
					rD = Math.Sqrt((x - xm) ^ 2 + ((y - ym) / YFaktor) ^ 2)
					If pGef > 0 And YFaktor <> 0 Then rs(pGef) = rD / bk
					cmdRückstellen.Enabled = True
					' Marks a manual change: it enables the reset button, hides the tip side
					' length in Zeichnen and is saved with the file.
					Rückstellen = 1
					
					SternBerechnung()
					If KurveEin Then KurvenBerechnung()
					Zeichnen()
					
				Else
					picStern.Cursor = Cursors.Default
					
				End If
			End If
		End If
		
	End Sub
	
	Private Sub hsbRahmen_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbRahmen.Scroll
		
		' Only the frame size changes, so the drawing is redone without recalculating the corners.
		RahmenDurchmesser = hsbRahmen.Value / MassSchrittFaktor
		lblRahmen.Text = FormatNumber(RahmenDurchmesser, 1)
		
		Zeichnen()
	End Sub
	
	Private Sub chkRahmenKreis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRahmenKreis.CheckedChanged
		
		If chkRahmenKreis.Checked Then
			RahmenKreis = 1
		Else
			RahmenKreis = 0
		End If
		Zeichnen()
	End Sub
	
	Private Sub chkRahmenQuadrat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRahmenQuadrat.CheckedChanged
		If chkRahmenQuadrat.Checked Then
			RahmenQuadrat = 1
		Else
			RahmenQuadrat = 0
		End If
		
		Zeichnen()
	End Sub
	
	Private Sub picStern_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picStern.Paint
		' A repaint clears what Zeichnen drew through CreateGraphics, so the timer is re-armed to
		' draw again after the paint.
		TimerAufstart.Enabled = True
		AufstartFertig = False
	End Sub
	''' <summary>
	''' Polls the state to keep the controls consistent. Two-sheet mode and several stars exclude
	''' each other, and the bend reset button is enabled only while some offset is non-zero.
	''' </summary>
	Private Sub TimerBedienung_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBedienung.Tick
		
		If AbwKf(1) = 0 And AbwKf(2) = 0 And AbwKf(3) = 0 Then
			cmdKurveAus.Enabled = False
		Else
			cmdKurveAus.Enabled = True
		End If
		
		If ZweiA4Blätter = 1 Then
			gbxAnzahlSterne.Enabled = False
		Else
			gbxAnzahlSterne.Enabled = True
		End If
		
		If AnzahlSterne = 1 Then
			chkZweiA4.Enabled = True
		Else
			chkZweiA4.Enabled = False
		End If
		
		
	End Sub
	
	Private Sub optMassSchritte05cm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMassSchritte05cm.CheckedChanged
		' Only the step changes; MassSchrittUmschaltung rescales the bars while the diameters stay
		' the same.
		MassSchritte = 0.5!
		MassSchrittUmschaltung()
	End Sub
	
	Private Sub optMassSchritte01cm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMassSchritte01cm.CheckedChanged
		MassSchritte = 0.1!
		MassSchrittUmschaltung()
	End Sub
	
	
	''' <summary>
	''' Sets the factor and the bar maxima for the chosen step, then rewrites the bar values from
	''' ad, id and RahmenDurchmesser. Both steps allow 30 cm: 60 / 2 and 300 / 10. Any other step
	''' leaves the maxima alone but still rewrites the values with the current factor.
	''' </summary>
	Public Sub MassSchrittUmschaltung()
		Select Case MassSchritte
			Case 0.1!
				MassSchrittFaktor = 10
				hsbAussen.Maximum = 300
				hsbAussen.LargeChange = 1
				hsbAussen.SmallChange = 1
				hsbInnen.Maximum = 300
				hsbInnen.LargeChange = 1
				hsbInnen.SmallChange = 1
				hsbRahmen.Maximum = 300
				hsbRahmen.LargeChange = 1
				hsbRahmen.SmallChange = 1
			Case 0.5!
				MassSchrittFaktor = 2
				hsbAussen.Maximum = 60
				hsbAussen.LargeChange = 1
				hsbAussen.SmallChange = 1
				hsbInnen.Maximum = 60
				hsbInnen.LargeChange = 1
				hsbInnen.SmallChange = 1
				hsbRahmen.Maximum = 60
				hsbRahmen.LargeChange = 1
				hsbRahmen.SmallChange = 1
		End Select
		hsbAussen.Value = CInt(MassSchrittFaktor * ad)
		lblAussen.Text = FormatNumber(ad, 1)
		
		hsbInnen.Value = CInt(MassSchrittFaktor * id)
		lblInnen.Text = FormatNumber(id, 1)
		
		hsbRahmen.Value = CInt(MassSchrittFaktor * RahmenDurchmesser)
		lblRahmen.Text = FormatNumber(RahmenDurchmesser, 1)
	End Sub
	
	
	''' <summary>
	''' Computes the star centres in mm on a sheet for the chosen count, or puts them all at the
	''' sheet centre in nested mode, then converts them to picture pixels. Slots beyond the star
	''' count stay 0, which ends the drawing and printing loops.
	''' </summary>
	Public Sub PositionenBerechnen()
		
		Dim i As Integer
		Dim PixelProMm As Single
		Dim StartX As Integer
		Dim AbstandX As Integer
		Dim StartY As Integer
		Dim AbstandY As Integer
		
		' Löschung PosXmm, PosYmm
		Array.Clear(PosXmm, 0, PosXmm.Length)
		' Both arrays are cleared first so that a smaller count leaves no old positions to keep
		' those loops running.
		Array.Clear(PosYmm, 0, PosYmm.Length)
		
		' Berechnung Positionen
		If A4Höhe > 0 Then PixelProMm = picStern.ClientRectangle.Height / (A4Höhe * 10)
		
		If Aufeinander = 0 Then
			Select Case AnzahlSterne
				Case 1
					
					PosXmm(1) = A4Breite / 2 * 10
					PosYmm(1) = A4Höhe / 2 * 10
					
				Case 2
					' Two stars: i Mod 2 moves odd stars right, giving star 1 at (127, 82) mm and
					' star 2 at (82, 220) mm.
					StartX = 82
					AbstandX = 45
					StartY = 82
					AbstandY = 138
					
					For i = 1 To AnzahlSterne
						PosXmm(i) = StartX + (i Mod 2) * AbstandX
						PosYmm(i) = StartY + (i - 1) * AbstandY
					Next i
					
				' Four stars alternate between x = 152 and x = 60 mm and step down by 60 mm: y =
				' 60, 120, 180 and 240.
				Case 4
					StartX = 60
					AbstandX = 92
					StartY = 60
					AbstandY = 60
					
					For i = 1 To AnzahlSterne
						PosXmm(i) = StartX + (i Mod 2) * AbstandX
						PosYmm(i) = StartY + (i - 1) * AbstandY
					Next i
					
				' Six stars in three rows of two: odd i at x = 152 and even i at x = 60. The rows
				' fall at y = 60, 148 and 236, because (i − 1) is 0, 2 and 4 times 44.
				Case 6
					StartX = 60
					AbstandX = 92
					StartY = 60
					AbstandY = 44
					
					For i = 1 To AnzahlSterne Step 2
						PosXmm(i) = StartX + AbstandX
						PosXmm(i + 1) = StartX
						PosYmm(i) = StartY + (i - 1) * AbstandY
						PosYmm(i + 1) = StartY + (i - 1) * AbstandY
					Next i
					
			End Select
			
		Else ' Aufeinander = 1
			' In nested mode every copy shares the page centre; only the per-copy scale in
			' Zeichnen, SpeichernZeichnen and PrintPage sets them apart.
			For i = 1 To AnzahlSterne
				PosXmm(i) = A4Breite / 2 * 10
				PosYmm(i) = A4Höhe / 2 * 10
			Next i
		End If
		
		' Example: with a client height of 486 px, 486 / 297 ≈ 1.64,
		' so the single centre at (105, 148.5) mm lands near (172, 243) px.
		For i = 1 To 7
			PosXpixel(i) = CInt(PosXmm(i) * PixelProMm)
			PosYpixel(i) = CInt(PosYmm(i) * PixelProMm)
		Next i
		
	End Sub
	

End Class
