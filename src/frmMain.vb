Public Class frmMain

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

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        frmEdit.Show()
    End Sub
End Class
