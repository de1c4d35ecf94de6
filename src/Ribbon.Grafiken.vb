' Ribbon callbacks for the graphics group that insert images into the current PowerPoint slide or
' open the plus-minus and arrow dialogs. Each handler first checks the licence (`licence_ok`, with
' `ablaufinfo` shown on failure). It then checks that a presentation is open and that an active
' slide can be read, and only then does its work. Logo insertion picks its file from one of three
' settings stores, chosen by `setting_chosen`. Sign, flag and magnifier graphics come from
' embedded resources: `InsertGrafik` writes the chosen image to a fixed temp file, inserts it as a
' picture, then deletes the file. The preconditions must be checked before any slide access,
' because the shape calls need a slide in normal view.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility

#Region "Member"
#End Region

#Region "Plus-Minus_Formen"
    Sub btn_PlusMinusclick(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        ' With no open presentation there is no window or slide to work on, so the handler stops
        ' here with a message in the configured language. A `Sprache` value other than "DE" or
        ' "EN" shows no message but still exits.
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If
        ' Under Resume Next, an error raised while reading the shape count of `ActiveSlide` makes
        ' VB continue at the next statement, which is inside the If body. So the slide message
        ' appears exactly when no slide can be read. When the count is read fine, `IsError` on an
        ' integer is False.
        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If
        ' Normal error handling is restored before the dialog opens, so errors inside the dialog
        ' are not silently swallowed.
        On Error GoTo 0
        ' The dialog is shown modally, so this callback returns only after the user closes it.
        plusminusinstanz.ShowDialog()
    End Sub
#End Region
#Region "Pfeile"
    Sub btn_Pfeilclick(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        ' Same guard sequence as the plus-minus handler: licence, open presentation, readable
        ' active slide, then the modal arrow dialog.
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If
        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If
        On Error GoTo 0
        pfeilinstanz.ShowDialog()
    End Sub

    ''' <summary>
    ''' Inserts the logo file from the settings store selected by `setting_chosen`. It is placed at
    ''' 22/22 points, and the size arguments of -1 keep the picture's native size. The image is
    ''' embedded rather than linked, because `LinkToFile` is False and `SaveWithDocument` is True.
    ''' </summary>
    Sub btn_Insert_Logo_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_Insert_Logo_Click geladen")
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        'wenn Präsentation links das aktive Listenfeld im Kategoriefenster hat.
        If localSettings.Default.test_GeschAns_aktiv Then Exit Sub

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If
        ' Only normal view is accepted. In slide sorter or other views, the selection's
        ' `SlideRange` is not the single edit slide this code expects.
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then GoTo keinefolie
        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) Then GoTo keinefolie
        On Error GoTo 0
        ' The error state left by the Resume Next probe is cleared, so the `fehler` label only
        ' sees errors raised by `AddPicture`.
        Err.Clear()
        On Error GoTo fehler
        ' "CD" and "Present" both take the logo path from `globalSettings`, while "Custom" takes
        ' it from `customSettings`. Any other value falls through, and nothing is inserted with no
        ' message.
        If localSettings.Default.setting_chosen = "CD" Then
            ppt.ActiveWindow.Selection.SlideRange.Shapes.AddPicture(globalSettings.Default.Customer_logo, MsoTriState.msoFalse, MsoTriState.msoTrue, 22, 22, -1, -1)
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            ppt.ActiveWindow.Selection.SlideRange.Shapes.AddPicture(customSettings.Default.Customer_logo, MsoTriState.msoFalse, MsoTriState.msoTrue, 22, 22, -1, -1)
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            ppt.ActiveWindow.Selection.SlideRange.Shapes.AddPicture(globalSettings.Default.Customer_logo, MsoTriState.msoFalse, MsoTriState.msoTrue, 22, 22, -1, -1)
        End If

        Exit Sub
fehler:
        ' Guards against reaching the label with no pending error. It then reports the failure
        ' with the active setting name, for example "Logo not found. (Custom)", so the user can
        ' see which store held the bad path.
        If Err.Number = 0 Then Exit Sub
        If localSettings.Default.Sprache = "DE" Then MsgBox("Logo nicht gefunden. (" & localSettings.Default.setting_chosen & ")", vbExclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Logo not found. (" & localSettings.Default.setting_chosen & ")", vbExclamation, TOOLBARNAME)
        Exit Sub
' Shared exit for a non-normal view and for an unreadable active slide.
keinefolie:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, TOOLBARNAME)
        Exit Sub
    End Sub


    ''' <summary>
    ''' Maps each traffic-sign button ID to the key `InsertGrafik` understands, using the default
    ''' 40×40 size. An ID not listed here does nothing.
    ''' </summary>
    Sub btn_Insertgrafic_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If control.Id = "btn_Stop" Then
            Call InsertGrafik("Stop")
        ElseIf control.Id = "btn_Noentry" Then
            Call InsertGrafik("Noentry")
        ElseIf control.Id = "btn_Noentry2" Then
            Call InsertGrafik("Noentry2")
        ElseIf control.Id = "btn_Noparking" Then
            Call InsertGrafik("Noparking")
        ElseIf control.Id = "btn_Nolimit" Then
            Call InsertGrafik("Nolimit")
        End If
    End Sub


    ''' <summary>
    ''' `Grafikart` selects an embedded image by key: a traffic sign, "Flagge1" to "Flagge40", or
    ''' "Lupe". Any unknown key falls back to the stop sign. `X` and `y` become the final width and
    ''' height in points, each set separately, so a non-square pair stretches the picture. For
    ''' example, X=80, y=40 gives a shape twice as wide as tall.
    ''' </summary>
    Sub InsertGrafik(Grafikart As String, Optional ByVal X As Integer = 40, Optional ByVal y As Integer = 40)
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_Stop_Click geladen")
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        'wenn Präsentation links das aktive Listenfeld im Kategoriefenster hat.
        If localSettings.Default.test_GeschAns_aktiv Then Exit Sub
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If
        ' The same view and slide checks as the logo handler. Both failures jump to `keinefolie`.
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then GoTo keinefolie
        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) Then GoTo keinefolie
        ' After this line, no error handler is active. A failing `Save` or `AddPicture` therefore
        ' raises out of this sub instead of reaching a label.
        On Error GoTo 0

        ' `TempOrdner` and this fixed name are joined without a separator, so `TempOrdner` must
        ' already end with a path separator. Every call writes to the same file name, overwriting
        ' the previous image.
        Dim p As String = "tempFile"

        Dim b As Object
        ' The initial left/top position (584, 183) and the 400×400 size are what `AddPicture`
        ' receives. The size is then replaced by `X` and `y`, while the position stays as given
        ' here.
        Dim l As Integer = 584
        Dim t As Integer = 183
        Dim h As Integer
        Dim w As Integer = 400
        h = 400
        ' Exactly one branch writes the chosen resource image to the temp path, so that
        ' `AddPicture` below can read it from disk.
        If Grafikart = "Stop" Then
            My.Resources.Resource1._Stop.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Noentry" Then
            My.Resources.Resource1.Noentry.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Noentry2" Then
            My.Resources.Resource1.Noentry2.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Noparking" Then
            My.Resources.Resource1.NoParking.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Nolimit" Then
            My.Resources.Resource1.Nolimit.Save(globalSettings.Default.TempOrdner & p)
            'Verkehrszeichen
        ElseIf Grafikart = "Achtung" Then
            My.Resources.Resource1.Achtung.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Baustelle" Then
            My.Resources.Resource1.Baustelle.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Parkplatz" Then
            My.Resources.Resource1.parkplatz.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Sackgasse" Then
            My.Resources.Resource1.Sackgasse.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Umleitung_links" Then
            My.Resources.Resource1.Umleitung_Links.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Umleitung_rechts" Then
            My.Resources.Resource1.Umleitung_Rechts.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Vorfahrt" Then
            My.Resources.Resource1.Vorfahrt.Save(globalSettings.Default.TempOrdner & p)
            'Flaggenart
        ElseIf Grafikart = "Flagge1" Then
            My.Resources.Flaggen.belgien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge2" Then
            My.Resources.Flaggen.brasilien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge3" Then
            My.Resources.Flaggen.bulgarien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge4" Then
            My.Resources.Flaggen.canada.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge5" Then
            My.Resources.Flaggen.china.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge6" Then
            My.Resources.Flaggen.daenemark.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge7" Then
            My.Resources.Flaggen.deutschland.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge8" Then
            My.Resources.Flaggen.england.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge9" Then
            My.Resources.Flaggen.europa.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge10" Then
            My.Resources.Flaggen.finnland.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge11" Then
            My.Resources.Flaggen.frankreich.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge12" Then
            My.Resources.Flaggen.griechenland.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge13" Then
            My.Resources.Flaggen.grossbritannien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge14" Then
            My.Resources.Flaggen.indien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge15" Then
            My.Resources.Flaggen.irland.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge16" Then
            My.Resources.Flaggen.island.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge17" Then
            My.Resources.Flaggen.israel.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge18" Then
            My.Resources.Flaggen.italien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge19" Then
            My.Resources.Flaggen.japan.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge20" Then
            My.Resources.Flaggen.jugoslawien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge21" Then
            My.Resources.Flaggen.luxemburg.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge22" Then
            My.Resources.Flaggen.mexiko.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge23" Then
            My.Resources.Flaggen.oestereich.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge24" Then
            My.Resources.Flaggen.olympia.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge25" Then
            My.Resources.Flaggen.polen.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge26" Then
            My.Resources.Flaggen.portugal.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge27" Then
            My.Resources.Flaggen.rumaenien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge28" Then
            My.Resources.Flaggen.russland.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge29" Then
            My.Resources.Flaggen.schweden.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge30" Then
            My.Resources.Flaggen.schweiz02.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge31" Then
            My.Resources.Flaggen.slowakei.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge32" Then
            My.Resources.Flaggen.slowenien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge33" Then
            My.Resources.Flaggen.spanien.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge34" Then
            My.Resources.Flaggen.suedkorea.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge35" Then
            My.Resources.Flaggen.tuerkei.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge36" Then
            My.Resources.Flaggen.un.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge37" Then
            My.Resources.Flaggen.ungarn.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge38" Then
            My.Resources.Flaggen.usa.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge39" Then
            My.Resources.Flaggen.vietnam.Save(globalSettings.Default.TempOrdner & p)
        ElseIf Grafikart = "Flagge40" Then
            My.Resources.Flaggen.zypern.Save(globalSettings.Default.TempOrdner & p)

        ElseIf Grafikart = "Lupe" Then
            My.Resources.stuff.Lupe_FC.Save(globalSettings.Default.TempOrdner & p)
        Else
            My.Resources.Resource1._Stop.Save(globalSettings.Default.TempOrdner & p)
        End If
        ' Returns the new shape as a late-bound `Object`, so the `Height` and `width` assignments
        ' below are resolved at run time. The picture is embedded in the presentation, not linked,
        ' so the temp file can be deleted afterwards.
        b = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddPicture(globalSettings.Default.TempOrdner & p, MsoTriState.msoFalse, MsoTriState.msoTrue, l, t, w, h)
        ' Height is set before width, so the final size equals the requested `y` by `X`, not the
        ' 400×400 used at insertion.
        b.Height = y
        b.width = X
        ' The temp file is only needed while `AddPicture` reads it. It is removed once the shape
        ' exists.
        IO.File.Delete(globalSettings.Default.TempOrdner & p)
        Exit Sub
' Reached for a non-normal view or when the active slide cannot be read, with the message in the
' configured language.
keinefolie:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, TOOLBARNAME)
        Exit Sub

    End Sub


#End Region
End Class
