' Stand-in for PowerPoint's start and VSTO's loader: starts the stand-in PowerPoint application with
' one new presentation (or the file given on the command line), loads the add-in as VSTO does
' (ThisAddIn(factory, serviceProvider); Initialize, InitializeDataBindings and FinishInitialization
' through RunStartup; the ribbon through CreateRibbonExtensibilityObject and GetCustomUI) and shows
' PowerPoint's window until it is closed, then shuts the add-in down. Part of the host program.
Imports Microsoft.Office.Tools
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Friend Module Program

    <STAThread>
    Sub Main(args As String())
        ' VSTO loads an add-in into an AppDomain of its own, with the configuration file it names and
        ' no entry assembly, so that My.Application.Info describes the add-in. The host does the same.
        Dim setup As New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory,
            .ConfigurationFile = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile}
        Dim domain = AppDomain.CreateDomain("BrasaVio", Nothing, setup)
        domain.SetData("args", args)
        domain.DoCallBack(AddressOf Starten)
    End Sub

    Private Sub Starten()
        Dim args = CType(AppDomain.CurrentDomain.GetData("args"), String())
        EinstellungenUebernehmen()
        System.Windows.Forms.Application.EnableVisualStyles()
        ' As WinForms does on Windows, an exception in a form's handler (the add-in's too) is shown and the
        ' program runs on; without a handler in this domain, where the forms run, Mono closes every window.
        AddHandler System.Windows.Forms.Application.ThreadException, Sub(s, e) MessageBox.Show(e.Exception.ToString(), "Add-in-Fehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Dim ppt As New PowerPoint.Application
        Try
            If args.Length > 0 Then ppt.Presentations.Open(IO.Path.GetFullPath(args(0)))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerPoint", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        If ppt.Presentations.Count = 0 Then ppt.NewPresentation()
        Dim window As New PowerPointWindow(ppt)
        window.Show()
        Dim showPanes As EventHandler = Sub(s, e) window.PanesChanged(DirectCast(s, CustomTaskPaneCollection))
        AddHandler CustomTaskPaneCollection.Changed, showPanes

        ' VSTO: the add-in object, its start-up (raises Startup), then Office asks for the ribbon.
        Dim addIn As New BrasaVio.ThisAddIn(New Factory(), Nothing)
        Try
            addIn.RunStartup()
            Dim ribbonObject = addIn.RequestRibbon()
            Dim xml = ribbonObject?.GetCustomUI("Microsoft.PowerPoint.Presentation")
            If xml IsNot Nothing Then
                Dim ribbon As New RibbonView(ribbonObject)
                window.ShowRibbon(ribbon)
                ribbon.Build(xml)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Add-in konnte nicht geladen werden", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        window.RefreshAll()

        System.Windows.Forms.Application.Run(window)
        RemoveHandler CustomTaskPaneCollection.Changed, showPanes
        addIn.Dispose()
    End Sub

    ''' <summary>
    ''' Mono reads no configuration file in an AppDomain without entry assembly, so the host hands
    ''' the add-in's application settings from its .exe.config on (TempOrdner → /tmp/). Mono also
    ''' saves a setting the program never assigned as an empty value: each is assigned once.
    ''' </summary>
    Private Sub EinstellungenUebernehmen()
        Dim xml = XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        For Each name In {"BrasaVio.localSettings", "BrasaVio.globalSettings", "BrasaVio.customSettings"}
            Dim typ = GetType(BrasaVio.ThisAddIn).Assembly.GetType(name)
            Dim einstellungen = CType(typ.GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
            For Each p As Configuration.SettingsProperty In einstellungen.Properties
                einstellungen(p.Name) = einstellungen(p.Name)
            Next
            For Each s In xml.Root.Element("applicationSettings").Elements(name).Elements("setting")
                einstellungen(s.@name) = s.<value>.Value
            Next
        Next
    End Sub

End Module
