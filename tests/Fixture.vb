' Tests share modInput's state and the stand-ins' files, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Fixture

    ''' <summary>Writes a file of the Windows stand-ins; Nothing removes it.</summary>
    Sub StubFile(ByVal sName As String, ByVal sText As String)
        Dim sPath As String = IO.Path.Combine(Environment.GetEnvironmentVariable("CYNOTOR_STUBS"), sName)
        If sText Is Nothing Then IO.File.Delete(sPath) Else IO.File.WriteAllText(sPath, sText)
    End Sub

    ''' <summary>Points sSettingsPath at a fresh copy of the shipped Settings.xml, then adds each preset.</summary>
    Sub UseSettings(ByVal ParamArray Presets() As sNewEntry)
        sSettingsPath = IO.Path.GetTempFileName()
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Settings.xml"), sSettingsPath, True)
        For Each Preset As sNewEntry In Presets
            AddXML(Preset)
        Next
    End Sub

    Function Preset(ByVal sName As String, ByVal sTitle As String, ByVal ParamArray Actions() As String) As sNewEntry
        Dim Entry As New sNewEntry
        Entry.sProgramName = sName
        Entry.sPublisher = "Publisher of " & sName
        Entry.sTitleBarContents = sTitle
        ReDim Entry.sButtonAction(6)
        Array.Copy(Actions, 0, Entry.sButtonAction, 1, Actions.Length)
        Entry.Notes = ""
        Return Entry
    End Function

    Function ProgramNames() As String()
        Dim x As New Xml.XmlDocument
        x.Load(sSettingsPath)
        Return x.SelectNodes("/dataroot/AppInfo/ProgramName").Cast(Of Xml.XmlNode)().Select(Function(n) n.InnerText).ToArray()
    End Function

    Function Rows(ByVal List As ListView) As String()
        Return List.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Sub SelectRow(ByVal List As ListView, ByVal sName As String)
        List.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = sName).Selected = True
    End Sub

    ''' <summary>
    ''' Does Press, which opens a modal window, and answers that window with Answer once it is up, as
    ''' a person would. A failure in Answer closes the window and fails the test.
    ''' </summary>
    Sub Answering(ByVal Press As Action, ByVal Answer As Action(Of Form))
        Dim Before As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Dim Failure As Exception = Nothing
        Dim Waiting As New Timer With {.Interval = 50}
        AddHandler Waiting.Tick,
            Sub()
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso Not Before.Contains(f))
                If Dialog Is Nothing Then Return
                Waiting.Stop()
                Try
                    Answer(Dialog)
                Catch ex As Exception
                    Failure = ex
                    Dialog.Close()
                End Try
            End Sub
        Waiting.Start()
        Press()
        Waiting.Dispose()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>Clicks the button of a message box that reads sText.</summary>
    Sub Reply(ByVal Box As Form, ByVal sText As String)
        Box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = sText).PerformClick()
    End Sub

    ''' <summary>Lets the forms' timers run until Done answers True, for five seconds at the most.</summary>
    Sub WaitFor(ByVal Done As Func(Of Boolean))
        Dim Until As Date = Now.AddSeconds(5)
        While Not Done() AndAlso Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(Done())
    End Sub

    ''' <summary>Lets the forms' timers run for lMilliseconds.</summary>
    Sub Pump(ByVal lMilliseconds As Integer)
        Dim Until As Date = Now.AddMilliseconds(lMilliseconds)
        WaitFor(Function() Now >= Until)
    End Sub
End Module
