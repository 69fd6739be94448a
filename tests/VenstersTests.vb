''' <summary>
''' Checks the help window's formatted text and its OK button. It also checks the Bericht message
''' form: it fades in, waits, fades out and disposes itself, ends early on Escape or a click, and
''' passes keys on to the game.
''' </summary>
Public Class VenstersTests
    Inherits SpelBasis

    <Fact>
    Public Sub Help_toontDeOpgemaakteTekstEnSluit()
        Dim h = Global.Labyrint.My.MyProject.Forms.Help
        h.Show()
        With h.THelp
            ' Lines is zero-based, so this is the 39th line of the help text.
            Assert.Equal("Nieuwpoort, 08-08-2009", .Lines(38))
            .Select(0, 8)
            Assert.True(.SelectionFont.Bold And .SelectionFont.Size = 12)
            .Select(.Find("Besturing"), 9)
            Assert.True(.SelectionFont.Bold)
            ' Only the second "Opties", the button, is styled.
            .Select(.Find("Opties"), 6)
            Assert.False(.SelectionFont.Italic)
            ' Searching from one past the first match finds the second Opties.
            .Select(.Find("Opties", .SelectionStart + 1, RichTextBoxFinds.None), 6)
            Assert.True(.SelectionFont.Italic)
        End With
        h.KOK.PerformClick()
        Assert.False(h.Visible)
    End Sub

    <Fact>
    Public Sub Bericht_komtOpBlijftEnVerdwijnt()
        Dim b = Bericht
        Dim hoogste As Double = 0
        Dim klok = Stopwatch.StartNew()
        ' Tracks the highest opacity reached until the start message disposes itself.
        Assert.True(Wacht(Function()
                              hoogste = Math.Max(hoogste, b.Opacity)
                              Return b.IsDisposed
                          End Function, 5000))
        Assert.Equal(0.85, hoogste, 2)
        ' "Veel succes!" is held for a second between fading in and out.
        Assert.InRange(klok.ElapsedMilliseconds, 1000, 5000)
    End Sub

    <Fact>
    Public Sub Bericht_klikOfEscape_beeindigtHetVroeger()
        Dim b = Bericht
        b.Bericht_Toon("Even wachten", 8000, 12)
        ' Shows a new message and waits until it has fully faded in.
        Assert.True(Wacht(Function() b.Opacity >= 0.85, 2000))
        Roep(b, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.True(Wacht(Function() b.IsDisposed, 2000))
        b = Bericht
        b.Bericht_Toon("Even wachten", 8000, 12)
        Roep(b, "OnClick", EventArgs.Empty)
        Assert.True(Wacht(Function() b.IsDisposed, 2000))
    End Sub

    <Fact>
    Public Sub Bericht_geeftToetsenDoorAanHetSpel()
        Dim open = Weg(0, 0)(0)
        ' Bericht hands a key down and a key up to the game: the arrow moves the cursor one cell
        ' and T switches tracks on.
        Roep(Bericht, "OnKeyDown", New KeyEventArgs(open))
        Roep(Bericht, "OnKeyUp", New KeyEventArgs(Keys.T))
        Assert.Equal(1, Positie.X + Positie.Y)
        Assert.Equal("Tracks aan", Spel.UTracks.Text)
    End Sub
End Class
