Public Class frmMain

    ''' <summary>
    ''' The preset of the window in front, loaded again whenever its title differs from sCurrentApp.
    ''' </summary>
    Dim CurrentEntry As modInput.sNewEntry

    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hWnd As IntPtr, ByVal lpString As System.Text.StringBuilder, ByVal nMaxCount As Integer) As Integer

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sSettingsPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Settings.xml")

        ' Switches are read only while a joystick answers.
        Timer1.Enabled = StartJoystick()

        If Timer1.Enabled = False Then
            Me.Icon = GetEmbeddedIcon("Cynotor.Red.ico")
        Else
            Me.Icon = GetEmbeddedIcon("Cynotor.Green.ico")
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim sTitle As New System.Text.StringBuilder(256)
        Dim lLoop As Long
        Dim lBit As Integer

        GetWindowText(GetForegroundWindow(), sTitle, sTitle.Capacity)
        If sTitle.ToString() <> sCurrentApp Then
            sCurrentApp = sTitle.ToString()
            CurrentEntry = LoadCommand("", sCurrentApp)
        End If

        ' Switch n is bit n - 1 of dwButtons. A switch runs its action once, as it goes down.
        joyGetPosEx(JoyNum, MYJOYEX)
        For lLoop = 1 To 6
            lBit = 1 << (lLoop - 1)
            If (MYJOYEX.dwButtons And lBit) <> 0 And (lButton And lBit) = 0 Then
                RunCommand(CurrentEntry.sButtonAction(lLoop))
            End If
        Next lLoop
        lButton = MYJOYEX.dwButtons
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        frmEdit.Show()
    End Sub
End Class
