''' <summary>
''' Runs a maze game on one form: maakLab carves a random maze into the vakkenMaster grid of labVak
''' cells, LabTeken_Paint draws that grid, and arrow keys or the four arrow buttons move the cursor
''' posX/posY through open walls. Each move goes through statistiekenUpdate, which refreshes the
''' arrow buttons via pijlen and, once the cursor reaches the bottom-right cell (aantX, aantY),
''' stops the clock and calls einde, which runs oplossenLab to mark the path from the start with
''' arrow flags. The grid, the cursor and the cover flags bedekt and controleBedekking are shared by
''' drawing, input and layout. A new game must run maakLab before afmetingen and statistiekenBouw,
''' because both read the sizes and cells that maakLab sets. An optional cover hides all but a
''' window around the cursor, and Shift lifts it while held.
''' </summary>
Public Class Labyrint
    ''' <summary>
    ''' One maze cell. The O side faces column x+1 and the Z side faces row y+1, as maakLab and the
    ''' key handlers use them.
    ''' </summary>
    Public Structure labVak
        ''' <summary>
        ''' Column and row of the cell in vakkenMaster.
        ''' </summary>
        Dim x, y As Integer
        ''' <summary>
        ''' True means a wall on that side. Each open passage is cleared on both cells it joins, so
        ''' the two flags of a shared side agree.
        ''' </summary>
        Dim muurN, muurO, muurZ, muurW As Boolean
        ''' <summary>
        ''' Solution arrows set by oplossenLab. Like the walls they are set in pairs, one on each
        ''' side of a step of the path.
        ''' </summary>
        Dim oplN, oplO, oplZ, oplW As Boolean
        ''' <summary>
        ''' Visited mark, used by maakLab while carving and reset and reused by oplossenLab while
        ''' searching.
        ''' </summary>
        Dim def As Boolean
        ''' <summary>
        ''' Set when the player steps onto the cell; drawn as a light trail when UTracks is checked.
        ''' </summary>
        Dim track As Boolean

        ''' <summary>
        ''' All walls default to True, so a new cell is closed on every side; the solution flags and
        ''' def start False and track keeps its default False.
        ''' </summary>
        Sub New(ByVal PositieX As Integer, ByVal PositieY As Integer, Optional ByVal Muur_N As Boolean = True, Optional ByVal Muur_O As Boolean = True, Optional ByVal Muur_Z As Boolean = True, Optional ByVal Muur_W As Boolean = True)
            'Omschrijving: In VB.NET moet er vermeld worden wat er moet gebeuren bij het aanmaken van een nieuwe variabele
            x = PositieX
            y = PositieY
            muurN = Muur_N
            muurO = Muur_O
            muurZ = Muur_Z
            muurW = Muur_W
            oplN = False
            oplO = False
            oplZ = False
            oplW = False
            def = False
        End Sub

    End Structure

    ''' <summary>
    ''' These fields are read once when the form is created. maakLab reads the sizes again for each
    ''' new maze, and optiesToepassen the other two after the options change.
    ''' </summary>
    Private fac As Integer = My.Settings.factor
    ''' <summary>
    ''' aantX and aantY are the highest column and row index, not counts: kolommen 9 gives columns 0
    ''' to 9, ten in all, and the goal sits at (aantX, aantY).
    ''' </summary>
    Private aantX As Integer = My.Settings.kolommen
    Private aantY As Integer = My.Settings.rijen
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds (aantX + 1) by (aantY + 1) cells.
    ''' </summary>
    Private vakkenMaster As labVak(,) = New labVak(aantX, aantY) {}
    ''' <summary>
    ''' Stack of cells for the carving walk in maakLab; oplossenLab declares its own local list with
    ''' the same name.
    ''' </summary>
    Private vakkenLijstVolgorde As New List(Of Point)
    Private posX, posY As Integer
    ''' <summary>
    ''' besturingAan gates all movement and is cleared once the maze is solved. controleBedekking is
    ''' the cover option; bedekt is whether the cover is drawn right now and drops to False while
    ''' Shift is held.
    ''' </summary>
    Private besturingAan, bedekt, controleBedekking As Boolean
    ''' <summary>
    ''' aantBedekking counts Shift peeks and switching the cover off; aantalMuur counts "wall"
    ''' messages, which stop after four per maze.
    ''' </summary>
    Private tijdMin, tijdSec, aantStappen, aantBedekking, aantalMuur As Integer
    Private mededelingen As Boolean = My.Settings.mededelingen
    Private geluid As Boolean = My.Settings.geluid

    'Nieuw labyrint tekenen.
    Private Sub Labyrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Maximized
        Me.MaximizeBox = False
        ' False skips the confirmation question, since there is no game to lose yet.
        nieuwLab(False)
        Me.Focus()
    End Sub

    'Tekening weergeven.
    Private Sub LabTeken_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles LabTeken.Paint
        'Vernieuwen voorzien.
        Dim DBuf As BufferedGraphicsContext
        Dim VakGrafica As BufferedGraphics
        DBuf = New BufferedGraphicsContext
        ' A fresh buffer per paint. Everything is drawn off-screen and Render copies it in one go,
        ' which avoids flicker. The buffer covers the whole drawing: Mono draws a buffer for a
        ' part of it without moving the origin, which left a copy of the top left corner there.
        VakGrafica = DBuf.Allocate(e.Graphics, LabTeken.ClientRectangle)
        Dim tekening As Graphics = VakGrafica.Graphics
        'Verklaren
        Dim KleurAchtergrondVakken As Brush = Brushes.DimGray
        Dim KleurAchtergrondLab As Color = Color.Black
        Dim KleurBaan As Brush = Brushes.LightGray
        Dim muurPen As New Pen(Color.Black, 2)
        tekening.Clear(KleurAchtergrondLab)

        'Te tekenen vakken bepalen en/of geheel labyrint tekenen.
        Dim xMin As Integer = 0
        Dim xMax As Integer = aantX
        Dim yMin As Integer = 0
        Dim yMax As Integer = aantY
        ' With the cover on, only cells within zicht of the cursor are drawn, clamped to the grid:
        ' zicht 2 and posX 1 give columns 0 to 3.
        Dim zicht As Integer = My.Settings.grootte
        If bedekt Then
            xMin = Math.Max(0, posX - zicht)
            xMax = Math.Min(aantX, posX + zicht)
            yMin = Math.Max(0, posY - zicht)
            yMax = Math.Min(aantY, posY + zicht)
        End If

        ' Inclusive bounds, because aantX and aantY are valid indexes.
        For x As Integer = xMin To xMax
            For y As Integer = yMin To yMax
                Dim V As labVak = vakkenMaster(x, y)
                'Grote vakken tekenen.
                tekening.FillRectangle(KleurAchtergrondVakken, x * fac, y * fac, fac + 1, fac + 1)
                'Baantjes tekenen als ze onderzocht zijn.
                If V.track And UTracks.Checked Then
                    tekening.FillRectangle(KleurBaan, x * fac, y * fac, fac, fac)
                End If
                ' Cursor tekenen.
                If besturingAan And posX = x And posY = y Then
                    'Track achter huidige cursor opmaken.
                    If vakkenMaster(posX, posY).track And UTracks.Checked Then
                        ' The cursor picture is looked up by name from the cursor setting plus
                        ' "_t" or "_s", matching the trail or plain background beneath it.
                        tekening.DrawImage(My.Resources.ResourceManager.GetObject(My.Settings.cursor & "_t"), posX * fac, posY * fac, fac, fac)
                    Else
                        tekening.DrawImage(My.Resources.ResourceManager.GetObject(My.Settings.cursor & "_s"), posX * fac, posY * fac, fac, fac)
                    End If
                End If

                'Oplossingspijlen tekenen.
                Dim oplossingsImage As String = Nothing
                ' Arrow pictures are named "opl_" plus t or s for the background, then one letter
                ' per set flag in the order n, z, o, w: oplN with oplO gives "opl_s_no".
                If V.track And UTracks.Checked Then
                    oplossingsImage = "opl_t_"
                Else
                    oplossingsImage = "opl_s_"
                End If
                If V.oplN Then oplossingsImage &= "n"
                If V.oplZ Then oplossingsImage &= "z"
                If V.oplO Then oplossingsImage &= "o"
                If V.oplW Then oplossingsImage &= "w"
                ' The prefix alone has six characters, so a longer name means at least one arrow
                ' is set.
                If oplossingsImage.Length() > 6 Then
                    tekening.DrawImage(My.Resources.ResourceManager.GetObject(oplossingsImage), x * fac, y * fac, fac + 1, fac + 1)
                End If
                'Doel tekenen.
                If x = aantX And y = aantY Then tekening.DrawImage(My.Resources.huis, aantX * fac, aantY * fac, fac, fac)
                'Muren tekenen.
                If V.muurN Then tekening.DrawLine(muurPen, x * fac, y * fac, (x + 1) * fac + 1, y * fac)
                If V.muurO Then tekening.DrawLine(muurPen, (x + 1) * fac, y * fac, (x + 1) * fac, (y + 1) * fac + 1)
                If V.muurZ Then tekening.DrawLine(muurPen, x * fac, (y + 1) * fac, (x + 1) * fac + 1, (y + 1) * fac)
                If V.muurW Then tekening.DrawLine(muurPen, x * fac, y * fac, x * fac, (y + 1) * fac + 1)
            Next
        Next

        ' The red ellipse is made transparent, so only the black corners outside the circle
        ' remain, and these cover the corners of the square window.
        If bedekt And My.Settings.vorm_cirkel Then
            ' Size of the visible square: 2 * zicht + 1 cells plus one pixel for the last wall
            ' line.
            Dim bitVorm As New Bitmap(fac * (zicht * 2 + 1) + 1, fac * (zicht * 2 + 1) + 1)
            Dim gVorm As Graphics = Graphics.FromImage(bitVorm)
            gVorm.Clear(KleurAchtergrondLab)
            gVorm.FillEllipse(Brushes.Red, 0, 0, fac * (zicht * 2 + 1) + 1, fac * (zicht * 2 + 1) + 1)
            bitVorm.MakeTransparent(Color.Red)
            gVorm.Dispose()
            ' Placed zicht cells up and left of the cursor so the circle is centred on it; near an
            ' edge the origin is negative and the overhanging part falls outside the drawing.
            tekening.DrawImage(bitVorm, fac * (posX - zicht), fac * (posY - zicht))
            bitVorm.Dispose()
        End If

        ' Copies the finished off-screen picture to the control in one step; the buffer, its
        ' context and the pen are freed after each paint.
        VakGrafica.Render()
        VakGrafica.Dispose()
        DBuf.Dispose()
        muurPen.Dispose()

    End Sub

    'Bestuuring met de pijltjes en de shift-toets.
    Public Sub Labyrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ignored after solving, when besturingAan is False.
        If besturingAan Then
            Select Case e.KeyCode
                Case Keys.Up
                    ' The clock starts on the first arrow press, even when that press hits a wall.
                    If Not Klok.Enabled Then Klok.Start()
                    ' A move needs the grid bound and no wall on the side of the current cell; the
                    ' target cell is then marked as walked.
                    If posY > 0 And Not vakkenMaster(posX, posY).muurN Then
                        posY -= 1
                        vakkenMaster(posX, posY).track = True
                        LabTeken.Refresh()
                        aantStappen += 1
                        ' Refreshes the arrow buttons and checks whether the new cell is the goal,
                        ' which ends the game.
                        statistiekenUpdate(False, True)
                    ElseIf aantalMuur < 4 And mededelingen Then
                        Call Bericht.Bericht_Toon("Daar is een muur...", 300, 10)
                        aantalMuur += 1
                    End If
                Case Keys.Right
                    If Not Klok.Enabled Then Klok.Start()
                    If posX < aantX And Not vakkenMaster(posX, posY).muurO Then
                        posX += 1
                        vakkenMaster(posX, posY).track = True
                        LabTeken.Refresh()
                        aantStappen += 1
                        statistiekenUpdate(False, True)
                    ElseIf aantalMuur < 4 And mededelingen Then
                        Call Bericht.Bericht_Toon("Daar is een muur...", 300, 10)
                        aantalMuur += 1
                    End If
                Case Keys.Down
                    If Not Klok.Enabled Then Klok.Start()
                    If posY < aantY And Not vakkenMaster(posX, posY).muurZ Then
                        posY += 1
                        vakkenMaster(posX, posY).track = True
                        LabTeken.Refresh()
                        aantStappen += 1
                        statistiekenUpdate(False, True)
                    ElseIf aantalMuur < 4 And mededelingen Then
                        Call Bericht.Bericht_Toon("Daar is een muur...", 300, 10)
                        aantalMuur += 1
                    End If
                Case Keys.Left
                    If Not Klok.Enabled Then Klok.Start()
                    If posX > 0 And Not vakkenMaster(posX, posY).muurW Then
                        posX -= 1
                        vakkenMaster(posX, posY).track = True
                        LabTeken.Refresh()
                        aantStappen += 1
                        statistiekenUpdate(False, True)
                    ElseIf aantalMuur < 4 And mededelingen Then
                        Call Bericht.Bericht_Toon("Daar is een muur...", 300, 10)
                        aantalMuur += 1
                    End If
                Case Keys.ShiftKey
                    ' Holding Shift repeats KeyDown, but bedekt is already False after the first
                    ' one, so a held key counts as a single peek.
                    If controleBedekking And bedekt Then
                        bedekt = toggle(bedekt)
                        LabTeken.Refresh()
                        aantBedekking += 1
                        statistiekenUpdate(False, False)
                        If aantBedekking = 1 And mededelingen Then
                            Call Bericht.Bericht_Toon("Nieuwsgierig...?", 500, 12)
                        End If
                    End If
            End Select
        End If
    End Sub
    'Bedekking opheffen na loslaten shift-toets.
    Public Sub Labyrint_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Puts the cover back when Shift is released, but only while the cover option is on.
        If besturingAan And e.KeyCode = Keys.ShiftKey And controleBedekking Then
            bedekt = toggle(bedekt)
            LabTeken.Refresh()
        End If

        'Sneltoetsen toevoegen
        If e.KeyCode = Keys.B Then
            UBedekking.Checked = toggle(UBedekking.Checked)
            UBedekking_Click(UBedekking, New System.EventArgs())
            statistiekenUpdate(False, False)
            LabTeken.Refresh()
        ElseIf e.KeyCode = Keys.T Then
            UTracks.Checked = toggle(UTracks.Checked)
            UTracks_CheckStateChanged(UTracks, New System.EventArgs())
            statistiekenUpdate(False, False)
            LabTeken.Refresh()
        ElseIf e.KeyCode = Keys.N And e.Control Then
            UNieuw_Click(sender, New System.EventArgs())
        ElseIf e.KeyCode = Keys.O And e.Control Then
            UOplossen_Click(sender, New System.EventArgs())
        ElseIf e.KeyCode = Keys.I And e.Control Then
            UOpties_Click(sender, New System.EventArgs())

        End If
    End Sub

    'Na vergroten of verkleinen labyrint en controles in venster wisselen.
    Private Sub Labyrint_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Maximized Then
            Me.MaximizeBox = True
            Me.WindowState = FormWindowState.Maximized
            Me.MaximizeBox = False
        End If
        ' Re-centres the maze and rebuilds the side panel layout for the new window size.
        afmetingen()
        ' Only the layout: the game being played keeps its counters and cover.
        statistiekenBouw(False)
    End Sub
    ''' <summary>
    ''' A button that gets focus hands it back to the drawing, so the keyboard keeps steering the
    ''' maze.
    ''' </summary>
    Private Sub Knoppen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UTracks.GotFocus, UOpties.GotFocus, UOplossen.GotFocus, UNieuw.GotFocus, UWest.GotFocus, UZuid.GotFocus, UOost.GotFocus, UNoord.GotFocus
        LabTeken.Focus()
    End Sub

    'Nieuw labyrint maken
    Public Sub nieuwLab(Optional ByVal vraag As Boolean = True)
        ' The confirmation can be skipped; Load uses False.
        If vraag Then
            Dim Antwoord As MsgBoxResult
            ' DialogResult.No and MsgBoxResult.No share the value 7, so the answer compares
            ' correctly.
            Antwoord = MessageBox.Show("Weet u zeker dat u een nieuw labyrint wil tekenen?" & vbNewLine & _
                                         "Het huidige zal niet opgeslagen worden.", "Nieuw labyrint...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Antwoord = MsgBoxResult.No Then Exit Sub
        End If

        If geluid Then My.Computer.Audio.Play(My.Resources.Begin, AudioPlayMode.Background)
        ' The solve button was disabled by einde at the end of the previous game.
        UOplossen.Enabled = True
        ' Order matters: maakLab sets the sizes and cells, afmetingen then sizes the drawing, and
        ' statistiekenBouw resets the counters and reads the start cell for the arrow buttons.
        maakLab()
        afmetingen()
        statistiekenBouw()
        besturingAan = True
        ' Allows up to four wall messages again for the new maze.
        aantalMuur = 0
        LabTeken.Refresh()
        If mededelingen Then Call Bericht.Bericht_Toon("Veel succes!", 1000, 14)
    End Sub

    'Labyrint aanmaken: alle vakken dicht, dan willekeurig gangen uithakken vanaf de start.
    Private Sub maakLab()
        ' The sizes take effect with each new maze, not while one is being played.
        fac = My.Settings.factor
        aantX = My.Settings.kolommen
        aantY = My.Settings.rijen
        ' A new array each time, so a size change in the settings takes effect here.
        vakkenMaster = New labVak(aantX, aantY) {}
        For x As Integer = 0 To aantX
            For y As Integer = 0 To aantY
                ' Every cell starts fully walled and unvisited.
                vakkenMaster(x, y) = New labVak(x, y)
            Next
        Next

        ' Depth-first walk with vakkenLijstVolgorde as its stack; def marks the cells already
        ' carved into, and a dead end backs up to the previous cell.
        Dim Willekeurig As New Random
        vakkenMaster(0, 0).def = True
        vakkenLijstVolgorde.Clear()
        vakkenLijstVolgorde.Add(New Point(0, 0))
        ' Each cell is pushed once, when it is first marked, so the loop ends after every cell is
        ' reached; each cell is then joined to the start by exactly one route.
        Do While vakkenLijstVolgorde.Count > 0
            Dim kolom As Integer = vakkenLijstVolgorde.Last.X
            Dim rij As Integer = vakkenLijstVolgorde.Last.Y
            'Onbezochte buren: 0 = N, 1 = O, 2 = Z, 3 = W.
            Dim buren As New List(Of Integer)
            ' Candidates must lie inside the grid and be unvisited. In a 2 by 2 grid the start
            ' (0,0) has only 1 (column 1) and 2 (row 1) to choose from.
            If rij > 0 AndAlso Not vakkenMaster(kolom, rij - 1).def Then buren.Add(0)
            If kolom < aantX AndAlso Not vakkenMaster(kolom + 1, rij).def Then buren.Add(1)
            If rij < aantY AndAlso Not vakkenMaster(kolom, rij + 1).def Then buren.Add(2)
            If kolom > 0 AndAlso Not vakkenMaster(kolom - 1, rij).def Then buren.Add(3)
            ' A dead end pops the cell and retries from the one beneath it on the stack.
            If buren.Count = 0 Then
                vakkenLijstVolgorde.RemoveAt(vakkenLijstVolgorde.Count - 1)
                Continue Do
            End If
            ' The wall is opened on both sides of the passage.
            Select Case buren(Willekeurig.Next(buren.Count))
                Case 0
                    vakkenMaster(kolom, rij).muurN = False
                    rij -= 1
                    vakkenMaster(kolom, rij).muurZ = False
                Case 1
                    vakkenMaster(kolom, rij).muurO = False
                    kolom += 1
                    vakkenMaster(kolom, rij).muurW = False
                Case 2
                    vakkenMaster(kolom, rij).muurZ = False
                    rij += 1
                    vakkenMaster(kolom, rij).muurN = False
                Case 3
                    vakkenMaster(kolom, rij).muurW = False
                    kolom -= 1
                    vakkenMaster(kolom, rij).muurO = False
            End Select
            ' The new cell becomes the top of the stack and the next cell to extend from.
            vakkenMaster(kolom, rij).def = True
            vakkenLijstVolgorde.Add(New Point(kolom, rij))
        Loop

        'Terug naar de start; de klok loopt pas bij de eerste pijl.
        posX = 0
        posY = 0
        Klok.Stop()
    End Sub

    'Labyrint zonder bedekking en zonder muren tekenen.
    Private Sub oplossenLab()
        ' The cursor is moved to the start and play is switched off, which also hides the cursor
        ' in the drawing.
        posX = 0
        posY = 0
        besturingAan = False

        'Aanmaken
        Dim L(,) As labVak = vakkenMaster
        ' L refers to the same array as vakkenMaster, so the resets and arrows below change the
        ' maze cells in place, keeping walls and tracks.
        For x As Integer = 0 To aantX
            For y As Integer = 0 To aantY
                L(x, y).def = False
                L(x, y).oplN = False
                L(x, y).oplO = False
                L(x, y).oplZ = False
                L(x, y).oplW = False
            Next
        Next
        'Start- / vertrekklaar maken
        Dim kolom, rij As Integer
        kolom = 0
        rij = 0

        'Lijst klaarmaken
        Dim vakkenLijstVolgorde As New List(Of Point)
        Dim Willekeurig As New Random
        Dim Rnd As Integer
        Dim muurMogelijkheden As New List(Of Integer)

        ' Depth-first search from the start until the goal cell is reached.
        Do Until kolom = aantX And rij = aantY
            muurMogelijkheden.Clear()

            Dim Noord As Boolean = True
            Dim Oost As Boolean = True
            Dim Zuid As Boolean = True
            Dim West As Boolean = True

            ' A step is possible only through an open wall and inside the grid; the neighbour must
            ' also not yet be visited.
            If L(kolom, rij).muurW Or kolom = 0 Then West = False
            If L(kolom, rij).muurO Or kolom = aantX Then Oost = False
            If L(kolom, rij).muurN Or rij = 0 Then Noord = False
            If L(kolom, rij).muurZ Or rij = aantY Then Zuid = False

            If Noord Then
                If Not L(kolom, rij - 1).def Then muurMogelijkheden.Add(0)
            End If
            If Oost Then
                If Not L(kolom + 1, rij).def Then muurMogelijkheden.Add(1)
            End If
            If Zuid Then
                If Not L(kolom, rij + 1).def Then muurMogelijkheden.Add(2)
            End If
            If West Then
                If Not L(kolom - 1, rij).def Then muurMogelijkheden.Add(3)
            End If

            ' A forward step pushes the current cell and sets the arrow pair between it and the
            ' chosen neighbour.
            If muurMogelijkheden.Count > 0 Then
                vakkenLijstVolgorde.Add(New Point(kolom, rij))
                Rnd = muurMogelijkheden(Willekeurig.Next(0, muurMogelijkheden.Count))
                L(kolom, rij).def = True
                Select Case Rnd
                    Case 0
                        L(kolom, rij).oplN = True
                        L(kolom, rij - 1).oplZ = True
                        rij -= 1
                    Case 1
                        L(kolom, rij).oplO = True
                        L(kolom + 1, rij).oplW = True
                        kolom += 1
                    Case 2
                        L(kolom, rij).oplZ = True
                        L(kolom, rij + 1).oplN = True
                        rij += 1
                    Case 3
                        L(kolom, rij).oplW = True
                        L(kolom - 1, rij).oplO = True
                        kolom -= 1
                End Select
                L(kolom, rij).def = True
            Else
                ' At a dead end the cell keeps def True so it is never tried again. Its only
                ' arrows link it to the top of the stack, and these are cleared on both sides
                ' before stepping back, so the remaining arrows always follow the stack.
                If vakkenLijstVolgorde.Count > 1 Then
                    L(kolom, rij).def = True
                    If L(kolom, rij).oplN Then
                        L(kolom, rij).oplN = False
                        L(vakkenLijstVolgorde.Last.X, vakkenLijstVolgorde.Last.Y).oplZ = False
                    End If
                    If L(kolom, rij).oplO Then
                        L(kolom, rij).oplO = False
                        L(vakkenLijstVolgorde.Last.X, vakkenLijstVolgorde.Last.Y).oplW = False
                    End If
                    If L(kolom, rij).oplZ Then
                        L(kolom, rij).oplZ = False
                        L(vakkenLijstVolgorde.Last.X, vakkenLijstVolgorde.Last.Y).oplN = False
                    End If
                    If L(kolom, rij).oplW Then
                        L(kolom, rij).oplW = False
                        L(vakkenLijstVolgorde.Last.X, vakkenLijstVolgorde.Last.Y).oplO = False
                    End If
                    kolom = vakkenLijstVolgorde.Last.X
                    rij = vakkenLijstVolgorde.Last.Y
                    L(kolom, rij).def = True
                    vakkenLijstVolgorde.RemoveAt(vakkenLijstVolgorde.Count - 1)
                Else
                    ' With one cell left on the stack the dead end is a neighbour of the start.
                    ' Its branch stays marked, the search restarts at (0,0), and the only arrows
                    ' left lie between the start and that neighbour, all inside this 4 by 4
                    ' corner.
                    If vakkenLijstVolgorde.First.X = 0 And vakkenLijstVolgorde.First.Y = 0 Then
                        L(kolom, rij).def = True
                        kolom = 0
                        rij = 0
                        vakkenLijstVolgorde.Clear()
                        For vX As Integer = 0 To 3
                            For vY As Integer = 0 To 3
                                L(vX, vY).oplN = False
                                L(vX, vY).oplO = False
                                L(vX, vY).oplZ = False
                                L(vX, vY).oplW = False
                            Next
                        Next
                    Else
                        ' Reached only if the stack does not begin at the start cell; the search
                        ' stops and leaves the arrows as they are.
                        MsgBox("Er is een fout opgetreden.", MsgBoxStyle.Critical, "Fout...")
                        Exit Do
                    End If
                End If
            End If
        Loop

        vakkenMaster = L

        ' The whole maze is shown with the path once it is solved.
        bedekt = False
        LabTeken.Refresh()
    End Sub
    'Einde van het spel behandelen
    Private Sub einde(ByVal zelf As Boolean)
        ' The solution path is drawn whether the player reached the goal or gave up.
        Call oplossenLab()
        UOplossen.Enabled = False
        ' zelf is True when the player walked to the goal; that message is shown even with
        ' messages off, while the give-up message depends on mededelingen.
        If zelf Then
            If geluid Then My.Computer.Audio.Play(My.Resources.Einde, AudioPlayMode.Background)
            Call Bericht.Bericht_Toon("Proficiat!" & vbNewLine & "U heeft het labyrint opgelost in " & aantStappen & " stappen.", 8000, 14)
        Else
            If Me.mededelingen Then
                If geluid Then My.Computer.Audio.Play(My.Resources.Einde_auto, AudioPlayMode.Background)
                Call Bericht.Bericht_Toon("Jammer..." & vbNewLine & "Hier is de oplossing...", 2000, 12)
            End If
        End If

    End Sub

    'Bepalen afmetingen van alle controles.
    Private Sub afmetingen()
        Dim breed As Integer = Me.ClientRectangle.Width
        Dim hoog As Integer = Me.ClientRectangle.Height
        'Grootte van labyrint aanpassen aan fac en grootte van het venster.
        LabTeken.Width = fac * (aantX + 1) + 1                                      'Breedte aanpassen zodat grote vakken
        ' The side panel takes a third of the window width and its full height.
        Statistieken.Width = Math.Floor(1 / 3 * breed)                              'evenveel ruimte krijgen als de rand.
        LabTeken.Height = fac * (aantY + 1) + 1                                     'Hoogte aanpassen zodat grote vakken
        Statistieken.Height = hoog                                                  'evenveel ruimte krijgen als de rand.
        'Locatie van labyrint aanpassen aan grootte van het venster.
        Dim b As Integer = breed - Statistieken.Width
        ' The maze is centred in the width left of the panel: a window 1200 wide leaves 800, so a
        ' maze 201 wide starts at x 299.
        Dim x As Integer = CInt(Math.Floor((b - LabTeken.Width) / 2))
        Dim y As Integer = CInt(Math.Floor((hoog - LabTeken.Height) / 2))
        LabTeken.Location = New Point(x, y)

    End Sub

    'Opties toepassen als er veranderingen zijn.
    Public Sub optiesToepassen()
        ' Called after the options change; the maze size settings wait for the next new maze.
        mededelingen = My.Settings.mededelingen
        geluid = My.Settings.geluid
    End Sub

    ''' <summary>
    ''' Returns the negation of its argument.
    ''' </summary>
    Public Function toggle(ByVal e As Boolean) As Boolean
        Return Not e
    End Function
    ''' <summary>
    ''' Pads to two digits for the seconds shown: 5 gives "05", 12 stays "12".
    ''' </summary>
    Public Function voegnultoe(ByVal g As Integer) As String
        If g < 10 Then Return "0" & CStr(g) Else Return CStr(g)
    End Function
    'Bepalen grootte Statistieken-venster
    Public Sub statistiekenBouw(Optional ByVal nulstellen As Boolean = True)
        Dim eX As Integer = Math.Floor(Statistieken.ClientSize.Width / 2)
        Dim eB As Integer = Statistieken.ClientSize.Width
        ' Space left after a 20 pixel top margin and 40 pixels for the help button at the bottom.
        Dim eH As Integer = Statistieken.ClientSize.Height - 20 - 40                            'Helft van het scherm bepalen
        ' The four sections take 9, 8, 8 and 8 thirty-thirds of eH, filling it exactly.
        Dim KHtijd As Integer = Math.Floor(eH * (3 / 11))                                       'Venster opdelen in 3 grote gedeeltes in verhouding met de volgorde van de info.
        Dim KHstap As Integer = Math.Floor(eH * (8 / 33))
        Dim KHbed As Integer = Math.Floor(eH * (8 / 33))
        Dim KHbes As Integer = Math.Floor(eH * (8 / 33))
        Dim Tussenruimte As Integer = 15                                                        'Tussenruimte bepalen tasseb vakken op 15 pixels.
        ' Spacing is 15 pixels unless eH / 33 is smaller. A panel 720 high gives eH 660; 660 / 33
        ' is 20, so 15 stays.
        If eH / 33 < Tussenruimte Then Tussenruimte = CInt(Math.Floor(eH * (1 / 33)))           'Als deze niet meer past, tussenruimte aanpassen.

        Dim Hoogp1 As Integer = 20                                                                              'Vuller bovenin
        ' Section tops: in the same example they fall at 20, 200, 360 and 520.
        Dim Hoogp2 As Integer = Hoogp1 + KHtijd                                                                 'Hoogte van KHtijd gesommeerd over p1 en de gegeven variabele.
        Dim Hoogp3 As Integer = Hoogp2 + KHstap                                                                 'Hoogte van KHstap gesommeerd over p2 en de gegeven variabele.
        Dim Hoogp4 As Integer = Hoogp3 + KHbed                                                                  'Hoogte van KHbed gesommeerd over p3 en de gegeven variabele.

        ' Each label ends 5 pixels left of the centre line and each value starts 5 pixels right of
        ' it.
        LTijd.Location = New Point(eX - 5 - LTijd.Width, Hoogp1)
        TTijd.Location = New Point(eX + 5, Hoogp1)
        LStappen.Location = New Point(eX - 5 - LStappen.Width, Hoogp1 + Tussenruimte * 2)
        TStappen.Location = New Point(eX + 5, Hoogp1 + Tussenruimte * 2)
        LBedekking.Location = New Point(eX - 5 - LBedekking.Width, Hoogp1 + Tussenruimte * 4)
        TBedekking.Location = New Point(eX + 5, Hoogp1 + Tussenruimte * 5)
        LPositie.Location = New Point(eX - 5 - LPositie.Width, Hoogp1 + Tussenruimte * 7)
        TPositie.Location = New Point(eX + 5, Hoogp1 + Tussenruimte * 7)

        ' The text is filled in before TShift.Width is used for centring, and cleared afterwards
        ' when the cover is off.
        TShift.Text = "Shift schakelt bedekking tijdelijk uit."

        UBedekking.Location = New Point(eX - CInt(Math.Floor(UBedekking.Width / 2)), Hoogp2)
        TShift.Location = New Point(eX - CInt(Math.Floor(TShift.Width / 2)), Hoogp2 + Tussenruimte * 2)
        UTracks.Location = New Point(eX - CInt(Math.Floor(UTracks.Width / 2)), Hoogp2 + Tussenruimte * 4)

        If Not bedekt Then
            TShift.Text = ""
        End If

        ' East and west buttons are spread over the section height less two spaces: 160 - 30 = 130
        ' puts west at eX - 65 and the right edge of east at eX + 65.
        KHbed -= Tussenruimte * 2
        UNoord.Location = New Point(eX - CInt(Math.Floor(UNoord.Width / 2)), Hoogp3)
        UOost.Location = New Point(eX + CInt(Math.Floor(KHbed / 2)) - UOost.Width, Hoogp3 + Tussenruimte * 2)
        UWest.Location = New Point(eX - CInt(Math.Floor(KHbed / 2)), Hoogp3 + Tussenruimte * 2)
        UZuid.Location = New Point(eX - CInt(Math.Floor(UZuid.Width / 2)), Hoogp3 + Tussenruimte * 4)

        UNieuw.Location = New Point(eX - UNieuw.Width - 5, Hoogp4)
        UOplossen.Location = New Point(eX + 5, Hoogp4)
        UOpties.Location = New Point(eX - CInt(Math.Floor(UOpties.Width / 2)), Hoogp4 + Tussenruimte * 4)

        UHelp.Location = New Point(eX - CInt(Math.Floor(UHelp.Width / 2)), Statistieken.ClientSize.Height - 40)

        'Achtergrond bepalen
        Dim AchterHorzX1 As Integer = eX - UOplossen.Width - 5
        Dim AchterHorzX2 As Integer = eX - CInt(Math.Floor(UOpties.Width / 2))
        Dim AchtervertY3 As Integer = eH - (UOplossen.Location.Y + UOplossen.Height) + 40
        If AchtervertY3 > AchterHorzX2 Then
            TAchtergrond.Width = AchterHorzX2   'Rechterhoek.
        Else
            TAchtergrond.Width = AchterHorzX1   'Linkerhoek.
        End If
        TAchtergrond.Height = TAchtergrond.Width
        ' Its bottom edge lies at eH + 40, which is 20 pixels above the bottom of the panel.
        TAchtergrond.Location = New Point(eB - TAchtergrond.Width, eH - TAchtergrond.Height + 40)

        ' With False only the layout changes, so a resize keeps the running game's counters and
        ' cover.
        If Not nulstellen Then Exit Sub
        'Klok nulstellen en agenda opmaken.
        tijdMin = 0
        tijdSec = 0
        aantStappen = 0
        aantBedekking = 0
        ' With the cursor at the start this also checks for the goal; in a one-cell grid the start
        ' is the goal and the game ends at once.
        statistiekenUpdate()

        ' The cover follows the button's checked state for the new game.
        If UBedekking.Checked Then
            controleBedekking = True
            bedekt = True
            UBedekking.Text = "Bedekking aan"
            TShift.Text = "Shift schakelt bedekking tijdelijk uit."
        Else
            controleBedekking = False
            bedekt = False
            UBedekking.Text = "Bedekking uit"
            TShift.Text = ""
            If Me.mededelingen Then Call Bericht.Bericht_Toon("Eens kijken hoe het in elkaar zit...", 1000, 12)
        End If

        Call pijlen()
    End Sub
    'Statistieken verkeren.
    Public Sub statistiekenUpdate(Optional ByVal oplossen As Boolean = False, Optional ByVal VerieuwPijlen As Boolean = True)
        ' VerieuwPijlen False, used by the clock and the toggles, skips the arrow buttons.
        If VerieuwPijlen Then
            Call pijlen(oplossen)
        End If
        ' At the goal all arrow buttons are disabled.
        If VerieuwPijlen And posX = aantX And posY = aantY Then Call pijlen(True)
        ' A solve request or reaching the goal stops the clock and ends the game; Not oplossen
        ' tells einde whether the player got there alone.
        If oplossen Or (posX = aantX And posY = aantY) Then
            Klok.Stop()
            Call einde(Not oplossen)
        End If
        TTijd.Text = CStr(tijdMin) & ":" & voegnultoe(tijdSec)
        TStappen.Text = CStr(aantStappen)
        TBedekking.Text = CStr(aantBedekking)
        ' Shown one-based, so the start cell reads "1 - 1".
        TPositie.Text = CStr(posX + 1) & " - " & CStr(posY + 1)
    End Sub
    'Klokdingen
    Private Sub Klok_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Klok.Tick
        ' Each tick counts as one second, rolling over into minutes at 60.
        tijdSec += 1
        If tijdSec >= 60 Then
            tijdSec = 0
            tijdMin += 1
        End If
        statistiekenUpdate(False, False)
    End Sub

    'Bedekking in- en uitschakelen.
    Private Sub UBedekking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UBedekking.Click
        ' Checking the cover turns the option and the cover on together.
        If sender.Checked Then
            controleBedekking = True
            bedekt = True
            sender.Text = "Bedekking aan"
            TShift.Text = "Shift schakelt bedekking tijdelijk uit."
        Else
            ' Switching the cover off counts as a peek.
            aantBedekking += 1
            controleBedekking = False
            bedekt = False
            sender.Text = "Bedekking uit"
            TShift.Text = ""
            If Me.mededelingen Then Call Bericht.Bericht_Toon("Eens kijken hoe het in elkaar zit...", 1000, 12)
        End If
        ' Updated after the count, so a click shows the new number at once.
        statistiekenUpdate(False, True)
        LabTeken.Refresh()
    End Sub
    'Tracks in- en uitschakelen.
    Private Sub UTracks_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UTracks.CheckStateChanged
        If sender.Checked Then
            sender.Text = "Tracks aan"
        Else
            sender.Text = "Tracks uit"
        End If
        LabTeken.Refresh()
    End Sub

    'Knop nieuw labyrint
    Private Sub UNieuw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNieuw.Click
        Call nieuwLab()
    End Sub

    'Knop oplossen
    Private Sub UOplossen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UOplossen.Click
        ' Disables the arrow buttons and ends the game as given up, which draws the solution
        ' through einde; oplossenLab then runs once more.
        statistiekenUpdate(True)
        Call oplossenLab()
    End Sub

    'Knop Opties
    Private Sub UOpties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UOpties.Click
        Call Opties.ShowDialog()
    End Sub

    'Knop Help
    Private Sub UHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UHelp.Click
        Call Help.ShowDialog()
    End Sub

    'Beschikbaarheid van pijlen instellen aan de hand van pos X en Y.
    Private Sub pijlen(Optional ByVal oplossen As Boolean = False)
        ' The arrow buttons follow the walls of the cursor cell; oplossen disables all four.
        Dim L As labVak = vakkenMaster(posX, posY)
        If L.muurN Or oplossen Then
            UNoord.BackgroundImage = My.Resources.pijl_n_niet
            UNoord.Cursor = Cursors.Default
            ' Tag 0 marks a disabled button and 1 an enabled one; MouseEnter reads it before
            ' showing the hover picture.
            UNoord.Tag = 0
        Else
            UNoord.BackgroundImage = My.Resources.pijl_n_rust
            UNoord.Cursor = Cursors.Hand
            UNoord.Tag = 1
        End If

        If L.muurO Or oplossen Then
            UOost.BackgroundImage = My.Resources.pijl_o_niet
            UOost.Cursor = Cursors.Default
            UOost.Tag = 0
        Else
            UOost.BackgroundImage = My.Resources.pijl_o_rust
            UOost.Cursor = Cursors.Hand
            UOost.Tag = 1
        End If

        If L.muurZ Or oplossen Then
            UZuid.BackgroundImage = My.Resources.pijl_z_niet
            UZuid.Cursor = Cursors.Default
            UZuid.Tag = 0
        Else
            UZuid.BackgroundImage = My.Resources.pijl_z_rust
            UZuid.Cursor = Cursors.Hand
            UZuid.Tag = 1
        End If

        If L.muurW Or oplossen Then
            UWest.BackgroundImage = My.Resources.pijl_w_niet
            UWest.Cursor = Cursors.Default
            UWest.Tag = 0
        Else
            UWest.BackgroundImage = My.Resources.pijl_w_rust
            UWest.Cursor = Cursors.Hand
            UWest.Tag = 1
        End If
    End Sub
    'Pijlen verkeren als de muis erop staat.
    Private Sub Pijlen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNoord.MouseEnter, UOost.MouseEnter, UZuid.MouseEnter, UWest.MouseEnter
        If sender.Tag = 1 Then
            ' The second character of the button name gives the direction letter: "UNoord" yields
            ' "n", selecting "pijl_n_actief".
            Dim S As String = Char.ToLower(sender.Name.Chars(1))
            sender.BackgroundImage = My.Resources.ResourceManager.GetObject("pijl_" & S & "_actief")
        End If
    End Sub
    Private Sub Pijlen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNoord.MouseLeave, UOost.MouseLeave, UZuid.MouseLeave, UWest.MouseLeave
        ' During play no cell has arrow flags. After solving, the path leaves the start east or
        ' south, so these flags keep the buttons disabled.
        If vakkenMaster(0, 0).oplO Or vakkenMaster(0, 0).oplZ Then
            Call pijlen(True)
        Else
            Call pijlen()
        End If

    End Sub

    Private Sub UNoord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNoord.Click
        ' Each button acts as the matching arrow key, so clicks follow the same wall checks and
        ' counting.
        Labyrint_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Up))
    End Sub

    Private Sub UOost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UOost.Click
        Labyrint_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Right))
    End Sub

    Private Sub UZuid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UZuid.Click
        Labyrint_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Down))
    End Sub

    Private Sub UWest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UWest.Click
        Labyrint_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Left))
    End Sub
End Class
