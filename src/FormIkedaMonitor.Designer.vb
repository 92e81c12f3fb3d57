<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormIkedaMonitor
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormIkedaMonitor))
        Me.PictureBoxLD = New System.Windows.Forms.PictureBox()
        Me.PictureBoxTO = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuSettei = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCamera = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCameraTO = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCameraLD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSideWays = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPosition = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSizeLarge = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSizeMiddle = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSizeSmall = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSizeSmallS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTime0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTime1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTime2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTime3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTime4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTime5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTime6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAllwaysFront = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTomei = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTomei0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTomei1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTomei2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuTomei3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuLeftClick = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSetRenew = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSetTasktray = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuTaskTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWeather = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        CType(Me.PictureBoxLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBoxLD
        '
        Me.PictureBoxLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxLD.Location = New System.Drawing.Point(0, 120)
        Me.PictureBoxLD.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBoxLD.Name = "PictureBoxLD"
        Me.PictureBoxLD.Size = New System.Drawing.Size(160, 120)
        Me.PictureBoxLD.TabIndex = 4
        Me.PictureBoxLD.TabStop = False
        '
        'PictureBoxTO
        '
        Me.PictureBoxTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxTO.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxTO.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBoxTO.Name = "PictureBoxTO"
        Me.PictureBoxTO.Size = New System.Drawing.Size(160, 120)
        Me.PictureBoxTO.TabIndex = 3
        Me.PictureBoxTO.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSettei, Me.MenuAllwaysFront, Me.MenuTomei, Me.MenuLeftClick, Me.ToolStripMenuItem10, Me.MenuTaskTray, Me.MenuWeather, Me.ToolStripMenuItem6, Me.MenuAbout, Me.MenuQuit})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(123, 192)
        '
        'MenuSettei
        '
        Me.MenuSettei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCamera, Me.MenuSideWays, Me.MenuPosition, Me.MenuSize, Me.MenuTime})
        Me.MenuSettei.Name = "MenuSettei"
        Me.MenuSettei.Size = New System.Drawing.Size(122, 22)
        Me.MenuSettei.Text = "設定する"
        '
        'MenuCamera
        '
        Me.MenuCamera.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCameraTO, Me.MenuCameraLD})
        Me.MenuCamera.Name = "MenuCamera"
        Me.MenuCamera.Size = New System.Drawing.Size(123, 22)
        Me.MenuCamera.Text = "カメラ設定"
        '
        'MenuCameraTO
        '
        Me.MenuCameraTO.Name = "MenuCameraTO"
        Me.MenuCameraTO.Size = New System.Drawing.Size(122, 22)
        Me.MenuCameraTO.Text = "テイクオフ"
        '
        'MenuCameraLD
        '
        Me.MenuCameraLD.Name = "MenuCameraLD"
        Me.MenuCameraLD.Size = New System.Drawing.Size(122, 22)
        Me.MenuCameraLD.Text = "ランディング"
        '
        'MenuSideWays
        '
        Me.MenuSideWays.Name = "MenuSideWays"
        Me.MenuSideWays.Size = New System.Drawing.Size(123, 22)
        Me.MenuSideWays.Text = "横に並べる"
        '
        'MenuPosition
        '
        Me.MenuPosition.Name = "MenuPosition"
        Me.MenuPosition.Size = New System.Drawing.Size(123, 22)
        Me.MenuPosition.Text = "TOを上に"
        '
        'MenuSize
        '
        Me.MenuSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSizeLarge, Me.MenuSizeMiddle, Me.MenuSizeSmall, Me.MenuSizeSmallS})
        Me.MenuSize.Name = "MenuSize"
        Me.MenuSize.Size = New System.Drawing.Size(123, 22)
        Me.MenuSize.Text = "画像サイズ"
        '
        'MenuSizeLarge
        '
        Me.MenuSizeLarge.Name = "MenuSizeLarge"
        Me.MenuSizeLarge.Size = New System.Drawing.Size(132, 22)
        Me.MenuSizeLarge.Text = "大(320x240)"
        '
        'MenuSizeMiddle
        '
        Me.MenuSizeMiddle.Name = "MenuSizeMiddle"
        Me.MenuSizeMiddle.Size = New System.Drawing.Size(132, 22)
        Me.MenuSizeMiddle.Text = "中(160x120)"
        '
        'MenuSizeSmall
        '
        Me.MenuSizeSmall.Name = "MenuSizeSmall"
        Me.MenuSizeSmall.Size = New System.Drawing.Size(132, 22)
        Me.MenuSizeSmall.Text = "小(120x90)"
        '
        'MenuSizeSmallS
        '
        Me.MenuSizeSmallS.Name = "MenuSizeSmallS"
        Me.MenuSizeSmallS.Size = New System.Drawing.Size(132, 22)
        Me.MenuSizeSmallS.Text = "極小(80x60)"
        '
        'MenuTime
        '
        Me.MenuTime.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuTime0, Me.MenuTime1, Me.MenuTime2, Me.MenuTime3, Me.MenuTime4, Me.MenuTime5, Me.MenuTime6})
        Me.MenuTime.Name = "MenuTime"
        Me.MenuTime.Size = New System.Drawing.Size(123, 22)
        Me.MenuTime.Text = "更新時間"
        '
        'MenuTime0
        '
        Me.MenuTime0.Name = "MenuTime0"
        Me.MenuTime0.Size = New System.Drawing.Size(94, 22)
        Me.MenuTime0.Text = "手動"
        '
        'MenuTime1
        '
        Me.MenuTime1.Name = "MenuTime1"
        Me.MenuTime1.Size = New System.Drawing.Size(94, 22)
        Me.MenuTime1.Text = "60分"
        '
        'MenuTime2
        '
        Me.MenuTime2.Name = "MenuTime2"
        Me.MenuTime2.Size = New System.Drawing.Size(94, 22)
        Me.MenuTime2.Text = "30分"
        '
        'MenuTime3
        '
        Me.MenuTime3.Name = "MenuTime3"
        Me.MenuTime3.Size = New System.Drawing.Size(94, 22)
        Me.MenuTime3.Text = "15分"
        '
        'MenuTime4
        '
        Me.MenuTime4.Name = "MenuTime4"
        Me.MenuTime4.Size = New System.Drawing.Size(94, 22)
        Me.MenuTime4.Text = "5分"
        '
        'MenuTime5
        '
        Me.MenuTime5.Name = "MenuTime5"
        Me.MenuTime5.Size = New System.Drawing.Size(94, 22)
        Me.MenuTime5.Text = "1分"
        '
        'MenuTime6
        '
        Me.MenuTime6.Name = "MenuTime6"
        Me.MenuTime6.Size = New System.Drawing.Size(94, 22)
        Me.MenuTime6.Text = "自動"
        '
        'MenuAllwaysFront
        '
        Me.MenuAllwaysFront.Name = "MenuAllwaysFront"
        Me.MenuAllwaysFront.Size = New System.Drawing.Size(122, 22)
        Me.MenuAllwaysFront.Text = "いつも前に"
        '
        'MenuTomei
        '
        Me.MenuTomei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuTomei0, Me.MenuTomei1, Me.MenuTomei2, Me.MenuTomei3})
        Me.MenuTomei.Name = "MenuTomei"
        Me.MenuTomei.Size = New System.Drawing.Size(122, 22)
        Me.MenuTomei.Text = "透明にする"
        '
        'MenuTomei0
        '
        Me.MenuTomei0.Name = "MenuTomei0"
        Me.MenuTomei0.Size = New System.Drawing.Size(131, 22)
        Me.MenuTomei0.Text = "透明じゃない"
        '
        'MenuTomei1
        '
        Me.MenuTomei1.Name = "MenuTomei1"
        Me.MenuTomei1.Size = New System.Drawing.Size(131, 22)
        Me.MenuTomei1.Text = "ちょっと透明"
        '
        'MenuTomei2
        '
        Me.MenuTomei2.Name = "MenuTomei2"
        Me.MenuTomei2.Size = New System.Drawing.Size(131, 22)
        Me.MenuTomei2.Text = "かなり透明"
        '
        'MenuTomei3
        '
        Me.MenuTomei3.Name = "MenuTomei3"
        Me.MenuTomei3.Size = New System.Drawing.Size(131, 22)
        Me.MenuTomei3.Text = "ほとんど透明"
        '
        'MenuLeftClick
        '
        Me.MenuLeftClick.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSetRenew, Me.MenuSetTasktray})
        Me.MenuLeftClick.Name = "MenuLeftClick"
        Me.MenuLeftClick.Size = New System.Drawing.Size(122, 22)
        Me.MenuLeftClick.Text = "左クリックで"
        '
        'MenuSetRenew
        '
        Me.MenuSetRenew.Name = "MenuSetRenew"
        Me.MenuSetRenew.Size = New System.Drawing.Size(121, 22)
        Me.MenuSetRenew.Text = "すぐに更新"
        '
        'MenuSetTasktray
        '
        Me.MenuSetTasktray.Name = "MenuSetTasktray"
        Me.MenuSetTasktray.Size = New System.Drawing.Size(121, 22)
        Me.MenuSetTasktray.Text = "ﾀｽｸﾄﾚｲに"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(119, 6)
        '
        'MenuTaskTray
        '
        Me.MenuTaskTray.Name = "MenuTaskTray"
        Me.MenuTaskTray.Size = New System.Drawing.Size(122, 22)
        Me.MenuTaskTray.Text = "ﾀｽｸﾄﾚｲに"
        '
        'MenuWeather
        '
        Me.MenuWeather.Name = "MenuWeather"
        Me.MenuWeather.Size = New System.Drawing.Size(122, 22)
        Me.MenuWeather.Text = "天気予報"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(119, 6)
        '
        'MenuAbout
        '
        Me.MenuAbout.Name = "MenuAbout"
        Me.MenuAbout.Size = New System.Drawing.Size(122, 22)
        Me.MenuAbout.Text = "について"
        '
        'MenuQuit
        '
        Me.MenuQuit.Name = "MenuQuit"
        Me.MenuQuit.Size = New System.Drawing.Size(122, 22)
        Me.MenuQuit.Text = "終わる"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "Text"
        Me.NotifyIcon1.BalloonTipTitle = "Title"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "【Ikeda Monitor】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doble Click->元に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Click->Menu"
        '
        'FormIkedaMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(160, 240)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.PictureBoxLD)
        Me.Controls.Add(Me.PictureBoxTO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormIkedaMonitor"
        Me.Text = "IkedaMonitor"
        CType(Me.PictureBoxLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBoxLD As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxTO As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuSettei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCamera As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCameraTO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCameraLD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSideWays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPosition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSizeLarge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSizeMiddle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSizeSmall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSizeSmallS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTime0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTime1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTime2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTime3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTime4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTime5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTime6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAllwaysFront As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTomei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTomei0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTomei1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTomei2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTomei3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLeftClick As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSetRenew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSetTasktray As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuTaskTray As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWeather As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
End Class
