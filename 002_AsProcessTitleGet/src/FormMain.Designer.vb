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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBoxLogging = New System.Windows.Forms.ListBox()
        Me.ButtonAction = New System.Windows.Forms.Button()
        Me.CheckBoxLoggingOut = New System.Windows.Forms.CheckBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        Me.TimerInterval = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIconMain = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SuspendLayout()
        '
        'ListBoxLogging
        '
        Me.ListBoxLogging.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxLogging.HorizontalScrollbar = True
        Me.ListBoxLogging.IntegralHeight = False
        Me.ListBoxLogging.Location = New System.Drawing.Point(12, 12)
        Me.ListBoxLogging.Name = "ListBoxLogging"
        Me.ListBoxLogging.Size = New System.Drawing.Size(510, 240)
        Me.ListBoxLogging.TabIndex = 0
        '
        'ButtonAction
        '
        Me.ButtonAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAction.Location = New System.Drawing.Point(12, 262)
        Me.ButtonAction.Name = "ButtonAction"
        Me.ButtonAction.Size = New System.Drawing.Size(72, 30)
        Me.ButtonAction.TabIndex = 1
        Me.ButtonAction.Text = "Action"
        Me.ButtonAction.UseVisualStyleBackColor = False
        '
        'CheckBoxLoggingOut
        '
        Me.CheckBoxLoggingOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxLoggingOut.Location = New System.Drawing.Point(96, 262)
        Me.CheckBoxLoggingOut.Name = "CheckBoxLoggingOut"
        Me.CheckBoxLoggingOut.Size = New System.Drawing.Size(90, 30)
        Me.CheckBoxLoggingOut.TabIndex = 2
        Me.CheckBoxLoggingOut.Text = "Logging"
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUpdate.Location = New System.Drawing.Point(374, 262)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(72, 30)
        Me.ButtonUpdate.TabIndex = 3
        Me.ButtonUpdate.Text = "Update"
        '
        'ButtonEnd
        '
        Me.ButtonEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEnd.Location = New System.Drawing.Point(458, 262)
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.Size = New System.Drawing.Size(64, 30)
        Me.ButtonEnd.TabIndex = 4
        Me.ButtonEnd.Text = "End"
        '
        'TimerInterval
        '
        Me.TimerInterval.Interval = 1000
        '
        'NotifyIconMain
        '
        Me.NotifyIconMain.Text = "NotifyIconMain"
        Me.NotifyIconMain.Visible = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 301)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.CheckBoxLoggingOut)
        Me.Controls.Add(Me.ButtonAction)
        Me.Controls.Add(Me.ListBoxLogging)
        Me.MinimumSize = New System.Drawing.Size(400, 200)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AsProcessTitleGet.exe  Ver x.xx"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBoxLogging As System.Windows.Forms.ListBox
    Friend WithEvents ButtonAction As System.Windows.Forms.Button
    Friend WithEvents CheckBoxLoggingOut As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button
    Friend WithEvents TimerInterval As System.Windows.Forms.Timer
    Friend WithEvents NotifyIconMain As System.Windows.Forms.NotifyIcon
End Class
