' Shows a message in this form, centred over Labyrint's LabTeken, by fading it in, holding it,
' then fading it out and closing. Bericht_Toon measures the text, sizes and places the form and
' starts Timer. Timer_Tick then drives the sequence through the shared fade, fadeStep and
' fadeFactor fields. Clicks and Escape or Enter cut the message short, and key events are
' forwarded to Labyrint.
Imports System.Threading

Public Class Bericht

    Private tekst As String = Nothing
    Private teken As Boolean = False
    Private fade As Boolean = False
    Private fadeStep As Integer = 5
    ''' <summary>
    ''' Opacity in percent, from 0 up to maxOpacity.
    ''' </summary>
    Private fadeFactor As Integer = 0
    Private tekstInterval As Integer = 5000
    Private maxOpacity As Integer = 85
    Private letter As Font
    Private format As StringFormat
    Private grootte As SizeF

    Public Sub Bericht_Toon(ByVal Bericht As String, ByVal Tijd As Integer, ByVal FontGrootte As Integer)
        Dim X As Integer
        Dim Y As Integer

        ' A message already on screen has its timer stopped, so the new one restarts from zero
        ' opacity.
        If Me.Visible Then Timer.Stop()
        tekst = Bericht
        tekstInterval = Tijd
        If letter IsNot Nothing Then letter.Dispose()
        letter = New Font("Tahoma", FontGrootte, FontStyle.Regular, GraphicsUnit.Point)
        Dim grafiek As Graphics = Me.CreateGraphics
        If format IsNot Nothing Then format.Dispose()
        format = New StringFormat
        With format
            .Alignment = StringAlignment.Center
        End With
        ' The width is capped at the screen's working-area width, so long text wraps and grootte
        ' grows in height.
        grootte = grafiek.MeasureString(tekst, letter, My.Computer.Screen.WorkingArea.Width, format)

        ' The 20 pixels give a 10-pixel margin on each side, matching the offset in Bericht_Paint.
        ClientSize = New Size(CInt(grootte.Width) + 20, CInt(grootte.Height) + 20)

        grafiek.Dispose()

        X = Labyrint.Location.X + Labyrint.LabTeken.Location.X + CInt(Math.Floor((Labyrint.LabTeken.Width / 2)) - Math.Floor((Size.Width / 2)))
        ' The title bar and border height of Labyrint (Height minus ClientSize.Height) is added to
        ' LabTeken's client-relative Y.
        Y = Labyrint.Location.Y + (Labyrint.Height - Labyrint.ClientSize.Height) + Labyrint.LabTeken.Location.Y + CInt(Math.Floor((Labyrint.LabTeken.Height / 2)) - Math.Floor((Size.Height / 2)))
        Location = New Point(X, Y)

        Timer.Interval = 30
        fade = True
        fadeStep = 5
        Opacity = 0
        teken = True
        fadeFactor = 0
        Show()
        If Me.Visible Then Refresh()
        Timer.Start()

    End Sub

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub Bericht_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' During fade-in, the -10 step reverses it at once. While holding, the direct tick starts
        ' fade-out, which resets the step to -5.
        If fadeStep > 0 Then
            fadeStep = -10
            If Not fade Then
                Timer_Tick(sender, New System.EventArgs)
            End If
        End If
    End Sub

    Private Sub Bericht_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then
            If fadeStep > 0 Then
                fadeStep = -10
                If Not fade Then
                    Timer_Tick(sender, New System.EventArgs)
                End If
            End If
        End If
        Labyrint.Labyrint_KeyDown(sender, e)
    End Sub

    Private Sub Bericht_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Labyrint.Labyrint_KeyUp(sender, e)
    End Sub

    Private Sub Bericht_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If teken Then
            With e.Graphics
                ' With centred alignment, x marks the middle of the text.
                .DrawString(tekst, letter, Brushes.White, CInt(10 + Math.Floor(grootte.Width / 2)), 10, format)
            End With
        End If
    End Sub

    Private Sub Bericht_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Mono raises Shown while the main window is still being shown at the start, so the raise
        ' waits until that is done.
        BeginInvoke(New MethodInvoker(AddressOf BringToFront))
    End Sub

    ''' <summary>
    ''' For example, fade-in goes 0, 5 … 85, then 90 is clamped to 85 and the timer waits
    ''' tekstInterval. Fade-out then drops by 5 every 40 ms, and reaching -5 closes the form.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        If fade Then
            fadeFactor += fadeStep
            If fadeFactor < 0 Then
                Timer.Stop()
                teken = False
                letter.Dispose()
                format.Dispose()
                Me.Close()
                Labyrint.Focus()
            ElseIf fadeFactor > maxOpacity Then
                fadeFactor = maxOpacity
                Timer.Interval = tekstInterval
                Timer.Start()
                fade = False
            End If
            Opacity = fadeFactor / 100
        Else
            fade = True
            fadeStep = -5
            Timer.Interval = 40
        End If
    End Sub

End Class
