''' <summary>
''' Opens the options form over a game window of known size and checks how it shows stored settings
''' and how the factor limits the size sliders. It also checks what opslaan, optiesToepassen and
''' Cancel do. The sliders show counts of columns and rows, while the settings hold the highest
''' index, one less, so the tests check that offset both ways.
''' </summary>
Public Class OptiesTests
    Inherits SpelBasis

    ''' <summary>
    ''' The default Opties instance; SpelBasis disposes it after each test.
    ''' </summary>
    Private ReadOnly Opties As Global.Labyrint.Opties = Global.Labyrint.My.MyProject.Forms.Opties

    Public Sub New()
        ' A window of 900 x 450 leaves 600 px beside the statistics panel.
        Spel.ClientSize = New Size(900, 450)
    End Sub

    <Fact>
    Public Sub Opties_toontDeOpgeslagenInstellingenEnBewaartWijzigingen()
        With Global.Labyrint.My.Settings
            ' Stored values: kolommen 14 and rijen 40 are highest indices, and grootte 1 means 3 x
            ' 3.
            .factor = 30 : .kolommen = 14 : .rijen = 40 : .grootte = 1 : .vorm_cirkel = False
            .cursor = "cursor_c_g" : .mededelingen = False : .geluid = False
        End With
        Opties.Show()
        Assert.Equal(30, Opties.UFactor.Value)
        ' The slider shows the count, 14 + 1.
        Assert.Equal(15, Opties.UKolommen.Value)
        ' A stored size out of the slider's range falls back to its maximum.
        Assert.Equal(Opties.URijen.Maximum, Opties.URijen.Value)
        ' Each setting picks its radio button; the cursor string is the button's name.
        Assert.True(Opties.U3x3.Checked And Opties.UVierkant.Checked And Opties.cursor_c_g.Checked)
        Assert.False(Opties.UMededelingen.Checked Or Opties.UGeluiden.Checked)
        Opties.UKolommen.Value = 12
        Opties.U5x5.Checked = True
        Opties.cursor_s_b.Checked = True
        Opties.UGeluiden.Checked = True
        ' opslaan writes the settings and Reload rereads them, so the asserts see what was stored.
        Opties.opslaan()
        Global.Labyrint.My.Settings.Reload()
        With Global.Labyrint.My.Settings
            ' 12 columns are stored as 11, the clamped row slider as its maximum less one, and 5 x
            ' 5 as grootte 2; factor 30 is kept.
            Assert.Equal({30, 11, Opties.URijen.Maximum - 1, 2}, { .factor, .kolommen, .rijen, .grootte})
            Assert.Equal("cursor_s_b", .cursor)
            Assert.True(.geluid And Not .vorm_cirkel And Not .mededelingen)
        End With
    End Sub

    <Fact>
    Public Sub Factor_begrenstRijenEnKolommenTotHetVenster()
        Opties.Show()
        Opties.UFactor.Value = 30
        ' 600 px over 30 px cells fits 20 columns, and 450 px fits 15 rows.
        Assert.Equal(600 \ 30 - 1 + 1, Opties.UKolommen.Maximum)
        Assert.Equal(450 \ 30 - 1 + 1, Opties.URijen.Maximum)
        ' The default rijen of 19 means 20 rows, more than 15, so the slider clamps to 15 and its
        ' label follows.
        Assert.Equal(15, Opties.URijen.Value)
        Assert.Equal("15", Opties.TRijen.Text)
    End Sub

    <Fact>
    Public Sub OK_Ja_tekentEenNieuwLabyrintMetDeNieuweAfmetingen()
        Opties.Show()
        Opties.UFactor.Value = 30
        Opties.UKolommen.Value = 10
        Opties.URijen.Value = 8
        ' What KOK_Click does on Yes.
        Opties.opslaan()
        ' optiesToepassen and then nieuwLab give a 10 x 8 maze drawn at 30 px: 301 by 241.
        Spel.optiesToepassen()
        Spel.nieuwLab(False)
        Assert.Equal(9, Vakken.GetUpperBound(0))
        Assert.Equal(7, Vakken.GetUpperBound(1))
        Assert.Equal(New Size(30 * 10 + 1, 30 * 8 + 1), Spel.LabTeken.Size)
    End Sub

    <Fact>
    Public Sub OK_Nee_laatHetHuidigeLabyrintSpeelbaar()
        Dim oud = Vakken
        Opties.Show()
        Opties.UKolommen.Value = 10
        Opties.UMededelingen.Checked = False
        ' What KOK_Click does on No.
        Opties.opslaan()
        Spel.optiesToepassen()
        ' The slider's 10 is stored as 9.
        Assert.Equal(9, Global.Labyrint.My.Settings.kolommen)
        ' Messages are off at once: the edge says nothing.
        Bericht.Dispose()
        ' At (0, 0) Up runs into the rim.
        Druk(Keys.Up)
        Assert.Null(Veld(Bericht, "tekst"))
        ' The maze stays as it is and its house can be reached; the new size comes with a new maze.
        Assert.Same(oud, Vakken)
        Ga(Weg(0, 0))
        Assert.False(Spel.UOplossen.Enabled)
        ' A new maze picks up the stored size.
        Spel.nieuwLab(False)
        Assert.Equal(9, Vakken.GetUpperBound(0))
    End Sub

    <Fact>
    Public Sub Annuleren_bewaartNiets()
        Opties.Show()
        Opties.UKolommen.Value = 10
        Opties.UCirkel.Checked = False
        ' Cancel hides the form; after Reload the default 19 shows that nothing was written.
        Opties.KAnnuleren.PerformClick()
        Assert.False(Opties.Visible)
        Global.Labyrint.My.Settings.Reload()
        Assert.Equal(19, Global.Labyrint.My.Settings.kolommen)
    End Sub

    <Fact>
    Public Sub GekozenRadio_geeftDeAangevinkteOfNiets()
        Opties.Show()
        ' gekozenRadio returns the name of the checked radio in a group, or Nothing when none is
        ' checked.
        Assert.Equal("UCirkel", Opties.gekozenRadio(Opties.UVorm))
        Opties.UCirkel.Checked = False
        Assert.Null(Opties.gekozenRadio(Opties.UVorm))
    End Sub
End Class
