''' <summary>
''' Help form that shows a fixed help text and closes when OK is clicked. On load it cuts the text
''' box content down to its first 39 lines plus one blank line. It then styles the headings: for
''' each fixed phrase it selects the phrase's first match and sets the selection's font, colour or
''' alignment.
''' </summary>
Public Class Help
    Private Sub KOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KOK.Click
        Me.Close()
    End Sub

    Private Sub Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Arr() As String

        ' Each font object is created once and reused for every heading of the same level.
        Dim Font8 As New Font("Tahoma", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim Font10B As New Font("Tahoma", 10, FontStyle.Bold, GraphicsUnit.Point)
        Dim Font9I As New Font("Tahoma", 9, FontStyle.Italic, GraphicsUnit.Point)

        'Vul de textbox
        With Me.THelp
            ' The array gets 40 slots: indices 0 to 38 come from the existing lines and index 39
            ' is blank, so the loop needs at least 39 lines to read.
            ReDim Arr(39)
            For I As Integer = 0 To 38
                Arr(I) = .Lines(I)
            Next
            Arr(39) = ""
            .Lines = Arr

            'Set format

            selectie("Labyrint")
            ' Only the first match of "Labyrint" is enlarged and centred as the title.
            .SelectionFont = New Font("Tahoma", 12, FontStyle.Bold, GraphicsUnit.Point)
            .SelectionAlignment = HorizontalAlignment.Center
            selectie("Door Jalvotra Galmedor/TelriTix")
            .SelectionFont = Font8
            .SelectionColor = Color.DarkGray
            .SelectionAlignment = HorizontalAlignment.Right

            selectie("Opbouw")
            .SelectionFont = Font10B

            selectie("Besturing")
            .SelectionFont = Font10B

            selectie("Knoppen")
            .SelectionFont = Font10B

            selectie("Bedekking aan/uit")
            .SelectionFont = Font9I

            selectie("Tracks aan/uit")
            .SelectionFont = Font9I

            selectie("Nieuw labyrint")
            .SelectionFont = Font9I

            selectie("Oplossen")
            .SelectionFont = Font9I

            ' Starting one character past the first "Opties" match selects its second occurrence,
            ' presumably its entry in the button list.
            selectie("Opties", .Find("Opties") + 1)
            .SelectionFont = Font9I

            selectie("Help")
            .SelectionFont = Font9I

            selectie("Nieuwpoort, 08-08-2009")
            .SelectionFont = Font8
            .SelectionColor = Color.DarkGray
            .SelectionAlignment = HorizontalAlignment.Right

        End With

    End Sub
    Sub selectie(ByVal Tekst As String, Optional ByVal Start As Integer = 0)
        ' Find returns the first match at or after Start, and the selection length equals the
        ' phrase, so the next style settings reach only that phrase.
        THelp.SelectionStart = THelp.Find(Tekst, Start, RichTextBoxFinds.None)
        THelp.SelectionLength = Tekst.Length
    End Sub

End Class
