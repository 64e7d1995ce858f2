Public Class FormTests

    <Fact>
    Public Sub Start_RunsTheTimerOnlyWithAJoystick_AndOpensTheEditor()
        StubFile("joystick", "0 0 0")
        Dim Main As frmMain = Global.Cynotor.My.MyProject.Forms.frmMain
        Main.Show()
        Assert.Equal(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Settings.xml"), sSettingsPath)
        Assert.True(Main.Timer1.Enabled)
        Assert.Equal(Color.Green.ToArgb(), Main.Icon.ToBitmap().GetPixel(8, 8).ToArgb())

        Main.cmdEdit.PerformClick()
        Dim Edit As frmEdit = Global.Cynotor.My.MyProject.Forms.frmEdit
        Assert.True(Edit.Visible)
        Assert.Equal(Color.Green.ToArgb(), Edit.Icon.ToBitmap().GetPixel(8, 8).ToArgb())
        Assert.Equal("Default", Edit.ListView1.Items(0).Text)
        Edit.Close()
        Main.Close()

        StubFile("joystick", Nothing)
        Main = Global.Cynotor.My.MyProject.Forms.frmMain
        Main.Show()
        Assert.False(Main.Timer1.Enabled)
        Assert.Equal(Color.Red.ToArgb(), Main.Icon.ToBitmap().GetPixel(8, 8).ToArgb())
        Main.Close()
    End Sub
End Class
