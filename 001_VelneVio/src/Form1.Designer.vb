<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cboaudiodevice = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboaudioinput = New System.Windows.Forms.ComboBox()
        Me.Start_Btn = New System.Windows.Forms.Button()
        Me.Output_Type_Ctrl = New System.Windows.Forms.GroupBox()
        Me.optMP3 = New System.Windows.Forms.RadioButton()
        Me.Optwma = New System.Windows.Forms.RadioButton()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Save_Path_Ctrl = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Stop_Btn = New System.Windows.Forms.Button()
        Me.Btnpause = New System.Windows.Forms.Button()
        Me.Btnresume = New System.Windows.Forms.Button()
        Me.Open_Form_Konfig = New System.Windows.Forms.Button()
        Me.Mail_An_Ctrl = New System.Windows.Forms.TextBox()
        Me.An_Txt = New System.Windows.Forms.Label()
        Me.Betreff_Txt = New System.Windows.Forms.Label()
        Me.Betreff_Ctrl = New System.Windows.Forms.TextBox()
        Me.CC_Txt = New System.Windows.Forms.Label()
        Me.CC_Ctrl = New System.Windows.Forms.TextBox()
        Me.BCC_Txt = New System.Windows.Forms.Label()
        Me.BCC_Ctrl = New System.Windows.Forms.TextBox()
        Me.Mail_Text_Txt = New System.Windows.Forms.Label()
        Me.Mail_Text_Ctrl = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Send_Mail_Btn = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Msgbox_Btn = New System.Windows.Forms.Button()
        Me.Read_Code_Btn = New System.Windows.Forms.Button()
        Me.Demo_Label_Txt = New System.Windows.Forms.Label()
        Me.TS_SP_Version_Txt = New System.Windows.Forms.Label()
        Me.TS_Label_Txt = New System.Windows.Forms.Label()
        Me.Read_Code_II_Btn = New System.Windows.Forms.Button()
        Me.AxAudioCapture1 = New AxAUDIOCAPTURELib.AxAudioCapture()
        Me.Output_Type_Ctrl.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.AxAudioCapture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboaudiodevice
        '
        Me.cboaudiodevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboaudiodevice.FormattingEnabled = True
        Me.cboaudiodevice.Location = New System.Drawing.Point(128, 39)
        Me.cboaudiodevice.Margin = New System.Windows.Forms.Padding(4)
        Me.cboaudiodevice.Name = "cboaudiodevice"
        Me.cboaudiodevice.Size = New System.Drawing.Size(413, 24)
        Me.cboaudiodevice.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(28, 445)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 17)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Audio Input pin"
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(35, 39)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 17)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Audio Device"
        '
        'cboaudioinput
        '
        Me.cboaudioinput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboaudioinput.FormattingEnabled = True
        Me.cboaudioinput.Location = New System.Drawing.Point(134, 438)
        Me.cboaudioinput.Margin = New System.Windows.Forms.Padding(4)
        Me.cboaudioinput.Name = "cboaudioinput"
        Me.cboaudioinput.Size = New System.Drawing.Size(301, 24)
        Me.cboaudioinput.TabIndex = 21
        Me.cboaudioinput.Visible = False
        '
        'Start_Btn
        '
        Me.Start_Btn.Location = New System.Drawing.Point(128, 260)
        Me.Start_Btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Start_Btn.Name = "Start_Btn"
        Me.Start_Btn.Size = New System.Drawing.Size(85, 30)
        Me.Start_Btn.TabIndex = 23
        Me.Start_Btn.Text = "Start"
        Me.Start_Btn.UseVisualStyleBackColor = True
        '
        'Output_Type_Ctrl
        '
        Me.Output_Type_Ctrl.BackColor = System.Drawing.SystemColors.Control
        Me.Output_Type_Ctrl.Controls.Add(Me.optMP3)
        Me.Output_Type_Ctrl.Controls.Add(Me.Optwma)
        Me.Output_Type_Ctrl.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Output_Type_Ctrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output_Type_Ctrl.Location = New System.Drawing.Point(436, 301)
        Me.Output_Type_Ctrl.Margin = New System.Windows.Forms.Padding(4)
        Me.Output_Type_Ctrl.Name = "Output_Type_Ctrl"
        Me.Output_Type_Ctrl.Padding = New System.Windows.Forms.Padding(4)
        Me.Output_Type_Ctrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Output_Type_Ctrl.Size = New System.Drawing.Size(112, 96)
        Me.Output_Type_Ctrl.TabIndex = 25
        Me.Output_Type_Ctrl.TabStop = False
        Me.Output_Type_Ctrl.Text = "Output Type"
        '
        'optMP3
        '
        Me.optMP3.BackColor = System.Drawing.SystemColors.Control
        Me.optMP3.Checked = True
        Me.optMP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMP3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMP3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMP3.Location = New System.Drawing.Point(18, 19)
        Me.optMP3.Margin = New System.Windows.Forms.Padding(4)
        Me.optMP3.Name = "optMP3"
        Me.optMP3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMP3.Size = New System.Drawing.Size(75, 23)
        Me.optMP3.TabIndex = 18
        Me.optMP3.TabStop = True
        Me.optMP3.Text = "MP3"
        Me.optMP3.UseVisualStyleBackColor = False
        '
        'Optwma
        '
        Me.Optwma.BackColor = System.Drawing.SystemColors.Control
        Me.Optwma.Cursor = System.Windows.Forms.Cursors.Default
        Me.Optwma.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Optwma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Optwma.Location = New System.Drawing.Point(18, 50)
        Me.Optwma.Margin = New System.Windows.Forms.Padding(4)
        Me.Optwma.Name = "Optwma"
        Me.Optwma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Optwma.Size = New System.Drawing.Size(75, 23)
        Me.Optwma.TabIndex = 7
        Me.Optwma.Text = "WMA"
        Me.Optwma.UseVisualStyleBackColor = False
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(75, 32)
        Me.TrackBar2.Margin = New System.Windows.Forms.Padding(4)
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(278, 61)
        Me.TrackBar2.TabIndex = 41
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(21, 32)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(44, 23)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Min"
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(353, 32)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(34, 23)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "Max"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.TrackBar2)
        Me.Frame2.Controls.Add(Me.Label19)
        Me.Frame2.Controls.Add(Me.Label20)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(34, 299)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(4)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(395, 98)
        Me.Frame2.TabIndex = 41
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Record Volume"
        '
        'Save_Path_Ctrl
        '
        Me.Save_Path_Ctrl.AcceptsReturn = True
        Me.Save_Path_Ctrl.BackColor = System.Drawing.SystemColors.Window
        Me.Save_Path_Ctrl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Save_Path_Ctrl.Enabled = False
        Me.Save_Path_Ctrl.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save_Path_Ctrl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Save_Path_Ctrl.Location = New System.Drawing.Point(103, 404)
        Me.Save_Path_Ctrl.Margin = New System.Windows.Forms.Padding(4)
        Me.Save_Path_Ctrl.MaxLength = 0
        Me.Save_Path_Ctrl.Name = "Save_Path_Ctrl"
        Me.Save_Path_Ctrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Save_Path_Ctrl.Size = New System.Drawing.Size(709, 24)
        Me.Save_Path_Ctrl.TabIndex = 39
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(28, 401)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(76, 23)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Save to"
        '
        'Stop_Btn
        '
        Me.Stop_Btn.Location = New System.Drawing.Point(239, 260)
        Me.Stop_Btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Stop_Btn.Name = "Stop_Btn"
        Me.Stop_Btn.Size = New System.Drawing.Size(85, 30)
        Me.Stop_Btn.TabIndex = 42
        Me.Stop_Btn.Text = "Stop"
        Me.Stop_Btn.UseVisualStyleBackColor = True
        '
        'Btnpause
        '
        Me.Btnpause.Location = New System.Drawing.Point(772, 331)
        Me.Btnpause.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnpause.Name = "Btnpause"
        Me.Btnpause.Size = New System.Drawing.Size(85, 30)
        Me.Btnpause.TabIndex = 46
        Me.Btnpause.Text = "Pause"
        Me.Btnpause.UseVisualStyleBackColor = True
        Me.Btnpause.Visible = False
        '
        'Btnresume
        '
        Me.Btnresume.Location = New System.Drawing.Point(679, 331)
        Me.Btnresume.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnresume.Name = "Btnresume"
        Me.Btnresume.Size = New System.Drawing.Size(85, 30)
        Me.Btnresume.TabIndex = 47
        Me.Btnresume.Text = "DB II"
        Me.Btnresume.UseVisualStyleBackColor = True
        Me.Btnresume.Visible = False
        '
        'Open_Form_Konfig
        '
        Me.Open_Form_Konfig.BackColor = System.Drawing.SystemColors.Control
        Me.Open_Form_Konfig.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Open_Form_Konfig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Open_Form_Konfig.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Open_Form_Konfig.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Open_Form_Konfig.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Open_Form_Konfig.Location = New System.Drawing.Point(849, 39)
        Me.Open_Form_Konfig.Name = "Open_Form_Konfig"
        Me.Open_Form_Konfig.Size = New System.Drawing.Size(25, 49)
        Me.Open_Form_Konfig.TabIndex = 48
        Me.Open_Form_Konfig.Text = ">"
        Me.Open_Form_Konfig.UseVisualStyleBackColor = False
        '
        'Mail_An_Ctrl
        '
        Me.Mail_An_Ctrl.Location = New System.Drawing.Point(754, 374)
        Me.Mail_An_Ctrl.Name = "Mail_An_Ctrl"
        Me.Mail_An_Ctrl.Size = New System.Drawing.Size(34, 22)
        Me.Mail_An_Ctrl.TabIndex = 49
        Me.Mail_An_Ctrl.Visible = False
        '
        'An_Txt
        '
        Me.An_Txt.AutoSize = True
        Me.An_Txt.Location = New System.Drawing.Point(722, 377)
        Me.An_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.An_Txt.Name = "An_Txt"
        Me.An_Txt.Size = New System.Drawing.Size(25, 17)
        Me.An_Txt.TabIndex = 50
        Me.An_Txt.Text = "An"
        Me.An_Txt.Visible = False
        '
        'Betreff_Txt
        '
        Me.Betreff_Txt.AutoSize = True
        Me.Betreff_Txt.Location = New System.Drawing.Point(37, 73)
        Me.Betreff_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Betreff_Txt.Name = "Betreff_Txt"
        Me.Betreff_Txt.Size = New System.Drawing.Size(50, 17)
        Me.Betreff_Txt.TabIndex = 52
        Me.Betreff_Txt.Text = "Betreff"
        '
        'Betreff_Ctrl
        '
        Me.Betreff_Ctrl.Location = New System.Drawing.Point(128, 70)
        Me.Betreff_Ctrl.Name = "Betreff_Ctrl"
        Me.Betreff_Ctrl.Size = New System.Drawing.Size(413, 22)
        Me.Betreff_Ctrl.TabIndex = 51
        '
        'CC_Txt
        '
        Me.CC_Txt.AutoSize = True
        Me.CC_Txt.Location = New System.Drawing.Point(561, 375)
        Me.CC_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CC_Txt.Name = "CC_Txt"
        Me.CC_Txt.Size = New System.Drawing.Size(26, 17)
        Me.CC_Txt.TabIndex = 54
        Me.CC_Txt.Text = "CC"
        Me.CC_Txt.Visible = False
        '
        'CC_Ctrl
        '
        Me.CC_Ctrl.Location = New System.Drawing.Point(597, 372)
        Me.CC_Ctrl.Name = "CC_Ctrl"
        Me.CC_Ctrl.Size = New System.Drawing.Size(42, 22)
        Me.CC_Ctrl.TabIndex = 53
        Me.CC_Ctrl.Visible = False
        '
        'BCC_Txt
        '
        Me.BCC_Txt.AutoSize = True
        Me.BCC_Txt.Location = New System.Drawing.Point(646, 377)
        Me.BCC_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.BCC_Txt.Name = "BCC_Txt"
        Me.BCC_Txt.Size = New System.Drawing.Size(35, 17)
        Me.BCC_Txt.TabIndex = 56
        Me.BCC_Txt.Text = "BCC"
        Me.BCC_Txt.Visible = False
        '
        'BCC_Ctrl
        '
        Me.BCC_Ctrl.Location = New System.Drawing.Point(688, 374)
        Me.BCC_Ctrl.Name = "BCC_Ctrl"
        Me.BCC_Ctrl.Size = New System.Drawing.Size(27, 22)
        Me.BCC_Ctrl.TabIndex = 55
        Me.BCC_Ctrl.Visible = False
        '
        'Mail_Text_Txt
        '
        Me.Mail_Text_Txt.AutoSize = True
        Me.Mail_Text_Txt.Location = New System.Drawing.Point(39, 101)
        Me.Mail_Text_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Mail_Text_Txt.Name = "Mail_Text_Txt"
        Me.Mail_Text_Txt.Size = New System.Drawing.Size(65, 17)
        Me.Mail_Text_Txt.TabIndex = 58
        Me.Mail_Text_Txt.Text = "Mail-Text"
        '
        'Mail_Text_Ctrl
        '
        Me.Mail_Text_Ctrl.Location = New System.Drawing.Point(128, 98)
        Me.Mail_Text_Ctrl.Multiline = True
        Me.Mail_Text_Ctrl.Name = "Mail_Text_Ctrl"
        Me.Mail_Text_Ctrl.Size = New System.Drawing.Size(413, 156)
        Me.Mail_Text_Ctrl.TabIndex = 57
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(576, 332)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 28)
        Me.Button3.TabIndex = 61
        Me.Button3.Text = "DB"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Send_Mail_Btn
        '
        Me.Send_Mail_Btn.Enabled = False
        Me.Send_Mail_Btn.Location = New System.Drawing.Point(350, 260)
        Me.Send_Mail_Btn.Name = "Send_Mail_Btn"
        Me.Send_Mail_Btn.Size = New System.Drawing.Size(85, 30)
        Me.Send_Mail_Btn.TabIndex = 62
        Me.Send_Mail_Btn.TabStop = False
        Me.Send_Mail_Btn.Text = "Send"
        Me.Send_Mail_Btn.UseVisualStyleBackColor = True
        '
        'Msgbox_Btn
        '
        Me.Msgbox_Btn.Location = New System.Drawing.Point(579, 296)
        Me.Msgbox_Btn.Name = "Msgbox_Btn"
        Me.Msgbox_Btn.Size = New System.Drawing.Size(94, 30)
        Me.Msgbox_Btn.TabIndex = 63
        Me.Msgbox_Btn.Text = "MsgBox"
        Me.Msgbox_Btn.UseVisualStyleBackColor = True
        Me.Msgbox_Btn.Visible = False
        '
        'Read_Code_Btn
        '
        Me.Read_Code_Btn.Location = New System.Drawing.Point(679, 296)
        Me.Read_Code_Btn.Name = "Read_Code_Btn"
        Me.Read_Code_Btn.Size = New System.Drawing.Size(94, 30)
        Me.Read_Code_Btn.TabIndex = 64
        Me.Read_Code_Btn.Text = "Read Code"
        Me.Read_Code_Btn.UseVisualStyleBackColor = True
        Me.Read_Code_Btn.Visible = False
        '
        'Demo_Label_Txt
        '
        Me.Demo_Label_Txt.AutoSize = True
        Me.Demo_Label_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.255814!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Demo_Label_Txt.ForeColor = System.Drawing.Color.Red
        Me.Demo_Label_Txt.Location = New System.Drawing.Point(361, 9)
        Me.Demo_Label_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Demo_Label_Txt.Name = "Demo_Label_Txt"
        Me.Demo_Label_Txt.Size = New System.Drawing.Size(215, 17)
        Me.Demo_Label_Txt.TabIndex = 66
        Me.Demo_Label_Txt.Text = "Demo-Version noch 25 Tage"
        '
        'TS_SP_Version_Txt
        '
        Me.TS_SP_Version_Txt.AutoSize = True
        Me.TS_SP_Version_Txt.Font = New System.Drawing.Font("Pristina", 10.04651!, System.Drawing.FontStyle.Bold)
        Me.TS_SP_Version_Txt.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TS_SP_Version_Txt.Location = New System.Drawing.Point(742, 8)
        Me.TS_SP_Version_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TS_SP_Version_Txt.Name = "TS_SP_Version_Txt"
        Me.TS_SP_Version_Txt.Size = New System.Drawing.Size(88, 24)
        Me.TS_SP_Version_Txt.TabIndex = 67
        Me.TS_SP_Version_Txt.Text = "Vers. 1.026"
        Me.TS_SP_Version_Txt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TS_Label_Txt
        '
        Me.TS_Label_Txt.AutoSize = True
        Me.TS_Label_Txt.Font = New System.Drawing.Font("Pristina", 10.04651!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_Label_Txt.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TS_Label_Txt.Location = New System.Drawing.Point(648, 443)
        Me.TS_Label_Txt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TS_Label_Txt.Name = "TS_Label_Txt"
        Me.TS_Label_Txt.Size = New System.Drawing.Size(164, 24)
        Me.TS_Label_Txt.TabIndex = 65
        Me.TS_Label_Txt.Text = "Powered by SollaNix"
        '
        'Read_Code_II_Btn
        '
        Me.Read_Code_II_Btn.Location = New System.Drawing.Point(772, 296)
        Me.Read_Code_II_Btn.Name = "Read_Code_II_Btn"
        Me.Read_Code_II_Btn.Size = New System.Drawing.Size(102, 30)
        Me.Read_Code_II_Btn.TabIndex = 69
        Me.Read_Code_II_Btn.Text = "Read D-Code"
        Me.Read_Code_II_Btn.UseVisualStyleBackColor = True
        Me.Read_Code_II_Btn.Visible = False
        '
        'AxAudioCapture1
        '
        Me.AxAudioCapture1.Enabled = True
        Me.AxAudioCapture1.Location = New System.Drawing.Point(564, 71)
        Me.AxAudioCapture1.Name = "AxAudioCapture1"
        Me.AxAudioCapture1.OcxState = CType(resources.GetObject("AxAudioCapture1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAudioCapture1.Size = New System.Drawing.Size(279, 183)
        Me.AxAudioCapture1.TabIndex = 68
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(882, 521)
        Me.Controls.Add(Me.Read_Code_II_Btn)
        Me.Controls.Add(Me.AxAudioCapture1)
        Me.Controls.Add(Me.TS_SP_Version_Txt)
        Me.Controls.Add(Me.Demo_Label_Txt)
        Me.Controls.Add(Me.cboaudiodevice)
        Me.Controls.Add(Me.TS_Label_Txt)
        Me.Controls.Add(Me.Read_Code_Btn)
        Me.Controls.Add(Me.Msgbox_Btn)
        Me.Controls.Add(Me.Send_Mail_Btn)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Save_Path_Ctrl)
        Me.Controls.Add(Me.Mail_Text_Txt)
        Me.Controls.Add(Me.Mail_Text_Ctrl)
        Me.Controls.Add(Me.BCC_Txt)
        Me.Controls.Add(Me.BCC_Ctrl)
        Me.Controls.Add(Me.CC_Txt)
        Me.Controls.Add(Me.CC_Ctrl)
        Me.Controls.Add(Me.Betreff_Txt)
        Me.Controls.Add(Me.Betreff_Ctrl)
        Me.Controls.Add(Me.An_Txt)
        Me.Controls.Add(Me.Mail_An_Ctrl)
        Me.Controls.Add(Me.Open_Form_Konfig)
        Me.Controls.Add(Me.Btnresume)
        Me.Controls.Add(Me.Btnpause)
        Me.Controls.Add(Me.Stop_Btn)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Output_Type_Ctrl)
        Me.Controls.Add(Me.Start_Btn)
        Me.Controls.Add(Me.cboaudioinput)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SollaNix - Voicemail für Outlook"
        Me.Output_Type_Ctrl.ResumeLayout(False)
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.AxAudioCapture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboaudiodevice As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboaudioinput As System.Windows.Forms.ComboBox
    Friend WithEvents Start_Btn As System.Windows.Forms.Button
    Public WithEvents Output_Type_Ctrl As System.Windows.Forms.GroupBox
    Public WithEvents optMP3 As System.Windows.Forms.RadioButton
    Public WithEvents Optwma As System.Windows.Forms.RadioButton
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Save_Path_Ctrl As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Stop_Btn As System.Windows.Forms.Button
    Friend WithEvents Btnpause As System.Windows.Forms.Button
    Friend WithEvents Btnresume As System.Windows.Forms.Button
    Friend WithEvents Open_Form_Konfig As System.Windows.Forms.Button
    Friend WithEvents Mail_An_Ctrl As System.Windows.Forms.TextBox
    Friend WithEvents An_Txt As System.Windows.Forms.Label
    Friend WithEvents Betreff_Txt As System.Windows.Forms.Label
    Friend WithEvents Betreff_Ctrl As System.Windows.Forms.TextBox
    Friend WithEvents CC_Txt As System.Windows.Forms.Label
    Friend WithEvents CC_Ctrl As System.Windows.Forms.TextBox
    Friend WithEvents BCC_Txt As System.Windows.Forms.Label
    Friend WithEvents BCC_Ctrl As System.Windows.Forms.TextBox
    Friend WithEvents Mail_Text_Txt As System.Windows.Forms.Label
    Friend WithEvents Mail_Text_Ctrl As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Send_Mail_Btn As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Msgbox_Btn As System.Windows.Forms.Button
    Friend WithEvents Read_Code_Btn As System.Windows.Forms.Button
    Friend WithEvents Demo_Label_Txt As System.Windows.Forms.Label
    Friend WithEvents TS_SP_Version_Txt As System.Windows.Forms.Label
    Friend WithEvents AxAudioCapture1 As AxAUDIOCAPTURELib.AxAudioCapture
    Friend WithEvents TS_Label_Txt As System.Windows.Forms.Label
    Friend WithEvents Read_Code_II_Btn As System.Windows.Forms.Button

End Class
