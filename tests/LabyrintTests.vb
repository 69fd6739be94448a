''' <summary>
''' Drives the game form through its key and event handlers and checks the maze, the statistics
''' labels, the messages and what is drawn. Each test starts from a new maze on default settings, 20
''' columns wide. Because the layout is new each time, a test finds its way with Weg from the walls
''' instead of assuming a layout. It reads colours with Kleur at cell centres. Covered cells draw
''' black, so a test shows that a cell is uncovered by finding the house colour or a grey there.
''' </summary>
Public Class LabyrintTests
    Inherits SpelBasis

    ''' <summary>
    ''' The house cell's colour as an ARGB integer, the form Kleur returns, so drawn pixels compare
    ''' directly: opaque, with red 255, green 215 and blue 0.
    ''' </summary>
    Private Shared ReadOnly Huis As Integer = Color.FromArgb(&HFF, &HD7, 0).ToArgb()

    <Fact>
    Public Sub Start_toontEenBedektNieuwLabyrintEnLegeStatistieken()
        Assert.Equal("0:00", Spel.TTijd.Text)
        Assert.Equal("0", Spel.TStappen.Text)
        Assert.Equal("0", Spel.TBedekking.Text)
        ' The position is shown one-based, column then row, so start cell (0, 0) reads "1 - 1".
        Assert.Equal("1 - 1", Spel.TPositie.Text)
        ' The kolommen setting holds the highest column index, so the default 19 means 20 columns.
        Assert.Equal(19, Vakken.GetUpperBound(0))
        ' At the start cell the cursor is drawn red, while the far corner, the house, is still
        ' black under the cover.
        Assert.Equal(Color.Red.ToArgb(), Kleur(0, 0))
        Assert.Equal(Color.Black.ToArgb(), Kleur(19, 19))
        Assert.Equal("Veel succes!", Veld(Bericht, "tekst"))
    End Sub

    <Fact>
    Public Sub Labyrint_isPerfectGeslotenEnVanDeIngesteldeGrootte()
        ' Settings hold upper bounds, so these give 10 columns by 7 rows, 70 cells in all.
        Global.Labyrint.My.Settings.kolommen = 9
        Global.Labyrint.My.Settings.rijen = 6
        Spel.nieuwLab(False)
        Dim v = Vakken
        Assert.Equal(9, v.GetUpperBound(0))
        Assert.Equal(6, v.GetUpperBound(1))
        ' Each cell is factor pixels wide, 20 by default, plus one pixel for the closing wall
        ' line: 20 * 10 + 1 = 201.
        Assert.Equal(20 * 10 + 1, Spel.LabTeken.Width)
        Dim gangen = 0
        For x = 0 To 9
            For y = 0 To 6
                Assert.True(v(x, y).x = x AndAlso v(x, y).y = y)
                ' Every wall is stored on both of its cells, so an east wall must match the
                ' neighbour's west wall, and the outer rim is closed all round.
                If x = 9 Then Assert.True(v(x, y).muurO) Else Assert.Equal(v(x, y).muurO, v(x + 1, y).muurW)
                If y = 6 Then Assert.True(v(x, y).muurZ) Else Assert.Equal(v(x, y).muurZ, v(x, y + 1).muurN)
                If x = 0 Then Assert.True(v(x, y).muurW)
                If y = 0 Then Assert.True(v(x, y).muurN)
                ' Counting only east and south openings counts each passage once.
                If Not v(x, y).muurO Then gangen += 1
                If Not v(x, y).muurZ Then gangen += 1
            Next
        Next
        Assert.Equal(70 - 1, gangen)
        ' With cells - 1 passages, reaching every cell from the start leaves no loop.
        Dim bereikt As New HashSet(Of Point) From {New Point(0, 0)}
        ' Breadth-first walk through open sides; HashSet.Add returns False for a cell already
        ' reached, so no cell is queued twice.
        Dim rij As New Queue(Of Point)(bereikt)
        Do While rij.Count > 0
            Dim p = rij.Dequeue()
            Dim buren As New List(Of Point)
            If Not v(p.X, p.Y).muurN Then buren.Add(New Point(p.X, p.Y - 1))
            If Not v(p.X, p.Y).muurO Then buren.Add(New Point(p.X + 1, p.Y))
            If Not v(p.X, p.Y).muurZ Then buren.Add(New Point(p.X, p.Y + 1))
            If Not v(p.X, p.Y).muurW Then buren.Add(New Point(p.X - 1, p.Y))
            For Each b In buren
                If bereikt.Add(b) Then rij.Enqueue(b)
            Next
        Loop
        Assert.Equal(70, bereikt.Count)
        Spel.nieuwLab(False)
        Dim tweede = Vakken
        ' nieuwLab builds a new array, so v still holds the first maze; index i maps to column i
        ' Mod 10 and row i \ 10, for example 23 to (3, 2), and at least one cell must differ.
        Assert.Contains(Enumerable.Range(0, 70), Function(i) Not tweede(i Mod 10, i \ 10).Equals(v(i Mod 10, i \ 10)))
    End Sub

    <Fact>
    Public Sub Pijltje_zetEenStapEnMarkeertHetVak()
        ' The first key of the route home always leads through an open side of the start cell.
        Dim open = Weg(0, 0)(0)
        ' The clock waits for the first key.
        Assert.False(Spel.Klok.Enabled)
        Druk(open)
        Dim p = Positie
        ' From (0, 0) one step reaches (1, 0) or (0, 1), whose coordinates both sum to 1.
        Assert.Equal(1, p.X + p.Y)
        ' Only the entered cell gets a track; the start cell is not marked.
        Assert.True(Vakken(p.X, p.Y).track)
        Assert.False(Vakken(0, 0).track)
        Assert.Equal("1", Spel.TStappen.Text)
        Assert.Equal((p.X + 1) & " - " & (p.Y + 1), Spel.TPositie.Text)
        Assert.True(Spel.Klok.Enabled)
    End Sub

    <Fact>
    Public Sub Pijlknoppen_volgenDeMurenVanHetVak()
        ' Buttons are listed north, east, south, west, the same order as muren, so index i pairs a
        ' button with its side.
        Dim knoppen = {Spel.UNoord, Spel.UOost, Spel.UZuid, Spel.UWest}
        Dim v = Vakken(0, 0)
        Dim muren = {v.muurN, v.muurO, v.muurZ, v.muurW}
        For i = 0 To 3
            ' A button's Tag is 1 when its side is open and 0 when walled, and its picture is one
            ' colour, read at pixel (0, 0).
            Assert.Equal(If(muren(i), 0, 1), CInt(knoppen(i).Tag))
            Assert.Equal(If(muren(i), &HFF404040, &HFF6495ED), CType(knoppen(i).BackgroundImage, Bitmap).GetPixel(0, 0).ToArgb())
            Roep(knoppen(i), "OnMouseEnter", EventArgs.Empty)
            ' Hovering lightens only an open button; a walled one keeps its dark grey.
            Assert.Equal(If(muren(i), &HFF404040, &HFFADD8E6), CType(knoppen(i).BackgroundImage, Bitmap).GetPixel(0, 0).ToArgb())
            ' Leaving again restores the picture before the next button is checked.
            Roep(knoppen(i), "OnMouseLeave", EventArgs.Empty)
        Next
        ' Every cell is reachable, so the start cell has an open side and IndexOf finds it.
        Dim open = Array.IndexOf(muren, False)
        CType(knoppen(open), Button).PerformClick()
        Assert.Equal("1", Spel.TStappen.Text)
    End Sub

    <Fact>
    Public Sub MurenEnRand_houdenDeCursorTegen()
        Dim v = Vakken(0, 0)
        ' North and west of (0, 0) are the rim; dicht is a third blocked side, taken as east when
        ' that is walled and otherwise as south.
        Dim dicht = If(v.muurO, Keys.Right, Keys.Down)
        For Each t In {Keys.Up, Keys.Left, dicht, Keys.Up, Keys.Left, dicht}
            Druk(t)
        Next
        ' None of the six presses moves the cursor or counts as a step, while the wall counter
        ' shows 4.
        Assert.Equal(New Point(0, 0), Positie)
        Assert.Equal("0", Spel.TStappen.Text)
        Assert.Equal(4, Veld(Spel, "aantalMuur"))
        Assert.Equal("Daar is een muur...", Veld(Bericht, "tekst"))
        ' The clock starts on the first arrow press, even against a wall.
        Assert.True(Spel.Klok.Enabled)
    End Sub

    <Fact>
    Public Sub Klok_toontMinutenEnSeconden()
        ' Each tick adds one second: 67 ticks give 1 minute and 7 seconds, with the seconds shown
        ' in two digits.
        For i = 1 To 67
            Roep(Spel.Klok, "OnTick", EventArgs.Empty)
        Next
        Assert.Equal("1:07", Spel.TTijd.Text)
    End Sub

    <Fact>
    Public Sub Huis_bereiken_stoptHetSpelEnToontDeOplossing()
        Dim pad = Weg(0, 0)
        Ga(pad)
        ' Reaching the house stops the clock, and the message reports the route length, here the
        ' key count.
        Assert.False(Spel.Klok.Enabled)
        Assert.Equal("Proficiat!" & vbNewLine & "U heeft het labyrint opgelost in " & pad.Count & " stappen.", Veld(Bericht, "tekst"))
        Assert.False(Spel.UOplossen.Enabled)
        ' All direction buttons show as blocked once the game is over.
        Assert.All({Spel.UNoord, Spel.UOost, Spel.UZuid, Spel.UWest}, Sub(k) Assert.Equal(0, CInt(k.Tag)))
        ' The solution is drawn from the start; its first step can only go east or south, since
        ' north and west are the rim.
        Assert.True(Vakken(0, 0).oplO Or Vakken(0, 0).oplZ)
        ' After the end the cursor reads (0, 0), and a further arrow neither moves it nor adds a
        ' step.
        Druk(pad(0))
        Assert.Equal(New Point(0, 0), Positie)
        ' A size change, such as restoring the window, lays the panel out again and keeps the game.
        Roep(Spel, "OnSizeChanged", EventArgs.Empty)
        Assert.Equal(CStr(pad.Count), Spel.TStappen.Text)
        ' The house stays uncovered after the new layout.
        Assert.Equal(Huis, Kleur(19, 19))
        Assert.All({Spel.UNoord, Spel.UOost, Spel.UZuid, Spel.UWest}, Sub(k) Assert.Equal(0, CInt(k.Tag)))
    End Sub

    <Fact>
    Public Sub Oplossen_tekentDeWegOpHetOnbedekteLabyrint()
        Dim pad = Weg(0, 0)
        ' Ctrl+O gives up: the maze is uncovered, the house shows and the arrows are blocked.
        Druk(Keys.O Or Keys.Control)
        Assert.Equal(Huis, Kleur(19, 19))
        Assert.Equal("Jammer..." & vbNewLine & "Hier is de oplossing...", Veld(Bericht, "tekst"))
        Assert.All({Spel.UNoord, Spel.UOost, Spel.UZuid, Spel.UWest}, Sub(k) Assert.Equal(0, CInt(k.Tag)))
        ' The flags mark exactly the cells of the one way, each pointing to the next cell.
        Dim v = Vakken
        Dim p As New Point(0, 0)
        Dim opWeg As New HashSet(Of Point) From {p}
        ' Follow the route key by key: the cell being left must point towards the next cell and
        ' the next cell back, so Right needs oplO here and oplW there.
        For Each t In pad
            Dim vak = v(p.X, p.Y)
            Select Case t
                Case Keys.Up : Assert.True(vak.oplN) : p.Y -= 1 : Assert.True(v(p.X, p.Y).oplZ)
                Case Keys.Right : Assert.True(vak.oplO) : p.X += 1 : Assert.True(v(p.X, p.Y).oplW)
                Case Keys.Down : Assert.True(vak.oplZ) : p.Y += 1 : Assert.True(v(p.X, p.Y).oplN)
                Case Keys.Left : Assert.True(vak.oplW) : p.X -= 1 : Assert.True(v(p.X, p.Y).oplO)
            End Select
            opWeg.Add(p)
        Next
        ' No flag is set on a cell off the route.
        For Each vak In v
            Assert.Equal(opWeg.Contains(New Point(vak.x, vak.y)), vak.oplN Or vak.oplO Or vak.oplZ Or vak.oplW)
        Next
    End Sub

    <Fact>
    Public Sub NieuwLabyrint_begintOpnieuwMetNulStatistieken()
        ' Three steps and one tick give non-zero statistics to reset.
        Ga(Weg(0, 0).Take(3))
        Roep(Spel.Klok, "OnTick", EventArgs.Empty)
        Dim oud = Vakken
        Spel.nieuwLab(False)
        ' A new maze is a new array, not the old one rewritten.
        Assert.NotSame(oud, Vakken)
        Assert.Equal(New Point(0, 0), Positie)
        Assert.False(Spel.Klok.Enabled)
        Assert.Equal({"0:00", "0", "0", "1 - 1"}, {Spel.TTijd.Text, Spel.TStappen.Text, Spel.TBedekking.Text, Spel.TPositie.Text})
        ' Solving is enabled again for the new maze.
        Assert.True(Spel.UOplossen.Enabled)
    End Sub

    <Fact>
    Public Sub Bedekking_knopEnToetsB_schakelenDeBedekking()
        ' The click turns the cover off: the house shows and the uncover count rises to 1.
        Roep(Spel.UBedekking, "OnClick", EventArgs.Empty)
        Assert.Equal("Bedekking uit", Spel.UBedekking.Text)
        Assert.Equal(Huis, Kleur(19, 19))
        Assert.Equal("1", Spel.TBedekking.Text)
        ' B turns the cover back on; covering again leaves the count at 1.
        Druk(Keys.B)
        Assert.Equal("Bedekking aan", Spel.UBedekking.Text)
        Assert.Equal(Color.Black.ToArgb(), Kleur(19, 19))
        Assert.Equal("1", Spel.TBedekking.Text)
    End Sub

    <Fact>
    Public Sub Shift_toontHetLabyrintZolangHetIngedruktIs()
        ' Auto-repeat sends KeyDown again while Shift is held; it counts once.
        Spel.Labyrint_KeyDown(Spel, New KeyEventArgs(Keys.ShiftKey))
        Spel.Labyrint_KeyDown(Spel, New KeyEventArgs(Keys.ShiftKey))
        ' The house shows while Shift is down, and the two KeyDowns are counted once.
        Assert.Equal(Huis, Kleur(19, 19))
        Assert.Equal("1", Spel.TBedekking.Text)
        Assert.Equal("Nieuwsgierig...?", Veld(Bericht, "tekst"))
        Spel.Labyrint_KeyUp(Spel, New KeyEventArgs(Keys.ShiftKey))
        ' Releasing Shift covers the maze again.
        Assert.Equal(Color.Black.ToArgb(), Kleur(19, 19))
        ' Disposing the message form makes Bericht return a fresh one, so a null tekst shows that
        ' the second Shift posted no message.
        Bericht.Dispose()
        Druk(Keys.ShiftKey)
        Assert.Equal("2", Spel.TBedekking.Text)
        Assert.Null(Veld(Bericht, "tekst"))
        ' With the cover switched off, Shift neither counts nor covers on release.
        Druk(Keys.B)
        Druk(Keys.ShiftKey)
        ' B switching the cover off counts as the third uncovering; the Shift press after it adds
        ' nothing.
        Assert.Equal("3", Spel.TBedekking.Text)
        Assert.Equal(Huis, Kleur(19, 19))
    End Sub

    <Fact>
    Public Sub Tracks_toetsT_toontDeBezochteVakken()
        Dim pad = Weg(0, 0)
        Ga(pad.Take(2))
        ' The first cell entered is (1, 0) after Right and (0, 1) after Down; after two steps the
        ' cursor has moved on from it.
        Dim p As New Point(If(pad(0) = Keys.Right, 1, 0), If(pad(0) = Keys.Down, 1, 0))
        ' Without tracks a visited cell in view draws dim grey; with tracks it draws light grey.
        Assert.Equal(Color.DimGray.ToArgb(), Kleur(p.X, p.Y))
        Druk(Keys.T)
        Assert.Equal("Tracks aan", Spel.UTracks.Text)
        Assert.Equal(Color.LightGray.ToArgb(), Kleur(p.X, p.Y))
        Druk(Keys.T)
        Assert.Equal("Tracks uit", Spel.UTracks.Text)
        Assert.Equal(Color.DimGray.ToArgb(), Kleur(p.X, p.Y))
    End Sub

    <Fact>
    Public Sub Bedekking_laatGrootteVakkenZienAlsCirkelOfVierkant()
        ' Cell (2, 2) lies in the 5 x 5 square but outside its circle; (2, 0) lies outside 3 x 3.
        Assert.Equal(Color.Black.ToArgb(), Kleur(2, 2))
        Assert.Equal(Color.DimGray.ToArgb(), Kleur(2, 0))
        ' With the square shape (2, 2) shows too.
        Global.Labyrint.My.Settings.vorm_cirkel = False
        Spel.LabTeken.Refresh()
        Assert.Equal(Color.DimGray.ToArgb(), Kleur(2, 2))
        ' Grootte 1 shrinks the view to 3 x 3, which covers (2, 0), two cells from the cursor.
        Global.Labyrint.My.Settings.grootte = 1
        Spel.LabTeken.Refresh()
        Assert.Equal(Color.Black.ToArgb(), Kleur(2, 0))
    End Sub
End Class
