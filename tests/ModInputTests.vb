''' <summary>
''' Exercises modInput with no form involved. It covers joystick start-up against the joystick file
''' and the text AutoFormat gives for action codes. It also covers lookup, insertion and removal of
''' presets in a fresh copy of Settings.xml made by UseSettings.
''' </summary>
Public Class ModInputTests

    <Fact>
    Public Sub StartJoystick_TakesTheCentreOnlyWhenAJoystickAnswers()
        ' Of the three numbers in the file, the second and third become CenterX and CenterY once
        ' the joystick answers.
        StubFile("joystick", "0 120 340")
        Assert.True(StartJoystick())
        Assert.Equal(120, CenterX)
        Assert.Equal(340, CenterY)

        StubFile("joystick", Nothing)
        Assert.False(StartJoystick())
    End Sub

    <Fact>
    Public Sub AutoFormat_NamesKeystrokesMouseCodesAndPaths()
        ' Modifier flags come off largest first.
        Assert.Equal("KeyPress: Shift-A", AutoFormat("0100065"))
        ' The three digits after the leading 0 flag Shift, Ctrl and Alt, and the last three are
        ' the Windows virtual-key code: "0011046" sets Ctrl and Alt with key 46, Delete.
        Assert.Equal("KeyPress: Ctrl-Alt-Delete", AutoFormat("0011046"))
        Assert.Equal("KeyPress: Shift-Ctrl-Alt-F12", AutoFormat("0111123"))
        Assert.Equal("KeyPress: F1", AutoFormat("0000112"))
        Assert.Equal("KeyPress: Z", AutoFormat("0000090"))
        ' Other lengths are mouse codes.
        Assert.Equal("Mouse: Left Click", AutoFormat("10"))
        Assert.Equal("Mouse: Middle Drag", AutoFormat("14"))
        Assert.Equal("Mouse: Right Double Click", AutoFormat("17"))
        Assert.Equal("Mouse: Middle Click", AutoFormat("13"))
        Assert.Equal("Mouse: Unknown Input", AutoFormat("42"))
        ' A program path is shown as it is; nothing set is "Not Assigned".
        Assert.Equal("C:\Tools\Reader.exe", AutoFormat("C:\Tools\Reader.exe"))
        Assert.Equal("Not Assigned", AutoFormat("None"))
        Assert.Equal("Not Assigned", AutoFormat(Nothing))
    End Sub

    <Fact>
    Public Sub LoadCommand_FindsByNameOrTitleAndFallsBackToDefault()
        UseSettings(Preset("Word Processor", "Writer", "0000065"), Preset("Mail Reader", "Inbox", "10"))

        ' Part of a name is enough to find "Mail Reader".
        Assert.Equal("Mail Reader", LoadCommand("Mail", "").sProgramName)
        Dim Entry As sNewEntry = LoadCommand("", "Inbox - 3 unread")
        ' The stored title "Inbox" is found inside the longer window title.
        Assert.Equal("Mail Reader", Entry.sProgramName)
        Assert.Equal("10", Entry.sButtonAction(1))
        ' A title that matches no preset falls back to Default, whose unset switches read "None".
        Assert.Equal("Default", LoadCommand("", "Calculator").sProgramName)
        Assert.Equal("None", LoadCommand("", "Calculator").sButtonAction(6))
    End Sub

    <Fact>
    Public Sub AddXML_StoresMarkupAsText()
        ' The characters &, < and > in the name and notes must survive the round trip through the
        ' file unchanged.
        Dim Entry As sNewEntry = Preset("Tom & Jerry <Player>", "Tom & Jerry", "0000065")
        Entry.Notes = "use </Notes> with care"
        UseSettings(Entry)

        Dim Loaded As sNewEntry = LoadCommand("Tom & Jerry", "")
        Assert.Equal("Tom & Jerry <Player>", Loaded.sProgramName)
        Assert.Equal("use </Notes> with care", Loaded.Notes)
    End Sub

    <Fact>
    Public Sub DeleteXML_RemovesOnlyTheFirstExactMatch()
        ' Matching is exact and case-sensitive: "editor" and "Editor Pro" stay, and only the first
        ' "Editor" (title A) goes, while the later one (title D) remains.
        UseSettings(Preset("Editor", "A"), Preset("editor", "B"), Preset("Editor Pro", "C"), Preset("Editor", "D"))

        DeleteXML("Editor")

        Assert.Equal({"Default", "editor", "Editor Pro", "Editor"}, ProgramNames())
        Assert.Equal("D", LoadCommand("", "D").sTitleBarContents)
    End Sub
End Class
