''' <summary>
''' Runs frmMain's timer end to end. The "window" file sets the foreground title, the "joystick"
''' file sets which switches are down, and input.log records what was sent. Press holds a switch for
''' many ticks, so a log holding a single action shows that it fires once per press rather than once
''' per tick. Tests share frmMain's default instance and modInput's state, which is why the
''' constructor resets sCurrentApp and Dispose closes the form and clears the window file.
''' </summary>
Public Class SwitchTests
    Implements IDisposable

    Private ReadOnly Main As frmMain = Global.Cynotor.My.MyProject.Forms.frmMain

    ''' <summary>Starts frmMain with a joystick, then points it at a copy of the settings.</summary>
    Public Sub New()
        ' Resetting sCurrentApp makes the first tick find the title changed, so CurrentEntry is
        ' loaded from this test's settings.
        sCurrentApp = "CYNOTOR"
        StubFile("joystick", "0 0 0")
        Main.Show()
        ' UseSettings runs after Show to replace the path Load set; no tick has run yet, because
        ' nothing has pumped messages.
        UseSettings(Preset("Sketch Pad", "Sketch Pad", "0110065", "12", "None"), Preset("Mail", "Inbox", "15"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
        StubFile("window", Nothing)
    End Sub

    ''' <summary>
    ''' Puts the window sTitle in front, holds switch lSwitch down for several ticks, and answers
    ''' what the stand-ins were sent.
    ''' </summary>
    Private Function Press(ByVal sTitle As String, ByVal lSwitch As Integer) As String()
        StubFile("window", sTitle)
        StubFile("joystick", "0 0 0")
        ' A 300 ms idle spell lets the timer take the new title and record every switch as up, so
        ' the press below is a fresh edge.
        Pump(300)
        ' The log is emptied after the idle spell, so only what the press sends is returned.
        StubFile("input.log", "")
        ' Switch n is bit n - 1, so switch 2 writes 2.
        StubFile("joystick", (1 << (lSwitch - 1)) & " 0 0")
        Pump(500)
        StubFile("joystick", "0 0 0")
        Return IO.File.ReadAllLines(IO.Path.Combine(Environment.GetEnvironmentVariable("CYNOTOR_STUBS"), "input.log"))
    End Function

    <Fact>
    Public Sub Switch_SendsThePresetsKeystrokeOncePerPress()
        ' "0110065" presses Shift (16), then Ctrl (17), then A, and releases them in reverse
        ' order.
        Assert.Equal({"key 16 down", "key 17 down", "key 65 down", "key 65 up", "key 17 up", "key 16 up"},
                     Press("notes.txt - Sketch Pad", 1))
    End Sub

    <Fact>
    Public Sub Switch_RunsEachKindOfAction_AndUsesDefaultForOtherWindows()
        ' "12" is a double click, left down (2) and up (4) twice; switch 3's "None" sends nothing.
        Assert.Equal({"mouse 2", "mouse 4", "mouse 2", "mouse 4"}, Press("Sketch Pad", 2))
        Assert.Empty(Press("Sketch Pad", 3))

        ' Default is replaced by one whose switch 1 is a left click, which "Calculator", matching
        ' no preset, then uses.
        DeleteXML("Default")
        AddXML(Preset("Default", "", "10"))
        Assert.Equal({"mouse 2", "mouse 4"}, Press("Calculator", 1))

        Dim sMarker As String = IO.Path.GetTempFileName()
        Dim sProgram As String = sMarker & ".sh"
        ' A program action is started, not sent, so the script writing the marker file is the
        ' proof; WaitFor polls for it.
        IO.File.WriteAllText(sProgram, "#!/bin/sh" & vbLf & "echo started > " & sMarker & vbLf)
        Process.Start("chmod", "+x " & sProgram).WaitForExit()
        AddXML(Preset("Shell", "Terminal", sProgram))
        Press("Terminal", 1)
        WaitFor(Function() IO.File.ReadAllText(sMarker) <> "")
    End Sub

    <Fact>
    Public Sub Switch_UsesThePresetAsTheWizardSavedIt()
        ' "15" sends right down (8) and up (16).
        Assert.Equal({"mouse 8", "mouse 16"}, Press("Inbox", 1))

        Dim Edit As frmEdit = Global.Cynotor.My.MyProject.Forms.frmEdit
        Edit.Show()
        SelectRow(Edit.ListView1, "Mail")
        Answering(AddressOf Edit.cmdEdit.PerformClick,
                  Sub(Form)
                      Dim Wizard As frmWizard = Form
                      Wizard.cmdNext.PerformClick()
                      Wizard.Button1.PerformClick()
                      Wizard.RadioButton2.PerformClick()
                      Wizard.cmbMouse.Text = "Middle Click"
                      Wizard.cmdNext.PerformClick()
                      Wizard.cmdNext.PerformClick()
                      Wizard.cmdNext.PerformClick()
                  End Sub)
        Edit.Close()

        ' The same window and switch now send middle down (32) and up (64), from the Middle Click
        ' the wizard saved.
        Assert.Equal({"mouse 32", "mouse 64"}, Press("Inbox", 1))
    End Sub
End Class
