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
End Module
