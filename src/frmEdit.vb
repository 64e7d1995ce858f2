' Shows every AppInfo entry from the settings file in a list view and lets the user add, edit or
' remove entries. CreateList reads the file at sSettingsPath and rebuilds the whole list. Each
' button handler calls CreateList again once it finishes, so the list always reflects the file.
' Editing goes through frmWizard with the shared sAppName and lWizardIndex values set first.
' Removing goes through DeleteXML.
Imports System.Xml

Public Class frmEdit

    Private Sub frmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The icon follows frmMain's Timer1: red while the timer is stopped, green while it runs.
        If frmMain.Timer1.Enabled = False Then
            Me.Icon = GetEmbeddedIcon("Cynotor.Red.ico")
        Else
            Me.Icon = GetEmbeddedIcon("Cynotor.Green.ico")
        End If

        ' Showing the form before the list is filled lets it appear right away, while the settings
        ' file is still being read.
        Me.Show()
        
        CreateList()

    End Sub

    Private Sub CreateList()
        ' With On Error Resume Next, any failing statement below is skipped rather than aborting
        ' the rebuild. That includes a missing child element, whose InnerText call fails.
        On Error Resume Next

        Dim i As Long
        Dim item As ListViewItem
        Dim sItems(10) As String
        Dim node As XmlNode
        Dim nodelist As XmlNodeList
        Dim xmlDoc As XmlDocument
        Dim sTemp As String

        ' The list and buttons stay hidden during the rebuild, so they can't be clicked while the
        ' list is half filled.
        ListView1.Visible = False
        cmdAddNew.Visible = False
        cmdRemove.Visible = False
        cmdEdit.Visible = False
        cmdCancel.Visible = False

        ' Lets the form repaint the hidden controls before the file read starts.
        Application.DoEvents()

        xmlDoc = New XmlDocument() 'Create an XML document object
        xmlDoc.Load(sSettingsPath) 'Load the XML document from the specified file
        ' Execution continues after this message, so a file that can't be read leaves the list
        ' empty.
        If Err.Number <> 0 Then MessageBox.Show("The settings file could not be read: " & sSettingsPath, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        'Get the list of AppInfo nodes 
        nodelist = xmlDoc.SelectNodes("//AppInfo")

        ListView1.Items.Clear()

        'Loop through the node list displaying the data from
        'each node
        For Each node In nodelist
            ' The reset is needed because a skipped assignment keeps its old value. For example,
            ' if an entry lacks Notes, sItems(8) stays "" instead of holding the previous entry's
            ' notes. Only slots 0 to 8 are used.
            i = 0
            While i <= 8
                sItems(i) = ""
                i = i + 1
            End While

            'Program Name
            sItems(0) = node.SelectSingleNode("ProgramName").InnerText
            'Publisher
            sItems(1) = node.SelectSingleNode("Publisher").InnerText

            ' A missing action element reads as Nothing, shown as not assigned, rather than
            ' failing and leaving sTemp with the previous action.
            'Button 1
            sTemp = node.SelectSingleNode("Button1Action")?.InnerText
            sTemp = AutoFormat(sTemp)
            sItems(2) = sTemp

            'Button 2
            sTemp = node.SelectSingleNode("Button2Action")?.InnerText
            sTemp = AutoFormat(sTemp)
            sItems(3) = sTemp

            'Button 3
            sTemp = node.SelectSingleNode("Button3Action")?.InnerText
            sTemp = AutoFormat(sTemp)
            sItems(4) = sTemp

            'Button 4
            sTemp = node.SelectSingleNode("Button4Action")?.InnerText
            sTemp = AutoFormat(sTemp)
            sItems(5) = sTemp

            'Button 5
            sTemp = node.SelectSingleNode("Button5Action")?.InnerText
            sTemp = AutoFormat(sTemp)
            sItems(6) = sTemp

            'Button 6
            sTemp = node.SelectSingleNode("Button6Action")?.InnerText
            sTemp = AutoFormat(sTemp)
            sItems(7) = sTemp

            'Notes
            sItems(8) = node.SelectSingleNode("Notes").InnerText

            ' The nine strings fill the columns in order: name, publisher, six button actions,
            ' then notes.
            item = New ListViewItem(sItems)
            ListView1.Items.Add(item)

        Next

        ListView1.Visible = True
        cmdAddNew.Visible = True
        cmdRemove.Visible = True
        cmdEdit.Visible = True
        cmdCancel.Visible = True

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click

        Dim lResponse As Long
        Dim sApp As String

        Try
            ' SelectedItems(0) throws when nothing is selected, which is caught here to show the
            ' prompt.
            sApp = ListView1.SelectedItems(0).Text
        Catch ex As Exception
            MessageBox.Show("Please select an application in the list and try again", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try

        ' The entry named Default is protected and can never be deleted.
        If sApp = "Default" Then
            MessageBox.Show("You cannot delete the Default preset", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        lResponse = MessageBox.Show("Are you sure you want to Delete this Entry", sApp, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If lResponse = vbYes Then
            DeleteXML(sApp)
            ' Rebuilds the list from the file so the deleted entry disappears.
            CreateList()
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        Try
            sAppName = ListView1.SelectedItems(0).Text
        Catch ex As Exception
            MessageBox.Show("Please select an application in the list and try again", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try

        ' Index 20 is used for editing and 10 for adding. ShowDialog blocks until the wizard
        ' closes, so the CreateList call that follows reloads any changes it saved.
        lWizardIndex = 20
        frmWizard.ShowDialog()
        CreateList()

    End Sub

    Private Sub cmdAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddNew.Click
        lWizardIndex = 10
        frmWizard.ShowDialog()
        CreateList()
    End Sub
End Class
