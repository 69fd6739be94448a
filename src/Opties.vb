''' <summary>
''' An options form that loads the saved maze settings into its controls and, on confirmation,
''' writes them back to My.Settings and hands over to the main Labyrint form. Row and column counts
''' are stored one lower than the controls display, so loading adds 1 and saving subtracts 1.
''' Changing the factor recomputes how many cells fit in the Labyrint client area, caps the row and
''' column controls to that, and sets a flag. That flag decides whether opslaan may store the
''' dimensions. The radio groups are read back by control name through gekozenRadio.
''' </summary>
Public Class Opties

    ''' <summary>
    ''' Starts True. factor_veranderd sets it False when fewer than 5 rows or columns fit, and
    ''' opslaan then keeps the old factor, columns and rows.
    ''' </summary>
    Dim afmetingenOpslaan As Boolean = True

    Private Sub Opties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'laad de huidige, opgeslagen waarden in
        UFactor.Value = My.Settings.factor
        Dim kolommenTemp As Integer = My.Settings.kolommen + 1
        If kolommenTemp <= UKolommen.Maximum And kolommenTemp >= UKolommen.Minimum Then
            UKolommen.Value = kolommenTemp
        Else
            ' A saved count outside the control's range, for example from a larger screen, falls
            ' back to the largest count that fits.
            UKolommen.Value = UKolommen.Maximum
        End If
        Dim rijenTemp As Integer = My.Settings.rijen + 1
        If rijenTemp <= URijen.Maximum And rijenTemp >= URijen.Minimum Then
            URijen.Value = rijenTemp
        Else
            URijen.Value = URijen.Maximum
        End If
        If My.Settings.grootte = 2 Then
            U5x5.Checked = True
        Else
            U3x3.Checked = True
        End If
        If My.Settings.vorm_cirkel Then
            UCirkel.Checked = True
        Else
            UVierkant.Checked = True
        End If
        ' The saved cursor setting must be the name of a radio button directly inside UCursor,
        ' because First() throws when Find returns nothing.
        Dim cursorTemp As RadioButton = UCursor.Controls.Find(My.Settings.cursor, False).First()
        cursorTemp.Checked = True
        If My.Settings.mededelingen = True Then
            UMededelingen.Checked = True
        Else
            UMededelingen.Checked = False
        End If
        If My.Settings.geluid = True Then
            UGeluiden.Checked = True
        Else
            UGeluiden.Checked = False
        End If
    End Sub

    Private Sub KOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KOK.Click
        Dim uVraag As MsgBoxResult
        uVraag = MessageBox.Show("Sommige instellingen zijn pas van kracht wanneer een nieuw labyrint getekend wordt." & Chr(13) & Chr(10) & _
            "Wilt u een nieuw labyrint tekenen?", "Opslaan", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        ' Yes saves and redraws the maze, No saves without redrawing, and Cancel returns with the
        ' form still open and nothing saved.
        Select Case uVraag
            Case MsgBoxResult.Yes
                Me.opslaan()
                Labyrint.optiesToepassen()
                Labyrint.nieuwLab(False)
                Me.Close()
                Bericht.Bericht_Toon("De instellingen zijn opgeslagen.", 2000, 14)
            Case MsgBoxResult.No
                Me.opslaan()
                Labyrint.optiesToepassen()
                Me.Close()
                Bericht.Bericht_Toon("De instellingen zijn opgeslagen.", 2000, 14)
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub KAnnuleren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KAnnuleren.Click
        Me.Close()
    End Sub

    Public Sub opslaan()
        'afmetingen opslaan
        If afmetingenOpslaan Then
            My.Settings.factor = UFactor.Value
            ' Subtracting 1 undoes the +1 added in Opties_Load, so a control showing 24 stores 23.
            My.Settings.kolommen = UKolommen.Value - 1
            My.Settings.rijen = URijen.Value - 1
        Else
            MsgBox("De afmetingen worden niet opgeslagen, aangezien deze buiten het bereik van het scherm zijn.", MsgBoxStyle.Information, "Afmetingen opslaan")
        End If

        'grootte opslaan
        If gekozenRadio(UGrootte) = "U5x5" Then
            My.Settings.grootte = 2
        Else
            My.Settings.grootte = 1
        End If

        'vorm opslaan
        If gekozenRadio(UVorm) = "UVierkant" Then
            My.Settings.vorm_cirkel = False
        Else
            My.Settings.vorm_cirkel = True
        End If

        'cursor opslaan
        My.Settings.cursor = gekozenRadio(UCursor)

        'mededelingen opslaan
        My.Settings.mededelingen = UMededelingen.Checked

        'geluid opslaan
        My.Settings.geluid = UGeluiden.Checked

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Returns the name of the checked RadioButton among the direct children. If several are
    ''' checked, the last one wins, and if none is checked, it returns Nothing. Every child must be
    ''' a RadioButton, or the loop's cast fails.
    ''' </summary>
    Public Function gekozenRadio(ByVal sender As Control) As String
        gekozenRadio = Nothing
        For Each r As RadioButton In sender.Controls
            If r.Checked Then
                gekozenRadio = r.Name
            End If
        Next
    End Function

    Public Sub factor_veranderd()
        ' breedte is the width beside Statistieken and sets the column count. Example: width 800,
        ' Statistieken 200 and factor 25 give 600 / 25 - 1 = 23 columns and a slider maximum of
        ' 24.
        Dim breedte As Integer = Labyrint.ClientRectangle.Width - Labyrint.Statistieken.Width
        Dim hoogte As Integer = Labyrint.ClientRectangle.Height

        Dim aantalKolommen As Integer = Math.Floor(breedte / UFactor.Value) - 1
        ' For example, a height of 500 with factor 25 gives 20 - 1 = 19 rows.
        Dim aantalRijen As Integer = Math.Floor(hoogte / UFactor.Value) - 1

        ' Fewer than 5 rows or columns is rejected. If the factor is not yet at its minimum, a
        ' smaller one may still fit, so only a warning is shown.
        If (aantalKolommen < 5 Or aantalRijen < 5) And Not (UFactor.Value = UFactor.Minimum) Then
            afmetingenOpslaan = False
            MsgBox("De factor is te groot om op dit scherm een labyrint te tekenen." & Chr(13) & Chr(10) & _
                "Kies een kleinere factor.", MsgBoxStyle.Exclamation, "Factor te groot")
        ElseIf (aantalKolommen < 5 Or aantalRijen < 5) And UFactor.Value = UFactor.Minimum Then
            afmetingenOpslaan = False
            MsgBox("Op dit scherm kan met de huidige resolutie geen labyrint getekend worden." & _
                Chr(13) & Chr(10) & _
                "Neem contact op met de programmeur: Jan Peeters, programmeur@voorbeeld.example, +32-000-000000" & _
                Chr(13) & Chr(10) & _
                "Het programma wordt beëindigd.", MsgBoxStyle.Critical, "Schermresolutie te klein")
            Labyrint.Close()
        Else
            afmetingenOpslaan = True

            ' Maximum is the cell count plus 1, to match the +1 display offset. The current value
            ' is then lowered if it now exceeds that.
            URijen.Maximum = aantalRijen + 1
            If URijen.Value > URijen.Maximum Then
                URijen.Value = URijen.Maximum
            End If
            TRijen.Text = URijen.Value

            UKolommen.Maximum = aantalKolommen + 1
            If UKolommen.Value > UKolommen.Maximum Then
                UKolommen.Value = UKolommen.Maximum
            End If
            TKolommen.Text = UKolommen.Value
        End If
    End Sub

    Private Sub URijen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles URijen.ValueChanged
        TRijen.Text = URijen.Value
    End Sub

    Private Sub UKolommen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UKolommen.ValueChanged
        TKolommen.Text = UKolommen.Value
    End Sub

    Private Sub UFactor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UFactor.ValueChanged
        ' Each factor change rechecks the fit against the current Labyrint size.
        TFactor.Text = UFactor.Value
        factor_veranderd()
    End Sub
End Class
