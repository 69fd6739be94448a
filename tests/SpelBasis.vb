Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the main form as the program does, from the default settings, and closes every form
''' after the test.
''' </summary>
Public MustInherit Class SpelBasis
    Implements IDisposable

    ''' <summary>
    ''' The program's default main form instance, shown afresh for each test.
    ''' </summary>
    Protected ReadOnly Spel As Global.Labyrint.Labyrint

    Protected Sub New()
        ' Reset puts every setting back to its default before the form loads, so no test sees
        ' another's changes; showing the form starts a new maze.
        Global.Labyrint.My.Settings.Reset()
        Spel = Global.Labyrint.My.MyProject.Forms.Labyrint
        Spel.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the list first, because each disposed form leaves Application.OpenForms
        ' during the loop; disposal also makes My.Forms create new instances for the next test.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    Protected Shared Function Veld(doel As Object, naam As String) As Object
        ' Reads a private instance field by name; the field must be declared on the object's own
        ' type.
        Return doel.GetType().GetField(naam, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(doel)
    End Function

    ''' <summary>Calls a method that is not public, as the event it handles would.</summary>
    Protected Shared Sub Roep(doel As Object, naam As String, ParamArray args As Object())
        ' Walks up the base types until one declares the method, since handlers such as OnClick or
        ' OnTick are declared on a framework base class, not on the form or timer.
        Dim t As Type = doel.GetType()
        Do Until t.GetMethod(naam, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) IsNot Nothing
            t = t.BaseType
        Loop
        t.GetMethod(naam, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Invoke(doel, args)
    End Sub

    Protected ReadOnly Property Vakken As Global.Labyrint.Labyrint.labVak(,)
        Get
            ' The maze's cell grid, indexed (column, row).
            Return CType(Veld(Spel, "vakkenMaster"), Global.Labyrint.Labyrint.labVak(,))
        End Get
    End Property

    Protected ReadOnly Property Positie As Point
        Get
            Return New Point(CInt(Veld(Spel, "posX")), CInt(Veld(Spel, "posY")))
        End Get
    End Property

    Protected Sub Druk(toets As Keys)
        ' Calls the form's handlers directly with a press and its release, without real input.
        Spel.Labyrint_KeyDown(Spel, New KeyEventArgs(toets))
        Spel.Labyrint_KeyUp(Spel, New KeyEventArgs(toets))
    End Sub

    Protected Sub Ga(toetsen As IEnumerable(Of Keys))
        For Each t In toetsen
            Druk(t)
        Next
    End Sub

    ''' <summary>The keys from (x, y) to the house along open passages, or Nothing past a dead end.</summary>
    Protected Function Weg(x As Integer, y As Integer, Optional vanX As Integer = -1, Optional vanY As Integer = -1) As List(Of Keys)
        ' A depth-first search that never steps back to the cell it came from, which in a maze
        ' without loops is enough to end. On the way back from the house each level puts its key
        ' in front, so a route Right then Down comes back as {Right, Down}.
        Dim v = Vakken
        If x = v.GetUpperBound(0) AndAlso y = v.GetUpperBound(1) Then Return New List(Of Keys)
        Dim toetsen = {Keys.Up, Keys.Right, Keys.Down, Keys.Left}
        Dim dx = {0, 1, 0, -1}
        Dim dy = {-1, 0, 1, 0}
        Dim muur = {v(x, y).muurN, v(x, y).muurO, v(x, y).muurZ, v(x, y).muurW}
        For i = 0 To 3
            If muur(i) OrElse (x + dx(i) = vanX AndAlso y + dy(i) = vanY) Then Continue For
            Dim rest = Weg(x + dx(i), y + dy(i), x, y)
            If rest IsNot Nothing Then
                rest.Insert(0, toetsen(i))
                Return rest
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>The colour at the middle of cell (x, y) as the maze is drawn now.</summary>
    Protected Function Kleur(x As Integer, y As Integer) As Integer
        Dim fac = Global.Labyrint.My.Settings.factor
        ' The panel is drawn anew into a bitmap and sampled at the cell centre: with factor 20,
        ' cell (19, 19) is read at pixel (390, 390).
        Using b As New Bitmap(Spel.LabTeken.Width, Spel.LabTeken.Height)
            Spel.LabTeken.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
            Return b.GetPixel(x * fac + fac \ 2, y * fac + fac \ 2).ToArgb()
        End Using
    End Function

    Protected Shared Function Wacht(klaar As Func(Of Boolean), ms As Integer) As Boolean
        ' Polls until the condition holds or ms pass, pumping messages so timers and fades keep
        ' running, then reports the last check.
        Dim klok = Stopwatch.StartNew()
        Do Until klaar() OrElse klok.ElapsedMilliseconds > ms
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return klaar()
    End Function

    Protected Shared ReadOnly Property Bericht As Global.Labyrint.Bericht
        Get
            ' My.Forms returns a new Bericht after the old one is disposed.
            Return Global.Labyrint.My.MyProject.Forms.Bericht
        End Get
    End Property
End Class
