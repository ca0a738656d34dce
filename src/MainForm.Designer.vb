Partial Class MainForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents btnExtras As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private chkExtendedDesktop As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents btnApplyDesktop As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private chkAutoClose As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private chkLikeCounter As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private prgProgress As Styler.ProgressBar
    Private txtQuote As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private cboCustom As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents cboDesktop As ComponentFactory.Krypton.Toolkit.KryptonComboBox

    Private Sub InitializeComponent()
        Dim grpExtras As System.Windows.Forms.GroupBox
        Dim labelX1 As System.Windows.Forms.Label
        Dim labelX2 As System.Windows.Forms.Label
        Dim labelX4 As System.Windows.Forms.Label
        Me.chkLikeCounter = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkExtendedDesktop = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cboDesktop = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cboCustom = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtQuote = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnApplyDesktop = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.prgProgress = New Styler.ProgressBar
        Me.chkAutoClose = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnExtras = New ComponentFactory.Krypton.Toolkit.KryptonButton
        labelX1 = New System.Windows.Forms.Label
        labelX2 = New System.Windows.Forms.Label
        labelX4 = New System.Windows.Forms.Label
        grpExtras = New System.Windows.Forms.GroupBox
        grpExtras.SuspendLayout()
        CType(Me.cboDesktop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labelX1
        '
        labelX1.AutoSize = True
        labelX1.ForeColor = System.Drawing.Color.White
        labelX1.Location = New System.Drawing.Point(27, 10)
        labelX1.Name = "labelX1"
        labelX1.Size = New System.Drawing.Size(95, 13)
        labelX1.TabIndex = 0
        labelX1.Text = "Background Type:"
        '
        'labelX2
        '
        labelX2.AutoSize = True
        labelX2.ForeColor = System.Drawing.Color.White
        labelX2.Location = New System.Drawing.Point(43, 40)
        labelX2.Name = "labelX2"
        labelX2.Size = New System.Drawing.Size(77, 13)
        labelX2.TabIndex = 0
        labelX2.Text = "Custom Quote:"
        '
        'labelX4
        '
        labelX4.AutoSize = True
        labelX4.ForeColor = System.Drawing.Color.White
        labelX4.Location = New System.Drawing.Point(55, 67)
        labelX4.Name = "labelX4"
        labelX4.Size = New System.Drawing.Size(68, 13)
        labelX4.TabIndex = 0
        labelX4.Text = "Background:"
        '
        'grpExtras
        '
        grpExtras.Controls.Add(Me.chkLikeCounter)
        grpExtras.Controls.Add(Me.chkExtendedDesktop)
        grpExtras.ForeColor = System.Drawing.Color.White
        grpExtras.Location = New System.Drawing.Point(12, 91)
        grpExtras.Name = "grpExtras"
        grpExtras.Size = New System.Drawing.Size(636, 51)
        grpExtras.TabIndex = 6
        grpExtras.TabStop = False
        grpExtras.Text = "Extras"
        grpExtras.Visible = False
        '
        'chkLikeCounter
        '
        Me.chkLikeCounter.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkLikeCounter.Location = New System.Drawing.Point(6, 23)
        Me.chkLikeCounter.Name = "chkLikeCounter"
        Me.chkLikeCounter.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.chkLikeCounter.Size = New System.Drawing.Size(163, 16)
        Me.chkLikeCounter.TabIndex = 5
        Me.chkLikeCounter.TabStop = False
        Me.chkLikeCounter.Values.Text = "Include Like Button/Counter"
        '
        'chkExtendedDesktop
        '
        Me.chkExtendedDesktop.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkExtendedDesktop.Location = New System.Drawing.Point(175, 23)
        Me.chkExtendedDesktop.Name = "chkExtendedDesktop"
        Me.chkExtendedDesktop.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.chkExtendedDesktop.Size = New System.Drawing.Size(168, 16)
        Me.chkExtendedDesktop.TabIndex = 5
        Me.chkExtendedDesktop.TabStop = False
        Me.chkExtendedDesktop.Values.Text = "Extended Desktop is Vertical"
        '
        'cboDesktop
        '
        Me.cboDesktop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesktop.DropDownWidth = 428
        Me.cboDesktop.Items.AddRange(New Object() {"Default Backgrounds", "Custom Backgrounds"})
        Me.cboDesktop.Location = New System.Drawing.Point(125, 10)
        Me.cboDesktop.Name = "cboDesktop"
        Me.cboDesktop.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.cboDesktop.Size = New System.Drawing.Size(428, 20)
        Me.cboDesktop.TabIndex = 1
        '
        'cboCustom
        '
        Me.cboCustom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustom.DropDownWidth = 428
        Me.cboCustom.Enabled = False
        Me.cboCustom.Location = New System.Drawing.Point(125, 65)
        Me.cboCustom.Name = "cboCustom"
        Me.cboCustom.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.cboCustom.Size = New System.Drawing.Size(428, 20)
        Me.cboCustom.TabIndex = 1
        '
        'txtQuote
        '
        Me.txtQuote.Location = New System.Drawing.Point(125, 38)
        Me.txtQuote.Name = "txtQuote"
        Me.txtQuote.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.txtQuote.Size = New System.Drawing.Size(428, 20)
        Me.txtQuote.TabIndex = 2
        '
        'btnApplyDesktop
        '
        Me.btnApplyDesktop.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnApplyDesktop.Location = New System.Drawing.Point(559, 62)
        Me.btnApplyDesktop.Name = "btnApplyDesktop"
        Me.btnApplyDesktop.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.btnApplyDesktop.Size = New System.Drawing.Size(98, 23)
        Me.btnApplyDesktop.TabIndex = 3
        Me.btnApplyDesktop.Values.Text = "Apply Desktop"
        '
        'prgProgress
        '
        Me.prgProgress.BackColor = System.Drawing.Color.Transparent
        Me.prgProgress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.prgProgress.Location = New System.Drawing.Point(0, 91)
        Me.prgProgress.Name = "prgProgress"
        Me.prgProgress.Size = New System.Drawing.Size(660, 12)
        Me.prgProgress.TabIndex = 4
        Me.prgProgress.Theme = Styler.ProgressBarTheme.Blue
        Me.prgProgress.Value = 100
        '
        'chkAutoClose
        '
        Me.chkAutoClose.Checked = True
        Me.chkAutoClose.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoClose.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAutoClose.Location = New System.Drawing.Point(571, 38)
        Me.chkAutoClose.Name = "chkAutoClose"
        Me.chkAutoClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.chkAutoClose.Size = New System.Drawing.Size(79, 16)
        Me.chkAutoClose.TabIndex = 7
        Me.chkAutoClose.Values.Text = "Auto-Close"
        '
        'btnExtras
        '
        Me.btnExtras.Location = New System.Drawing.Point(559, 8)
        Me.btnExtras.Name = "btnExtras"
        Me.btnExtras.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.btnExtras.Size = New System.Drawing.Size(98, 23)
        Me.btnExtras.TabIndex = 0
        Me.btnExtras.Values.Text = "Show Extras"
        '
        'MainForm
        '
        Me.AcceptButton = Me.btnApplyDesktop
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(660, 103)
        Me.Controls.Add(Me.chkAutoClose)
        Me.Controls.Add(Me.prgProgress)
        Me.Controls.Add(grpExtras)
        Me.Controls.Add(Me.txtQuote)
        Me.Controls.Add(Me.cboCustom)
        Me.Controls.Add(Me.cboDesktop)
        Me.Controls.Add(Me.btnApplyDesktop)
        Me.Controls.Add(Me.btnExtras)
        Me.Controls.Add(labelX4)
        Me.Controls.Add(labelX2)
        Me.Controls.Add(labelX1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(668, 190)
        Me.MinimumSize = New System.Drawing.Size(668, 130)
        Me.Name = "MainForm"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DeskMorph"
        Me.TextExtra = ""
        Me.TopMost = True
        grpExtras.ResumeLayout(False)
        grpExtras.PerformLayout()
        CType(Me.cboDesktop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCustom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
