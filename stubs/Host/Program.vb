' Stand-in for PowerPoint's start and VSTO's loader: starts the stand-in PowerPoint application with
' one new presentation (or the file given on the command line), loads the add-in as VSTO does
' (ThisAddIn(factory, serviceProvider), Initialize, InitializeDataBindings, FinishInitialization,
' then the ribbon through CreateRibbonExtensibilityObject and GetCustomUI) and shows PowerPoint's
' window until it is closed, then shuts the add-in down. Part of the host program.
Imports Microsoft.Office.Tools
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Friend Module Program

    ''' <summary>
    ''' VSTO runs each add-in in an AppDomain of its own, in a native host: there is no entry assembly,
    ''' so My.Application.Info reads the add-in's attributes (title, version, edition). The domain
    ''' reads the host's config file.
    ''' </summary>
    <STAThread>
    Sub Main(args As String())
        Dim setup As New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory,
            .ConfigurationFile = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile}
        Dim domain = AppDomain.CreateDomain("BrasaVio", Nothing, setup)
        domain.SetData("args", args)
        domain.DoCallBack(AddressOf Run)
    End Sub

    Private Sub Run()
        Dim args = DirectCast(AppDomain.CurrentDomain.GetData("args"), String())
        System.Windows.Forms.Application.EnableVisualStyles()
        Dim ppt As New PowerPoint.Application
        If args.Length > 0 Then
            ppt.Presentations.Open(IO.Path.GetFullPath(args(0)))
        Else
            ppt.NewPresentation()
        End If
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

End Module
