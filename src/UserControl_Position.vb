' Records edge positions of one selected PowerPoint shape and applies them to other selected
' shapes. Each save handler requires exactly one selected shape, reads one edge from it (top,
' left, right as Left + Width, bottom as Top + Height), stores it in localSettings.Default and
' shows it rounded in a label. Each load handler writes the stored value back to every selected
' shape. For the right and bottom edges it subtracts each shape's own width or height, so
' differently sized shapes end up sharing that edge. The Load event fills the labels from whatever
' the settings already hold.
Imports Microsoft.Office.Interop


Public Class UserControl_Position


    ''' <summary>
    ''' Every handler reads the current selection through ActiveWindow of this application object.
    ''' </summary>
    Dim ppt As New PowerPoint.Application

    ''' <summary>
    ''' These fields only hold the rounded display values. The load handlers position shapes from
    ''' the unrounded settings, not from these fields.
    ''' </summary>
    Dim zahl_oben As Double
    Dim zahl_unten As Double
    Dim zahl_rechts As Double
    Dim zahl_links As Double

    Private Sub UserControl_Position_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("UserControl_Position_Load gestartet")
        End If

        ' Rounding to one decimal is for display only. For example, a stored 72.46 shows as 72.5.
        ' The Double is converted to label text implicitly, so the decimal separator follows the
        ' current culture.
        zahl_oben = Math.Round(localSettings.Default.Position_save_h, 1)
        lbl_oben.Text = zahl_oben
        zahl_links = Math.Round(localSettings.Default.Position_save_l, 1)
        lbl_links.Text = zahl_links
        zahl_rechts = Math.Round(localSettings.Default.Position_save_r, 1)
        lbl_rechts.Text = zahl_rechts
        zahl_unten = Math.Round(localSettings.Default.Position_save_v, 1)
        lbl_unten.Text = zahl_unten

    End Sub

    Private Sub oben_save_Click(sender As Object, e As EventArgs) Handles oben_save.Click
        ' Errors are suppressed, so a missing window or selection produces no message and simply
        ' leaves the settings and labels unchanged.
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            ' The reference edge must come from a single shape. With zero or several shapes
            ' selected, nothing is saved.
            If ppt.ActiveWindow.Selection.ShapeRange.Count = 1 Then
                localSettings.Default.Position_save_h = ppt.ActiveWindow.Selection.ShapeRange(1).Top
                zahl_oben = Math.Round(localSettings.Default.Position_save_h, 1)
                lbl_oben.Text = zahl_oben
            End If
        End If
    End Sub

    Private Sub oben_load_Click(sender As Object, e As EventArgs) Handles oben_load.Click
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            ' ShapeRange is 1-based. Every selected shape gets the same Top, whatever its size.
            For i As Integer = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                ppt.ActiveWindow.Selection.ShapeRange(i).Top = localSettings.Default.Position_save_h
            Next i
        End If
    End Sub

    Private Sub links_save_Click(sender As Object, e As EventArgs) Handles links_save.Click
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            If ppt.ActiveWindow.Selection.ShapeRange.Count = 1 Then
                localSettings.Default.Position_save_l = ppt.ActiveWindow.Selection.ShapeRange(1).Left
                zahl_links = Math.Round(localSettings.Default.Position_save_l, 1)
                lbl_links.Text = zahl_links
            End If
        End If
    End Sub

    Private Sub links_load_Click(sender As Object, e As EventArgs) Handles links_load.Click
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            For i As Integer = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                ppt.ActiveWindow.Selection.ShapeRange(i).Left = localSettings.Default.Position_save_l
            Next i
        End If
    End Sub

    Private Sub rechts_save_Click(sender As Object, e As EventArgs) Handles rechts_save.Click
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            If ppt.ActiveWindow.Selection.ShapeRange.Count = 1 Then
                ' The right edge is derived rather than read. For example, Left 100 with Width 50
                ' stores 150.
                localSettings.Default.Position_save_r = ppt.ActiveWindow.Selection.ShapeRange(1).Left + ppt.ActiveWindow.Selection.ShapeRange(1).Width
                zahl_rechts = Math.Round(localSettings.Default.Position_save_r, 1)
                lbl_rechts.Text = zahl_rechts

            End If
        End If
    End Sub

    Private Sub rechts_load_Click(sender As Object, e As EventArgs) Handles rechts_load.Click
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            For i As Integer = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                ' Each shape is moved so its own right edge meets the stored value. A shape 30
                ' wide with a stored 150 gets Left 120.
                ppt.ActiveWindow.Selection.ShapeRange(i).Left = localSettings.Default.Position_save_r - ppt.ActiveWindow.Selection.ShapeRange(i).Width
            Next i
        End If
    End Sub

    Private Sub unten_save_Click(sender As Object, e As EventArgs) Handles unten_save.Click
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            If ppt.ActiveWindow.Selection.ShapeRange.Count = 1 Then
                ' The bottom edge is Top plus Height. For example, Top 40 with Height 60 stores
                ' 100.
                localSettings.Default.Position_save_v = ppt.ActiveWindow.Selection.ShapeRange(1).Top + ppt.ActiveWindow.Selection.ShapeRange(1).Height
                zahl_unten = Math.Round(localSettings.Default.Position_save_v, 1)
                lbl_unten.Text = zahl_unten
            End If
        End If
    End Sub

    Private Sub unten_load_Click(sender As Object, e As EventArgs) Handles unten_load.Click
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            For i As Integer = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                ' Each shape's Top is set to the stored bottom minus its own height. With a stored
                ' 100, a shape 25 high gets Top 75.
                ppt.ActiveWindow.Selection.ShapeRange(i).Top = localSettings.Default.Position_save_v - ppt.ActiveWindow.Selection.ShapeRange(i).Height
            Next i
        End If
    End Sub


    ''' <summary>
    ''' Captures all four edges from the single selected shape in one click. It uses the same
    ''' formulas as the individual save handlers, so each load button can then reuse that shape's
    ''' box.
    ''' </summary>
    Private Sub save_all_Click(sender As Object, e As EventArgs) Handles save_all.Click
        On Error Resume Next
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
            If ppt.ActiveWindow.Selection.ShapeRange.Count = 1 Then

                localSettings.Default.Position_save_h = ppt.ActiveWindow.Selection.ShapeRange(1).Top
                zahl_oben = Math.Round(localSettings.Default.Position_save_h, 1)
                lbl_oben.Text = zahl_oben

                localSettings.Default.Position_save_l = ppt.ActiveWindow.Selection.ShapeRange(1).Left
                zahl_links = Math.Round(localSettings.Default.Position_save_l, 1)
                lbl_links.Text = zahl_links

                localSettings.Default.Position_save_r = ppt.ActiveWindow.Selection.ShapeRange(1).Left + ppt.ActiveWindow.Selection.ShapeRange(1).Width
                zahl_rechts = Math.Round(localSettings.Default.Position_save_r, 1)
                lbl_rechts.Text = zahl_rechts

                localSettings.Default.Position_save_v = ppt.ActiveWindow.Selection.ShapeRange(1).Top + ppt.ActiveWindow.Selection.ShapeRange(1).Height
                zahl_unten = Math.Round(localSettings.Default.Position_save_v, 1)
                lbl_unten.Text = zahl_unten

            End If
        End If
    End Sub


    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup

    End Sub
End Class
