''' <summary>
''' Drives the main window and the preset editor through their own controls and checks what they
''' show and what ends up in the settings file. The "joystick" file under CYNOTOR_STUBS decides
''' whether frmMain starts its timer. EditorTests points sSettingsPath at a fresh copy of
''' Settings.xml through UseSettings before the editor is shown, so each test starts from the
''' shipped Default preset plus its own presets. Modal windows such as the remove confirmation, the
''' wizard and the file dialog are answered through Answering. Its callback runs while the modal
''' window is still up, so assertions inside it see the wizard part way through.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub Start_RunsTheTimerOnlyWithAJoystick_AndOpensTheEditor()
        ' A readable joystick file makes StartJoystick succeed, so Load enables Timer1 and picks
        ' the green icon; the colour of pixel (8, 8) tells which of the two embedded icons was
        ' loaded.
        StubFile("joystick", "0 0 0")
        ' The My.Forms default instance is the same object the program reaches; once closed it is
        ' disposed, and the next access builds a new one, which is why Main is fetched again
        ' below.
        Dim Main As frmMain = Global.Cynotor.My.MyProject.Forms.frmMain
        Main.Show()
        ' Load always rebuilds sSettingsPath from the program folder, replacing any temporary copy
        ' an earlier test left in the shared module state.
        Assert.Equal(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Settings.xml"), sSettingsPath)
        Assert.True(Main.Timer1.Enabled)
        Assert.Equal(Color.Green.ToArgb(), Main.Icon.ToBitmap().GetPixel(8, 8).ToArgb())

        Main.cmdEdit.PerformClick()
        Dim Edit As frmEdit = Global.Cynotor.My.MyProject.Forms.frmEdit
        Assert.True(Edit.Visible)
        ' The editor is expected to carry the same icon as the main window that opened it.
        Assert.Equal(Color.Green.ToArgb(), Edit.Icon.ToBitmap().GetPixel(8, 8).ToArgb())
        Assert.Equal("Default", Edit.ListView1.Items(0).Text)
        Edit.Close()
        Main.Close()

        ' Without the file StartJoystick fails, so the new instance must start with the timer off
        ' and the red icon.
        StubFile("joystick", Nothing)
        Main = Global.Cynotor.My.MyProject.Forms.frmMain
        Main.Show()
        Assert.False(Main.Timer1.Enabled)
        Assert.Equal(Color.Red.ToArgb(), Main.Icon.ToBitmap().GetPixel(8, 8).ToArgb())
        Main.Close()
    End Sub
End Class

Public Class EditorTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new EditorTests for each test and calls Dispose after it, so the closed
    ''' editor is replaced by a fresh default instance at the start of the next test.
    ''' </summary>
    Private ReadOnly Edit As frmEdit = Global.Cynotor.My.MyProject.Forms.frmEdit

    Public Sub Dispose() Implements IDisposable.Dispose
        Edit.Close()
    End Sub

    ''' <summary>
    ''' The settings copy is made before Show, so the list the editor shows already holds these
    ''' presets.
    ''' </summary>
    Private Sub Open(ByVal ParamArray Presets() As sNewEntry)
        UseSettings(Presets)
        Edit.Show()
    End Sub

    <Fact>
    Public Sub List_ShowsEachPresetThroughAutoFormat()
        ' The actions fill switches 1 to 4 in order; switches 5 and 6 stay Nothing, which
        ' AutoFormat shows as "Not Assigned", the same as "None".
        Dim Entry As sNewEntry = Preset("Reader", "Reader", "0100065", "13", "None", "C:\Tools\Notes.exe")
        Entry.Notes = "for reading"
        Open(Entry)

        Assert.Equal({"Default", "Reader"}, Rows(Edit.ListView1))
        ' The sub-items run name, publisher, the six switches as AutoFormat words them, then the
        ' notes: "0100065" reads as Shift-A and "13" as a middle click.
        Assert.Equal({"Reader", "Publisher of Reader", "KeyPress: Shift-A", "Mouse: Middle Click", "Not Assigned",
                      "C:\Tools\Notes.exe", "Not Assigned", "Not Assigned", "for reading"},
                     Edit.ListView1.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(9).Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub Remove_DeletesTheSelectedPresetOnYesOnly()
        ' Three named presets follow the shipped Default, so removing the middle one can be
        ' checked against its neighbours.
        Open(Preset("Alpha", "A"), Preset("Beta", "B"), Preset("Gamma", "C"))

        SelectRow(Edit.ListView1, "Beta")
        ' The first answer is No, which must leave Beta in place; the Yes that follows must delete
        ' it from both the file and the list.
        Answering(AddressOf Edit.cmdRemove.PerformClick, Sub(Box) Reply(Box, "No"))
        SelectRow(Edit.ListView1, "Beta")
        Answering(AddressOf Edit.cmdRemove.PerformClick,
                  Sub(Box)
                      ' The confirmation box is captioned with the selected preset's name.
                      Assert.Equal("Beta", Box.Text)
                      Reply(Box, "Yes")
                  End Sub)
        Assert.Equal({"Default", "Alpha", "Gamma"}, ProgramNames())
        Assert.Equal({"Default", "Alpha", "Gamma"}, Rows(Edit.ListView1))

        ' Nothing selected, or the Default preset: a message, and nothing is deleted.
        Edit.ListView1.SelectedItems.Clear()
        ' An empty selection and the Default row each bring up a box with an OK button, and the
        ' stored names stay the same afterwards.
        Answering(AddressOf Edit.cmdRemove.PerformClick, Sub(Box) Reply(Box, "OK"))
        SelectRow(Edit.ListView1, "Default")
        Answering(AddressOf Edit.cmdRemove.PerformClick, Sub(Box) Reply(Box, "OK"))
        Assert.Equal({"Default", "Alpha", "Gamma"}, ProgramNames())
    End Sub

    <Fact>
    Public Sub AddNew_SavesThePresetBuiltInTheWizard()
        ' With no presets added, only Default is in the list before the wizard runs.
        Open()
        Answering(AddressOf Edit.cmdAddNew.PerformClick,
                  Sub(Form)
                      Dim Wizard As frmWizard = Form
                      Wizard.ListView1.Items(0).Selected = True
                      Wizard.cmdNext.PerformClick()
                      Wizard.txtAppName.Text = "Sketch Pad"
                      Wizard.txtPublisher.Text = "Pad Works"
                      Wizard.txtTitle.Text = "Sketch"
                      Wizard.cmdNext.PerformClick()
                      ' ButtonN picks switch N, RadioButton2 the mouse kind, and cmbMouse index 1
                      ' is Left Double Click, which is stored as "12".
                      Wizard.Button2.PerformClick()
                      Wizard.RadioButton2.PerformClick()
                      Wizard.cmbMouse.SelectedIndex = 1
                      Wizard.cmdNext.PerformClick()
                      ' After Next, the switch's button shows its action in the same words
                      ' AutoFormat uses.
                      Assert.Equal("Mouse: Left Double Click", Wizard.Button2.Text)
                      Wizard.cmdNext.PerformClick()
                      Wizard.txtNotes.Text = "for drawing"
                      ' This last Next must close the wizard, because Answering returns only once
                      ' the modal call does.
                      Wizard.cmdNext.PerformClick()
                  End Sub)

        Assert.Equal({"Default", "Sketch Pad"}, Rows(Edit.ListView1))
        Dim Saved As sNewEntry = LoadCommand("Sketch Pad", "")
        Assert.Equal({"Pad Works", "Sketch", "12", "for drawing"}, {Saved.sPublisher, Saved.sTitleBarContents, Saved.sButtonAction(2), Saved.Notes})
    End Sub

    <Fact>
    Public Sub Edit_ReplacesTheStoredPreset()
        ' Switch 1 starts at "10" and the exe path is never touched in the wizard; both must
        ' survive the edit unchanged.
        Dim Stored As sNewEntry = Preset("Sketch Pad", "Sketch", "10")
        Stored.sExePath = "C:\Tools\Sketch.exe"
        ' Mail is added after Sketch Pad, yet the names read back put Mail first, so the edited
        ' preset is written again at the end of the file.
        Open(Stored, Preset("Mail", "Inbox"))
        SelectRow(Edit.ListView1, "Sketch Pad")
        Answering(AddressOf Edit.cmdEdit.PerformClick,
                  Sub(Form)
                      Dim Wizard As frmWizard = Form
                      ' Edit opens the wizard on the details page, already filled from the stored
                      ' preset.
                      Assert.Equal("Sketch", Wizard.txtTitle.Text)
                      Wizard.txtPublisher.Text = "New Works"
                      Wizard.cmdNext.PerformClick()
                      Wizard.Button2.PerformClick()
                      Wizard.RadioButton2.PerformClick()
                      ' Setting Text chooses Right Click by name; it is stored as "15".
                      Wizard.cmbMouse.Text = "Right Click"
                      Wizard.cmdNext.PerformClick()
                      ' Back to the details and on again keeps the changes made so far.
                      Wizard.cmdBack.PerformClick()
                      Assert.Equal("New Works", Wizard.txtPublisher.Text)
                      Wizard.cmdNext.PerformClick()
                      Wizard.cmdNext.PerformClick()
                      Wizard.cmdNext.PerformClick()
                  End Sub)

        Assert.Equal({"Default", "Mail", "Sketch Pad"}, ProgramNames())
        Dim Saved As sNewEntry = LoadCommand("Sketch Pad", "")
        ' Switch 2 gains "15" while switch 1 keeps its "10".
        Assert.Equal({"New Works", "Sketch", "C:\Tools\Sketch.exe", "10", "15"},
                     {Saved.sPublisher, Saved.sTitleBarContents, Saved.sExePath, Saved.sButtonAction(1), Saved.sButtonAction(2)})
    End Sub

    <Fact>
    Public Sub SwitchButton_TakesAKeystrokeAMouseClickAProgramOrNone_AndCancelRestores()
        Open(Preset("Player", "Player", "10", "10", "10", "13"))
        SelectRow(Edit.ListView1, "Player")
        ' The keys file lists held keys as Windows virtual-key codes, 17 for Ctrl and 65 for A,
        ' which the capture is expected to store as "0010065".
        StubFile("keys", "17 65")
        Dim sProgram As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Cynotor.exe")
        Answering(AddressOf Edit.cmdEdit.PerformClick,
                  Sub(Form)
                      Dim Wizard As frmWizard = Form
                      Wizard.cmdNext.PerformClick()
                      ' OK before a key is taken ends the capture, so keys held later leave button 6.
                      Wizard.Button6.PerformClick()
                      Wizard.RadioButton1.PerformClick()
                      Wizard.cmdNext.PerformClick()
                      ' The capture timer runs for a second with keys held, but switch 6 is no
                      ' longer capturing, so it stays empty, as the final "" shows.
                      Pump(1000)
                      Wizard.Button1.PerformClick()
                      Wizard.RadioButton1.PerformClick()
                      ' WaitFor keeps the timers running until the held keys have been read and
                      ' shown.
                      WaitFor(Function() Wizard.lblKey.Text = "KeyPress: Ctrl-A")
                      Wizard.cmdNext.PerformClick()
                      Wizard.Button2.PerformClick()
                      Wizard.RadioButton2.PerformClick()
                      Wizard.cmbMouse.Text = "Right Click"
                      Wizard.cmdNext.PerformClick()
                      Wizard.Button3.PerformClick()
                      ' RadioButton4 means no action, stored as "None" for switch 3.
                      Wizard.RadioButton4.PerformClick()
                      Wizard.cmdNext.PerformClick()
                      Wizard.Button4.PerformClick()
                      Wizard.RadioButton4.PerformClick()
                      ' Going Back instead of Next drops the pending None for switch 4, which
                      ' keeps its "13".
                      Wizard.cmdBack.PerformClick()
                      ' Browse takes a program; a later Browse cancelled for button 6 leaves it as it was.
                      Wizard.Button5.PerformClick()
                      Wizard.RadioButton3.PerformClick()
                      Answering(AddressOf Wizard.cmdBrowse.PerformClick,
                                Sub(Dialog)
                                    ' The dialog's editable combo box takes the file name, and
                                    ' Open stores that path as switch 5's action.
                                    Dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sProgram
                                    Reply(Dialog, "Open")
                                End Sub)
                      Wizard.cmdNext.PerformClick()
                      Wizard.Button6.PerformClick()
                      Wizard.RadioButton3.PerformClick()
                      Answering(AddressOf Wizard.cmdBrowse.PerformClick, Sub(Dialog) Reply(Dialog, "Cancel"))
                      Wizard.cmdNext.PerformClick()
                      Wizard.cmdNext.PerformClick()
                      Wizard.cmdNext.PerformClick()
                  End Sub)
        ' Removing the keys file stops held keys from reaching later tests.
        StubFile("keys", Nothing)

        ' Skip(1) drops the unused index 0, leaving switches 1 to 6 in order.
        Assert.Equal({"0010065", "15", "None", "13", sProgram, ""}, LoadCommand("Player", "").sButtonAction.Skip(1))
    End Sub
End Class
