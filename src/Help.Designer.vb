<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Help))
        Me.KOK = New System.Windows.Forms.Button
        Me.THelp = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'KOK
        '
        Me.KOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.KOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.KOK.Location = New System.Drawing.Point(584, 271)
        Me.KOK.Name = "KOK"
        Me.KOK.Size = New System.Drawing.Size(75, 23)
        Me.KOK.TabIndex = 5
        Me.KOK.Text = "Sluiten"
        Me.KOK.UseVisualStyleBackColor = True
        '
        'THelp
        '
        Me.THelp.BackColor = System.Drawing.Color.Gainsboro
        Me.THelp.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.THelp.DetectUrls = False
        Me.THelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THelp.Location = New System.Drawing.Point(12, 12)
        Me.THelp.Name = "THelp"
        Me.THelp.ReadOnly = True
        Me.THelp.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.THelp.Size = New System.Drawing.Size(647, 253)
        Me.THelp.TabIndex = 7
        Me.THelp.Text = resources.GetString("THelp.Text")
        Me.THelp.WordWrap = False
        '
        'Help
        '
        Me.AcceptButton = Me.KOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.KOK
        Me.ClientSize = New System.Drawing.Size(671, 306)
        Me.Controls.Add(Me.THelp)
        Me.Controls.Add(Me.KOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Help"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Help"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KOK As System.Windows.Forms.Button
    Friend WithEvents THelp As System.Windows.Forms.RichTextBox
End Class
