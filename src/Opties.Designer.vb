<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Opties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Opties))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TFactor = New System.Windows.Forms.Label()
        Me.TKolommen = New System.Windows.Forms.Label()
        Me.TRijen = New System.Windows.Forms.Label()
        Me.UKolommen = New System.Windows.Forms.TrackBar()
        Me.URijen = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UFactor = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.UVorm = New System.Windows.Forms.Panel()
        Me.UVierkant = New System.Windows.Forms.RadioButton()
        Me.UCirkel = New System.Windows.Forms.RadioButton()
        Me.UGrootte = New System.Windows.Forms.Panel()
        Me.U5x5 = New System.Windows.Forms.RadioButton()
        Me.U3x3 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.UCursor = New System.Windows.Forms.GroupBox()
        Me.cursor_s_r = New System.Windows.Forms.RadioButton()
        Me.cursor_s_g = New System.Windows.Forms.RadioButton()
        Me.cursor_s_b = New System.Windows.Forms.RadioButton()
        Me.cursor_c_r = New System.Windows.Forms.RadioButton()
        Me.cursor_c_g = New System.Windows.Forms.RadioButton()
        Me.cursor_c_b = New System.Windows.Forms.RadioButton()
        Me.KAnnuleren = New System.Windows.Forms.Button()
        Me.KOK = New System.Windows.Forms.Button()
        Me.UMededelingen = New System.Windows.Forms.CheckBox()
        Me.Uitleg = New System.Windows.Forms.ToolTip(Me.components)
        Me.UGeluiden = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.UKolommen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URijen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.UVorm.SuspendLayout()
        Me.UGrootte.SuspendLayout()
        Me.UCursor.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TFactor)
        Me.GroupBox1.Controls.Add(Me.TKolommen)
        Me.GroupBox1.Controls.Add(Me.TRijen)
        Me.GroupBox1.Controls.Add(Me.UKolommen)
        Me.GroupBox1.Controls.Add(Me.URijen)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.UFactor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(334, 186)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Afmetingen"
        '
        'TFactor
        '
        Me.TFactor.AutoSize = True
        Me.TFactor.Location = New System.Drawing.Point(279, 35)
        Me.TFactor.Name = "TFactor"
        Me.TFactor.Size = New System.Drawing.Size(19, 13)
        Me.TFactor.TabIndex = 8
        Me.TFactor.Text = "20"
        '
        'TKolommen
        '
        Me.TKolommen.AutoSize = True
        Me.TKolommen.Location = New System.Drawing.Point(279, 136)
        Me.TKolommen.Name = "TKolommen"
        Me.TKolommen.Size = New System.Drawing.Size(19, 13)
        Me.TKolommen.TabIndex = 7
        Me.TKolommen.Text = "15"
        '
        'TRijen
        '
        Me.TRijen.AutoSize = True
        Me.TRijen.Location = New System.Drawing.Point(279, 85)
        Me.TRijen.Name = "TRijen"
        Me.TRijen.Size = New System.Drawing.Size(19, 13)
        Me.TRijen.TabIndex = 6
        Me.TRijen.Text = "15"
        '
        'UKolommen
        '
        Me.UKolommen.Location = New System.Drawing.Point(103, 120)
        Me.UKolommen.Maximum = 20
        Me.UKolommen.Minimum = 5
        Me.UKolommen.Name = "UKolommen"
        Me.UKolommen.Size = New System.Drawing.Size(170, 45)
        Me.UKolommen.TabIndex = 2
        Me.Uitleg.SetToolTip(Me.UKolommen, "Het aantal kolommen met vakken, afhankelijk van de factor." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Meer kolommen g" & _
                "eeft geeft een breder beeld.")
        Me.UKolommen.Value = 15
        '
        'URijen
        '
        Me.URijen.Location = New System.Drawing.Point(103, 69)
        Me.URijen.Maximum = 20
        Me.URijen.Minimum = 5
        Me.URijen.Name = "URijen"
        Me.URijen.Size = New System.Drawing.Size(170, 45)
        Me.URijen.TabIndex = 1
        Me.Uitleg.SetToolTip(Me.URijen, "Het aantal rijen met vakken, afhankelijk van de factor." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Meer rijen geeft g" & _
                "eeft een hoger beeld.")
        Me.URijen.Value = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(6, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Aantal kolommen:"
        '
        'UFactor
        '
        Me.UFactor.Location = New System.Drawing.Point(103, 19)
        Me.UFactor.Maximum = 50
        Me.UFactor.Minimum = 10
        Me.UFactor.Name = "UFactor"
        Me.UFactor.Size = New System.Drawing.Size(170, 45)
        Me.UFactor.TabIndex = 0
        Me.Uitleg.SetToolTip(Me.UFactor, "De factor die de grootte van de vakken bepaalt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "De hoogte en breedte in pixels van " & _
                "een vak is gelijk aan de factor.")
        Me.UFactor.Value = 25
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Aantal rijen:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(6, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Factor:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.UVorm)
        Me.GroupBox2.Controls.Add(Me.UGrootte)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox2.Location = New System.Drawing.Point(13, 205)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(334, 99)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zichtbaar gedeelte"
        '
        'UVorm
        '
        Me.UVorm.Controls.Add(Me.UVierkant)
        Me.UVorm.Controls.Add(Me.UCirkel)
        Me.UVorm.Location = New System.Drawing.Point(103, 54)
        Me.UVorm.Name = "UVorm"
        Me.UVorm.Size = New System.Drawing.Size(170, 29)
        Me.UVorm.TabIndex = 4
        '
        'UVierkant
        '
        Me.UVierkant.AutoSize = True
        Me.UVierkant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UVierkant.Location = New System.Drawing.Point(74, 6)
        Me.UVierkant.Name = "UVierkant"
        Me.UVierkant.Size = New System.Drawing.Size(64, 17)
        Me.UVierkant.TabIndex = 4
        Me.UVierkant.TabStop = True
        Me.UVierkant.Text = "Vierkant"
        Me.Uitleg.SetToolTip(Me.UVierkant, "De vorm van het zichtbare gedeelte, wanneer de bedekking actief is.")
        Me.UVierkant.UseVisualStyleBackColor = True
        '
        'UCirkel
        '
        Me.UCirkel.AutoSize = True
        Me.UCirkel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UCirkel.Location = New System.Drawing.Point(17, 6)
        Me.UCirkel.Name = "UCirkel"
        Me.UCirkel.Size = New System.Drawing.Size(51, 17)
        Me.UCirkel.TabIndex = 4
        Me.UCirkel.TabStop = True
        Me.UCirkel.Text = "Cirkel"
        Me.Uitleg.SetToolTip(Me.UCirkel, "De vorm van het zichtbare gedeelte, wanneer de bedekking actief is.")
        Me.UCirkel.UseVisualStyleBackColor = True
        '
        'UGrootte
        '
        Me.UGrootte.Controls.Add(Me.U5x5)
        Me.UGrootte.Controls.Add(Me.U3x3)
        Me.UGrootte.Location = New System.Drawing.Point(103, 19)
        Me.UGrootte.Name = "UGrootte"
        Me.UGrootte.Size = New System.Drawing.Size(170, 29)
        Me.UGrootte.TabIndex = 3
        '
        'U5x5
        '
        Me.U5x5.AutoSize = True
        Me.U5x5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.U5x5.Location = New System.Drawing.Point(74, 6)
        Me.U5x5.Name = "U5x5"
        Me.U5x5.Size = New System.Drawing.Size(48, 17)
        Me.U5x5.TabIndex = 3
        Me.U5x5.TabStop = True
        Me.U5x5.Text = "5 x 5"
        Me.Uitleg.SetToolTip(Me.U5x5, "De grootte (in aantal vakken) van het zichtbare gedeelte," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wanneer de be" & _
                "dekking actief is.")
        Me.U5x5.UseVisualStyleBackColor = True
        '
        'U3x3
        '
        Me.U3x3.AutoSize = True
        Me.U3x3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.U3x3.Location = New System.Drawing.Point(17, 6)
        Me.U3x3.Name = "U3x3"
        Me.U3x3.Size = New System.Drawing.Size(48, 17)
        Me.U3x3.TabIndex = 3
        Me.U3x3.TabStop = True
        Me.U3x3.Text = "3 x 3"
        Me.Uitleg.SetToolTip(Me.U3x3, "De grootte (in aantal vakken) van het zichtbare gedeelte," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wanneer de be" & _
                "dekking actief is.")
        Me.U3x3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(6, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Vorm:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(6, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Grootte:"
        '
        'UCursor
        '
        Me.UCursor.Controls.Add(Me.cursor_s_r)
        Me.UCursor.Controls.Add(Me.cursor_s_g)
        Me.UCursor.Controls.Add(Me.cursor_s_b)
        Me.UCursor.Controls.Add(Me.cursor_c_r)
        Me.UCursor.Controls.Add(Me.cursor_c_g)
        Me.UCursor.Controls.Add(Me.cursor_c_b)
        Me.UCursor.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.UCursor.Location = New System.Drawing.Point(13, 310)
        Me.UCursor.Name = "UCursor"
        Me.UCursor.Size = New System.Drawing.Size(334, 113)
        Me.UCursor.TabIndex = 2
        Me.UCursor.TabStop = False
        Me.UCursor.Text = "Cursor"
        '
        'cursor_s_r
        '
        Me.cursor_s_r.Image = Global.Labyrint.My.Resources.Resources.cursor_s_r_t
        Me.cursor_s_r.Location = New System.Drawing.Point(127, 19)
        Me.cursor_s_r.Name = "cursor_s_r"
        Me.cursor_s_r.Size = New System.Drawing.Size(53, 40)
        Me.cursor_s_r.TabIndex = 4
        Me.cursor_s_r.TabStop = True
        Me.cursor_s_r.UseVisualStyleBackColor = True
        '
        'cursor_s_g
        '
        Me.cursor_s_g.Image = Global.Labyrint.My.Resources.Resources.cursor_s_g_t
        Me.cursor_s_g.Location = New System.Drawing.Point(68, 19)
        Me.cursor_s_g.Name = "cursor_s_g"
        Me.cursor_s_g.Size = New System.Drawing.Size(53, 40)
        Me.cursor_s_g.TabIndex = 4
        Me.cursor_s_g.TabStop = True
        Me.cursor_s_g.UseVisualStyleBackColor = True
        '
        'cursor_s_b
        '
        Me.cursor_s_b.Image = Global.Labyrint.My.Resources.Resources.cursor_s_b_t
        Me.cursor_s_b.Location = New System.Drawing.Point(9, 19)
        Me.cursor_s_b.Name = "cursor_s_b"
        Me.cursor_s_b.Size = New System.Drawing.Size(53, 40)
        Me.cursor_s_b.TabIndex = 4
        Me.cursor_s_b.TabStop = True
        Me.cursor_s_b.UseVisualStyleBackColor = True
        '
        'cursor_c_r
        '
        Me.cursor_c_r.Image = Global.Labyrint.My.Resources.Resources.cursor_c_r_t
        Me.cursor_c_r.Location = New System.Drawing.Point(127, 65)
        Me.cursor_c_r.Name = "cursor_c_r"
        Me.cursor_c_r.Size = New System.Drawing.Size(53, 40)
        Me.cursor_c_r.TabIndex = 4
        Me.cursor_c_r.TabStop = True
        Me.cursor_c_r.UseVisualStyleBackColor = True
        '
        'cursor_c_g
        '
        Me.cursor_c_g.Image = Global.Labyrint.My.Resources.Resources.cursor_c_g_t
        Me.cursor_c_g.Location = New System.Drawing.Point(68, 65)
        Me.cursor_c_g.Name = "cursor_c_g"
        Me.cursor_c_g.Size = New System.Drawing.Size(53, 40)
        Me.cursor_c_g.TabIndex = 4
        Me.cursor_c_g.TabStop = True
        Me.cursor_c_g.UseVisualStyleBackColor = True
        '
        'cursor_c_b
        '
        Me.cursor_c_b.Image = Global.Labyrint.My.Resources.Resources.cursor_c_b_t
        Me.cursor_c_b.Location = New System.Drawing.Point(9, 65)
        Me.cursor_c_b.Name = "cursor_c_b"
        Me.cursor_c_b.Size = New System.Drawing.Size(53, 40)
        Me.cursor_c_b.TabIndex = 4
        Me.cursor_c_b.TabStop = True
        Me.cursor_c_b.UseVisualStyleBackColor = True
        '
        'KAnnuleren
        '
        Me.KAnnuleren.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.KAnnuleren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.KAnnuleren.Location = New System.Drawing.Point(272, 522)
        Me.KAnnuleren.Name = "KAnnuleren"
        Me.KAnnuleren.Size = New System.Drawing.Size(75, 23)
        Me.KAnnuleren.TabIndex = 8
        Me.KAnnuleren.Text = "Annuleren"
        Me.KAnnuleren.UseVisualStyleBackColor = True
        '
        'KOK
        '
        Me.KOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.KOK.Location = New System.Drawing.Point(190, 522)
        Me.KOK.Name = "KOK"
        Me.KOK.Size = New System.Drawing.Size(75, 23)
        Me.KOK.TabIndex = 7
        Me.KOK.Text = "OK"
        Me.KOK.UseVisualStyleBackColor = True
        '
        'UMededelingen
        '
        Me.UMededelingen.AutoSize = True
        Me.UMededelingen.ForeColor = System.Drawing.Color.Black
        Me.UMededelingen.Location = New System.Drawing.Point(9, 19)
        Me.UMededelingen.Name = "UMededelingen"
        Me.UMededelingen.Size = New System.Drawing.Size(119, 17)
        Me.UMededelingen.TabIndex = 5
        Me.UMededelingen.Text = "Extra mededelingen"
        Me.Uitleg.SetToolTip(Me.UMededelingen, resources.GetString("UMededelingen.ToolTip"))
        Me.UMededelingen.UseVisualStyleBackColor = True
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
        'UGeluiden
        '
        Me.UGeluiden.AutoSize = True
        Me.UGeluiden.ForeColor = System.Drawing.Color.Black
        Me.UGeluiden.Location = New System.Drawing.Point(9, 43)
        Me.UGeluiden.Name = "UGeluiden"
        Me.UGeluiden.Size = New System.Drawing.Size(68, 17)
        Me.UGeluiden.TabIndex = 6
        Me.UGeluiden.Text = "Geluiden"
        Me.Uitleg.SetToolTip(Me.UGeluiden, "Geluiden aan- of uitzetten.")
        Me.UGeluiden.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.UGeluiden)
        Me.GroupBox3.Controls.Add(Me.UMededelingen)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox3.Location = New System.Drawing.Point(13, 429)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(334, 76)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Overige instellingen"
        '
        'Opties
        '
        Me.AcceptButton = Me.KOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.KAnnuleren
        Me.ClientSize = New System.Drawing.Size(363, 557)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.KOK)
        Me.Controls.Add(Me.KAnnuleren)
        Me.Controls.Add(Me.UCursor)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Opties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opties"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.UKolommen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URijen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.UVorm.ResumeLayout(False)
        Me.UVorm.PerformLayout()
        Me.UGrootte.ResumeLayout(False)
        Me.UGrootte.PerformLayout()
        Me.UCursor.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UFactor As System.Windows.Forms.TrackBar
    Friend WithEvents URijen As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UKolommen As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UVorm As System.Windows.Forms.Panel
    Friend WithEvents UGrootte As System.Windows.Forms.Panel
    Friend WithEvents U3x3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UVierkant As System.Windows.Forms.RadioButton
    Friend WithEvents UCirkel As System.Windows.Forms.RadioButton
    Friend WithEvents U5x5 As System.Windows.Forms.RadioButton
    Friend WithEvents UCursor As System.Windows.Forms.GroupBox
    Friend WithEvents cursor_c_b As System.Windows.Forms.RadioButton
    Friend WithEvents cursor_s_r As System.Windows.Forms.RadioButton
    Friend WithEvents cursor_s_g As System.Windows.Forms.RadioButton
    Friend WithEvents cursor_s_b As System.Windows.Forms.RadioButton
    Friend WithEvents cursor_c_r As System.Windows.Forms.RadioButton
    Friend WithEvents cursor_c_g As System.Windows.Forms.RadioButton
    Friend WithEvents KAnnuleren As System.Windows.Forms.Button
    Friend WithEvents KOK As System.Windows.Forms.Button
    Friend WithEvents TKolommen As System.Windows.Forms.Label
    Friend WithEvents TRijen As System.Windows.Forms.Label
    Friend WithEvents TFactor As System.Windows.Forms.Label
    Friend WithEvents UMededelingen As System.Windows.Forms.CheckBox
    Friend WithEvents Uitleg As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents UGeluiden As System.Windows.Forms.CheckBox
End Class
