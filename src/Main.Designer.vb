<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Private mainMenu1 As System.Windows.Forms.MainMenu

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem1.Text = "記録"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "成績表..."
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "最短時間..."
        '
        'MenuItem2
        '
        Me.MenuItem2.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem6)
        Me.MenuItem2.Text = "メニュー"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "設定..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = "バージョン情報..."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 19)
        Me.Label1.Text = "時間一定モード"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 60)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 50)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(65, 60)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 50)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(120, 60)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(55, 50)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(175, 60)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(55, 50)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(10, 110)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(55, 50)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(65, 110)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(55, 50)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(120, 110)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(55, 50)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(175, 110)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(55, 50)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "8"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(10, 160)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(55, 50)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "9"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(65, 160)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(55, 50)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "10"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(120, 160)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(55, 50)
        Me.Button11.TabIndex = 11
        Me.Button11.Text = "11"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(175, 160)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(55, 50)
        Me.Button12.TabIndex = 12
        Me.Button12.Text = "12"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(10, 210)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(55, 50)
        Me.Button13.TabIndex = 13
        Me.Button13.Text = "13"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(65, 210)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(55, 50)
        Me.Button14.TabIndex = 14
        Me.Button14.Text = "14"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(120, 210)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(55, 50)
        Me.Button15.TabIndex = 15
        Me.Button15.Text = "15"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(175, 210)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(55, 50)
        Me.Button16.TabIndex = 16
        Me.Button16.Text = "16"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(10, 30)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(55, 20)
        Me.Button17.TabIndex = 18
        Me.Button17.Text = "スタート"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(79, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 18)
        Me.Label2.Text = "Label2"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "Main"
        Me.Text = "Magical Number Ver1.1"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem

End Class
