' Two ribbon actions cycle a picture on the current slide through a fixed sequence of named
' states. Each click reads the selected shape's name, keeps its position and size, deletes it, and
' inserts the next state in its place. Ampel can also run without a selection: a caller passes a
' status name, a slide index and a shape index, and that shape is replaced instead. The new shape
' gets the state name as its Name, so the next click finds it in the cycle. Images come either
' from embedded resources, written to a temporary file, or from template paths in the settings.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class Ribbon
    Implements IRibbonExtensibility



    ''' <summary>
    ''' Replaces or inserts a status light picture. When AmpelStatus_aus_excel is empty, it works on
    ''' the selection in the active window. Otherwise it replaces shape ObjNo on slide folie with
    ''' the named status. werRuft = "ppt_update" skips the group check.
    ''' </summary>
    Public Sub Ampel(Optional ByVal AmpelStatus_aus_excel As String = "", Optional ByVal folie As Int32 = 0, Optional ByVal ObjNo As Int32 = 0, Optional ByVal werRuft As String = "")

        ' VB's And does not short-circuit, so both checks always run. The method stops only when
        ' both fail, which means either the full licence or the single "Ampel" licence is enough.
        If licence_ok() = False And licence_single_ok("Ampel") = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' From here on, any runtime error jumps to fehler_handler, which always reports a missing
        ' template. That includes a failing AddPicture, a bad slide or shape index, or a failed
        ' resource save.
        On Error GoTo fehler_handler

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If


        Dim Objektname As String
        Dim FileFromRes As String
        Dim ampelvorlage_gr As String
        Dim ampelvorlage_5_gr As String
        Dim ampelvorlage_kl_gr As String
        Dim ampelvorlage_ge As String
        Dim ampelvorlage_5_ge As String
        Dim ampelvorlage_kl_ge As String

        Dim ampelvorlage_r As String

        Dim ampelvorlage_5_r As String
        Dim ampelvorlage_kl_r As String

        Dim std_option As Boolean

        Dim ampel_left As Int32
        Dim ampel_top As Int32
        Dim ampel_end_width As Int32
        Dim ampel_end_height As Int32
        Dim ampel_width As Int32
        Dim ampel_height As Int32

        Dim ampel_width_klein As Int32
        Dim ampel_height_klein As Int32


        Dim ampel_dest As String

        Dim altername As String

        altername = ""

        Dim ampeltyp As String

        ampeltyp = ""

        Dim ampeldreh As PowerPoint.Shape

        Dim ampel_insert_own As PowerPoint.Shape

        Dim mit_verlauf As Boolean
        Dim alt_mit_verlauf As Boolean
        Dim ampel_klein As Boolean
        Dim alt_ampel_klein As Boolean

        ' The view and active-slide checks apply only to interactive calls. The caller-driven path
        ' addresses its slide by index and does not depend on the active window.
        If AmpelStatus_aus_excel = "" Then
            If ppt.ActiveWindow.ViewType <> PpViewType.ppViewNormal Then GoTo dort
            On Error Resume Next

            ' This runs under Resume Next, so failing to read the active slide's shapes is handled
            ' here instead of reaching fehler_handler. The handler is restored right after.
            If IsError(ActiveSlide.Shapes.Count) Then GoTo dort
            On Error GoTo fehler_handler

        End If

        ' Global settings supply nine template paths: three families of three states each. The
        ' plain names have no suffix, and the other two families use the _ve and _kl suffixes. The
        ' Switch_standardampel flag decides whether these paths are used at all.
        ampelvorlage_gr = globalSettings.Default.ampelimagegr
        ampelvorlage_5_gr = globalSettings.Default.ampelimagegr_ve
        ampelvorlage_kl_gr = globalSettings.Default.ampelimagegr_kl
        ampelvorlage_ge = globalSettings.Default.ampelimagege
        ampelvorlage_5_ge = globalSettings.Default.ampelimagege_ve
        ampelvorlage_kl_ge = globalSettings.Default.ampelimagege_kl
        ampelvorlage_r = globalSettings.Default.ampelimager
        ampelvorlage_5_r = globalSettings.Default.ampelimager_ve
        ampelvorlage_kl_r = globalSettings.Default.ampelimager_kl


        std_option = globalSettings.Default.Switch_standardampel

        ' Only "Custom" changes anything. It replaces all nine paths and the switch with the
        ' custom settings. "CD", "Present" and any other value keep the global ones.
        If localSettings.Default.setting_chosen = "CD" Then

        ElseIf localSettings.Default.setting_chosen = "Custom" Then


            ampelvorlage_gr = customSettings.Default.ampelimagegr
            ampelvorlage_5_gr = customSettings.Default.ampelimagegr_ve
            ampelvorlage_kl_gr = customSettings.Default.ampelimagegr_kl
            ampelvorlage_ge = customSettings.Default.ampelimagege
            ampelvorlage_5_ge = customSettings.Default.ampelimagege_ve
            ampelvorlage_kl_ge = customSettings.Default.ampelimagege_kl
            ampelvorlage_r = customSettings.Default.ampelimager
            ampelvorlage_5_r = customSettings.Default.ampelimager_ve
            ampelvorlage_kl_r = customSettings.Default.ampelimager_kl


            std_option = customSettings.Default.Switch_standardampel


        ElseIf localSettings.Default.setting_chosen = "Present" Then

        End If

        ' These are the defaults for a brand-new light: 21 wide and 54 high at 584/183. The _ve
        ' family swaps the two sides (54 × 21), and the _kl family uses 18 × 18. A replaced shape
        ' overwrites these with its own geometry.
        ampel_left = 584
        ampel_top = 183
        ampel_width = 21
        ampel_height = 54
        ampel_end_width = ampel_height
        ampel_end_height = ampel_width

        ampel_width_klein = 18
        ampel_height_klein = 18

        ' The temp file path is TempOrdner & "tempfile" with no separator inserted, so the folder
        ' setting has to end with one.
        FileFromRes = "tempfile"

        Objektname = "ampelgr"
        ampel_dest = ampelvorlage_gr


        ' The mit_verlauf and ampel_klein flags describe the family of the shape being inserted.
        ' The alt_ flags describe the family of the shape being replaced. Comparing them decides
        ' whether the old size is kept.
        mit_verlauf = False
        alt_mit_verlauf = False
        ampel_klein = False
        alt_ampel_klein = False


        With ppt.ActiveWindow.Selection

            ' Under Resume Next, reading .Type or .ShapeRange with nothing selected does not jump
            ' to the error handler. The caller-driven path bypasses both selection tests through
            ' the Or conditions.
            On Error Resume Next
            If .Type = PowerPoint.PpSelectionType.ppSelectionShapes Or AmpelStatus_aus_excel <> "" Then


                If .ShapeRange.Count = 1 Or AmpelStatus_aus_excel <> "" Then

                    On Error GoTo fehler_handler

                    If AmpelStatus_aus_excel = "" Then
                        ampel_insert_own = ppt.ActiveWindow.Selection.ShapeRange.Item(1)
                    Else
                        ' Slides and Shapes are 1-based collections, so the caller must pass real
                        ' positions. The defaults of 0 fail and end in fehler_handler.
                        ampel_insert_own = ppt.ActivePresentation.Slides(folie).Shapes(ObjNo)
                    End If


                    ' The check is skipped for "ppt_update" calls. Interactively, a shape named
                    ' "ampel…" picked inside a group is refused, because the replacement would be
                    ' added to the slide, not to the group.
                    If Not werRuft = "ppt_update" Then
                        If ppt.ActiveWindow.Selection.HasChildShapeRange = True Then
                            ' Hab ich Gruppe?
                            If Left(ppt.ActiveWindow.Selection.ChildShapeRange.Name, 5) = "ampel" Then
                                If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Ampel außerhalb einr Gruppierung wählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                                If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a status light which is not located within a group.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                                Exit Sub
                            End If

                        End If
                    End If


                    ' The two data-binding tags are read before the old shape is deleted. They are
                    ' re-added to the new picture at the end, so the link to the data field
                    ' survives the swap.
                    If ampel_insert_own.Tags.Item("FC_Datafield_Name") <> "" Then
                        altername = ampel_insert_own.Tags.Item("FC_Datafield_Name")
                        ampeltyp = ampel_insert_own.Tags.Item("FC_Dataset_Name")

                    End If


                    ' Each recognised name maps to the next one in its own family: ampelgr →
                    ' ampelge → ampelr → ampelgr. The _ve and _kl families follow the same order
                    ' with their suffix. Each branch copies the geometry and deletes the old
                    ' shape. The _ve and _kl branches also set an alt_ flag so that size is not
                    ' reset later.
                    If ampel_insert_own.Name = "ampelgr" Then
                        Objektname = "ampelge"
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()


                    ElseIf ampel_insert_own.Name = "ampelge" Then
                        Objektname = "ampelr"
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()

                    ElseIf ampel_insert_own.Name = "ampelr" Then
                        Objektname = "ampelgr"
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()

                    ElseIf ampel_insert_own.Name = "ampelr_ve" Then
                        Objektname = "ampelgr_ve"
                        alt_mit_verlauf = True
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()

                    ElseIf ampel_insert_own.Name = "ampelgr_ve" Then
                        Objektname = "ampelge_ve"
                        alt_mit_verlauf = True
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()

                    ElseIf ampel_insert_own.Name = "ampelge_ve" Then
                        Objektname = "ampelr_ve"
                        alt_mit_verlauf = True
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()

                    ElseIf ampel_insert_own.Name = "ampelr_kl" Then
                        Objektname = "ampelgr_kl"
                        alt_ampel_klein = True
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()

                    ElseIf ampel_insert_own.Name = "ampelgr_kl" Then
                        Objektname = "ampelge_kl"
                        alt_ampel_klein = True
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()

                    ElseIf ampel_insert_own.Name = "ampelge_kl" Then
                        Objektname = "ampelr_kl"
                        alt_ampel_klein = True
                        ampel_left = ampel_insert_own.Left
                        ampel_top = ampel_insert_own.Top
                        ampel_width = ampel_insert_own.Width
                        ampel_height = ampel_insert_own.Height
                        ampel_insert_own.Delete()

                    Else

                        ' A single selected shape that is not a status light gets no replacement.
                        ' The user picks a state in the ampelinstanz dialog, and its Text becomes
                        ' the state name. The default position and size are used.
                        ampelinstanz.ShowDialog()
                        Objektname = ampelinstanz.Text


                    End If
                Else
                    ampelinstanz.ShowDialog()
                    Objektname = ampelinstanz.Text
                End If
            Else
                ampelinstanz.ShowDialog()
                Objektname = ampelinstanz.Text
            End If
        End With
        On Error GoTo fehler_handler

        ' A caller-supplied status overrides whatever the cycle chose, but keeps the family of the
        ' replaced shape. For example, old "ampelgr_kl" with status "ampelr" gives "ampelr_kl".
        ' The geometry captured above still applies.
        If AmpelStatus_aus_excel <> "" Then
            Objektname = AmpelStatus_aus_excel
            If alt_ampel_klein = True Then
                Objektname = AmpelStatus_aus_excel & "_kl"

            End If

            If alt_mit_verlauf = True Then
                Objektname = AmpelStatus_aus_excel & "_ve"
            End If

        End If


        ' The embedded image for the chosen state is always written to the temp file, even when a
        ' template path is used later. The matching template path and the family flags are set
        ' here too. An unrecognised name writes the ampelgr image and keeps ampelvorlage_gr.
        If Objektname = "ampelr" Then
            My.Resources.Resource1.ampelr.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_r
        ElseIf Objektname = "ampelgr" Then
            My.Resources.Resource1.ampelgr.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_gr
        ElseIf Objektname = "ampelge" Then
            My.Resources.Resource1.ampelge.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_ge

        ElseIf Objektname = "ampelr_ve" Then
            My.Resources.Resource1.ampelr_ve.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_5_r
            mit_verlauf = True
        ElseIf Objektname = "ampelgr_ve" Then
            My.Resources.Resource1.ampelgr_ve.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_5_gr
            mit_verlauf = True
        ElseIf Objektname = "ampelge_ve" Then
            My.Resources.Resource1.ampelge_ve.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_5_ge
            mit_verlauf = True
        ElseIf Objektname = "ampelr_kl" Then
            My.Resources.Resource1.ampelr_kl.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_kl_r
            ampel_klein = True

        ElseIf Objektname = "ampelgr_kl" Then
            My.Resources.Resource1.ampelgr_kl.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_kl_gr
            ampel_klein = True

        ElseIf Objektname = "ampelge_kl" Then
            My.Resources.Resource1.ampelge_kl.Save(globalSettings.Default.TempOrdner & FileFromRes)
            ampel_dest = ampelvorlage_kl_ge
            ampel_klein = True

        Else
            My.Resources.Resource1.ampelgr.Save(globalSettings.Default.TempOrdner & FileFromRes)
        End If


        ' If the name equals one of these two fixed texts (German or English), nothing is
        ' inserted.
        If Objektname = "ZalriNo-Toolbar: Ampel einfügen" Then
            Exit Sub
        ElseIf Objektname = "ZalriNo-Toolbar: Insert status light" Then
            Exit Sub
        End If


        ' The family's default size is applied only when the family changes or there was no old
        ' shape. For example, choosing ampelgr_ve from the dialog gives 54 × 21. Cycling
        ' ampelgr_ve to ampelge_ve keeps the old width and height.
        If mit_verlauf = True And alt_mit_verlauf = False Then
            ampel_height = ampel_end_height
            ampel_width = ampel_end_width
        End If

        If ampel_klein = True And alt_ampel_klein = False Then
            ampel_height = ampel_height_klein
            ampel_width = ampel_width_klein
        End If

        ' With the switch on, the embedded resource image is inserted and always gets a shadow.
        ' With it off, the configured template file is inserted, and only the _kl states get a
        ' shadow.
        If std_option = True Then

            If AmpelStatus_aus_excel <> "" Then
                ' LinkToFile is false and SaveWithDocument is true, so the picture is embedded.
                ' That is why the temp file can be deleted right after insertion. Only
                ' caller-driven replacements get the FC_Shape_updated tag.
                ampeldreh = ppt.ActivePresentation.Slides(folie).Shapes.AddPicture(globalSettings.Default.TempOrdner & FileFromRes, MsoTriState.msoFalse,
    MsoTriState.msoTrue, ampel_left, ampel_top, ampel_width, ampel_height)
                ampeldreh.Tags.Add("FC_Shape_updated", "True")

            Else
                ampeldreh = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddPicture(globalSettings.Default.TempOrdner & FileFromRes, MsoTriState.msoFalse,
    MsoTriState.msoTrue, ampel_left, ampel_top, ampel_width, ampel_height)
            End If
            ' Setting the name to the state name is what lets the next click recognise the shape
            ' in the If chain above.
            ampeldreh.Name = Objektname
            ampeldreh.Tags.Add("FCTShapeType", "FC_Ampel")


            If AmpelStatus_aus_excel = "" Then

                ' Selecting the new picture only for interactive calls means a second click cycles
                ' the same light straight away.
                ampeldreh.Select()

            End If

            ampeldreh.Shadow.Visible = MsoTriState.msoTrue
            ampeldreh.Shadow.ForeColor.RGB = RGB(66, 66, 66)
            ' The temp file is removed once the picture is embedded.
            System.IO.File.Delete(globalSettings.Default.TempOrdner & FileFromRes)

        Else

            If AmpelStatus_aus_excel <> "" Then
                ' The template path goes straight to AddPicture. If the file is missing, the error
                ' goes to fehler_handler, whose message names a missing template.
                ampeldreh = ppt.ActivePresentation.Slides(folie).Shapes.AddPicture(ampel_dest, MsoTriState.msoFalse,
    MsoTriState.msoTrue, ampel_left, ampel_top, ampel_width, ampel_height)
                ampeldreh.Tags.Add("FC_Shape_updated", "True")

            Else
                ampeldreh = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddPicture(ampel_dest, MsoTriState.msoFalse,
    MsoTriState.msoTrue, ampel_left, ampel_top, ampel_width, ampel_height)
            End If
            ampeldreh.Name = Objektname
            ' This shape-type tag is written in both branches, so every inserted light carries it.
            ampeldreh.Tags.Add("FCTShapeType", "FC_Ampel")

            If AmpelStatus_aus_excel = "" Then
                ampeldreh.Select()
            End If

            ' In template mode, the shadow is applied only to the three _kl states. The other
            ' families keep whatever the template image provides.
            If Objektname = "ampelgr_kl" Then
                ampeldreh.Shadow.Visible = MsoTriState.msoTrue
                ampeldreh.Shadow.ForeColor.RGB = RGB(66, 66, 66)
            End If
            If Objektname = "ampelge_kl" Then
                ampeldreh.Shadow.Visible = MsoTriState.msoTrue
                ampeldreh.Shadow.ForeColor.RGB = RGB(66, 66, 66)
            End If

            If Objektname = "ampelr_kl" Then
                ampeldreh.Shadow.Visible = MsoTriState.msoTrue
                ampeldreh.Shadow.ForeColor.RGB = RGB(66, 66, 66)
            End If
            ' The resource image was written to the temp file at the start in this mode too, so it
            ' is removed here as well.
            System.IO.File.Delete(globalSettings.Default.TempOrdner & FileFromRes)

        End If

        ' The tags are restored only when the old shape had a non-empty FC_Datafield_Name.
        ' FC_Dataset_Name is copied along with it even if it is empty.
        If altername <> "" Then
            ampeldreh.Tags.Add("FC_Datafield_Name", altername)
            ampeldreh.Tags.Add("FC_Dataset_Name", ampeltyp)
        End If

        ' This keeps the normal path from falling into the two message labels below.
        Exit Sub

fehler_handler:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Ampelvorlage nicht gefunden.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Status light template not found.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        Exit Sub

' This label is reached only from the interactive view and active-slide checks at the start.
dort:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
    End Sub


    ''' <summary>
    ''' Cycles a status symbol: status_neut → status_done → status_open → status_neut. Each step
    ''' keeps the old shape's position and size. Without a single selected shape, or for any other
    ''' shape, status_neut is inserted at 584/103 with size 20 × 20.
    ''' </summary>
    Public Sub btn_status_Click(control As IRibbonControl)
        ' Unlike Ampel, this needs the full licence. There is no single-feature fallback.
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        Dim status_neu As String
        Dim statuspfeil As PowerPoint.Shape
        Dim status_left As Int32
        Dim status_top As Int32
        Dim status_width As Int32
        Dim status_height As Int32

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If
        If ppt.ActiveWindow.ViewType <> PpViewType.ppViewNormal Then GoTo dort
        ' Resume Next covers only the active-slide probe. GoTo 0 then turns off error handling, so
        ' later errors go back to the ribbon caller and produce no message here.
        On Error Resume Next

        If IsError(ActiveSlide.Shapes.Count) Then GoTo dort
        On Error GoTo 0

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If

        status_left = 584
        status_top = 103
        status_width = 20
        status_height = 20

        ' This is the fallback state for every path that does not match a known status name. It is
        ' passed to status_insert with height before width.
        status_neu = "status_neut"
        With ppt.ActiveWindow.Selection
            If .Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                If .ShapeRange.Count = 1 Then
                    statuspfeil = ppt.ActiveWindow.Selection.ShapeRange.Item(1)
                    ' Truncates the shape's name to 11 characters in place, so a copy named
                    ' "status_done2" is still recognised. Other shapes keep their name.
                    Dim kurzname As String = Left(statuspfeil.Name, 11)
                    If kurzname = "status_neut" Or kurzname = "status_done" Or kurzname = "status_open" Then statuspfeil.Name = kurzname


                    ' After the truncation above, a name that starts with a known status drives
                    ' the cycle. The old shape is deleted only in these three branches.
                    If statuspfeil.Name = "status_neut" Then
                        status_neu = "status_done"
                        status_left = statuspfeil.Left
                        status_top = statuspfeil.Top
                        status_width = statuspfeil.Width
                        status_height = statuspfeil.Height
                        statuspfeil.Delete()
                    ElseIf statuspfeil.Name = "status_done" Then

                        status_neu = "status_open"
                        status_left = statuspfeil.Left
                        status_top = statuspfeil.Top
                        status_width = statuspfeil.Width
                        status_height = statuspfeil.Height
                        statuspfeil.Delete()
                    ElseIf statuspfeil.Name = "status_open" Then

                        status_neu = "status_neut"
                        status_left = statuspfeil.Left
                        status_top = statuspfeil.Top
                        status_width = statuspfeil.Width
                        status_height = statuspfeil.Height
                        statuspfeil.Delete()
                    Else
                        status_neu = "status_neut"
                    End If


                Else
                    status_neu = "status_neut"
                End If
            Else
                status_neu = "status_neut"
            End If
        End With

        '### status neu
        status_insert(status_neu, status_left, status_top, status_height, status_width)


        ' This keeps the normal path from running into the view warning under dort.
        Exit Sub

dort:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
    End Sub

End Class
