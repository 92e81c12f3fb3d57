''' <summary>
''' The jobs of the camera window (FormIkedaMonitor) and its right-click menu.
''' </summary>
<Collection("Program")>
Public Class CameraWindowTests
    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so every test starts from the default
    ''' settings: both pictures stacked in a 160x240 window and the 30-second timer item checked, as
    ''' the tests below expect.
    ''' </summary>
    Public Sub New()
        My.Settings.Reset()
    End Sub

    ''' <summary>
    ''' The test expects hiding one camera to shrink the window to the other picture alone (160x120)
    ''' and to hide the layout items, which only matter for two pictures. Hiding both leaves a 16x16
    ''' window. Showing TO again puts it at the top-left corner, and showing LD too brings back the
    ''' stacked 160x240 window.
    ''' </summary>
    <Fact>
    Public Sub CameraItemsSwitchTheCamerasAndTheLayoutItems()
        Using p As New Program()
            p.Ui(Sub()
                     Dim m = p.Main
                     m.MenuCameraTO.PerformClick()
                     Assert.Equal(New Size(160, 120), m.Size)
                     Assert.False(m.PictureBoxTO.Visible)
                     Assert.True(m.PictureBoxLD.Visible)
                     Assert.False(m.MenuSideWays.Available)
                     Assert.False(m.MenuPosition.Available)
                     m.MenuCameraLD.PerformClick()
                     Assert.Equal(New Size(16, 16), m.Size)
                     Assert.False(m.PictureBoxLD.Visible)
                     m.MenuCameraTO.PerformClick()
                     Assert.True(m.PictureBoxTO.Visible)
                     Assert.Equal(New Point(0, 0), m.PictureBoxTO.Location)
                     m.MenuCameraLD.PerformClick()
                     Assert.Equal(New Size(160, 240), m.Size)
                     Assert.True(m.MenuSideWays.Available)
                     Assert.True(m.MenuPosition.Available)
                 End Sub)
            ' Quitting writes the settings. 3 is the value saved with both cameras shown, while
            ' StartTests saves 2 after hiding TO alone.
            p.Quit()
            Assert.Equal(3, My.Settings.CamSW)
        End Using
    End Sub

    <Fact>
    Public Sub ArrangementItemsLayThePicturesOutAndNameTheNextLayout()
        Using p As New Program()
            p.Ui(Sub()
                     Dim m = p.Main
                     ' The menu texts name the layout a click would give, not the current one. In
                     ' the default stacked layout with TO on top, they offer side by side and LD
                     ' on top.
                     Assert.Equal("横に並べる", m.MenuSideWays.Text)
                     Assert.Equal("LDを上に", m.MenuPosition.Text)
                     m.MenuSideWays.PerformClick()
                     ' Side by side, the window is two pictures wide (320x120) with LD at x 160.
                     ' Swapping then puts LD at x 0, and stacking again keeps LD first, so TO
                     ' moves to y 120.
                     Assert.Equal(New Size(320, 120), m.Size)
                     Assert.Equal(New Point(0, 0), m.PictureBoxTO.Location)
                     Assert.Equal(New Point(160, 0), m.PictureBoxLD.Location)
                     Assert.Equal("縦に並べる", m.MenuSideWays.Text)
                     Assert.Equal("LDを左に", m.MenuPosition.Text)
                     m.MenuPosition.PerformClick()
                     Assert.Equal(New Point(0, 0), m.PictureBoxLD.Location)
                     Assert.Equal(New Point(160, 0), m.PictureBoxTO.Location)
                     Assert.Equal("TOを左に", m.MenuPosition.Text)
                     m.MenuSideWays.PerformClick()
                     Assert.Equal(New Size(160, 240), m.Size)
                     Assert.Equal(New Point(0, 0), m.PictureBoxLD.Location)
                     Assert.Equal(New Point(0, 120), m.PictureBoxTO.Location)
                     Assert.Equal("TOを上に", m.MenuPosition.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SizeItemsSetThePictureSize()
        Using p As New Program()
            p.Ui(Sub()
                     Dim m = p.Main
                     ' Each size item is checked alone and sets both pictures. With the default
                     ' stacked layout the window is one picture wide and two high, so small at
                     ' 120x90 gives a 120x180 window.
                     For Each size In {Tuple.Create(m.MenuSizeLarge, 320, 240), Tuple.Create(m.MenuSizeSmall, 120, 90),
                                       Tuple.Create(m.MenuSizeSmallS, 80, 60), Tuple.Create(m.MenuSizeMiddle, 160, 120)}
                         size.Item1.PerformClick()
                         Assert.True(size.Item1.Checked)
                         Assert.Equal(New Size(size.Item2, size.Item3), m.PictureBoxLD.Size)
                         Assert.Equal(New Size(size.Item2, size.Item3 * 2), m.Size)
                     Next
                     ' Ending on middle leaves large unchecked, so the size items uncheck each
                     ' other.
                     Assert.False(m.MenuSizeLarge.Checked)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub IntervalItemsSetTheTimerAndReloadThePictures()
        Using p As New Program()
            ' The proxy's camera pictures are 320 wide, so this waits until a picture from the
            ' proxy is in the box.
            Assert.True(p.WaitFor(Function() p.Main.PictureBoxTO.Image.Width = 320), "no picture")
            Dim first As Image = Nothing
            p.Ui(Sub()
                     Dim m = p.Main
                     ' Item 6 is the default and means 30000 ms. Item 3 means 900000 ms, a quarter
                     ' hour.
                     Assert.True(m.MenuTime6.Checked)
                     Assert.Equal(30000, m.Timer1.Interval)
                     first = m.PictureBoxTO.Image
                     m.MenuTime3.PerformClick()
                     Assert.Equal(900000, m.Timer1.Interval)
                     Assert.True(m.Timer1.Enabled)
                     Assert.False(m.MenuTime6.Checked)
                 End Sub)
            ' A quarter-hour timer cannot fire within the 10-second wait, so a new picture here
            ' means the click itself reloaded. IsNot compares references, so any newly loaded
            ' picture counts even at the same size.
            Assert.True(p.WaitFor(Function() p.Main.PictureBoxTO.Image IsNot first AndAlso p.Main.PictureBoxTO.Image.Width = 320), "no reload")
            p.Ui(Sub()
                     ' Item 0 stops the timer and is checked in place of item 3.
                     p.Main.MenuTime0.PerformClick()
                     Assert.False(p.Main.Timer1.Enabled)
                     Assert.True(p.Main.MenuTime0.Checked)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub UnknownIntervalAndTransparencyBecomeAutomaticAndOpaque()
        ' Values that no menu item has, interval 9 and transparency 7, are expected to fall back
        ' to item 6 and a fully opaque window. Quitting then writes those fallbacks, 6 and 0,
        ' back.
        My.Settings.TimerSW = 9
        My.Settings.WinOpacity = 7
        Using p As New Program()
            p.Ui(Sub()
                     Assert.True(p.Main.MenuTime6.Checked)
                     Assert.Equal(30000, p.Main.Timer1.Interval)
                     Assert.True(p.Main.MenuTomei0.Checked)
                     Assert.Equal(1.0, p.Main.Opacity)
                 End Sub)
            p.Quit()
            Assert.Equal(6, My.Settings.TimerSW)
            Assert.Equal(0, My.Settings.WinOpacity)
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysOnTopToggles()
        Using p As New Program()
            p.Ui(Sub()
                     ' One item toggles both TopMost and its own check mark.
                     p.Main.MenuAllwaysFront.PerformClick()
                     Assert.True(p.Main.TopMost)
                     Assert.True(p.Main.MenuAllwaysFront.Checked)
                     p.Main.MenuAllwaysFront.PerformClick()
                     Assert.False(p.Main.TopMost)
                     Assert.False(p.Main.MenuAllwaysFront.Checked)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TransparencyItemsSetTheOpacity()
        Using p As New Program()
            p.Ui(Sub()
                     Dim m = p.Main
                     ' Transparency items 1 to 3 step the opacity down by 0.2 from 1.0, and item 0
                     ' restores it. Only the last clicked item stays checked, and opacity is
                     ' compared to two decimal places.
                     For Each level In {Tuple.Create(m.MenuTomei1, 0.8), Tuple.Create(m.MenuTomei2, 0.6), Tuple.Create(m.MenuTomei3, 0.4), Tuple.Create(m.MenuTomei0, 1.0)}
                         level.Item1.PerformClick()
                         Assert.Equal(level.Item2, m.Opacity, 2)
                         Assert.True(level.Item1.Checked)
                     Next
                     Assert.False(m.MenuTomei3.Checked)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub LeftClickReloadsTheClickedCameraOrGoesToTheTray()
        Using p As New Program()
            ' Both pictures must have arrived first, so that their references can be compared
            ' after the click.
            Assert.True(p.WaitFor(Function() p.Main.PictureBoxTO.Image.Width = 320 AndAlso p.Main.PictureBoxLD.Image.Width = 320), "no pictures")
            Dim takeoff As Image = Nothing, landing As Image = Nothing
            p.Ui(Sub()
                     takeoff = p.Main.PictureBoxTO.Image
                     landing = p.Main.PictureBoxLD.Image
                     ' Mouse raises OnMouseClick through reflection, as the control would for a
                     ' real left click at (5, 5).
                     Program.Mouse(p.Main.PictureBoxLD, "MouseClick", 5, 5)
                 End Sub)
            Assert.True(p.WaitFor(Function() p.Main.PictureBoxLD.Image IsNot landing AndAlso p.Main.PictureBoxLD.Image.Width = 320), "no reload")
            p.Ui(Sub()
                     ' Only the clicked camera reloads: TO keeps the very same image object.
                     Assert.Same(takeoff, p.Main.PictureBoxTO.Image)
                     ' The tray click mode unchecks the reload item, so the two act as one choice.
                     ' After it, a left click on a picture sends the window to the tray and
                     ' reloads nothing, as the last wait checks.
                     p.Main.MenuSetTasktray.PerformClick()
                     Assert.False(p.Main.MenuSetRenew.Checked)
                     Program.Mouse(p.Main.PictureBoxTO, "MouseClick", 5, 5)
                 End Sub)
            Assert.True(p.WaitFor(Function() Not p.Main.Visible AndAlso p.Main.NotifyIcon1.Visible), "not in the tray")
            Assert.True(p.WaitFor(Function() p.Main.PictureBoxTO.Image Is takeoff))
        End Using
    End Sub

    <Fact>
    Public Sub DragMovesTheWindowAndItsClickDoesNothing()
        Using p As New Program()
            Assert.True(p.WaitFor(Function() p.Main.PictureBoxTO.Image.Width = 320), "no picture")
            p.Ui(Sub()
                     Dim m = p.Main
                     m.Location = New Point(100, 100)
                     Dim picture = m.PictureBoxTO.Image
                     ' Pressing at (10, 10) and moving to (30, 25) with the left button held
                     ' shifts the window by the pointer's offset, (20, 15), from (100, 100) to
                     ' (120, 115).
                     Program.Mouse(m.PictureBoxTO, "MouseDown", 10, 10)
                     Program.Mouse(m.PictureBoxTO, "MouseMove", 30, 25)
                     Assert.Equal(New Point(120, 115), m.Location)
                     ' The click that ends the drag must not reload the picture.
                     Program.Mouse(m.PictureBoxTO, "MouseClick", 30, 25)
                     Assert.Same(picture, m.PictureBoxTO.Image)
                     ' Moving with no button pressed leaves the window where it is.
                     Program.Mouse(m.PictureBoxTO, "MouseMove", 50, 50, MouseButtons.None)
                     Assert.Equal(New Point(120, 115), m.Location)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TrayItemHidesBothWindowsAndShowsTheTrayIcon()
        Using p As New Program()
            Dim weather As FormWeather = Nothing
            p.Ui(Sub()
                     p.Main.MenuWeather.PerformClick()
                     ' FormWeather is read inside Ui because default instances belong to the
                     ' thread context they are read in. Read on the test thread, it would name
                     ' another form.
                     weather = FormWeather
                     p.Main.MenuTaskTray.PerformClick()
                 End Sub)
            Assert.True(p.WaitFor(Function() Not p.Main.Visible AndAlso Not weather.Visible AndAlso p.Main.NotifyIcon1.Visible), "not in the tray")
            p.Ui(Sub()
                     ' In the tray, the item offers to restore the window, and the weather item is
                     ' hidden.
                     Assert.Equal("元に戻す", p.Main.MenuTaskTray.Text)
                     Assert.False(p.Main.MenuWeather.Available)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WeatherItemAndDoubleClickOpenAndCloseTheWeatherWindow()
        Using p As New Program()
            p.Ui(Sub()
                     Dim m = p.Main
                     m.MenuWeather.PerformClick()
                     Dim weather = FormWeather
                     Assert.True(weather.Visible)
                     Assert.True(m.MenuWeather.Checked)
                     Assert.True(m.WeatherStatus)
                     ' Closing disposes the weather form, so the next opening yields a new default
                     ' instance, which is read again below.
                     m.MenuWeather.PerformClick()
                     Assert.True(weather.IsDisposed)
                     Assert.False(m.MenuWeather.Checked)
                     Assert.False(m.WeatherStatus)
                     ' A double click on either picture toggles the weather window just as the
                     ' menu item does, and WeatherStatus follows it.
                     Program.Mouse(m.PictureBoxLD, "MouseDoubleClick", 5, 5)
                     weather = FormWeather
                     Assert.True(weather.Visible)
                     Assert.True(m.MenuWeather.Checked)
                     Program.Mouse(m.PictureBoxTO, "MouseDoubleClick", 5, 5)
                     Assert.True(weather.IsDisposed)
                     Assert.False(m.MenuWeather.Checked)
                     Assert.False(m.WeatherStatus)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheAboutBox()
        Using p As New Program()
            Dim returned = False
            ' Suppressing the flow keeps the test thread's default instances off the UI thread, as
            ' in Ui.
            Using Threading.ExecutionContext.SuppressFlow()
                ' BeginInvoke is used rather than Ui because the about box is modal: PerformClick
                ' does not return until it closes, so a blocking Invoke would wait forever.
                p.Main.BeginInvoke(Sub()
                                       p.Main.MenuAbout.PerformClick()
                                       returned = True
                                   End Sub)
            End Using
            Dim box As Form = Nothing
            Dim deadline = Date.Now.AddSeconds(10)
            ' The box is looked up by its title among the open forms, every 50 ms for up to 10
            ' seconds.
            Do While box Is Nothing AndAlso Date.Now < deadline
                Threading.Thread.Sleep(50)
                box = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Text = "について")
            Loop
            Assert.NotNull(box)
            ' Close runs on the box's own thread. Only after that can the click handler come back
            ' and set returned.
            box.Invoke(Sub() box.Close())
            ' Quits only once MessageBox.Show has returned.
            Assert.True(p.WaitFor(Function() returned), "the about box stayed")
        End Using
    End Sub
End Class
