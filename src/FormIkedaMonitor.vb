''' <summary>
''' Shows one or two live camera pictures in a borderless-looking window whose layout, size, refresh
''' interval, opacity, always-on-top flag, click behaviour and screen position are kept in
''' My.Settings. Load reads the saved values into the form's fields, and each setter method
''' (CameraMenuSet, PositionMenuSet, WindowSizeChange, MouseModeSet, FrontViewSet, WinOpacitySet,
''' TimerSet) syncs the matching menu checks and applies the value. WindowSet lays out the picture
''' boxes from CamSW, WinSize, WinShape and WinPos. ImageRenew then starts asynchronous downloads
''' through GetImage, and Timer1 repeats that at the chosen interval. FormClosed writes the fields
''' back to the settings and ends the application.
''' </summary>
Public Class FormIkedaMonitor
    ''' <summary>
    ''' Camera selection: 0 none, 1 TO only, 2 LD only, 3 both; written only by Load and the two
    ''' camera menu handlers, read by WindowSet, ImageRenew and CameraMenuSet.
    ''' </summary>
    Dim CamSW As Integer
    ''' <summary>
    ''' Size code 1 to 4 for 320x240, 160x120, 120x90 and 80x60 per picture; WindowSet and
    ''' WindowSizeChange reset any other value to 2.
    ''' </summary>
    Dim WinSize As Integer
    ''' <summary>
    ''' Refresh choice 0 to 6; 0 leaves Timer1 off, and TimerSet turns any other unknown value into
    ''' 6.
    ''' </summary>
    Dim TimerSW As Integer
    Dim WinPos As Boolean 'PictureBox位置    True=Pos1Pos2 False=Pos2Pos1
    Dim WinShape As Boolean 'PictureBox並べ方   True=横 False=縦
    Dim WinTopMost As Boolean
    ''' <summary>
    ''' Opacity code 0 to 3 for 1.0, 0.8, 0.6 and 0.4; WinOpacitySet turns any other value into 0.
    ''' </summary>
    Dim WinOpacity As Integer '透明度
    Dim MousePoint As Point 'マウス入力管理用
    ''' <summary>
    ''' Set to 2 by a left-button drag so that the click raised when the button is released does
    ''' nothing; each click handler puts it back to 0.
    ''' </summary>
    Dim MouseStatus As Integer 'マウス入力管理用
    ''' <summary>
    ''' False makes a click on a picture reload that camera, True makes it minimize the window to
    ''' the tray.
    ''' </summary>
    Public MouseMode As Boolean 'マウス動作用
    ''' <summary>
    ''' Mirrors whether the weather form should be open; saved as WeatherSW on close and read first
    ''' in Load.
    ''' </summary>
    Public WeatherStatus As Boolean '天気表示用

    ''' <summary>
    ''' prmSW 0 loads the TO camera; any other value loads LD.
    ''' </summary>
    Private Sub GetImage(ByVal prmSW As Integer)
        'データ取得
        If prmSW = 0 Then
            'TO
            Me.PictureBoxTO.SizeMode = PictureBoxSizeMode.StretchImage
            Me.PictureBoxTO.WaitOnLoad = False
            ' LoadAsync returns before the picture arrives, so the box becomes visible as soon as
            ' the request starts. Only an exception thrown by the call itself hides it.
            ' A box still loading is not asked again until its LoadCompleted clears the Tag: under
            ' Mono a second LoadAsync would cancel the running load and throw.
            Try
                If Me.PictureBoxTO.Tag Is Nothing Then Me.PictureBoxTO.LoadAsync("http://livecamera.example/camera/TO.jpg")
                ' The Tag is set whether or not LoadAsync ran, so it stays non-Nothing until
                ' PictureBox_LoadCompleted clears it.
                Me.PictureBoxTO.Tag = "Loading"
                Me.PictureBoxTO.Visible = True
            Catch ex As Exception
                Me.PictureBoxTO.Visible = False
            End Try
        Else
            'LD
            Me.PictureBoxLD.SizeMode = PictureBoxSizeMode.StretchImage
            Me.PictureBoxLD.WaitOnLoad = False
            Try
                If Me.PictureBoxLD.Tag Is Nothing Then Me.PictureBoxLD.LoadAsync("http://livecamera.example/camera/LD.jpg")
                Me.PictureBoxLD.Tag = "Loading"
                Me.PictureBoxLD.Visible = True
            Catch ex As Exception
                Me.PictureBoxLD.Visible = False
            End Try
        End If

    End Sub

    Private Sub PictureBox_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PictureBoxTO.LoadCompleted, PictureBoxLD.LoadCompleted
        ' Runs for both boxes and clears the Tag whether the load succeeded, failed or was
        ' cancelled, so the next GetImage call always starts a new request.
        CType(sender, PictureBox).Tag = Nothing
    End Sub

    Private Sub IkedaMonitor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Stopping the timer first keeps a Tick refresh from running while the settings are
        ' written and the application exits.
        Me.Timer1.Enabled = False
        My.Settings.CamSW = CamSW
        My.Settings.WinSize = WinSize
        My.Settings.TimerSW = TimerSW
        My.Settings.WinPos = WinPos
        My.Settings.MouseMode = MouseMode
        My.Settings.WinTopMost = WinTopMost
        My.Settings.WinShape = WinShape
        My.Settings.WinOpacity = WinOpacity

        ' Saved before FormWeather.Close, which runs with WeatherStatus still True.
        My.Settings.WeatherSW = WeatherStatus
        ' The weather form is closed here so that its FormClosed writes its own settings: under Mono,
        ' Application.Exit closes it without raising FormClosed.
        If WeatherStatus = True Then FormWeather.Close()

        ' The position is saved after the weather form closes; Load restores it and pulls it back
        ' onto the primary screen.
        My.Settings.WinLocateX = Me.Left
        My.Settings.WinLocateY = Me.Top

        ' Ends the whole application, so closing this form also ends any other open form.
        Application.Exit()
    End Sub

    Private Sub IkedaMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read before anything else, since only the end of Load uses it to decide whether to show
        ' the weather form.
        WeatherStatus = My.Settings.WeatherSW

        Me.CamSW = My.Settings.CamSW
        ' CamSW 3 checks both camera items; 1 checks only TO, 2 only LD, and 0 leaves both
        ' unchecked.
        If Me.CamSW = 1 Or Me.CamSW = 3 Then
            Me.MenuCameraTO.Checked = True
        End If
        If Me.CamSW = 2 Or Me.CamSW = 3 Then
            Me.MenuCameraLD.Checked = True
        End If
        Me.CameraMenuSet()
        Me.WinShape = My.Settings.WinShape
        Me.WinPos = My.Settings.WinPos
        Me.PositionMenuSet()
        Me.WinSize = My.Settings.WinSize
        ' WindowSizeChange already calls WindowSet and ImageRenew, and TimerSet below calls
        ' ImageRenew again; while a load is pending, the Tag check in GetImage skips LoadAsync, so
        ' these repeated calls do not stack requests.
        Me.WindowSizeChange()
        Me.MouseMode = My.Settings.MouseMode
        Me.MouseModeSet()
        Me.WinTopMost = My.Settings.WinTopMost
        Me.FrontViewSet()
        Me.WinOpacity = My.Settings.WinOpacity
        Me.WinOpacitySet()
        Me.TimerSW = My.Settings.TimerSW
        Me.TimerSet()
        ' Runs after every layout value has been read, so this final layout reflects the whole
        ' restored state.
        Me.WindowSet()
        Me.ImageRenew()

        ' The form is moved after WindowSet has set its final size, because the clamping below
        ' needs the real width and height.
        Me.Left = My.Settings.WinLocateX
        Me.Top = My.Settings.WinLocateY

        ' Example: with a screen 1920 wide, a form 320 wide and a saved Left of 1800, the
        ' right-edge check moves Left to 1600; the left and top checks run first, so a form wider
        ' than the screen ends with its left edge off screen.
        If Me.Location.X < 0 Then Me.Location = New System.Drawing.Point(0, Me.Location.Y) '左にはみ出す
        If Me.Location.Y < 0 Then Me.Location = New System.Drawing.Point(Me.Location.X, 0) '上にはみ出す
        If (Me.Location.X + Me.Width) > (Screen.PrimaryScreen.Bounds.Width) Then Me.Location = New System.Drawing.Point((Screen.PrimaryScreen.Bounds.Width - Me.Width), Me.Location.Y) '右にはみ出す
        If (Me.Location.Y + Me.Height) > (Screen.PrimaryScreen.Bounds.Height) Then Me.Location = New System.Drawing.Point(Me.Location.X, (Screen.PrimaryScreen.Bounds.Height - Me.Height)) '下にはみ出す

        'マウスイベントがPicturebox上で取れないため
        AddHandler Me.PictureBoxTO.MouseDoubleClick, AddressOf Me.Form_MouseDoubleClickSub
        AddHandler Me.PictureBoxLD.MouseDoubleClick, AddressOf Me.Form_MouseDoubleClickSub
        AddHandler Me.PictureBoxTO.MouseDown, AddressOf Me.Form_MouseDownSub
        AddHandler Me.PictureBoxLD.MouseDown, AddressOf Me.Form_MouseDownSub
        AddHandler Me.PictureBoxTO.MouseMove, AddressOf Me.Form_MouseMoveSub
        AddHandler Me.PictureBoxLD.MouseMove, AddressOf Me.Form_MouseMoveSub

        ' The weather form opens only when it was open at the last close.
        If WeatherStatus = True Then
            FormWeather.Show()
        End If
    End Sub

    Private Sub WindowSet()
        Dim picsizex As Integer
        Dim picsizey As Integer

        ' Timer1 is paused during the relayout and re-enabled at the end; it is never switched on
        ' here when TimerSW is 0.
        If Me.TimerSW > 0 Then Me.Timer1.Enabled = False

        ' Only the size of one picture is chosen here; the window size depends on how many
        ' pictures are shown and how they are arranged.
        Select Case Me.WinSize
            Case 1
                picsizex = 320
                picsizey = 240
            Case 2
                picsizex = 160
                picsizey = 120
            Case 3
                picsizex = 120
                picsizey = 90
            Case 4
                picsizex = 80
                picsizey = 60
            Case Else
                picsizex = 160
                picsizey = 120
                Me.WinSize = 2
        End Select

        ' Both boxes are hidden first, so a camera that was just deselected does not stay on
        ' screen.
        Me.PictureBoxTO.Visible = False
        Me.PictureBoxLD.Visible = False
        ' With no camera selected, the window shrinks to a 16x16 square that can still take clicks
        ' and menus.
        If Me.CamSW = 0 Then
            Me.Width = 16
            Me.Height = 16
        ElseIf Me.CamSW = 1 Then
            Me.Width = picsizex
            Me.Height = picsizey
            Me.PictureBoxTO.Width = picsizex
            Me.PictureBoxTO.Height = picsizey
            Me.PictureBoxTO.Location = New System.Drawing.Point(0, 0)
            Me.PictureBoxTO.Visible = True
        ElseIf Me.CamSW = 2 Then
            Me.Width = picsizex
            Me.Height = picsizey
            Me.PictureBoxLD.Width = picsizex
            Me.PictureBoxLD.Height = picsizey
            Me.PictureBoxLD.Location = New System.Drawing.Point(0, 0)
            Me.PictureBoxLD.Visible = True
        Else

            ' Reached for CamSW 3 and any other value above 2: both pictures are shown, so the
            ' window is doubled along one axis.
            Me.PictureBoxTO.Width = picsizex
            Me.PictureBoxTO.Height = picsizey
            Me.PictureBoxLD.Width = picsizex
            Me.PictureBoxLD.Height = picsizey
            If Me.WinShape = True Then
                Me.Width = picsizex + picsizex
                Me.Height = picsizey
                ' Example: WinSize 3 side by side with WinPos True gives a 240x90 window, LD at
                ' (0,0) and TO at (120,0); with WinPos False the two swap places.
                If WinPos = True Then
                    Me.PictureBoxTO.Location = New System.Drawing.Point(picsizex, 0)
                    Me.PictureBoxLD.Location = New System.Drawing.Point(0, 0)
                Else
                    Me.PictureBoxTO.Location = New System.Drawing.Point(0, 0)
                    Me.PictureBoxLD.Location = New System.Drawing.Point(picsizex, 0)
                End If
            Else
                Me.Width = picsizex
                Me.Height = picsizey + picsizey
                ' Stacked layout: WinPos True puts LD on top and TO below at (0, picsizey).
                If WinPos = True Then
                    Me.PictureBoxTO.Location = New System.Drawing.Point(0, picsizey)
                    Me.PictureBoxLD.Location = New System.Drawing.Point(0, 0)
                Else
                    Me.PictureBoxTO.Location = New System.Drawing.Point(0, 0)
                    Me.PictureBoxLD.Location = New System.Drawing.Point(0, picsizey)
                End If
            End If
            Me.PictureBoxTO.Visible = True
            Me.PictureBoxLD.Visible = True
        End If
        ' WindowSet only arranges the boxes; each caller here follows it with ImageRenew to load
        ' the pictures.
        If Me.TimerSW > 0 Then Me.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Requests only the cameras in CamSW; CamSW 0 or an unknown value loads nothing.
    ''' </summary>
    Private Sub ImageRenew()
        If Me.CamSW = 1 Then
            GetImage(0)
        ElseIf Me.CamSW = 2 Then
            GetImage(1)
        ElseIf Me.CamSW = 3 Then
            GetImage(0)
            GetImage(1)
        End If
    End Sub
    ''' <summary>
    ''' Runs only while Timer1 is enabled, which TimerSet and WindowSet allow only when TimerSW is
    ''' above 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.ImageRenew()
    End Sub


    '最小化した時、ノーティファイアイコンを表示＆メインウインドウを非表示に
    Private Sub IkedaMonitor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Other resize events are ignored; only minimizing sends the window and the weather form
        ' to the tray.
        If Me.WindowState = FormWindowState.Minimized Then
            If WeatherStatus = True Then
                FormWeather.WindowState = FormWindowState.Minimized
                FormWeather.Visible = False
            End If
            ' Changes the menu text to the restore caption, so the same menu item brings the
            ' window back.
            Me.MenuTaskTray.Text = "元に戻す"
            Me.MenuWeather.Visible = False

            ' The form is hidden and the tray icon shown; NotifyIcon1_DoubleClick and
            ' MenuTaskTray_Click undo these steps.
            Me.Visible = False
            Me.NotifyIcon1.Visible = True
        End If
    End Sub

    '最小化してトレイに格納されたときの処理
    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        ' Visibility is restored before the window state, then the tray icon is hidden again.
        Me.Visible = True
        Me.MenuTaskTray.Text = "ﾀｽｸﾄﾚｲに"
        Me.MenuWeather.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False
        ' The weather form comes back only if its menu item is still checked.
        If Me.MenuWeather.Checked = True Then
            FormWeather.Visible = True
            FormWeather.WindowState = FormWindowState.Normal
        End If
    End Sub

    'イベント絡み'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    '画面のクリックときの処理 MousePoint予約済み
    Private Sub LDPictureBox_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxLD.MouseClick
        ' MouseStatus 2 means the press was a drag that moved the window, so no refresh or
        ' minimize follows it.
        If Me.MouseStatus < 2 Then
            ' MouseMode False refreshes this camera; True minimizes to the tray.
            If Me.MouseMode = False Then
                GetImage(1)

            Else
                Me.WindowState = FormWindowState.Minimized
            End If
        End If
        ' Reset after every click, so the next click acts normally.
        Me.MouseStatus = 0
    End Sub
    ''' <summary>
    ''' Same logic as the LD handler, but refreshes the TO camera.
    ''' </summary>
    Private Sub TOPictureBox_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTO.MouseClick
        If Me.MouseStatus < 2 Then
            If Me.MouseMode = False Then
                GetImage(0)

            Else
                Me.WindowState = FormWindowState.Minimized
            End If
        End If
        Me.MouseStatus = 0
    End Sub

    '画面のダブルクリックのときの処理
    Private Sub Form_MouseDoubleClickSub(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Attached to both picture boxes in Load; each double-click toggles the weather form.
        If WeatherStatus = True Then
            WeatherStatus = False
            FormWeather.Close()
        Else
            FormWeather.Show()
            Me.MouseStatus = 0
        End If
    End Sub
    Private Sub Form_MouseDownSub(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Records where the left button went down, in the picture box's own coordinates, for
        ' Form_MouseMoveSub.
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = MouseButtons.Left Then
            ' Only a left press stores a point; other buttons leave the previous MousePoint in
            ' place.
            Me.MousePoint = New Point(e.X, e.Y)
        End If
    End Sub
    Private Sub Form_MouseMoveSub(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (e.Button And System.Windows.Forms.MouseButtons.Left) = MouseButtons.Left Then
            ' Moves the form by the cursor's offset from the press point. Example: pressed at
            ' (50,40) and now at (53,38), the form moves 3 right and 2 up, which puts the press
            ' point back under the cursor.
            Me.Left = Me.Left + (e.X - Me.MousePoint.X)
            Me.Top = Me.Top + (e.Y - Me.MousePoint.Y)
            ' Any left-button move marks a drag, even one pixel, so the click that follows is
            ' ignored.
            Me.MouseStatus = 2
        End If
    End Sub

    'メニュー絡み'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    'カメラ 201008105
    Private Sub MenuCameraTO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCameraTO.Click
        ' Works out CamSW from the two checks before flipping this one. Example: TO unchecked and
        ' LD checked gives 3; TO checked and LD unchecked gives 0.
        If Me.MenuCameraTO.Checked = False Then
            If Me.MenuCameraLD.Checked = False Then
                Me.CamSW = 1
            Else
                Me.CamSW = 3
            End If
            Me.MenuCameraTO.Checked = True
        Else
            If Me.MenuCameraLD.Checked = False Then
                Me.CamSW = 0
            Else
                Me.CamSW = 2
            End If
            Me.MenuCameraTO.Checked = False
        End If
        ' Menu items first, then layout, then images: WindowSet needs the new CamSW, and
        ' ImageRenew loads into the boxes it has just placed.
        Me.CameraMenuSet()
        Me.WindowSet()
        Me.ImageRenew()
    End Sub
    Private Sub MenuCameraLD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCameraLD.Click
        ' Mirror of the TO handler: LD's check selects between 2 and 3 when adding, or between 0
        ' and 1 when removing, according to TO's check.
        If Me.MenuCameraLD.Checked = False Then
            If Me.MenuCameraTO.Checked = False Then
                Me.CamSW = 2
            Else
                Me.CamSW = 3
            End If
            Me.MenuCameraLD.Checked = True
        Else
            If Me.MenuCameraTO.Checked = False Then
                Me.CamSW = 0
            Else
                Me.CamSW = 1
            End If
            Me.MenuCameraLD.Checked = False
        End If
        Me.CameraMenuSet()
        Me.WindowSet()
        Me.ImageRenew()
    End Sub
    ''' <summary>
    ''' The arrangement and order items matter only when both cameras are shown, so they are visible
    ''' only for CamSW 3.
    ''' </summary>
    Private Sub CameraMenuSet()
        'メニューの'前提がある'部分をコントロールする 
        'カメラの片方しか表示しないときに配置関連項目をメニューから消す
        If Me.CamSW = 3 Then
            Me.MenuSideWays.Visible = True
            Me.MenuPosition.Visible = True
        Else
            Me.MenuSideWays.Visible = False
            Me.MenuPosition.Visible = False
        End If
    End Sub

    '配置 201008105
    Private Sub MenuSideWays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSideWays.Click
        'PictureBox並べ方 Boolステータス反転
        If WinShape = True Then
            WinShape = False
        Else
            WinShape = True
        End If
        ' Updates the menu captions for the new arrangement, then rebuilds the layout and reloads
        ' the pictures.
        Me.PositionMenuSet()
        Me.WindowSet()
        Me.ImageRenew()
    End Sub
    Private Sub MenuPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPosition.Click
        'PictureBox並べ順 Boolステータス反転
        If WinPos = True Then
            WinPos = False
        Else
            WinPos = True
        End If
        ' Only WinPos changes here; PositionMenuSet rewrites the position caption for the current
        ' arrangement.
        Me.PositionMenuSet()
        Me.WindowSet()
        Me.ImageRenew()
    End Sub
    ''' <summary>
    ''' Each caption names the state that a click would switch to, so the text follows both WinShape
    ''' and WinPos.
    ''' </summary>
    Private Sub PositionMenuSet()
        '並べ方に応じて設定メニュー項目の表示を変更
        If Me.WinShape = True Then
            Me.MenuSideWays.Text = "縦に並べる"
            If Me.WinPos = True Then
                Me.MenuPosition.Text = "TOを左に"
            Else
                Me.MenuPosition.Text = "LDを左に"
            End If
        Else
            Me.MenuSideWays.Text = "横に並べる"
            If Me.WinPos = True Then
                Me.MenuPosition.Text = "TOを上に"
            Else
                Me.MenuPosition.Text = "LDを上に"
            End If
        End If
    End Sub

    'サイズ 201008105
    Private Sub MenuSizeLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSizeLarge.Click
        ' A click on the size already checked does nothing, so the four size items act as one
        ' choice.
        If Me.MenuSizeLarge.Checked = False Then
            Me.WinSize = 1
            Me.WindowSizeChange()
        End If
    End Sub
    Private Sub MenuSizeMiddle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSizeMiddle.Click
        If Me.MenuSizeMiddle.Checked = False Then
            Me.WinSize = 2
            Me.WindowSizeChange()
        End If
    End Sub
    Private Sub MenuSizeSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSizeSmall.Click
        If Me.MenuSizeSmall.Checked = False Then
            Me.WinSize = 3
            Me.WindowSizeChange()
        End If
    End Sub
    Private Sub MenuSizeSmallS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSizeSmallS.Click
        If Me.MenuSizeSmallS.Checked = False Then
            Me.WinSize = 4
            Me.WindowSizeChange()
        End If
    End Sub
    ''' <summary>
    ''' Unchecks all four size items and then checks only the one for WinSize; an unknown value is
    ''' turned into 2 before WindowSet runs.
    ''' </summary>
    Private Sub WindowSizeChange()
        '全てのウインドウサイズ設定をOFF
        Me.MenuSizeLarge.Checked = False
        Me.MenuSizeMiddle.Checked = False
        Me.MenuSizeSmall.Checked = False
        Me.MenuSizeSmallS.Checked = False
        Select Case Me.WinSize
            Case 1
                Me.MenuSizeLarge.Checked = True
            Case 2
                Me.MenuSizeMiddle.Checked = True
            Case 3
                Me.MenuSizeSmall.Checked = True
            Case 4
                Me.MenuSizeSmallS.Checked = True
            Case Else
                Me.MenuSizeMiddle.Checked = True
                Me.WinSize = 2
        End Select
        ' The size changes the layout, so the pictures are laid out again and reloaded.
        Me.WindowSet()
        Me.ImageRenew()
    End Sub

    '更新時間  -----------------------------201008104
    Private Sub MenuTime0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTime0.Click
        ' As with the size items, a click on the interval already checked changes nothing.
        If Me.MenuTime0.Checked = False Then
            Me.TimerSW = 0
            Me.TimerSet()
        End If
    End Sub
    Private Sub MenuTime1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTime1.Click
        If Me.MenuTime1.Checked = False Then
            Me.TimerSW = 1
            Me.TimerSet()
        End If
    End Sub
    Private Sub MenuTime2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTime2.Click
        If Me.MenuTime2.Checked = False Then
            Me.TimerSW = 2
            Me.TimerSet()
        End If
    End Sub
    Private Sub MenuTime3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTime3.Click
        If Me.MenuTime3.Checked = False Then
            Me.TimerSW = 3
            Me.TimerSet()
        End If
    End Sub
    Private Sub MenuTime4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTime4.Click
        If Me.MenuTime4.Checked = False Then
            Me.TimerSW = 4
            Me.TimerSet()
        End If
    End Sub
    Private Sub MenuTime5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTime5.Click
        If Me.MenuTime5.Checked = False Then
            Me.TimerSW = 5
            Me.TimerSet()
        End If
    End Sub
    Private Sub MenuTime6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTime6.Click
        If Me.MenuTime6.Checked = False Then
            Me.TimerSW = 6
            Me.TimerSet()
        End If
    End Sub
    ''' <summary>
    ''' Applies TimerSW: checks exactly one interval item, sets Timer1's interval and restarts it,
    ''' then loads the pictures at once.
    ''' </summary>
    Private Sub TimerSet()
        Dim t As Integer
        Me.Timer1.Enabled = False '時間を変えるときに一旦停止
        Me.MenuTime0.Checked = False
        Me.MenuTime1.Checked = False
        Me.MenuTime2.Checked = False
        Me.MenuTime3.Checked = False
        Me.MenuTime4.Checked = False
        Me.MenuTime5.Checked = False
        Me.MenuTime6.Checked = False
        ' TimerSW 0 gets a placeholder of 1 second, but Timer1 stays off below, so pictures change
        ' only by click or menu.
        Select Case Me.TimerSW
            Case 0
                t = 1
                Me.MenuTime0.Checked = True
            Case 1
                t = 3600
                Me.MenuTime1.Checked = True
            Case 2
                t = 1800
                Me.MenuTime2.Checked = True
            Case 3
                t = 900
                Me.MenuTime3.Checked = True
            Case 4
                t = 300
                Me.MenuTime4.Checked = True
            Case 5
                t = 60
                Me.MenuTime5.Checked = True
            Case 6
                t = 30
                Me.MenuTime6.Checked = True
            Case Else
                t = 30
                Me.MenuTime6.Checked = True
                Me.TimerSW = 6
        End Select
        t = t * 1000 '*1000第２位の計算が糞
        ' Example: TimerSW 4 gives 300 seconds, so an interval of 300000 milliseconds.
        Me.Timer1.Interval = t
        ' Timer1 was disabled above, so changing the interval also restarts the countdown from
        ' zero.
        If Me.TimerSW > 0 Then Me.Timer1.Enabled = True
        ' Loads the pictures at once so they do not wait a whole interval after the change.
        Me.ImageRenew()
    End Sub

    'いつも前に
    Private Sub MenuAllwaysFront_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAllwaysFront.Click
        ' Flips the saved flag; FrontViewSet applies it to both the menu check and the form.
        If WinTopMost = True Then
            WinTopMost = False
        Else
            WinTopMost = True
        End If
        Me.FrontViewSet()
    End Sub
    Private Sub FrontViewSet()
        ' The menu check and TopMost are both taken from the field, so they cannot disagree.
        Me.MenuAllwaysFront.Checked = Me.WinTopMost
        Me.TopMost = Me.WinTopMost
    End Sub

    '透明度
    Private Sub MenuTomei0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTomei0.Click
        If Me.MenuTomei0.Checked = False Then
            Me.WinOpacity = 0
            Me.WinOpacitySet()
        End If
    End Sub
    Private Sub MenuTomei1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTomei1.Click
        If Me.MenuTomei1.Checked = False Then
            Me.WinOpacity = 1
            Me.WinOpacitySet()
        End If
    End Sub
    Private Sub MenuTomei2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTomei2.Click
        If Me.MenuTomei2.Checked = False Then
            Me.WinOpacity = 2
            Me.WinOpacitySet()
        End If
    End Sub
    Private Sub MenuTomei3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTomei3.Click
        If Me.MenuTomei3.Checked = False Then
            Me.WinOpacity = 3
            Me.WinOpacitySet()
        End If
    End Sub
    ''' <summary>
    ''' Unchecks all four opacity items, then checks the one that matches the applied opacity.
    ''' </summary>
    Private Sub WinOpacitySet()
        Me.MenuTomei0.Checked = False
        Me.MenuTomei1.Checked = False
        Me.MenuTomei2.Checked = False
        Me.MenuTomei3.Checked = False
        Select Case Me.WinOpacity
            Case 0
                Me.Opacity = 1.0
                Me.MenuTomei0.Checked = True
            Case 1
                Me.Opacity = 0.8
                Me.MenuTomei1.Checked = True
            Case 2
                Me.Opacity = 0.6
                Me.MenuTomei2.Checked = True
            Case 3
                Me.Opacity = 0.4
                Me.MenuTomei3.Checked = True
            ' An unknown saved value falls back to fully opaque and is stored as 0.
            Case Else
                Me.WinOpacity = 0
                Me.Opacity = 1.0
                Me.MenuTomei0.Checked = True
        End Select
    End Sub

    'マウス
    Private Sub MenuSetRenew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSetRenew.Click
        ' As with the other choice menus, a click on the mode already checked changes nothing.
        If Me.MenuSetRenew.Checked = False Then
            Me.MouseMode = False
            Me.MouseModeSet()
        End If
    End Sub
    Private Sub MenuSetTasktray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSetTasktray.Click
        If Me.MenuSetTasktray.Checked = False Then
            Me.MouseMode = True
            Me.MouseModeSet()
        End If
    End Sub
    ''' <summary>
    ''' Keeps exactly one of the two click-mode items checked, according to MouseMode.
    ''' </summary>
    Private Sub MouseModeSet()
        If Me.MouseMode = True Then
            Me.MenuSetRenew.Checked = False
            Me.MenuSetTasktray.Checked = True
        Else
            Me.MenuSetRenew.Checked = True
            Me.MenuSetTasktray.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles between tray and window; the Minimized branch repeats the restore steps of
    ''' NotifyIcon1_DoubleClick.
    ''' </summary>
    Private Sub MenuTaskTray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTaskTray.Click
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Visible = True
            Me.MenuTaskTray.Text = "ﾀｽｸﾄﾚｲに"
            Me.MenuWeather.Visible = True

            Me.WindowState = FormWindowState.Normal
            Me.NotifyIcon1.Visible = False
            If Me.MenuWeather.Checked = True Then
                FormWeather.Visible = True
                FormWeather.WindowState = FormWindowState.Normal
            End If
        Else
            ' Setting Minimized raises Resize, whose handler does the hiding and shows the tray
            ' icon.
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    'リスト下側
    Private Sub MenuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAbout.Click
        ' Builds a fixed multi-line text joined by vbCrLf and shows it in an information dialog.
        Dim str As String
        str = "池田山ライブカメラモニター" & vbCrLf
        str &= "ばーじょん：0.8.5.6α" & vbCrLf
        str &= "完成日：2011/08/10" & vbCrLf
        str &= "作った人：Yamada Taro" & vbCrLf
        str &= "連絡先：池田山で見かけたら　　　　　　"
        MessageBox.Show(str, "について", MessageBoxButtons.OK, MessageBoxIcon.Information, _
        MessageBoxDefaultButton.Button1)
    End Sub
    Private Sub MenuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuQuit.Click
        ' Close raises FormClosed, which saves the settings and exits the application.
        Me.Close()

    End Sub

    Private Sub MenuWeather_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuWeather.Click
        ' A checked item means the weather form is open, so this click closes it and clears the
        ' flag; otherwise it opens the form.
        If Me.MenuWeather.Checked = True Then
            FormWeather.Close()
            WeatherStatus = False
        Else
            FormWeather.Show()
        End If
    End Sub
End Class
