<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'Form sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.PathTB = New System.Windows.Forms.TextBox()
        Me.PathGB = New System.Windows.Forms.GroupBox()
        Me.Browse = New System.Windows.Forms.Button()
        Me.AfterGB = New System.Windows.Forms.GroupBox()
        Me.After = New System.Windows.Forms.PictureBox()
        Me.GameFolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Progress = New System.Windows.Forms.ToolStripProgressBar()
        Me.Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FirstBh = New System.Windows.Forms.GroupBox()
        Me.Prepare = New System.Windows.Forms.Button()
        Me.CovGB = New System.Windows.Forms.GroupBox()
        Me.CovList = New System.Windows.Forms.ListBox()
        Me.Quality = New System.Windows.Forms.GroupBox()
        Me.Q_2gk = New System.Windows.Forms.RadioButton()
        Me.Q_1gk = New System.Windows.Forms.RadioButton()
        Me.HQTurf = New System.Windows.Forms.CheckBox()
        Me.ImagePitch1 = New System.Windows.Forms.GroupBox()
        Me.PitchImageModel1 = New System.Windows.Forms.PictureBox()
        Me.Applica = New System.Windows.Forms.Button()
        Me.PitchSel = New System.Windows.Forms.GroupBox()
        Me.PModel2 = New System.Windows.Forms.CheckBox()
        Me.PModel1 = New System.Windows.Forms.CheckBox()
        Me.ImagePitch2 = New System.Windows.Forms.GroupBox()
        Me.PitchImageModel2 = New System.Windows.Forms.PictureBox()
        Me.BallSelector = New System.Windows.Forms.Button()
        Me.PathGB.SuspendLayout()
        Me.AfterGB.SuspendLayout()
        CType(Me.After, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.FirstBh.SuspendLayout()
        Me.CovGB.SuspendLayout()
        Me.Quality.SuspendLayout()
        Me.ImagePitch1.SuspendLayout()
        CType(Me.PitchImageModel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PitchSel.SuspendLayout()
        Me.ImagePitch2.SuspendLayout()
        CType(Me.PitchImageModel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PathTB
        '
        Me.PathTB.Location = New System.Drawing.Point(6, 19)
        Me.PathTB.Name = "PathTB"
        Me.PathTB.Size = New System.Drawing.Size(520, 20)
        Me.PathTB.TabIndex = 1
        '
        'PathGB
        '
        Me.PathGB.Controls.Add(Me.Browse)
        Me.PathGB.Controls.Add(Me.PathTB)
        Me.PathGB.Location = New System.Drawing.Point(12, 12)
        Me.PathGB.Name = "PathGB"
        Me.PathGB.Size = New System.Drawing.Size(635, 53)
        Me.PathGB.TabIndex = 2
        Me.PathGB.TabStop = False
        Me.PathGB.Text = "FIFA11 ""Game"" Path"
        '
        'Browse
        '
        Me.Browse.Enabled = False
        Me.Browse.Location = New System.Drawing.Point(532, 19)
        Me.Browse.Name = "Browse"
        Me.Browse.Size = New System.Drawing.Size(75, 20)
        Me.Browse.TabIndex = 2
        Me.Browse.Text = "Browse"
        Me.Browse.UseVisualStyleBackColor = True
        '
        'AfterGB
        '
        Me.AfterGB.Controls.Add(Me.After)
        Me.AfterGB.Location = New System.Drawing.Point(483, 71)
        Me.AfterGB.Name = "AfterGB"
        Me.AfterGB.Size = New System.Drawing.Size(450, 450)
        Me.AfterGB.TabIndex = 3
        Me.AfterGB.TabStop = False
        Me.AfterGB.Text = "After"
        '
        'After
        '
        Me.After.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.After.Location = New System.Drawing.Point(9, 13)
        Me.After.Name = "After"
        Me.After.Size = New System.Drawing.Size(430, 430)
        Me.After.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.After.TabIndex = 0
        Me.After.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Progress, Me.Status})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 528)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(945, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Progress
        '
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(200, 16)
        '
        'Status
        '
        Me.Status.BackColor = System.Drawing.SystemColors.Control
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(198, 17)
        Me.Status.Text = "FIFA11 Snow Switcher by snowfan42"
        '
        'FirstBh
        '
        Me.FirstBh.Controls.Add(Me.Prepare)
        Me.FirstBh.Enabled = False
        Me.FirstBh.Location = New System.Drawing.Point(12, 71)
        Me.FirstBh.Name = "FirstBh"
        Me.FirstBh.Size = New System.Drawing.Size(246, 100)
        Me.FirstBh.TabIndex = 5
        Me.FirstBh.TabStop = False
        Me.FirstBh.Text = "First Time Action"
        '
        'Prepare
        '
        Me.Prepare.Location = New System.Drawing.Point(31, 37)
        Me.Prepare.Name = "Prepare"
        Me.Prepare.Size = New System.Drawing.Size(177, 33)
        Me.Prepare.TabIndex = 0
        Me.Prepare.Text = "Prepare .bh for new Snowy Pitch"
        Me.Prepare.UseVisualStyleBackColor = True
        '
        'CovGB
        '
        Me.CovGB.Controls.Add(Me.CovList)
        Me.CovGB.Enabled = False
        Me.CovGB.Location = New System.Drawing.Point(12, 177)
        Me.CovGB.Name = "CovGB"
        Me.CovGB.Size = New System.Drawing.Size(246, 191)
        Me.CovGB.TabIndex = 7
        Me.CovGB.TabStop = False
        Me.CovGB.Text = "Available Pitch"
        '
        'CovList
        '
        Me.CovList.FormattingEnabled = True
        Me.CovList.Items.AddRange(New Object() {"Original EA", "Slightly Snowy", "Very Snowy (clean lines)", "Heavy Snow (clean lines)", "Full Covered (clean lines)", "Full Cleaned"})
        Me.CovList.Location = New System.Drawing.Point(6, 19)
        Me.CovList.Name = "CovList"
        Me.CovList.Size = New System.Drawing.Size(228, 160)
        Me.CovList.TabIndex = 0
        '
        'Quality
        '
        Me.Quality.Controls.Add(Me.Q_2gk)
        Me.Quality.Controls.Add(Me.Q_1gk)
        Me.Quality.Location = New System.Drawing.Point(653, 12)
        Me.Quality.Name = "Quality"
        Me.Quality.Size = New System.Drawing.Size(144, 53)
        Me.Quality.TabIndex = 9
        Me.Quality.TabStop = False
        Me.Quality.Text = "Texture Quality"
        '
        'Q_2gk
        '
        Me.Q_2gk.AutoSize = True
        Me.Q_2gk.Checked = True
        Me.Q_2gk.Location = New System.Drawing.Point(83, 22)
        Me.Q_2gk.Name = "Q_2gk"
        Me.Q_2gk.Size = New System.Drawing.Size(46, 17)
        Me.Q_2gk.TabIndex = 1
        Me.Q_2gk.TabStop = True
        Me.Q_2gk.Text = "2GK"
        Me.Q_2gk.UseVisualStyleBackColor = True
        '
        'Q_1gk
        '
        Me.Q_1gk.AutoSize = True
        Me.Q_1gk.Location = New System.Drawing.Point(31, 21)
        Me.Q_1gk.Name = "Q_1gk"
        Me.Q_1gk.Size = New System.Drawing.Size(46, 17)
        Me.Q_1gk.TabIndex = 0
        Me.Q_1gk.Text = "1GK"
        Me.Q_1gk.UseVisualStyleBackColor = True
        '
        'HQTurf
        '
        Me.HQTurf.AutoSize = True
        Me.HQTurf.Location = New System.Drawing.Point(64, 467)
        Me.HQTurf.Name = "HQTurf"
        Me.HQTurf.Size = New System.Drawing.Size(132, 17)
        Me.HQTurf.TabIndex = 2
        Me.HQTurf.Text = "Apply HQ Turf Texture"
        Me.HQTurf.UseVisualStyleBackColor = True
        '
        'ImagePitch1
        '
        Me.ImagePitch1.Controls.Add(Me.PitchImageModel1)
        Me.ImagePitch1.Location = New System.Drawing.Point(264, 71)
        Me.ImagePitch1.Name = "ImagePitch1"
        Me.ImagePitch1.Size = New System.Drawing.Size(213, 222)
        Me.ImagePitch1.TabIndex = 3
        Me.ImagePitch1.TabStop = False
        Me.ImagePitch1.Text = "EA Pitch Model 1"
        '
        'PitchImageModel1
        '
        Me.PitchImageModel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PitchImageModel1.Location = New System.Drawing.Point(6, 16)
        Me.PitchImageModel1.Name = "PitchImageModel1"
        Me.PitchImageModel1.Size = New System.Drawing.Size(200, 200)
        Me.PitchImageModel1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PitchImageModel1.TabIndex = 0
        Me.PitchImageModel1.TabStop = False
        '
        'Applica
        '
        Me.Applica.Enabled = False
        Me.Applica.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Applica.Location = New System.Drawing.Point(64, 490)
        Me.Applica.Name = "Applica"
        Me.Applica.Size = New System.Drawing.Size(125, 35)
        Me.Applica.TabIndex = 8
        Me.Applica.Text = "Apply!"
        Me.Applica.UseVisualStyleBackColor = True
        '
        'PitchSel
        '
        Me.PitchSel.Controls.Add(Me.PModel2)
        Me.PitchSel.Controls.Add(Me.PModel1)
        Me.PitchSel.Location = New System.Drawing.Point(12, 374)
        Me.PitchSel.Name = "PitchSel"
        Me.PitchSel.Size = New System.Drawing.Size(246, 87)
        Me.PitchSel.TabIndex = 11
        Me.PitchSel.TabStop = False
        Me.PitchSel.Text = "Apply Pitch to:"
        '
        'PModel2
        '
        Me.PModel2.AutoSize = True
        Me.PModel2.Checked = True
        Me.PModel2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PModel2.Location = New System.Drawing.Point(31, 50)
        Me.PModel2.Name = "PModel2"
        Me.PModel2.Size = New System.Drawing.Size(91, 17)
        Me.PModel2.TabIndex = 1
        Me.PModel2.Text = "Pitch Model 2"
        Me.PModel2.UseVisualStyleBackColor = True
        '
        'PModel1
        '
        Me.PModel1.AutoSize = True
        Me.PModel1.Checked = True
        Me.PModel1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PModel1.Location = New System.Drawing.Point(31, 26)
        Me.PModel1.Name = "PModel1"
        Me.PModel1.Size = New System.Drawing.Size(91, 17)
        Me.PModel1.TabIndex = 0
        Me.PModel1.Text = "Pitch Model 1"
        Me.PModel1.UseVisualStyleBackColor = True
        '
        'ImagePitch2
        '
        Me.ImagePitch2.Controls.Add(Me.PitchImageModel2)
        Me.ImagePitch2.Location = New System.Drawing.Point(264, 299)
        Me.ImagePitch2.Name = "ImagePitch2"
        Me.ImagePitch2.Size = New System.Drawing.Size(213, 222)
        Me.ImagePitch2.TabIndex = 4
        Me.ImagePitch2.TabStop = False
        Me.ImagePitch2.Text = "EA Pitch Model 2"
        '
        'PitchImageModel2
        '
        Me.PitchImageModel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PitchImageModel2.Location = New System.Drawing.Point(6, 16)
        Me.PitchImageModel2.Name = "PitchImageModel2"
        Me.PitchImageModel2.Size = New System.Drawing.Size(200, 200)
        Me.PitchImageModel2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PitchImageModel2.TabIndex = 0
        Me.PitchImageModel2.TabStop = False
        '
        'BallSelector
        '
        Me.BallSelector.Location = New System.Drawing.Point(824, 20)
        Me.BallSelector.Name = "BallSelector"
        Me.BallSelector.Size = New System.Drawing.Size(98, 43)
        Me.BallSelector.TabIndex = 12
        Me.BallSelector.Text = "Open Ball Selector"
        Me.BallSelector.UseVisualStyleBackColor = True
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(945, 550)
        Me.Controls.Add(Me.BallSelector)
        Me.Controls.Add(Me.ImagePitch2)
        Me.Controls.Add(Me.HQTurf)
        Me.Controls.Add(Me.PitchSel)
        Me.Controls.Add(Me.Applica)
        Me.Controls.Add(Me.AfterGB)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ImagePitch1)
        Me.Controls.Add(Me.PathGB)
        Me.Controls.Add(Me.Quality)
        Me.Controls.Add(Me.FirstBh)
        Me.Controls.Add(Me.CovGB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainWindow"
        Me.Text = "FIFA11 Snow Switcher"
        Me.PathGB.ResumeLayout(False)
        Me.PathGB.PerformLayout()
        Me.AfterGB.ResumeLayout(False)
        CType(Me.After, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.FirstBh.ResumeLayout(False)
        Me.CovGB.ResumeLayout(False)
        Me.Quality.ResumeLayout(False)
        Me.Quality.PerformLayout()
        Me.ImagePitch1.ResumeLayout(False)
        CType(Me.PitchImageModel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PitchSel.ResumeLayout(False)
        Me.PitchSel.PerformLayout()
        Me.ImagePitch2.ResumeLayout(False)
        CType(Me.PitchImageModel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents After As System.Windows.Forms.PictureBox
    Friend WithEvents PathTB As System.Windows.Forms.TextBox
    Friend WithEvents PathGB As System.Windows.Forms.GroupBox
    Friend WithEvents AfterGB As System.Windows.Forms.GroupBox
    Friend WithEvents Browse As System.Windows.Forms.Button
    Friend WithEvents GameFolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FirstBh As System.Windows.Forms.GroupBox
    Friend WithEvents Prepare As System.Windows.Forms.Button
    Friend WithEvents CovGB As System.Windows.Forms.GroupBox
    Friend WithEvents CovList As System.Windows.Forms.ListBox
    Friend WithEvents Progress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Quality As System.Windows.Forms.GroupBox
    Friend WithEvents HQTurf As System.Windows.Forms.CheckBox
    Friend WithEvents Q_2gk As System.Windows.Forms.RadioButton
    Friend WithEvents Q_1gk As System.Windows.Forms.RadioButton
    Friend WithEvents ImagePitch1 As System.Windows.Forms.GroupBox
    Friend WithEvents PitchImageModel1 As System.Windows.Forms.PictureBox
    Friend WithEvents Applica As System.Windows.Forms.Button
    Friend WithEvents PitchSel As System.Windows.Forms.GroupBox
    Friend WithEvents PModel2 As System.Windows.Forms.CheckBox
    Friend WithEvents PModel1 As System.Windows.Forms.CheckBox
    Friend WithEvents ImagePitch2 As System.Windows.Forms.GroupBox
    Friend WithEvents PitchImageModel2 As System.Windows.Forms.PictureBox
    Friend WithEvents BallSelector As System.Windows.Forms.Button

End Class
