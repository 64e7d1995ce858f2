''' <summary>
''' Runs a stepped dialog that builds a preset of six button actions for a program and saves it
''' through AddXML. The shared counter lWizardIndex picks the panel UpdateScreen shows: 10 lists
''' running windows, 20 edits program details, 30 shows the six buttons, 40 configures one button
''' and 50 takes notes. Next and Back step over 40, which Button1 to Button6 open directly after
''' setting lButtonIndex. Every handler writes into NewEntry, while BackupEntry holds the six
''' actions so Cancel on step 40 can restore them. Finish deletes any stored preset of the same
''' program name, adds the new one and closes the form.
''' </summary>
Public Class frmWizard

    ''' <summary>
    ''' The preset being edited; every step reads from and writes to it, and only action indices 1
    ''' to 6 are used.
    ''' </summary>
    Dim NewEntry As modInput.sNewEntry
    ''' <summary>
    ''' Only its sButtonAction array is used, as the copy taken on entering step 40 and restored by
    ''' Cancel.
    ''' </summary>
    Dim BackupEntry As modInput.sNewEntry

    ''' <summary>
    ''' Timer ticks still to discard before key capture starts counting; set to 4 when capture
    ''' begins.
    ''' </summary>
    Dim KeyDelay As Long
    ''' <summary>
    ''' The action slot from 1 to 6 that step 40 edits, set by Button1 to Button6 and read by every
    ''' capture handler.
    ''' </summary>
    Dim lButtonIndex As Long

    Private Declare Function DestroyIcon Lib "user32" (ByVal hIcon As IntPtr) As Boolean
    Private Declare Function ExtractIcon Lib "shell32.dll" Alias "ExtractIconA" (ByVal hIcon As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Integer

    Private Sub frmWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each opening starts from an empty preset, which step 20 fills from a stored one.
        NewEntry = Nothing
        ' Resetting NewEntry drops its array, so both arrays are re-created with indices 0 to 6;
        ' slot 0 is never read.
        ReDim NewEntry.sButtonAction(6)
        ReDim BackupEntry.sButtonAction(6)

        ' The form icon is red while the main form's timer is stopped and green while it runs.
        If frmMain.Timer1.Enabled = False Then
            Me.Icon = modInput.GetEmbeddedIcon("Cynotor.Red.ico")
        Else
            Me.Icon = modInput.GetEmbeddedIcon("Cynotor.Green.ico")
        End If

        ' Only five mouse actions are offered; cmbMouse_SelectedIndexChanged turns the chosen text
        ' into its action code.
        cmbMouse.Items.Clear()
        cmbMouse.Items.Add("Left Click")
        cmbMouse.Items.Add("Left Double Click")
        cmbMouse.Items.Add("Middle Click")
        cmbMouse.Items.Add("Right Click")
        cmbMouse.Items.Add("Right Double Click")

        GetAppsRunning()
        UpdateScreen()
    End Sub

    ''' <summary>
    ''' Shows the panel for the current step and loads NewEntry into it; it never advances
    ''' lWizardIndex, apart from turning an unset 0 into step 10.
    ''' </summary>
    Private Sub UpdateScreen()
        Dim lLoop As Long

        If lWizardIndex = 0 Then lWizardIndex = 10

        Select Case lWizardIndex
            Case 10
                ' Picking from the list starts a new preset, so the stored preset name and all six
                ' actions are cleared; Next stays hidden until ListView1_SelectedIndexChanged
                ' finds a matching process.
                sAppName = ""

                cmdNext.Text = "Next"
                cmdBack.Text = "Back"

                cmdBack.Visible = False
                cmdNext.Visible = False

                GroupBox1.Visible = False
                GroupBox2.Visible = False
                GroupBox3.Visible = False

                txtNotes.Visible = False
                lblInstruction.Text = "Please select the preset name and click NEXT"
                ListView1.Visible = True

                For lLoop = 1 To 6
                    NewEntry.sButtonAction(lLoop) = ""
                Next lLoop
            Case 20
                cmdNext.Text = "Next"
                cmdBack.Text = "Back"

                cmdBack.Visible = True
                cmdNext.Visible = True

                GroupBox1.Visible = True
                GroupBox2.Visible = False
                GroupBox3.Visible = False

                txtNotes.Visible = False
                ListView1.Visible = False

                lblInstruction.Text = "Please enter preset details"

                ' When a stored preset name is set, its details replace NewEntry the first time
                ' this step shows, so Back from step 30 keeps the edits. Back is hidden because
                ' step 10 would clear sAppName and all six actions.
                If sAppName > "" Then
                    If NewEntry.sProgramName Is Nothing Then NewEntry = modInput.LoadCommand(sAppName, "")
                    cmdBack.Visible = False
                End If

                ' Setting these boxes fires their TextChanged handlers, which write the same
                ' values back into NewEntry.
                txtAppName.Text = NewEntry.sProgramName
                txtPublisher.Text = NewEntry.sPublisher
                txtTitle.Text = NewEntry.sTitleBarContents
            Case 30
                cmdNext.Text = "Next"
                cmdBack.Text = "Back"

                cmdBack.Visible = True
                cmdNext.Visible = True

                GroupBox1.Visible = False
                txtNotes.Visible = False
                GroupBox2.Visible = False
                GroupBox3.Visible = True

                ListView1.Visible = False
                lblInstruction.Text = "Please select button(s) you would like to configure and click NEXT when finished"

                ' Each caption is the slot's stored action code as formatted by AutoFormat.
                Button1.Text = modInput.AutoFormat(NewEntry.sButtonAction(1))
                Button2.Text = modInput.AutoFormat(NewEntry.sButtonAction(2))
                Button3.Text = modInput.AutoFormat(NewEntry.sButtonAction(3))
                Button4.Text = modInput.AutoFormat(NewEntry.sButtonAction(4))
                Button5.Text = modInput.AutoFormat(NewEntry.sButtonAction(5))
                Button6.Text = modInput.AutoFormat(NewEntry.sButtonAction(6))
            ' Reached only through Button1 to Button6, which set lButtonIndex first, because Next
            ' and Back both step over 40.
            Case 40
                cmdNext.Text = "OK"
                cmdBack.Text = "Cancel"

                cmdBack.Visible = True
                cmdNext.Visible = True

                GroupBox1.Visible = False
                GroupBox2.Visible = True
                GroupBox3.Visible = False

                txtNotes.Visible = False
                ' Notes are loaded here even though the box stays hidden until step 50.
                txtNotes.Text = NewEntry.Notes

                ListView1.Visible = False

                lblKey.Text = ""
                lblApp.Text = ""

                lblInstruction.Text = "Please configure function for switch button"

                'backup entries in case they cancel
                For lLoop = 1 To 6
                    BackupEntry.sButtonAction(lLoop) = NewEntry.sButtonAction(lLoop)
                Next lLoop
                ' ResetAll clears the radio buttons and stops any key capture, so each button's
                ' setup starts with no action type picked.
                ResetAll()
            Case 50
                cmdNext.Text = "Finish"
                cmdBack.Text = "Back"

                cmdBack.Visible = True
                cmdNext.Visible = True

                GroupBox1.Visible = False
                GroupBox2.Visible = False
                GroupBox3.Visible = False

                txtNotes.Visible = True

                ' Notes are read back from NewEntry, so text typed earlier survives Back to 30 and
                ' a later return here.
                txtNotes.Text = NewEntry.Notes

                ListView1.Visible = False
                lblInstruction.Text = "Please add any notes"
        End Select
    End Sub

    ''' <summary>
    ''' Fills ListView1 with the title of each process that has a main window, pairing it with the
    ''' first icon of its executable. Items get image indices by position, so item n uses the nth
    ''' icon added. On Error Resume Next passes over errors such as a process whose module cannot be
    ''' read.
    ''' </summary>
    Private Sub GetAppsRunning()
        On Error Resume Next
        Dim iLoop As Integer

        Dim hImg As IntPtr
        Dim oIcon As System.Drawing.Icon

        Dim oApps() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses

        ListView1.Items.Clear()
        ImageList1.Images.Clear()

        For iLoop = 0 To oApps.Length - 1
            If oApps(iLoop).MainWindowTitle <> "" Then
                hImg = ExtractIcon(IntPtr.Zero, oApps(iLoop).MainModule.FileName, 0)
                oIcon = System.Drawing.Icon.FromHandle(hImg)

                ImageList1.Images.Add(oIcon)
                ListView1.Items.Add(oApps(iLoop).MainWindowTitle)
            End If
        Next iLoop

        For iLoop = 0 To ListView1.Items.Count - 1
            ListView1.Items(iLoop).ImageIndex = iLoop
        Next iLoop

        DestroyIcon(hImg)
    End Sub

    ''' <summary>
    ''' Advances the wizard: 10 to 20, 20 to 30, 30 straight to 50, and 50 to 60, which saves.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' OK on step 40 stops key capture, returns to the overview and keeps the edits. The backup
        ' is only restored by Cancel.
        If lWizardIndex = 40 Then
            Timer1.Enabled = False
            RadioButton1.Text = "Key Press"
            lWizardIndex = 30
            UpdateScreen()
        Else
            ' From 30 the step rises by 20 to 50, because 40 is only entered for a single button.
            If lWizardIndex = 30 Then lWizardIndex = lWizardIndex + 10
            lWizardIndex = lWizardIndex + 10

            ' Step 60 has no panel; deleting the stored entry for this program name before adding
            ' the new one means an edited preset replaces the old one instead of appearing twice.
            If lWizardIndex = 60 Then
                DeleteXML(NewEntry.sProgramName)
                AddXML(NewEntry)
                sCurrentApp = ""
                Me.Close()
                Me.Dispose()
            End If

            ' Leaving any step stops a running key capture and unchecks its radio button.
            If Timer1.Enabled = True Then
                Timer1.Enabled = False
                RadioButton1.Text = "Key Press"

                RadioButton1.Checked = False
            End If

            UpdateScreen()
        End If
    End Sub

    ''' <summary>
    ''' Goes back one step, except that 50 returns to 30 and 40 returns to 30 as Cancel; the floor
    ''' of 10 keeps the counter at the first step.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        Dim lLoop As Long

        If lWizardIndex = 40 Then
            'reset to original values before cancel
            For lLoop = 1 To 6
                NewEntry.sButtonAction(lLoop) = BackupEntry.sButtonAction(lLoop)
            Next lLoop
        End If

        ' From 50 the step drops by 20 to 30, mirroring Next.
        If lWizardIndex = 50 Then lWizardIndex = lWizardIndex - 10
        lWizardIndex = lWizardIndex - 10

        If lWizardIndex < 10 Then lWizardIndex = 10

        UpdateScreen()

        If Timer1.Enabled = True Then
            Timer1.Enabled = False
            RadioButton1.Text = "Key Press"

            RadioButton1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen window's title into NewEntry, then fills name, publisher and path from the
    ''' file version info of the first process whose main window has that title.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        Dim iLoop As Integer

        Dim oApps() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses

        NewEntry.sTitleBarContents = ListView1.SelectedItems.Item(0).Text
        ' Cleared first, so a process whose module cannot be read leaves them empty rather than
        ' holding the previous selection's details.
        NewEntry.sProgramName = ""
        NewEntry.sPublisher = ""
        NewEntry.sExePath = ""

        For iLoop = 0 To oApps.Length - 1
            If oApps(iLoop).MainWindowTitle = NewEntry.sTitleBarContents Then
                NewEntry.sProgramName = oApps(iLoop).MainModule.FileVersionInfo.FileDescription
                NewEntry.sPublisher = oApps(iLoop).MainModule.FileVersionInfo.CompanyName
                NewEntry.sExePath = oApps(iLoop).MainModule.FileVersionInfo.FileName

                ' Next appears only once a matching process is found.
                cmdNext.Visible = True

                Exit For
            End If
        Next iLoop
    End Sub

    ''' <summary>
    ''' Polls virtual-key codes 2 to 230 on each tick and turns the keys held into one number:
    ''' 100000 for Shift (16), 10000 for Control (17), 1000 for Alt (18), plus the code of any other
    ''' key. For example, Control with code 67 gives 10067.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim lLoop As Long
        Dim lToggle As Long
        Dim lCheck As Long

        ' The first four ticks after capture starts only read every key to clear the
        ' pressed-since-last-call state GetAsyncKeyState keeps, so keys pressed before capture are
        ' not recorded.
        If KeyDelay > 0 Then
            For lLoop = 2 To 230
                lToggle = GetAsyncKeyState(lLoop)
            Next lLoop
            KeyDelay = KeyDelay - 1

            Exit Sub
        End If

        lCheck = 0

        For lLoop = 2 To 230
            lToggle = GetAsyncKeyState(lLoop)

            ' Any nonzero result, whether the key is down now or was pressed since the last call,
            ' counts.
            If lToggle Then
                Select Case lLoop
                    ' These codes add nothing and do not end capture.
                    Case 11, 96 To 110
                    Case 160 To 165
                    ' Modifiers add to separate decimal places and leave capture running, so the
                    ' stored value keeps updating each tick until a non-modifier key arrives.
                    Case 16
                        lCheck = lCheck + 100000
                    Case 17
                        lCheck = lCheck + 10000
                    Case 18
                        lCheck = lCheck + 1000
                    ' Any other key adds its own code and ends capture, though the rest of this
                    ' tick's scan still runs.
                    Case Else
                        lCheck = lCheck + lLoop
                        Timer1.Enabled = False
                        RadioButton1.Checked = False
                        RadioButton1.Text = "Key Press"
                        cmdChange.Enabled = False
                End Select
            End If
        Next lLoop

        If lCheck > 0 Then
            ' Seven digits keep each modifier in a fixed place: Shift and Alt with code 65 give
            ' 101065, stored as 0101065.
            NewEntry.sButtonAction(lButtonIndex) = Format(lCheck, "0000000")
            lblKey.Text = modInput.AutoFormat(NewEntry.sButtonAction(lButtonIndex))
        End If
    End Sub

    ''' <summary>
    ''' Returns the step 40 controls to no choice and stops key capture; called each time step 40 is
    ''' entered.
    ''' </summary>
    Private Sub ResetAll()
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False

        cmbMouse.Enabled = False
        cmbMouse.Text = ""

        cmdBrowse.Enabled = False

        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Each of these four handlers writes its box into NewEntry on every change, so the entry is
    ''' already current when Next, Back or Finish runs.
    ''' </summary>
    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        NewEntry.Notes = txtNotes.Text
    End Sub

    Private Sub txtAppName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAppName.TextChanged
        NewEntry.sProgramName = txtAppName.Text
    End Sub

    Private Sub txtPublisher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPublisher.TextChanged
        NewEntry.sPublisher = txtPublisher.Text
    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        NewEntry.sTitleBarContents = txtTitle.Text
    End Sub

    ''' <summary>
    ''' Each of the six buttons selects its slot and opens step 40 directly, without going through
    ''' cmdNext.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        lButtonIndex = 1
        lWizardIndex = 40
        UpdateScreen()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        lButtonIndex = 2
        lWizardIndex = 40
        UpdateScreen()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        lButtonIndex = 3
        lWizardIndex = 40
        UpdateScreen()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        lButtonIndex = 4
        lWizardIndex = 40
        UpdateScreen()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        lButtonIndex = 5
        lWizardIndex = 40
        UpdateScreen()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        lButtonIndex = 6
        lWizardIndex = 40
        UpdateScreen()
    End Sub

    ''' <summary>
    ''' Starts key capture for the current slot: the other inputs are disabled and cleared, and the
    ''' timer discards its first four ticks through KeyDelay.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        cmdChange.Enabled = False

        cmbMouse.Enabled = False
        cmdBrowse.Enabled = False

        lblKey.Text = ""
        cmbMouse.Text = ""
        lblApp.Text = ""

        Timer1.Enabled = True
        KeyDelay = 4

        RadioButton1.Text = "Please press Keystroke"

        lstSwitch.Focus()
    End Sub

    ''' <summary>
    ''' Mouse mode stops key capture and enables the mouse list; the slot's action changes only once
    ''' an item is picked.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Timer1.Enabled = False

        cmbMouse.Enabled = True
        cmdBrowse.Enabled = False

        cmdChange.Enabled = False

        lblKey.Text = ""
        cmbMouse.Text = ""
        lblApp.Text = ""
    End Sub

    ''' <summary>
    ''' Program mode stops key capture and enables Browse; the slot changes only once a file is
    ''' chosen.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Timer1.Enabled = False

        cmbMouse.Enabled = False
        cmdBrowse.Enabled = True

        cmdChange.Enabled = False

        lblKey.Text = ""
        cmbMouse.Text = ""
        lblApp.Text = ""
    End Sub

    ''' <summary>
    ''' Unlike the other modes, choosing none writes the action at once as None.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Timer1.Enabled = False

        cmbMouse.Enabled = False
        cmdBrowse.Enabled = False

        cmdChange.Enabled = False

        NewEntry.sButtonAction(lButtonIndex) = "None"

        lblKey.Text = ""
        cmbMouse.Text = ""
        lblApp.Text = ""
    End Sub

    ''' <summary>
    ''' Stores the full path of the chosen .exe as the slot's action; cancelling the dialog leaves
    ''' FileName empty, so the old action is kept.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim sDirectory As String

        OpenFileDialog1.Filter = "Applications (*.exe)|*.exe"
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.ShowDialog()
        sDirectory = OpenFileDialog1.FileName

        If sDirectory > "" Then
            NewEntry.sButtonAction(lButtonIndex) = sDirectory
            lblApp.Text = sDirectory
        End If
    End Sub

    ''' <summary>
    ''' Maps the list text, compared in upper case, to action codes 10 to 17; text that matches none
    ''' of them leaves the slot unchanged. Only five of the eight names are in the list filled at
    ''' load.
    ''' </summary>
    Private Sub cmbMouse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMouse.SelectedIndexChanged
        Dim sCheck As String
        Dim sReturn As String = ""

        sCheck = UCase(cmbMouse.Text)

        Select Case sCheck
            Case "LEFT CLICK"
                sReturn = "10"
            Case "LEFT DRAG"
                sReturn = "11"
            Case "LEFT DOUBLE CLICK"
                sReturn = "12"
            Case "MIDDLE CLICK"
                sReturn = "13"
            Case "MIDDLE DRAG"
                sReturn = "14"
            Case "RIGHT CLICK"
                sReturn = "15"
            Case "RIGHT DRAG"
                sReturn = "16"
            Case "RIGHT DOUBLE CLICK"
                sReturn = "17"
        End Select

        If sReturn > "" Then
            NewEntry.sButtonAction(lButtonIndex) = sReturn
        End If
    End Sub

    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click

    End Sub
End Class
