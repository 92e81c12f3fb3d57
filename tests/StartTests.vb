''' <summary>
''' M1 start and M13 quit, and the pictures that the start loads.
''' </summary>
<Collection("Program")>
Public Class StartTests
    ''' <summary>
    ''' Every test starts from the default settings, and the tests that need others set them before
    ''' starting the program.
    ''' </summary>
    Public Sub New()
        My.Settings.Reset()
    End Sub

    <Fact>
    Public Sub StartRestoresTheSavedSettings()
        ' The saved values are a lone LD camera, the large size, no timer, an off-screen position
        ' and an open weather window.
        My.Settings.CamSW = 2
        My.Settings.WinSize = 1
        My.Settings.TimerSW = 0
        My.Settings.WinLocateX = 5000
        My.Settings.WinLocateY = -20
        My.Settings.WeatherSW = True
        Using p As New Program()
            p.Ui(Sub()
                     ' A single large picture makes the window 320x240, and interval 0 leaves the
                     ' timer off.
                     Assert.Equal(New Size(320, 240), p.Main.Size)
                     Assert.True(p.Main.PictureBoxLD.Visible)
                     Assert.False(p.Main.PictureBoxTO.Visible)
                     Assert.True(p.Main.MenuSizeLarge.Checked)
                     Assert.True(p.Main.MenuTime0.Checked)
                     Assert.False(p.Main.Timer1.Enabled)
                     Assert.True(FormWeather.Visible)
                     Assert.True(p.Main.MenuWeather.Checked)
                 End Sub)
            ' The saved x of 5000 and y of -20 lie off the screen, and the window is expected at
            ' the screen's right edge and top. On a 1024-wide screen that is (704, 0).
            Assert.True(p.WaitFor(Function() p.Main.Location = New Point(Screen.PrimaryScreen.Bounds.Width - 320, 0)), "not on the screen")
            Assert.True(p.WaitFor(Function() p.Main.PictureBoxLD.Image.Width = 320), "no landing picture")
        End Using
    End Sub

    <Fact>
    Public Sub StartLoadsBothPictures()
        Using p As New Program()
            ' Both cameras load at start, and the proxy answers each with a 320x240 picture.
            Assert.True(p.WaitFor(Function() p.Main.PictureBoxTO.Image.Width = 320 AndAlso p.Main.PictureBoxLD.Image.Width = 320), "the pictures did not arrive")
            p.Ui(Sub()
                     Assert.True(p.Main.PictureBoxTO.Visible)
                     Assert.True(p.Main.PictureBoxLD.Visible)
                     Assert.Equal(New Size(320, 240), p.Main.PictureBoxTO.Image.Size)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub QuitWritesEverySettingAndTheNextStartRestoresThem()
        Using p As New Program()
            p.Ui(Sub()
                     ' Each click changes one saved setting: TO hidden, the small size, interval
                     ' 5, always on top, transparency 2, the tray click mode and the weather
                     ' window open.
                     p.Main.MenuCameraTO.PerformClick()
                     p.Main.MenuSizeSmall.PerformClick()
                     p.Main.MenuTime5.PerformClick()
                     p.Main.MenuAllwaysFront.PerformClick()
                     p.Main.MenuTomei2.PerformClick()
                     p.Main.MenuSetTasktray.PerformClick()
                     p.Main.MenuWeather.PerformClick()
                     FormWeather.Location = New Point(30, 300)
                     p.Main.Location = New Point(40, 50)
                 End Sub)
            ' The window manager's answer to the first showing may still move them back for a while.
            Assert.True(p.WaitFor(Function() p.Main.Location = New Point(40, 50) AndAlso FormWeather.Location = New Point(30, 300)), "not moved")
            ' Quitting inside Using writes the settings. Dispose then sees that the application
            ' has ended and does not quit again.
            p.Quit()
        End Using
        ' Camera 2 is LD alone, size 3 is small, and the tray click mode saves MouseMode as true.
        Assert.Equal(2, My.Settings.CamSW)
        Assert.Equal(3, My.Settings.WinSize)
        Assert.Equal(5, My.Settings.TimerSW)
        Assert.True(My.Settings.WinTopMost)
        Assert.Equal(2, My.Settings.WinOpacity)
        Assert.True(My.Settings.MouseMode)
        Assert.True(My.Settings.WeatherSW)
        Assert.Equal(New Point(30, 300), New Point(My.Settings.WeatherWinX, My.Settings.WeatherWinY))
        Assert.Equal(New Point(40, 50), New Point(My.Settings.WinLocateX, My.Settings.WinLocateY))

        Using p As New Program()
            p.Ui(Sub()
                     ' One small picture gives a 120x90 window, and transparency 2 comes back as
                     ' opacity 0.6.
                     Assert.Equal(New Size(120, 90), p.Main.Size)
                     Assert.False(p.Main.MenuCameraTO.Checked)
                     Assert.True(p.Main.MenuTime5.Checked)
                     Assert.True(p.Main.TopMost)
                     Assert.Equal(0.6, p.Main.Opacity, 2)
                     Assert.True(p.Main.MenuSetTasktray.Checked)
                     Assert.True(FormWeather.Visible)
                 End Sub)
            Assert.True(p.WaitFor(Function() p.Main.Location = New Point(40, 50) AndAlso FormWeather.Location = New Point(30, 300)), "not at their places")
        End Using
    End Sub
End Class
