<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Konfiguration
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Sprache_Ctrl = New System.Windows.Forms.ComboBox()
        Me.Sprache_Txt = New System.Windows.Forms.Label()
        Me.AxCap_Hoehe_Ctrl = New System.Windows.Forms.TextBox()
        Me.AxCap_Hoehe_Txt = New System.Windows.Forms.Label()
        Me.AxCap_Breite_Ctrl = New System.Windows.Forms.TextBox()
        Me.AxCap_Breite_Txt = New System.Windows.Forms.Label()
        Me.AxCap_Oben_Ctrl = New System.Windows.Forms.TextBox()
        Me.AxCap_Oben_Txt = New System.Windows.Forms.Label()
        Me.AxCap_Links_Ctrl = New System.Windows.Forms.TextBox()
        Me.AxCap_Links_Txt = New System.Windows.Forms.Label()
        Me.Position_Audio_Fenster_Txt = New System.Windows.Forms.Label()
        Me.Betreff_Vorgabe_Txt = New System.Windows.Forms.Label()
        Me.Betreff_Ctrl = New System.Windows.Forms.TextBox()
        Me.Lizenzkey_Btn = New System.Windows.Forms.Button()
        Me.Speichern_Btn = New System.Windows.Forms.Button()
        Me.Lizenz_Art_Ctrl = New System.Windows.Forms.ComboBox()
        Me.Lizenz_Art_Txt = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Sytemeinstellungen_Txt = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Sprache_Ctrl
        '
        Me.Sprache_Ctrl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sprache_Ctrl.FormattingEnabled = True
        Me.Sprache_Ctrl.Items.AddRange(New Object() {"Deutsch", "English"})
        Me.Sprache_Ctrl.Location = New System.Drawing.Point(172, 66)
        Me.Sprache_Ctrl.Name = "Sprache_Ctrl"
        Me.Sprache_Ctrl.Size = New System.Drawing.Size(393, 24)
        Me.Sprache_Ctrl.TabIndex = 1
        '
        'Sprache_Txt
        '
        Me.Sprache_Txt.AutoSize = True
        Me.Sprache_Txt.Location = New System.Drawing.Point(48, 66)
        Me.Sprache_Txt.Name = "Sprache_Txt"
        Me.Sprache_Txt.Size = New System.Drawing.Size(65, 17)
        Me.Sprache_Txt.TabIndex = 2
        Me.Sprache_Txt.Text = "Sprache:"
        '
        'AxCap_Hoehe_Ctrl
        '
        Me.AxCap_Hoehe_Ctrl.Location = New System.Drawing.Point(525, 185)
        Me.AxCap_Hoehe_Ctrl.Margin = New System.Windows.Forms.Padding(4)
        Me.AxCap_Hoehe_Ctrl.Name = "AxCap_Hoehe_Ctrl"
        Me.AxCap_Hoehe_Ctrl.Size = New System.Drawing.Size(40, 22)
        Me.AxCap_Hoehe_Ctrl.TabIndex = 16
        Me.AxCap_Hoehe_Ctrl.Text = "240"
        '
        'AxCap_Hoehe_Txt
        '
        Me.AxCap_Hoehe_Txt.AutoSize = True
        Me.AxCap_Hoehe_Txt.Location = New System.Drawing.Point(474, 188)
        Me.AxCap_Hoehe_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.AxCap_Hoehe_Txt.Name = "AxCap_Hoehe_Txt"
        Me.AxCap_Hoehe_Txt.Size = New System.Drawing.Size(46, 17)
        Me.AxCap_Hoehe_Txt.TabIndex = 15
        Me.AxCap_Hoehe_Txt.Text = "Höhe:"
        '
        'AxCap_Breite_Ctrl
        '
        Me.AxCap_Breite_Ctrl.Location = New System.Drawing.Point(425, 185)
        Me.AxCap_Breite_Ctrl.Margin = New System.Windows.Forms.Padding(4)
        Me.AxCap_Breite_Ctrl.Name = "AxCap_Breite_Ctrl"
        Me.AxCap_Breite_Ctrl.Size = New System.Drawing.Size(40, 22)
        Me.AxCap_Breite_Ctrl.TabIndex = 14
        Me.AxCap_Breite_Ctrl.Text = "320"
        '
        'AxCap_Breite_Txt
        '
        Me.AxCap_Breite_Txt.AutoSize = True
        Me.AxCap_Breite_Txt.Location = New System.Drawing.Point(369, 188)
        Me.AxCap_Breite_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.AxCap_Breite_Txt.Name = "AxCap_Breite_Txt"
        Me.AxCap_Breite_Txt.Size = New System.Drawing.Size(49, 17)
        Me.AxCap_Breite_Txt.TabIndex = 13
        Me.AxCap_Breite_Txt.Text = "Breite:"
        '
        'AxCap_Oben_Ctrl
        '
        Me.AxCap_Oben_Ctrl.Location = New System.Drawing.Point(317, 185)
        Me.AxCap_Oben_Ctrl.Margin = New System.Windows.Forms.Padding(4)
        Me.AxCap_Oben_Ctrl.Name = "AxCap_Oben_Ctrl"
        Me.AxCap_Oben_Ctrl.Size = New System.Drawing.Size(40, 22)
        Me.AxCap_Oben_Ctrl.TabIndex = 12
        Me.AxCap_Oben_Ctrl.Text = "0"
        '
        'AxCap_Oben_Txt
        '
        Me.AxCap_Oben_Txt.AutoSize = True
        Me.AxCap_Oben_Txt.Location = New System.Drawing.Point(263, 188)
        Me.AxCap_Oben_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.AxCap_Oben_Txt.Name = "AxCap_Oben_Txt"
        Me.AxCap_Oben_Txt.Size = New System.Drawing.Size(47, 17)
        Me.AxCap_Oben_Txt.TabIndex = 11
        Me.AxCap_Oben_Txt.Text = "Oben:"
        '
        'AxCap_Links_Ctrl
        '
        Me.AxCap_Links_Ctrl.Location = New System.Drawing.Point(217, 185)
        Me.AxCap_Links_Ctrl.Margin = New System.Windows.Forms.Padding(4)
        Me.AxCap_Links_Ctrl.Name = "AxCap_Links_Ctrl"
        Me.AxCap_Links_Ctrl.Size = New System.Drawing.Size(40, 22)
        Me.AxCap_Links_Ctrl.TabIndex = 10
        Me.AxCap_Links_Ctrl.Text = "0"
        '
        'AxCap_Links_Txt
        '
        Me.AxCap_Links_Txt.AutoSize = True
        Me.AxCap_Links_Txt.Location = New System.Drawing.Point(169, 188)
        Me.AxCap_Links_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.AxCap_Links_Txt.Name = "AxCap_Links_Txt"
        Me.AxCap_Links_Txt.Size = New System.Drawing.Size(45, 17)
        Me.AxCap_Links_Txt.TabIndex = 9
        Me.AxCap_Links_Txt.Text = "Links:"
        '
        'Position_Audio_Fenster_Txt
        '
        Me.Position_Audio_Fenster_Txt.AutoSize = True
        Me.Position_Audio_Fenster_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.813954!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Position_Audio_Fenster_Txt.Location = New System.Drawing.Point(48, 160)
        Me.Position_Audio_Fenster_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Position_Audio_Fenster_Txt.Name = "Position_Audio_Fenster_Txt"
        Me.Position_Audio_Fenster_Txt.Size = New System.Drawing.Size(185, 18)
        Me.Position_Audio_Fenster_Txt.TabIndex = 17
        Me.Position_Audio_Fenster_Txt.Text = "Position: Audio-Fenster"
        '
        'Betreff_Vorgabe_Txt
        '
        Me.Betreff_Vorgabe_Txt.AutoSize = True
        Me.Betreff_Vorgabe_Txt.Location = New System.Drawing.Point(48, 110)
        Me.Betreff_Vorgabe_Txt.Name = "Betreff_Vorgabe_Txt"
        Me.Betreff_Vorgabe_Txt.Size = New System.Drawing.Size(122, 17)
        Me.Betreff_Vorgabe_Txt.TabIndex = 18
        Me.Betreff_Vorgabe_Txt.Text = "Betreff (Vorgabe):"
        '
        'Betreff_Ctrl
        '
        Me.Betreff_Ctrl.Location = New System.Drawing.Point(172, 110)
        Me.Betreff_Ctrl.Margin = New System.Windows.Forms.Padding(4)
        Me.Betreff_Ctrl.Name = "Betreff_Ctrl"
        Me.Betreff_Ctrl.Size = New System.Drawing.Size(393, 22)
        Me.Betreff_Ctrl.TabIndex = 19
        Me.Betreff_Ctrl.Text = "0"
        '
        'Lizenzkey_Btn
        '
        Me.Lizenzkey_Btn.Location = New System.Drawing.Point(472, 293)
        Me.Lizenzkey_Btn.Name = "Lizenzkey_Btn"
        Me.Lizenzkey_Btn.Size = New System.Drawing.Size(93, 25)
        Me.Lizenzkey_Btn.TabIndex = 20
        Me.Lizenzkey_Btn.Text = "Lizenzkey"
        Me.Lizenzkey_Btn.UseVisualStyleBackColor = True
        Me.Lizenzkey_Btn.Visible = False
        '
        'Speichern_Btn
        '
        Me.Speichern_Btn.Location = New System.Drawing.Point(277, 217)
        Me.Speichern_Btn.Name = "Speichern_Btn"
        Me.Speichern_Btn.Size = New System.Drawing.Size(88, 32)
        Me.Speichern_Btn.TabIndex = 21
        Me.Speichern_Btn.Text = "Speichern"
        Me.Speichern_Btn.UseVisualStyleBackColor = True
        '
        'Lizenz_Art_Ctrl
        '
        Me.Lizenz_Art_Ctrl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lizenz_Art_Ctrl.FormattingEnabled = True
        Me.Lizenz_Art_Ctrl.Items.AddRange(New Object() {"Demo", "Einzellizenz", "Lizenzserver"})
        Me.Lizenz_Art_Ctrl.Location = New System.Drawing.Point(172, 294)
        Me.Lizenz_Art_Ctrl.Name = "Lizenz_Art_Ctrl"
        Me.Lizenz_Art_Ctrl.Size = New System.Drawing.Size(293, 24)
        Me.Lizenz_Art_Ctrl.TabIndex = 22
        Me.Lizenz_Art_Ctrl.Visible = False
        '
        'Lizenz_Art_Txt
        '
        Me.Lizenz_Art_Txt.AutoSize = True
        Me.Lizenz_Art_Txt.Location = New System.Drawing.Point(48, 294)
        Me.Lizenz_Art_Txt.Name = "Lizenz_Art_Txt"
        Me.Lizenz_Art_Txt.Size = New System.Drawing.Size(53, 17)
        Me.Lizenz_Art_Txt.TabIndex = 23
        Me.Lizenz_Art_Txt.Text = "Lizenz:"
        Me.Lizenz_Art_Txt.Visible = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape3, Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(633, 388)
        Me.ShapeContainer1.TabIndex = 24
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.RectangleShape3.Location = New System.Drawing.Point(42, 268)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(534, 70)
        Me.RectangleShape3.Visible = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.RectangleShape2.Location = New System.Drawing.Point(42, 149)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(534, 112)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.RectangleShape1.Location = New System.Drawing.Point(42, 25)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(534, 117)
        '
        'Sytemeinstellungen_Txt
        '
        Me.Sytemeinstellungen_Txt.AutoSize = True
        Me.Sytemeinstellungen_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.813954!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sytemeinstellungen_Txt.Location = New System.Drawing.Point(48, 34)
        Me.Sytemeinstellungen_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Sytemeinstellungen_Txt.Name = "Sytemeinstellungen_Txt"
        Me.Sytemeinstellungen_Txt.Size = New System.Drawing.Size(153, 18)
        Me.Sytemeinstellungen_Txt.TabIndex = 26
        Me.Sytemeinstellungen_Txt.Text = "Sytemeinstellungen"
        '
        'Konfiguration
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(633, 388)
        Me.Controls.Add(Me.Sytemeinstellungen_Txt)
        Me.Controls.Add(Me.Lizenz_Art_Txt)
        Me.Controls.Add(Me.Lizenz_Art_Ctrl)
        Me.Controls.Add(Me.Speichern_Btn)
        Me.Controls.Add(Me.Lizenzkey_Btn)
        Me.Controls.Add(Me.Betreff_Ctrl)
        Me.Controls.Add(Me.Betreff_Vorgabe_Txt)
        Me.Controls.Add(Me.Position_Audio_Fenster_Txt)
        Me.Controls.Add(Me.AxCap_Hoehe_Ctrl)
        Me.Controls.Add(Me.AxCap_Hoehe_Txt)
        Me.Controls.Add(Me.AxCap_Breite_Ctrl)
        Me.Controls.Add(Me.AxCap_Breite_Txt)
        Me.Controls.Add(Me.AxCap_Oben_Ctrl)
        Me.Controls.Add(Me.AxCap_Oben_Txt)
        Me.Controls.Add(Me.AxCap_Links_Ctrl)
        Me.Controls.Add(Me.AxCap_Links_Txt)
        Me.Controls.Add(Me.Sprache_Txt)
        Me.Controls.Add(Me.Sprache_Ctrl)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "Konfiguration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Konfiguration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Sprache_Ctrl As ComboBox
    Friend WithEvents Sprache_Txt As Label
    Friend WithEvents AxCap_Hoehe_Ctrl As TextBox
    Friend WithEvents AxCap_Hoehe_Txt As Label
    Friend WithEvents AxCap_Breite_Ctrl As TextBox
    Friend WithEvents AxCap_Breite_Txt As Label
    Friend WithEvents AxCap_Oben_Ctrl As TextBox
    Friend WithEvents AxCap_Oben_Txt As Label
    Friend WithEvents AxCap_Links_Ctrl As TextBox
    Friend WithEvents AxCap_Links_Txt As Label
    Friend WithEvents Position_Audio_Fenster_Txt As Label
    Friend WithEvents Betreff_Vorgabe_Txt As Label
    Friend WithEvents Betreff_Ctrl As TextBox
    Friend WithEvents Lizenzkey_Btn As Button
    Friend WithEvents Speichern_Btn As Button
    Friend WithEvents Lizenz_Art_Ctrl As ComboBox
    Friend WithEvents Lizenz_Art_Txt As Label
    Friend WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape3 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape2 As PowerPacks.RectangleShape
    Friend WithEvents RectangleShape1 As PowerPacks.RectangleShape
    Friend WithEvents Sytemeinstellungen_Txt As Label
End Class
