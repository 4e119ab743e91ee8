<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAction
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAction))
        Me.Button00 = New System.Windows.Forms.Button()
        Me.Button01 = New System.Windows.Forms.Button()
        Me.Button02 = New System.Windows.Forms.Button()
        Me.Button03 = New System.Windows.Forms.Button()
        Me.Button04 = New System.Windows.Forms.Button()
        Me.Button05 = New System.Windows.Forms.Button()
        Me.Button06 = New System.Windows.Forms.Button()
        Me.Button07 = New System.Windows.Forms.Button()
        Me.ButtonReturn = New System.Windows.Forms.Button()
        Me.Button08 = New System.Windows.Forms.Button()
        Me.Button09 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.ButtonSetting = New System.Windows.Forms.Button()
        Me.LabelAgencyFentevan = New System.Windows.Forms.Label()
        Me.NotifyIconAction = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ButtonHide = New System.Windows.Forms.Button()
        Me.ButtonKey0 = New System.Windows.Forms.Button()
        Me.ButtonKey1 = New System.Windows.Forms.Button()
        Me.ButtonKey4 = New System.Windows.Forms.Button()
        Me.Buttonkey7 = New System.Windows.Forms.Button()
        Me.TextBoxStart = New System.Windows.Forms.TextBox()
        Me.TextBoxEnd = New System.Windows.Forms.TextBox()
        Me.LabelStart = New System.Windows.Forms.Label()
        Me.LabelEnd = New System.Windows.Forms.Label()
        Me.ButtonKey8 = New System.Windows.Forms.Button()
        Me.ButtonKey5 = New System.Windows.Forms.Button()
        Me.ButtonKey2 = New System.Windows.Forms.Button()
        Me.Buttonkey9 = New System.Windows.Forms.Button()
        Me.ButtonKey6 = New System.Windows.Forms.Button()
        Me.ButtonKey3 = New System.Windows.Forms.Button()
        Me.ButtonKeyWrite = New System.Windows.Forms.Button()
        Me.ButtonKeyBackSpace = New System.Windows.Forms.Button()
        Me.ButtonManualInput = New System.Windows.Forms.Button()
        Me.ButtonKeyEnter = New System.Windows.Forms.Button()
        Me.RadioButtonToday = New System.Windows.Forms.RadioButton()
        Me.RadioButtonYesterday = New System.Windows.Forms.RadioButton()
        Me.TimerRemainingTime = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipAction = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxTaskbar = New System.Windows.Forms.CheckBox()
        Me.ButtonLogEdit = New System.Windows.Forms.Button()
        Me.PictureBoxSizeChange = New System.Windows.Forms.PictureBox()
        Me.TimerLogEditKeyUp = New System.Windows.Forms.Timer(Me.components)
        Me.ComboBoxBank = New System.Windows.Forms.ComboBox()
        Me.LabelBank = New System.Windows.Forms.Label()
        CType(Me.PictureBoxSizeChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button00
        '
        Me.Button00.Location = New System.Drawing.Point(12, 12)
        Me.Button00.Name = "Button00"
        Me.Button00.Size = New System.Drawing.Size(80, 32)
        Me.Button00.TabIndex = 4
        Me.Button00.Text = "Button00"
        Me.Button00.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button00.UseVisualStyleBackColor = True
        '
        'Button01
        '
        Me.Button01.Location = New System.Drawing.Point(12, 48)
        Me.Button01.Name = "Button01"
        Me.Button01.Size = New System.Drawing.Size(80, 32)
        Me.Button01.TabIndex = 5
        Me.Button01.Text = "Button01"
        Me.Button01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button01.UseVisualStyleBackColor = True
        '
        'Button02
        '
        Me.Button02.Location = New System.Drawing.Point(12, 84)
        Me.Button02.Name = "Button02"
        Me.Button02.Size = New System.Drawing.Size(80, 32)
        Me.Button02.TabIndex = 6
        Me.Button02.Text = "Button02"
        Me.Button02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button02.UseVisualStyleBackColor = True
        '
        'Button03
        '
        Me.Button03.Location = New System.Drawing.Point(12, 120)
        Me.Button03.Name = "Button03"
        Me.Button03.Size = New System.Drawing.Size(80, 32)
        Me.Button03.TabIndex = 7
        Me.Button03.Text = "Button03"
        Me.Button03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button03.UseVisualStyleBackColor = True
        '
        'Button04
        '
        Me.Button04.Location = New System.Drawing.Point(12, 156)
        Me.Button04.Name = "Button04"
        Me.Button04.Size = New System.Drawing.Size(80, 32)
        Me.Button04.TabIndex = 8
        Me.Button04.Text = "Button04"
        Me.Button04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button04.UseVisualStyleBackColor = True
        '
        'Button05
        '
        Me.Button05.Location = New System.Drawing.Point(12, 192)
        Me.Button05.Name = "Button05"
        Me.Button05.Size = New System.Drawing.Size(80, 32)
        Me.Button05.TabIndex = 9
        Me.Button05.Text = "Button05"
        Me.Button05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button05.UseVisualStyleBackColor = True
        '
        'Button06
        '
        Me.Button06.Location = New System.Drawing.Point(12, 228)
        Me.Button06.Name = "Button06"
        Me.Button06.Size = New System.Drawing.Size(80, 32)
        Me.Button06.TabIndex = 10
        Me.Button06.Text = "Button06"
        Me.Button06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button06.UseVisualStyleBackColor = True
        '
        'Button07
        '
        Me.Button07.Location = New System.Drawing.Point(12, 264)
        Me.Button07.Name = "Button07"
        Me.Button07.Size = New System.Drawing.Size(80, 32)
        Me.Button07.TabIndex = 11
        Me.Button07.Text = "Button07"
        Me.Button07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button07.UseVisualStyleBackColor = True
        '
        'ButtonReturn
        '
        Me.ButtonReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonReturn.BackColor = System.Drawing.Color.SkyBlue
        Me.ButtonReturn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonReturn.Location = New System.Drawing.Point(462, 264)
        Me.ButtonReturn.Name = "ButtonReturn"
        Me.ButtonReturn.Size = New System.Drawing.Size(60, 32)
        Me.ButtonReturn.TabIndex = 13
        Me.ButtonReturn.Text = "Return"
        Me.ButtonReturn.UseVisualStyleBackColor = False
        '
        'Button08
        '
        Me.Button08.Location = New System.Drawing.Point(100, 12)
        Me.Button08.Name = "Button08"
        Me.Button08.Size = New System.Drawing.Size(80, 32)
        Me.Button08.TabIndex = 14
        Me.Button08.Text = "Button08"
        Me.Button08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button08.UseVisualStyleBackColor = True
        '
        'Button09
        '
        Me.Button09.Location = New System.Drawing.Point(100, 48)
        Me.Button09.Name = "Button09"
        Me.Button09.Size = New System.Drawing.Size(80, 32)
        Me.Button09.TabIndex = 15
        Me.Button09.Text = "Button09"
        Me.Button09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button09.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(100, 264)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(80, 32)
        Me.Button15.TabIndex = 21
        Me.Button15.Text = "Button15"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(100, 228)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(80, 32)
        Me.Button14.TabIndex = 20
        Me.Button14.Text = "Button14"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(100, 192)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(80, 32)
        Me.Button13.TabIndex = 19
        Me.Button13.Text = "Button13"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(100, 156)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 32)
        Me.Button12.TabIndex = 18
        Me.Button12.Text = "Button12"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(100, 120)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 32)
        Me.Button11.TabIndex = 17
        Me.Button11.Text = "Button11"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(100, 84)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 32)
        Me.Button10.TabIndex = 16
        Me.Button10.Text = "Button10"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(188, 264)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(80, 32)
        Me.Button23.TabIndex = 29
        Me.Button23.Text = "Button23"
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(188, 228)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(80, 32)
        Me.Button22.TabIndex = 28
        Me.Button22.Text = "Button22"
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(188, 192)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(80, 32)
        Me.Button21.TabIndex = 27
        Me.Button21.Text = "Button21"
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(188, 156)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(80, 32)
        Me.Button20.TabIndex = 26
        Me.Button20.Text = "Button20"
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(188, 120)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(80, 32)
        Me.Button19.TabIndex = 25
        Me.Button19.Text = "Button19"
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(188, 84)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(80, 32)
        Me.Button18.TabIndex = 24
        Me.Button18.Text = "Button18"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(188, 48)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(80, 32)
        Me.Button17.TabIndex = 23
        Me.Button17.Text = "Button17"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(188, 12)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(80, 32)
        Me.Button16.TabIndex = 22
        Me.Button16.Text = "Button16"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(276, 264)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(80, 32)
        Me.Button31.TabIndex = 37
        Me.Button31.Text = "Button31"
        Me.Button31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(276, 228)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(80, 32)
        Me.Button30.TabIndex = 36
        Me.Button30.Text = "Button30"
        Me.Button30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(276, 192)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(80, 32)
        Me.Button29.TabIndex = 35
        Me.Button29.Text = "Button29"
        Me.Button29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(276, 156)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(80, 32)
        Me.Button28.TabIndex = 34
        Me.Button28.Text = "Button28"
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(276, 120)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(80, 32)
        Me.Button27.TabIndex = 33
        Me.Button27.Text = "Button27"
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(276, 84)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(80, 32)
        Me.Button26.TabIndex = 32
        Me.Button26.Text = "Button26"
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(276, 48)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(80, 32)
        Me.Button25.TabIndex = 31
        Me.Button25.Text = "Button25"
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(276, 12)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(80, 32)
        Me.Button24.TabIndex = 30
        Me.Button24.Text = "Button24"
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.Pink
        Me.Button39.Location = New System.Drawing.Point(364, 264)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(80, 32)
        Me.Button39.TabIndex = 45
        Me.Button39.Text = "Button39"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(364, 228)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(80, 32)
        Me.Button38.TabIndex = 44
        Me.Button38.Text = "Button38"
        Me.Button38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(364, 192)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(80, 32)
        Me.Button37.TabIndex = 43
        Me.Button37.Text = "Button37"
        Me.Button37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(364, 156)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(80, 32)
        Me.Button36.TabIndex = 42
        Me.Button36.Text = "Button36"
        Me.Button36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(364, 120)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(80, 32)
        Me.Button35.TabIndex = 41
        Me.Button35.Text = "Button35"
        Me.Button35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(364, 84)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(80, 32)
        Me.Button34.TabIndex = 40
        Me.Button34.Text = "Button34"
        Me.Button34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(364, 48)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(80, 32)
        Me.Button33.TabIndex = 39
        Me.Button33.Text = "Button33"
        Me.Button33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(364, 12)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(80, 32)
        Me.Button32.TabIndex = 38
        Me.Button32.Text = "Button32"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button32.UseVisualStyleBackColor = True
        '
        'ButtonSetting
        '
        Me.ButtonSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonSetting.Location = New System.Drawing.Point(462, 228)
        Me.ButtonSetting.Name = "ButtonSetting"
        Me.ButtonSetting.Size = New System.Drawing.Size(60, 32)
        Me.ButtonSetting.TabIndex = 74
        Me.ButtonSetting.Text = "Setting"
        Me.ButtonSetting.UseVisualStyleBackColor = True
        '
        'LabelAgencyFentevan
        '
        Me.LabelAgencyFentevan.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAgencyFentevan.Location = New System.Drawing.Point(576, -3)
        Me.LabelAgencyFentevan.Name = "LabelAgencyFentevan"
        Me.LabelAgencyFentevan.Size = New System.Drawing.Size(108, 22)
        Me.LabelAgencyFentevan.TabIndex = 75
        Me.LabelAgencyFentevan.Text = "agency FENTEVAN"
        Me.LabelAgencyFentevan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NotifyIconAction
        '
        Me.NotifyIconAction.Text = "NotifyIconAction"
        Me.NotifyIconAction.Visible = True
        '
        'ButtonHide
        '
        Me.ButtonHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonHide.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonHide.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonHide.Location = New System.Drawing.Point(462, 192)
        Me.ButtonHide.Name = "ButtonHide"
        Me.ButtonHide.Size = New System.Drawing.Size(60, 32)
        Me.ButtonHide.TabIndex = 77
        Me.ButtonHide.Text = "PcUsageRecord"
        Me.ButtonHide.UseVisualStyleBackColor = True
        '
        'ButtonKey0
        '
        Me.ButtonKey0.BackColor = System.Drawing.Color.LightBlue
        Me.ButtonKey0.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKey0.Location = New System.Drawing.Point(544, 213)
        Me.ButtonKey0.Name = "ButtonKey0"
        Me.ButtonKey0.Size = New System.Drawing.Size(42, 42)
        Me.ButtonKey0.TabIndex = 78
        Me.ButtonKey0.Text = "０"
        Me.ButtonKey0.UseVisualStyleBackColor = False
        '
        'ButtonKey1
        '
        Me.ButtonKey1.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKey1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKey1.Location = New System.Drawing.Point(544, 165)
        Me.ButtonKey1.Name = "ButtonKey1"
        Me.ButtonKey1.Size = New System.Drawing.Size(42, 42)
        Me.ButtonKey1.TabIndex = 79
        Me.ButtonKey1.Text = "１"
        Me.ButtonKey1.UseVisualStyleBackColor = False
        '
        'ButtonKey4
        '
        Me.ButtonKey4.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKey4.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKey4.Location = New System.Drawing.Point(544, 117)
        Me.ButtonKey4.Name = "ButtonKey4"
        Me.ButtonKey4.Size = New System.Drawing.Size(42, 42)
        Me.ButtonKey4.TabIndex = 80
        Me.ButtonKey4.Text = "４"
        Me.ButtonKey4.UseVisualStyleBackColor = False
        '
        'Buttonkey7
        '
        Me.Buttonkey7.BackColor = System.Drawing.SystemColors.Control
        Me.Buttonkey7.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonkey7.Location = New System.Drawing.Point(544, 69)
        Me.Buttonkey7.Name = "Buttonkey7"
        Me.Buttonkey7.Size = New System.Drawing.Size(42, 42)
        Me.Buttonkey7.TabIndex = 81
        Me.Buttonkey7.Text = "７"
        Me.Buttonkey7.UseVisualStyleBackColor = False
        '
        'TextBoxStart
        '
        Me.TextBoxStart.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxStart.Location = New System.Drawing.Point(544, 37)
        Me.TextBoxStart.Name = "TextBoxStart"
        Me.TextBoxStart.ReadOnly = True
        Me.TextBoxStart.Size = New System.Drawing.Size(66, 23)
        Me.TextBoxStart.TabIndex = 88
        Me.TextBoxStart.Text = "0000"
        Me.TextBoxStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxEnd
        '
        Me.TextBoxEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxEnd.Location = New System.Drawing.Point(616, 37)
        Me.TextBoxEnd.Name = "TextBoxEnd"
        Me.TextBoxEnd.ReadOnly = True
        Me.TextBoxEnd.Size = New System.Drawing.Size(66, 23)
        Me.TextBoxEnd.TabIndex = 89
        Me.TextBoxEnd.Text = "2359"
        Me.TextBoxEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelStart
        '
        Me.LabelStart.AutoSize = True
        Me.LabelStart.Location = New System.Drawing.Point(542, 23)
        Me.LabelStart.Name = "LabelStart"
        Me.LabelStart.Size = New System.Drawing.Size(30, 12)
        Me.LabelStart.TabIndex = 90
        Me.LabelStart.Text = "Start"
        '
        'LabelEnd
        '
        Me.LabelEnd.AutoSize = True
        Me.LabelEnd.Location = New System.Drawing.Point(614, 23)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(24, 12)
        Me.LabelEnd.TabIndex = 91
        Me.LabelEnd.Text = "End"
        '
        'ButtonKey8
        '
        Me.ButtonKey8.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKey8.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKey8.Location = New System.Drawing.Point(592, 69)
        Me.ButtonKey8.Name = "ButtonKey8"
        Me.ButtonKey8.Size = New System.Drawing.Size(42, 42)
        Me.ButtonKey8.TabIndex = 94
        Me.ButtonKey8.Text = "８"
        Me.ButtonKey8.UseVisualStyleBackColor = False
        '
        'ButtonKey5
        '
        Me.ButtonKey5.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKey5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKey5.Location = New System.Drawing.Point(592, 117)
        Me.ButtonKey5.Name = "ButtonKey5"
        Me.ButtonKey5.Size = New System.Drawing.Size(42, 42)
        Me.ButtonKey5.TabIndex = 93
        Me.ButtonKey5.Text = "５"
        Me.ButtonKey5.UseVisualStyleBackColor = False
        '
        'ButtonKey2
        '
        Me.ButtonKey2.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKey2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKey2.Location = New System.Drawing.Point(592, 165)
        Me.ButtonKey2.Name = "ButtonKey2"
        Me.ButtonKey2.Size = New System.Drawing.Size(42, 42)
        Me.ButtonKey2.TabIndex = 92
        Me.ButtonKey2.Text = "２"
        Me.ButtonKey2.UseVisualStyleBackColor = False
        '
        'Buttonkey9
        '
        Me.Buttonkey9.BackColor = System.Drawing.SystemColors.Control
        Me.Buttonkey9.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonkey9.Location = New System.Drawing.Point(640, 69)
        Me.Buttonkey9.Name = "Buttonkey9"
        Me.Buttonkey9.Size = New System.Drawing.Size(42, 42)
        Me.Buttonkey9.TabIndex = 97
        Me.Buttonkey9.Text = "９"
        Me.Buttonkey9.UseVisualStyleBackColor = False
        '
        'ButtonKey6
        '
        Me.ButtonKey6.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKey6.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKey6.Location = New System.Drawing.Point(640, 117)
        Me.ButtonKey6.Name = "ButtonKey6"
        Me.ButtonKey6.Size = New System.Drawing.Size(42, 42)
        Me.ButtonKey6.TabIndex = 96
        Me.ButtonKey6.Text = "６"
        Me.ButtonKey6.UseVisualStyleBackColor = False
        '
        'ButtonKey3
        '
        Me.ButtonKey3.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKey3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKey3.Location = New System.Drawing.Point(640, 165)
        Me.ButtonKey3.Name = "ButtonKey3"
        Me.ButtonKey3.Size = New System.Drawing.Size(42, 42)
        Me.ButtonKey3.TabIndex = 95
        Me.ButtonKey3.Text = "３"
        Me.ButtonKey3.UseVisualStyleBackColor = False
        '
        'ButtonKeyWrite
        '
        Me.ButtonKeyWrite.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonKeyWrite.Enabled = False
        Me.ButtonKeyWrite.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKeyWrite.Location = New System.Drawing.Point(544, 264)
        Me.ButtonKeyWrite.Name = "ButtonKeyWrite"
        Me.ButtonKeyWrite.Size = New System.Drawing.Size(138, 32)
        Me.ButtonKeyWrite.TabIndex = 98
        Me.ButtonKeyWrite.Text = "Write"
        Me.ButtonKeyWrite.UseVisualStyleBackColor = False
        '
        'ButtonKeyBackSpace
        '
        Me.ButtonKeyBackSpace.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKeyBackSpace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKeyBackSpace.Location = New System.Drawing.Point(592, 213)
        Me.ButtonKeyBackSpace.Name = "ButtonKeyBackSpace"
        Me.ButtonKeyBackSpace.Size = New System.Drawing.Size(90, 20)
        Me.ButtonKeyBackSpace.TabIndex = 99
        Me.ButtonKeyBackSpace.Text = "Back Space"
        Me.ButtonKeyBackSpace.UseVisualStyleBackColor = False
        '
        'ButtonManualInput
        '
        Me.ButtonManualInput.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonManualInput.Enabled = False
        Me.ButtonManualInput.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonManualInput.Location = New System.Drawing.Point(462, 48)
        Me.ButtonManualInput.Name = "ButtonManualInput"
        Me.ButtonManualInput.Size = New System.Drawing.Size(60, 32)
        Me.ButtonManualInput.TabIndex = 100
        Me.ButtonManualInput.Text = "Manual input"
        Me.ButtonManualInput.UseVisualStyleBackColor = True
        '
        'ButtonKeyEnter
        '
        Me.ButtonKeyEnter.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonKeyEnter.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKeyEnter.Location = New System.Drawing.Point(592, 235)
        Me.ButtonKeyEnter.Name = "ButtonKeyEnter"
        Me.ButtonKeyEnter.Size = New System.Drawing.Size(90, 20)
        Me.ButtonKeyEnter.TabIndex = 101
        Me.ButtonKeyEnter.Text = "Enter"
        Me.ButtonKeyEnter.UseVisualStyleBackColor = False
        '
        'RadioButtonToday
        '
        Me.RadioButtonToday.AutoSize = True
        Me.RadioButtonToday.Checked = True
        Me.RadioButtonToday.Enabled = False
        Me.RadioButtonToday.Location = New System.Drawing.Point(464, 86)
        Me.RadioButtonToday.Name = "RadioButtonToday"
        Me.RadioButtonToday.Size = New System.Drawing.Size(54, 16)
        Me.RadioButtonToday.TabIndex = 102
        Me.RadioButtonToday.TabStop = True
        Me.RadioButtonToday.Text = "Today"
        Me.RadioButtonToday.UseVisualStyleBackColor = True
        '
        'RadioButtonYesterday
        '
        Me.RadioButtonYesterday.AutoSize = True
        Me.RadioButtonYesterday.Enabled = False
        Me.RadioButtonYesterday.Location = New System.Drawing.Point(464, 108)
        Me.RadioButtonYesterday.Name = "RadioButtonYesterday"
        Me.RadioButtonYesterday.Size = New System.Drawing.Size(50, 16)
        Me.RadioButtonYesterday.TabIndex = 103
        Me.RadioButtonYesterday.Text = "m/dd"
        Me.RadioButtonYesterday.UseVisualStyleBackColor = True
        '
        'TimerRemainingTime
        '
        Me.TimerRemainingTime.Interval = 1000
        '
        'CheckBoxTaskbar
        '
        Me.CheckBoxTaskbar.AutoSize = True
        Me.CheckBoxTaskbar.Location = New System.Drawing.Point(464, 131)
        Me.CheckBoxTaskbar.Name = "CheckBoxTaskbar"
        Me.CheckBoxTaskbar.Size = New System.Drawing.Size(65, 16)
        Me.CheckBoxTaskbar.TabIndex = 104
        Me.CheckBoxTaskbar.Text = "Taskbar"
        Me.CheckBoxTaskbar.UseVisualStyleBackColor = True
        '
        'ButtonLogEdit
        '
        Me.ButtonLogEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonLogEdit.Enabled = False
        Me.ButtonLogEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonLogEdit.Location = New System.Drawing.Point(462, 156)
        Me.ButtonLogEdit.Name = "ButtonLogEdit"
        Me.ButtonLogEdit.Size = New System.Drawing.Size(60, 32)
        Me.ButtonLogEdit.TabIndex = 105
        Me.ButtonLogEdit.Text = "LogEdit"
        Me.ButtonLogEdit.UseVisualStyleBackColor = True
        '
        'PictureBoxSizeChange
        '
        Me.PictureBoxSizeChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxSizeChange.Image = CType(resources.GetObject("PictureBoxSizeChange.Image"), System.Drawing.Image)
        Me.PictureBoxSizeChange.Location = New System.Drawing.Point(680, 292)
        Me.PictureBoxSizeChange.Name = "PictureBoxSizeChange"
        Me.PictureBoxSizeChange.Size = New System.Drawing.Size(12, 12)
        Me.PictureBoxSizeChange.TabIndex = 106
        Me.PictureBoxSizeChange.TabStop = False
        '
        'TimerLogEditKeyUp
        '
        Me.TimerLogEditKeyUp.Interval = 3000
        '
        'ComboBoxBank
        '
        Me.ComboBoxBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBank.FormattingEnabled = True
        Me.ComboBoxBank.Location = New System.Drawing.Point(462, 24)
        Me.ComboBoxBank.Name = "ComboBoxBank"
        Me.ComboBoxBank.Size = New System.Drawing.Size(60, 20)
        Me.ComboBoxBank.TabIndex = 107
        '
        'LabelBank
        '
        Me.LabelBank.AutoSize = True
        Me.LabelBank.Location = New System.Drawing.Point(461, 10)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(31, 12)
        Me.LabelBank.TabIndex = 108
        Me.LabelBank.Text = "Bank"
        '
        'FormAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 306)
        Me.Controls.Add(Me.LabelBank)
        Me.Controls.Add(Me.ComboBoxBank)
        Me.Controls.Add(Me.PictureBoxSizeChange)
        Me.Controls.Add(Me.ButtonLogEdit)
        Me.Controls.Add(Me.CheckBoxTaskbar)
        Me.Controls.Add(Me.RadioButtonYesterday)
        Me.Controls.Add(Me.RadioButtonToday)
        Me.Controls.Add(Me.ButtonKeyEnter)
        Me.Controls.Add(Me.ButtonManualInput)
        Me.Controls.Add(Me.ButtonKeyBackSpace)
        Me.Controls.Add(Me.ButtonKeyWrite)
        Me.Controls.Add(Me.Buttonkey9)
        Me.Controls.Add(Me.ButtonKey6)
        Me.Controls.Add(Me.ButtonKey3)
        Me.Controls.Add(Me.ButtonKey8)
        Me.Controls.Add(Me.ButtonKey5)
        Me.Controls.Add(Me.ButtonKey2)
        Me.Controls.Add(Me.LabelEnd)
        Me.Controls.Add(Me.LabelStart)
        Me.Controls.Add(Me.TextBoxEnd)
        Me.Controls.Add(Me.TextBoxStart)
        Me.Controls.Add(Me.Buttonkey7)
        Me.Controls.Add(Me.ButtonKey4)
        Me.Controls.Add(Me.ButtonKey1)
        Me.Controls.Add(Me.ButtonKey0)
        Me.Controls.Add(Me.ButtonHide)
        Me.Controls.Add(Me.LabelAgencyFentevan)
        Me.Controls.Add(Me.ButtonSetting)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button09)
        Me.Controls.Add(Me.Button08)
        Me.Controls.Add(Me.ButtonReturn)
        Me.Controls.Add(Me.Button07)
        Me.Controls.Add(Me.Button06)
        Me.Controls.Add(Me.Button05)
        Me.Controls.Add(Me.Button04)
        Me.Controls.Add(Me.Button03)
        Me.Controls.Add(Me.Button02)
        Me.Controls.Add(Me.Button01)
        Me.Controls.Add(Me.Button00)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(710, 345)
        Me.MinimumSize = New System.Drawing.Size(550, 345)
        Me.Name = "FormAction"
        Me.ShowInTaskbar = False
        Me.Text = "AsProcessTitleGet.exe  Ver x.xx  Action"
        CType(Me.PictureBoxSizeChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button00 As System.Windows.Forms.Button
    Friend WithEvents Button01 As System.Windows.Forms.Button
    Friend WithEvents Button02 As System.Windows.Forms.Button
    Friend WithEvents Button03 As System.Windows.Forms.Button
    Friend WithEvents Button04 As System.Windows.Forms.Button
    Friend WithEvents Button05 As System.Windows.Forms.Button
    Friend WithEvents Button06 As Button
    Friend WithEvents Button07 As Button
    Friend WithEvents ButtonReturn As Button
    Friend WithEvents Button08 As Button
    Friend WithEvents Button09 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents Button39 As Button
    Friend WithEvents Button38 As Button
    Friend WithEvents Button37 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents ButtonSetting As Button
    Friend WithEvents LabelAgencyFentevan As Label
    Friend WithEvents NotifyIconAction As NotifyIcon
    Friend WithEvents ButtonHide As Button
    Friend WithEvents ButtonKey0 As Button
    Friend WithEvents ButtonKey1 As Button
    Friend WithEvents ButtonKey4 As Button
    Friend WithEvents Buttonkey7 As Button
    Friend WithEvents TextBoxStart As TextBox
    Friend WithEvents TextBoxEnd As TextBox
    Friend WithEvents LabelStart As Label
    Friend WithEvents LabelEnd As Label
    Friend WithEvents ButtonKey8 As Button
    Friend WithEvents ButtonKey5 As Button
    Friend WithEvents ButtonKey2 As Button
    Friend WithEvents Buttonkey9 As Button
    Friend WithEvents ButtonKey6 As Button
    Friend WithEvents ButtonKey3 As Button
    Friend WithEvents ButtonKeyWrite As Button
    Friend WithEvents ButtonKeyBackSpace As Button
    Friend WithEvents ButtonManualInput As Button
    Friend WithEvents ButtonKeyEnter As Button
    Friend WithEvents RadioButtonToday As RadioButton
    Friend WithEvents RadioButtonYesterday As RadioButton
    Friend WithEvents TimerRemainingTime As Timer
    Friend WithEvents ToolTipAction As ToolTip
    Friend WithEvents CheckBoxTaskbar As CheckBox
    Friend WithEvents ButtonLogEdit As Button
    Friend WithEvents PictureBoxSizeChange As PictureBox
    Friend WithEvents TimerLogEditKeyUp As Timer
    Friend WithEvents ComboBoxBank As ComboBox
    Friend WithEvents LabelBank As Label
End Class
