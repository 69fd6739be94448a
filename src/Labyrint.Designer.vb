<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Labyrint
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Labyrint))
        Me.Statistieken = New System.Windows.Forms.Panel()
        Me.TAchtergrond = New System.Windows.Forms.PictureBox()
        Me.TShift = New System.Windows.Forms.Label()
        Me.UHelp = New System.Windows.Forms.Label()
        Me.UOpties = New System.Windows.Forms.Button()
        Me.UOplossen = New System.Windows.Forms.Button()
        Me.UNieuw = New System.Windows.Forms.Button()
        Me.UWest = New System.Windows.Forms.Button()
        Me.UZuid = New System.Windows.Forms.Button()
        Me.UOost = New System.Windows.Forms.Button()
        Me.UNoord = New System.Windows.Forms.Button()
        Me.UTracks = New System.Windows.Forms.CheckBox()
        Me.UBedekking = New System.Windows.Forms.CheckBox()
        Me.TPositie = New System.Windows.Forms.Label()
        Me.LPositie = New System.Windows.Forms.Label()
        Me.TBedekking = New System.Windows.Forms.Label()
        Me.LTijd = New System.Windows.Forms.Label()
        Me.LBedekking = New System.Windows.Forms.Label()
        Me.TStappen = New System.Windows.Forms.Label()
        Me.LStappen = New System.Windows.Forms.Label()
        Me.TTijd = New System.Windows.Forms.Label()
        Me.Klok = New System.Windows.Forms.Timer(Me.components)
        Me.Uitleg = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabTeken = New System.Windows.Forms.PictureBox()
        Me.Statistieken.SuspendLayout()
        CType(Me.TAchtergrond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabTeken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Statistieken
        '
        Me.Statistieken.BackColor = System.Drawing.Color.Maroon
        Me.Statistieken.Controls.Add(Me.TAchtergrond)
        Me.Statistieken.Controls.Add(Me.TShift)
        Me.Statistieken.Controls.Add(Me.UHelp)
        Me.Statistieken.Controls.Add(Me.UOpties)
        Me.Statistieken.Controls.Add(Me.UOplossen)
        Me.Statistieken.Controls.Add(Me.UNieuw)
        Me.Statistieken.Controls.Add(Me.UWest)
        Me.Statistieken.Controls.Add(Me.UZuid)
        Me.Statistieken.Controls.Add(Me.UOost)
        Me.Statistieken.Controls.Add(Me.UNoord)
        Me.Statistieken.Controls.Add(Me.UTracks)
        Me.Statistieken.Controls.Add(Me.UBedekking)
        Me.Statistieken.Controls.Add(Me.TPositie)
        Me.Statistieken.Controls.Add(Me.LPositie)
        Me.Statistieken.Controls.Add(Me.TBedekking)
        Me.Statistieken.Controls.Add(Me.LTijd)
        Me.Statistieken.Controls.Add(Me.LBedekking)
        Me.Statistieken.Controls.Add(Me.TStappen)
        Me.Statistieken.Controls.Add(Me.LStappen)
        Me.Statistieken.Controls.Add(Me.TTijd)
        Me.Statistieken.Dock = System.Windows.Forms.DockStyle.Right
        Me.Statistieken.Location = New System.Drawing.Point(561, 0)
        Me.Statistieken.Name = "Statistieken"
        Me.Statistieken.Size = New System.Drawing.Size(217, 417)
        Me.Statistieken.TabIndex = 4
        '
        'TAchtergrond
        '
        Me.TAchtergrond.Image = Global.Labyrint.My.Resources.Resources.Achtergrond
        Me.TAchtergrond.Location = New System.Drawing.Point(164, 366)
        Me.TAchtergrond.Name = "TAchtergrond"
        Me.TAchtergrond.Size = New System.Drawing.Size(41, 39)
        Me.TAchtergrond.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TAchtergrond.TabIndex = 19
        Me.TAchtergrond.TabStop = False
        '
        'TShift
        '
        Me.TShift.AutoSize = True
        Me.TShift.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TShift.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TShift.Location = New System.Drawing.Point(10, 144)
        Me.TShift.Name = "TShift"
        Me.TShift.Size = New System.Drawing.Size(175, 13)
        Me.TShift.TabIndex = 18
        Me.TShift.Text = "Shift schakelt bedekking tijdelijk uit."
        '
        'UHelp
        '
        Me.UHelp.AutoSize = True
        Me.UHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UHelp.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.UHelp.Location = New System.Drawing.Point(95, 395)
        Me.UHelp.Name = "UHelp"
        Me.UHelp.Size = New System.Drawing.Size(29, 13)
        Me.UHelp.TabIndex = 17
        Me.UHelp.Text = "Help"
        '
        'UOpties
        '
        Me.UOpties.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.UOpties.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UOpties.Location = New System.Drawing.Point(62, 359)
        Me.UOpties.Name = "UOpties"
        Me.UOpties.Size = New System.Drawing.Size(93, 23)
        Me.UOpties.TabIndex = 16
        Me.UOpties.TabStop = False
        Me.UOpties.Text = "Opties"
        Me.Uitleg.SetToolTip(Me.UOpties, "Met deze knop gaat u naar het Opties-menu om " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "instellingen van he" & _
                "t programma te wijzigen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sneltoets: Ctrl+I")
        Me.UOpties.UseVisualStyleBackColor = False
        '
        'UOplossen
        '
        Me.UOplossen.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.UOplossen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UOplossen.Location = New System.Drawing.Point(112, 314)
        Me.UOplossen.Name = "UOplossen"
        Me.UOplossen.Size = New System.Drawing.Size(93, 23)
        Me.UOplossen.TabIndex = 15
        Me.UOplossen.TabStop = False
        Me.UOplossen.Text = "Oplossen"
        Me.Uitleg.SetToolTip(Me.UOplossen, "Los het huidige labyrint op. Sneltoets: Ctrl+O")
        Me.UOplossen.UseVisualStyleBackColor = False
        '
        'UNieuw
        '
        Me.UNieuw.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.UNieuw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UNieuw.Location = New System.Drawing.Point(13, 314)
        Me.UNieuw.Name = "UNieuw"
        Me.UNieuw.Size = New System.Drawing.Size(93, 23)
        Me.UNieuw.TabIndex = 14
        Me.UNieuw.TabStop = False
        Me.UNieuw.Text = "Nieuw labyrint"
        Me.Uitleg.SetToolTip(Me.UNieuw, "Maak een nieuw labyrint. Sneltoets: Ctrl+N")
        Me.UNieuw.UseVisualStyleBackColor = False
        '
        'UWest
        '
        Me.UWest.BackgroundImage = Global.Labyrint.My.Resources.Resources.pijl_w_niet
        Me.UWest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UWest.FlatAppearance.BorderSize = 0
        Me.UWest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UWest.Location = New System.Drawing.Point(62, 221)
        Me.UWest.Name = "UWest"
        Me.UWest.Size = New System.Drawing.Size(30, 30)
        Me.UWest.TabIndex = 13
        Me.UWest.TabStop = False
        Me.UWest.UseVisualStyleBackColor = True
        '
        'UZuid
        '
        Me.UZuid.BackgroundImage = Global.Labyrint.My.Resources.Resources.pijl_z_niet
        Me.UZuid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UZuid.FlatAppearance.BorderSize = 0
        Me.UZuid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UZuid.Location = New System.Drawing.Point(98, 251)
        Me.UZuid.Name = "UZuid"
        Me.UZuid.Size = New System.Drawing.Size(30, 30)
        Me.UZuid.TabIndex = 12
        Me.UZuid.TabStop = False
        Me.UZuid.UseVisualStyleBackColor = True
        '
        'UOost
        '
        Me.UOost.BackgroundImage = Global.Labyrint.My.Resources.Resources.pijl_o_niet
        Me.UOost.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UOost.FlatAppearance.BorderSize = 0
        Me.UOost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UOost.Location = New System.Drawing.Point(134, 221)
        Me.UOost.Name = "UOost"
        Me.UOost.Size = New System.Drawing.Size(30, 30)
        Me.UOost.TabIndex = 11
        Me.UOost.TabStop = False
        Me.UOost.UseVisualStyleBackColor = True
        '
        'UNoord
        '
        Me.UNoord.BackgroundImage = Global.Labyrint.My.Resources.Resources.pijl_n_niet
        Me.UNoord.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UNoord.FlatAppearance.BorderSize = 0
        Me.UNoord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UNoord.Location = New System.Drawing.Point(98, 193)
        Me.UNoord.Name = "UNoord"
        Me.UNoord.Size = New System.Drawing.Size(30, 30)
        Me.UNoord.TabIndex = 10
        Me.UNoord.TabStop = False
        Me.UNoord.Tag = "0"
        Me.UNoord.UseVisualStyleBackColor = True
        '
        'UTracks
        '
        Me.UTracks.Appearance = System.Windows.Forms.Appearance.Button
        Me.UTracks.BackColor = System.Drawing.Color.Maroon
        Me.UTracks.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.MenuHighlight
        Me.UTracks.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.HotTrack
        Me.UTracks.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.HotTrack
        Me.UTracks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UTracks.Location = New System.Drawing.Point(57, 162)
        Me.UTracks.Name = "UTracks"
        Me.UTracks.Size = New System.Drawing.Size(104, 25)
        Me.UTracks.TabIndex = 9
        Me.UTracks.TabStop = False
        Me.UTracks.Text = "Tracks uit"
        Me.UTracks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Uitleg.SetToolTip(Me.UTracks, "Hiermee kunt u de Tracks tonen. Sneltoets: T" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "De Tracks duiden aan in w" & _
                "elke vakken u al geweest bent.")
        Me.UTracks.UseVisualStyleBackColor = False
        '
        'UBedekking
        '
        Me.UBedekking.Appearance = System.Windows.Forms.Appearance.Button
        Me.UBedekking.BackColor = System.Drawing.Color.Maroon
        Me.UBedekking.Checked = True
        Me.UBedekking.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UBedekking.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.MenuHighlight
        Me.UBedekking.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.HotTrack
        Me.UBedekking.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.HotTrack
        Me.UBedekking.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UBedekking.Location = New System.Drawing.Point(57, 116)
        Me.UBedekking.Name = "UBedekking"
        Me.UBedekking.Size = New System.Drawing.Size(104, 25)
        Me.UBedekking.TabIndex = 8
        Me.UBedekking.TabStop = False
        Me.UBedekking.Text = "Bedekking aan"
        Me.UBedekking.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Uitleg.SetToolTip(Me.UBedekking, "Hiermee kunt u de bedekking volledig uitschakelen. Sneltoets: B" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Als de be" & _
                "dekking is ingeschakeld, kunt u met Shift deze tijdelijk opheffen.")
        Me.UBedekking.UseVisualStyleBackColor = False
        '
        'TPositie
        '
        Me.TPositie.AutoSize = True
        Me.TPositie.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TPositie.Location = New System.Drawing.Point(139, 100)
        Me.TPositie.Name = "TPositie"
        Me.TPositie.Size = New System.Drawing.Size(28, 13)
        Me.TPositie.TabIndex = 7
        Me.TPositie.Text = "1 - 1"
        '
        'LPositie
        '
        Me.LPositie.AutoSize = True
        Me.LPositie.Location = New System.Drawing.Point(81, 100)
        Me.LPositie.Name = "LPositie"
        Me.LPositie.Size = New System.Drawing.Size(41, 13)
        Me.LPositie.TabIndex = 6
        Me.LPositie.Text = "Positie:"
        Me.LPositie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBedekking
        '
        Me.TBedekking.AutoSize = True
        Me.TBedekking.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TBedekking.Location = New System.Drawing.Point(139, 72)
        Me.TBedekking.Name = "TBedekking"
        Me.TBedekking.Size = New System.Drawing.Size(13, 13)
        Me.TBedekking.TabIndex = 5
        Me.TBedekking.Text = "0"
        '
        'LTijd
        '
        Me.LTijd.AutoSize = True
        Me.LTijd.Location = New System.Drawing.Point(95, 16)
        Me.LTijd.Name = "LTijd"
        Me.LTijd.Size = New System.Drawing.Size(27, 13)
        Me.LTijd.TabIndex = 1
        Me.LTijd.Text = "Tijd:"
        Me.LTijd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBedekking
        '
        Me.LBedekking.AutoSize = True
        Me.LBedekking.Location = New System.Drawing.Point(5, 65)
        Me.LBedekking.Name = "LBedekking"
        Me.LBedekking.Size = New System.Drawing.Size(117, 26)
        Me.LBedekking.TabIndex = 3
        Me.LBedekking.Text = "Aantal keer " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bedekking opgeheven:"
        Me.LBedekking.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TStappen
        '
        Me.TStappen.AutoSize = True
        Me.TStappen.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TStappen.Location = New System.Drawing.Point(139, 40)
        Me.TStappen.Name = "TStappen"
        Me.TStappen.Size = New System.Drawing.Size(13, 13)
        Me.TStappen.TabIndex = 4
        Me.TStappen.Text = "0"
        '
        'LStappen
        '
        Me.LStappen.AutoSize = True
        Me.LStappen.Location = New System.Drawing.Point(41, 40)
        Me.LStappen.Name = "LStappen"
        Me.LStappen.Size = New System.Drawing.Size(81, 13)
        Me.LStappen.TabIndex = 2
        Me.LStappen.Text = "Aantal stappen:"
        Me.LStappen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTijd
        '
        Me.TTijd.AutoSize = True
        Me.TTijd.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TTijd.Location = New System.Drawing.Point(139, 16)
        Me.TTijd.Name = "TTijd"
        Me.TTijd.Size = New System.Drawing.Size(28, 13)
        Me.TTijd.TabIndex = 0
        Me.TTijd.Text = "0:00"
        '
        'Klok
        '
        Me.Klok.Interval = 1000
        '
        'Uitleg
        '
        Me.Uitleg.AutoPopDelay = 5000
        Me.Uitleg.BackColor = System.Drawing.Color.LightGray
        Me.Uitleg.InitialDelay = 500
        Me.Uitleg.ReshowDelay = 100
        Me.Uitleg.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Uitleg.ToolTipTitle = "Info"
        '
        'LabTeken
        '
        Me.LabTeken.Location = New System.Drawing.Point(12, 12)
        Me.LabTeken.Name = "LabTeken"
        Me.LabTeken.Size = New System.Drawing.Size(543, 393)
        Me.LabTeken.TabIndex = 0
        Me.LabTeken.TabStop = False
        '
        'Labyrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(778, 417)
        Me.Controls.Add(Me.LabTeken)
        Me.Controls.Add(Me.Statistieken)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Labyrint"
        Me.Text = "Labyrint"
        Me.Statistieken.ResumeLayout(False)
        Me.Statistieken.PerformLayout()
        CType(Me.TAchtergrond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabTeken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Statistieken As System.Windows.Forms.Panel
    Friend WithEvents TBedekking As System.Windows.Forms.Label
    Friend WithEvents TStappen As System.Windows.Forms.Label
    Friend WithEvents LBedekking As System.Windows.Forms.Label
    Friend WithEvents LStappen As System.Windows.Forms.Label
    Friend WithEvents LTijd As System.Windows.Forms.Label
    Friend WithEvents TTijd As System.Windows.Forms.Label
    Friend WithEvents UTracks As System.Windows.Forms.CheckBox
    Friend WithEvents UBedekking As System.Windows.Forms.CheckBox
    Friend WithEvents TPositie As System.Windows.Forms.Label
    Friend WithEvents LPositie As System.Windows.Forms.Label
    Friend WithEvents UNoord As System.Windows.Forms.Button
    Friend WithEvents UOpties As System.Windows.Forms.Button
    Friend WithEvents UOplossen As System.Windows.Forms.Button
    Friend WithEvents UNieuw As System.Windows.Forms.Button
    Friend WithEvents UWest As System.Windows.Forms.Button
    Friend WithEvents UZuid As System.Windows.Forms.Button
    Friend WithEvents UOost As System.Windows.Forms.Button
    Friend WithEvents Klok As System.Windows.Forms.Timer
    Friend WithEvents Uitleg As System.Windows.Forms.ToolTip
    Friend WithEvents LabTeken As System.Windows.Forms.PictureBox
    Friend WithEvents UHelp As System.Windows.Forms.Label
    Friend WithEvents TShift As System.Windows.Forms.Label
    Friend WithEvents TAchtergrond As System.Windows.Forms.PictureBox

End Class
