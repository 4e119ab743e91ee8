<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.PictureBoxSizeChange = New System.Windows.Forms.PictureBox()
        Me.TextBoxPathName = New System.Windows.Forms.TextBox()
        Me.TextBoxFileName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelFileName = New System.Windows.Forms.Label()
        Me.LabelAction = New System.Windows.Forms.Label()
        Me.TextBoxAction = New System.Windows.Forms.TextBox()
        Me.LabelAgencyFentevan = New System.Windows.Forms.Label()
        Me.ButtonOutput = New System.Windows.Forms.Button()
        CType(Me.PictureBoxSizeChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.BackColor = System.Drawing.Color.SkyBlue
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonClose.Location = New System.Drawing.Point(362, 89)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(60, 30)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = False
        '
        'PictureBoxSizeChange
        '
        Me.PictureBoxSizeChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxSizeChange.Enabled = False
        Me.PictureBoxSizeChange.Image = CType(resources.GetObject("PictureBoxSizeChange.Image"), System.Drawing.Image)
        Me.PictureBoxSizeChange.Location = New System.Drawing.Point(420, 117)
        Me.PictureBoxSizeChange.Name = "PictureBoxSizeChange"
        Me.PictureBoxSizeChange.Size = New System.Drawing.Size(12, 12)
        Me.PictureBoxSizeChange.TabIndex = 31
        Me.PictureBoxSizeChange.TabStop = False
        '
        'TextBoxPathName
        '
        Me.TextBoxPathName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPathName.Location = New System.Drawing.Point(71, 17)
        Me.TextBoxPathName.Name = "TextBoxPathName"
        Me.TextBoxPathName.Size = New System.Drawing.Size(351, 19)
        Me.TextBoxPathName.TabIndex = 32
        '
        'TextBoxFileName
        '
        Me.TextBoxFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxFileName.Location = New System.Drawing.Point(71, 47)
        Me.TextBoxFileName.Name = "TextBoxFileName"
        Me.TextBoxFileName.ReadOnly = True
        Me.TextBoxFileName.Size = New System.Drawing.Size(351, 19)
        Me.TextBoxFileName.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "PathName"
        '
        'LabelFileName
        '
        Me.LabelFileName.AutoSize = True
        Me.LabelFileName.Location = New System.Drawing.Point(12, 50)
        Me.LabelFileName.Name = "LabelFileName"
        Me.LabelFileName.Size = New System.Drawing.Size(53, 12)
        Me.LabelFileName.TabIndex = 35
        Me.LabelFileName.Text = "FileName"
        '
        'LabelAction
        '
        Me.LabelAction.AutoSize = True
        Me.LabelAction.Location = New System.Drawing.Point(12, 80)
        Me.LabelAction.Name = "LabelAction"
        Me.LabelAction.Size = New System.Drawing.Size(41, 12)
        Me.LabelAction.TabIndex = 36
        Me.LabelAction.Text = "Action"
        '
        'TextBoxAction
        '
        Me.TextBoxAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxAction.Location = New System.Drawing.Point(71, 77)
        Me.TextBoxAction.Name = "TextBoxAction"
        Me.TextBoxAction.Size = New System.Drawing.Size(149, 19)
        Me.TextBoxAction.TabIndex = 37
        '
        'LabelAgencyFentevan
        '
        Me.LabelAgencyFentevan.AutoSize = True
        Me.LabelAgencyFentevan.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAgencyFentevan.Location = New System.Drawing.Point(12, 107)
        Me.LabelAgencyFentevan.Name = "LabelAgencyFentevan"
        Me.LabelAgencyFentevan.Size = New System.Drawing.Size(91, 15)
        Me.LabelAgencyFentevan.TabIndex = 38
        Me.LabelAgencyFentevan.Text = "agency FENTEVAN"
        '
        'ButtonOutput
        '
        Me.ButtonOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOutput.Location = New System.Drawing.Point(284, 89)
        Me.ButtonOutput.Name = "ButtonOutput"
        Me.ButtonOutput.Size = New System.Drawing.Size(72, 30)
        Me.ButtonOutput.TabIndex = 39
        Me.ButtonOutput.Text = "Output"
        Me.ButtonOutput.UseVisualStyleBackColor = True
        '
        'FormMain
        '
        Me.AcceptButton = Me.ButtonClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(434, 131)
        Me.Controls.Add(Me.ButtonOutput)
        Me.Controls.Add(Me.LabelAgencyFentevan)
        Me.Controls.Add(Me.TextBoxAction)
        Me.Controls.Add(Me.LabelAction)
        Me.Controls.Add(Me.LabelFileName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxFileName)
        Me.Controls.Add(Me.TextBoxPathName)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.PictureBoxSizeChange)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 170)
        Me.MinimumSize = New System.Drawing.Size(450, 170)
        Me.Name = "FormMain"
        Me.Text = "AsLoggingPseudoOut  Ver x.xx"
        CType(Me.PictureBoxSizeChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents PictureBoxSizeChange As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxPathName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelFileName As System.Windows.Forms.Label
    Friend WithEvents LabelAction As System.Windows.Forms.Label
    Friend WithEvents TextBoxAction As System.Windows.Forms.TextBox
    Friend WithEvents LabelAgencyFentevan As System.Windows.Forms.Label
    Friend WithEvents ButtonOutput As System.Windows.Forms.Button
End Class
