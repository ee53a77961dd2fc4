' Routes ribbon clicks and the startup event to the add-in's task panes or to shared CvO_ helpers,
' with every method wrapped in a Try/Catch that passes any exception to CvO_ErrorLog. Handlers
' look up pane instances through the task pane collection items: item 1 holds the ChartPane with
' TChart1, item 2 the WorkplacePane with ChartListBox1, item 4 the PropertyPane with PropGrid1 and
' OutBar1, and item 5 the GraphenPane. Property editing points PropGrid1.SelectedObject at the
' chart object whose name matches a ribbon edit box's text, restores the property pane if hidden,
' activates it and shows OutBar group 1. The data table, magnify and transpose buttons act as
' toggles: they remove a tool found by its Description, or else create a new one bound to the
' chart. Print, import and export buttons pass a fixed key string to CvO_Printing, CvO_Import or
' CvO_Export.
Imports Microsoft.Win32.Registry
Imports Microsoft.Office.Core
Imports AddinExpress.XL
Imports AddinExpress.MSO
Imports ADODB
Imports System.Xml
Imports System.Xml.Serialization 'für XML Import Export
Imports Steema.TeeChart
Imports Steema.TeeChart.Drawing
Imports Steema.TeeChart.Styles
Imports Steema.TeeChart.Tools
Imports sev.Mail
Imports System.Globalization

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

    ''' <summary>
    ''' Opens the property pane for series editing, but only when ChartListBox1 holds at least one
    ''' entry. If the selected series has Z values, the chart is first switched to 3D with both
    ''' depth axes visible, so the third dimension can be seen.
    ''' </summary>
    Private Sub AdxRibbonButton102_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton102.OnClick
        Try

            ' If the collection item's instance is Nothing or another type, TryCast yields Nothing
            ' and the next member access throws, which the Catch below logs.
            Dim WorkplacePane As WorkplacePane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            ' An empty list means there are no series to edit, so only the "NoSeries" info box is
            ' shown and no pane changes.
            If WorkplacePane.ChartListBox1.Items.Count = 0 Then
                CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim PropertyPane As PropertyPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                ' Only a Hidden region is restored to Normal; any other region state is left as it
                ' is before Activate.
                If PropertyPane.RegionState = ADXRegionState.Hidden Then

                    PropertyPane.RegionState = ADXRegionState.Normal

                End If

                ' The list's SelectedIndex is used directly as an index into TChart1.Series, so
                ' list position i must match series i. AndAlso stops the lookup when SelectedIndex
                ' is -1 (no selection).
                Dim ChartPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

                'Testen ob über Ribbon angewählte Series ein Z-Values besitzt
                If WorkplacePane.ChartListBox1.SelectedIndex > -1 AndAlso ChartPane.TChart1.Series(WorkplacePane.ChartListBox1.SelectedIndex).HasZValues = True Then

                    ChartPane.TChart1.Aspect.View3D = True

                    ' Each axis flag is set only when it is False, so the result is the same as
                    ' assigning True unconditionally.
                    If ChartPane.TChart1.Axes.Depth.Visible = False Then
                        ChartPane.TChart1.Axes.Depth.Visible = True
                    End If

                    If ChartPane.TChart1.Axes.DepthTop.Visible = False Then
                        ChartPane.TChart1.Axes.DepthTop.Visible = True
                    End If
                End If

                ' The pane is activated before OutBar1.Group is set, so the group switch happens
                ' on the pane that is now showing.
                PropertyPane.Activate()
                PropertyPane.OutBar1.Group = 1
            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' The ChartPane's CvO_OpenFile gets a kind key and an empty string; this button uses the
    ''' "CvO_File" key.
    ''' </summary>
    Private Sub AdxRibbonButton104_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton104.OnClick
        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            CurrentPane.CvO_OpenFile("CvO_File", "")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same open routine as the file button, with the "CvO_Template" key.
    ''' </summary>
    Private Sub AdxRibbonButton105_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton105.OnClick
        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            CurrentPane.CvO_OpenFile("CvO_Template", "")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves through the ChartPane's CvO_SaveFile with the "CvO_File" key; the template button
    ''' below uses "CvO_Template".
    ''' </summary>
    Private Sub AdxRibbonButton106_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton106.OnClick
        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            CurrentPane.CvO_SaveFile("CvO_File")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub

    Private Sub AdxRibbonButton107_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton107.OnClick

        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            CurrentPane.CvO_SaveFile("CvO_Template")

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub 'Template speichern

    Private Sub AdxRibbonCheckBox16_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonCheckBox16.OnClick
        Try
            ' Pressed is reset to False at once, so the checkbox never stays checked and behaves
            ' like a push button that runs CvO_ShowSeriesInLegend on each click.
            AdxRibbonCheckBox16.Pressed = False
            CvO_ShowSeriesInLegend()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub 'ShowLegendEntries

    Private Sub AdxRibbonButton108_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton108.OnClick
        Try

            ' All work, including any host checks, is left to CvO_InsertChart_toHostApp.
            CvO_InsertChart_toHostApp()

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub 'InsertChart

    Private Sub AddinModule_AddinStartupComplete(sender As Object, e As EventArgs) Handles Me.AddinStartupComplete
        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' CvO_CheckHostApp returns a host name string and is called up to twice. In Excel the
            ' start wizard opens; its Load disposes it when "don't show again" is stored.
            If CvO_CheckHostApp() = "ohaExcel" Then
                Dim StartWizard As New CvO_StartWizard
                ' Setting Visible shows the wizard modelessly, so startup completes without
                ' waiting for the user to close it.
                StartWizard.Visible = True
            ElseIf CvO_CheckHostApp() = "ohaWord" Then
            End If

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub


#Region "Start Tab"

#Region "Dialog"

    ''' <summary>
    ''' Toggles a data table under the chart. If a tool whose Description is "Data Table" exists, it
    ''' is removed and the chart redrawn; otherwise a new one is added. For example, with Tools =
    ''' [Magnify, Data Table], i = 1 matches and is removed; the next click finds none and adds one.
    ''' </summary>
    Private Sub AdxRibbonButton109_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton109.OnClick
        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            'Check ob schon DataTable Tool vorhanden
            Dim i As Integer
            For i = 0 To CurrentPane.TChart1.Tools.Count - 1
                If CurrentPane.TChart1.Tools(i).Description.ToString = "Data Table" Then
                    CurrentPane.TChart1.Tools.RemoveAt(i)
                    CurrentPane.TChart1.Refresh()
                    ' Leaving right after RemoveAt matters: the For bound was computed once from
                    ' the old Count, so going on would index past the shortened list. Only the
                    ' first match is removed.
                    Exit Sub
                End If
            Next

            ' The tool is bound to the chart through its constructor argument; no separate Add
            ' call follows. Row and column lines are then drawn in black.
            Dim DataTableTool As New DataTableTool(CurrentPane.TChart1.Chart)
            DataTableTool.RowPen.Color = Color.Black
            DataTableTool.ColumnPen.Color = Color.Black

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub 'DataTable

    ''' <summary>
    ''' Maximizes the chart by docking it to Fill; if it is already filled, nothing changes.
    ''' </summary>
    Private Sub AdxRibbonButton110_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton110.OnClick

        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            If CurrentPane.TChart1.Dock = DockStyle.Fill Then


            Else
                CurrentPane.TChart1.Dock = DockStyle.Fill
            End If

            'Endless (Maximize)
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Undoes the maximize, but only while the chart is docked to Fill. It docks left and sets the
    ''' width equal to the current height, giving a square. For example, a height of 420 gives a
    ''' 420-wide chart against the left edge. In any other dock state the click does nothing.
    ''' </summary>
    Private Sub AdxRibbonButton111_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton111.OnClick

        'Endless (Minimize)

        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            If CurrentPane.TChart1.Dock = DockStyle.Fill Then

                CurrentPane.TChart1.Dock = DockStyle.Left

                CurrentPane.TChart1.Width = CurrentPane.TChart1.Height

                CurrentPane.TChart1.Refresh()

            Else


            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Toggles 3D view. Turning 3D on also shows both depth axes, so a chart that was 2D gets a
    ''' visible depth axis. Turning it off leaves those axis flags unchanged.
    ''' </summary>
    Private Sub AdxRibbonButton112_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton112.OnClick

        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            If CurrentPane.TChart1.Aspect.View3D = True Then

                CurrentPane.TChart1.Aspect.View3D = False

            Else
                CurrentPane.TChart1.Aspect.View3D = True
                'Wenn z. B. 2D Chart aktiv, 3Dmodus "DepthTop, und Depth"
                CurrentPane.TChart1.Axes.Depth.Visible = True
                CurrentPane.TChart1.Axes.DepthTop.Visible = True

            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub 'View 3D

    ''' <summary>
    ''' Toggles a magnifier lens that follows the mouse, using the same find-remove-or-create
    ''' pattern as the data table button, matched on the Description "Magnify Tool".
    ''' </summary>
    Private Sub AdxRibbonButton113_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton113.OnClick
        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            'Check ob schon Magnify Tool vorhanden
            Dim i As Integer
            For i = 0 To CurrentPane.TChart1.Tools.Count - 1
                If CurrentPane.TChart1.Tools(i).Description.ToString = "Magnify Tool" Then
                    CurrentPane.TChart1.Tools.RemoveAt(i)
                    CurrentPane.TChart1.Refresh()
                    Exit Sub
                End If
            Next
            ' The lens height is a quarter of the chart height, rounded by CInt to the nearest
            ' integer with ties to even. For example, 402 / 4 = 100.5 becomes 100, and 406 / 4 =
            ' 101.5 becomes 102.
            Dim Magnify As New Magnify(CurrentPane.TChart1.Chart) With {
                .FollowMouse = True,
                .Height = CInt(CurrentPane.TChart1.Height / 4)
            }
            ' Copying the height makes the lens square. WheelZoom then sets the mouse-wheel zoom
            ' step to 10.
            Magnify.Width = Magnify.Height

            Magnify.WheelZoom = 10

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub 'Magnify

#End Region 'Tab Dialog

#Region " Series Tab"

    ''' <summary>
    ''' Toggles series transposition, matched on the Description "Transpose Series". When no such
    ''' tool exists, a new one is bound to the chart and Transpose is called at once. The removal
    ''' branch only takes the tool out and redraws; it makes no Transpose call.
    ''' </summary>
    Private Sub AdxRibbonButton114_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton114.OnClick
        Try

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            'Check ob schon Transpose Tool vorhanden
            Dim i As Integer
            For i = 0 To CurrentPane.TChart1.Tools.Count - 1
                If CurrentPane.TChart1.Tools(i).Description.ToString = "Transpose Series" Then
                    CurrentPane.TChart1.Tools.RemoveAt(i)
                    CurrentPane.TChart1.Refresh()
                    Exit Sub
                End If
            Next

            Dim SeriesTranspose As New SeriesTranspose(CurrentPane.TChart1.Chart)
            SeriesTranspose.Transpose()

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub 'Transpose

    ''' <summary>
    ''' Shows the property pane at group 1 without changing PropGrid1.SelectedObject, so the grid
    ''' keeps whatever object was selected last.
    ''' </summary>
    Private Sub AdxRibbonButton14_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton14.OnClick

        Try
            Dim WorkplacePane As WorkplacePane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim PropertyPane As PropertyPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            If PropertyPane.RegionState = ADXRegionState.Hidden Then

                PropertyPane.RegionState = ADXRegionState.Normal

            End If

            Dim ChartPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            PropertyPane.Activate()

            PropertyPane.OutBar1.Group = 1

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub 'Edit Series Properties

    ''' <summary>
    ''' Runs on each text change in AdxRibbonEditBox3, the box AdxRibbonButton15 reads as an axis
    ''' name. The typed text is not used here; the pane is only shown and switched to group 1.
    ''' </summary>
    Private Sub AdxRibbonEditBox3_OnChange(sender As Object, Control As AddinExpress.MSO.IRibbonControl, ByVal text As String) Handles AdxRibbonEditBox3.OnChange
        Try

            Dim WorkplacePane As WorkplacePane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            Dim PropertyPane As PropertyPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            If PropertyPane.RegionState = ADXRegionState.Hidden Then

                PropertyPane.RegionState = ADXRegionState.Normal

            End If

            Dim ChartPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            PropertyPane.Activate()
            PropertyPane.OutBar1.Group = 1

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub

#End Region 'Tab Series

#Region " Axis Tab"
    ''' <summary>
    ''' Edits the axis named in AdxRibbonEditBox3. Empty text shows the "Axis" info box and stops.
    ''' </summary>
    Private Sub AdxRibbonButton15_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton15.OnClick

        Try

            Dim RibbonComboBox As ADXRibbonEditBox
            RibbonComboBox = CurrentInstance.AdxRibbonEditBox3.AsRibbonEditBox

            If RibbonComboBox.Text = "" Then
                CvO_ShowInfoBoxen("Axis")
            Else

                Dim CurrentPropertyPane As PropertyPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                Dim ChartPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

                ' Every axis whose TitleOrName equals the text becomes the grid's object, so with
                ' duplicate names the last match wins. With no match, the grid keeps its previous
                ' object, but the pane is still shown below.
                For i = 0 To ChartPane.TChart1.Axes.Count - 1
                    If ChartPane.TChart1.Axes(i).TitleOrName = RibbonComboBox.Text.ToString Then
                        CurrentPropertyPane.PropGrid1.SelectedObject = ChartPane.TChart1.Axes(i)
                        ' The first group item's caption becomes "Einstellungen: " followed by the
                        ' axis name, so the pane shows what is being edited.
                        CurrentPropertyPane.OutBar1.GroupItems(0).Text = "Einstellungen: " & RibbonComboBox.Text.ToString
                    End If
                Next

                ' Both branches select group 1 and refresh. The only difference is that an
                ' inactive pane is activated first.
                If CurrentPropertyPane.Active = False Then
                    CurrentPropertyPane.Activate()
                    CurrentPropertyPane.OutBar1.Group = 1
                    CurrentPropertyPane.OutBar1.Refresh()
                Else
                    CurrentPropertyPane.OutBar1.Group = 1
                    CurrentPropertyPane.OutBar1.Refresh()
                End If
            End If
        Catch ex As System.Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub 'Edit Axis Properties

    ''' <summary>
    ''' The three axis buttons differ only in the key passed to CvO_AddNewAxis: "Vertikal" here,
    ''' "Tiefe" for depth, "Horizontal" for horizontal.
    ''' </summary>
    Private Sub AdxRibbonButton16_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton16.OnClick
        Try
            CvO_AddNewAxis("Vertikal")
        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Sub 'New Vertical Axis

    Private Sub AdxRibbonButton116_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton116.OnClick
        Try
            CvO_AddNewAxis("Tiefe")
        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Sub 'New Depth Axis

    Private Sub AdxRibbonButton115_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton115.OnClick
        Try
            CvO_AddNewAxis("Horizontal")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub 'New Horizontal Axis

#End Region 'Tab Axis

#Region " Space Tab"

    ''' <summary>
    ''' Starts adding a series. It switches the ribbon icon to data selection mode, shows and
    ''' activates the GraphenPane at group 1, and sets ChartPane.ImportMode to True. That flag is
    ''' left True when the handler returns.
    ''' </summary>
    Private Sub AdxRibbonButton51_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton51.OnClick

        Try

            CvO_ChangeRibbonIcon("DataSelectionModeOn")

            Dim GraphenPane As GraphenPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If GraphenPane.RegionState = ADXRegionState.Hidden Then

                GraphenPane.RegionState = ADXRegionState.Normal

            End If

            Dim CurrentPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            CurrentPane.ImportMode = True

            GraphenPane.Activate()
            GraphenPane.OutBar1.Group = 1
            ' Called with False before the menu check below, so the add-series type display is set
            ' first and then the first menu item of the first group item is forced checked.
            CvO_ShowAddSeriesTyps(False)

            If GraphenPane.OutBar1.GroupItems(0).MenuItems(0).Checked = False Then
                GraphenPane.OutBar1.GroupItems(0).MenuItems(0).Checked = True
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub 'Add Series

    ''' <summary>
    ''' Edits the legend or a chart tool named in AdxRibbonEditBox1. Empty text shows the "Tool"
    ''' info box and stops.
    ''' </summary>
    Private Sub AdxRibbonButton118_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton118.OnClick
        Try
            Dim RibbonComboBox As ADXRibbonEditBox
            RibbonComboBox = CurrentInstance.AdxRibbonEditBox1.AsRibbonEditBox

            Dim WorkplacePane As WorkplacePane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim CurrentPropertyPane As PropertyPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim ChartPane As ChartPane = TryCast(CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            If RibbonComboBox.Text = "" Then
                CvO_ShowInfoBoxen("Tool")
            Else

                ' "Standard Legende" is a reserved entry that selects the chart legend, not a
                ' tool.
                If RibbonComboBox.Text = "Standard Legende" Then
                    CurrentPropertyPane.PropGrid1.SelectedObject = ChartPane.TChart1.Legend
                    CurrentPropertyPane.OutBar1.GroupItems(0).Text = "Einstellungen: " & RibbonComboBox.Text.ToString
                Else

                    For i = 0 To ChartPane.TChart1.Tools.Count - 1
                        ' The text compared is the tool's ToString, a colon and a space, then its
                        ' Tag, as ListBox31 lists it.
                        Dim ListBoxSeriesObject As String = ChartPane.TChart1.Tools(i).ToString & ": " & ChartPane.TChart1.Tools(i).Tag
                        ' Every matching tool is selected, so the last match wins. A tool whose
                        ' Tag is Nothing yields its ToString followed by ": ", because & treats
                        ' Nothing as an empty string.
                        If ListBoxSeriesObject = RibbonComboBox.Text.ToString Then
                            CurrentPropertyPane.PropGrid1.SelectedObject = ChartPane.TChart1.Tools(i)
                            CurrentPropertyPane.OutBar1.GroupItems(0).Text = "Einstellungen: " & ListBoxSeriesObject
                        End If
                    Next
                End If

                If CurrentPropertyPane.Active = False Then
                    CurrentPropertyPane.Activate()
                End If

                ' Switching to group 2 and then to 1 makes a real group change happen even when
                ' group 1 was already showing.
                CurrentPropertyPane.OutBar1.Group = 2
                CurrentPropertyPane.OutBar1.Group = 1
            End If
        Catch ex As System.Exception
            CvO_ErrorLog(ex)
        End Try

    End Sub ' Edit Series Tool Properties

    ''' <summary>
    ''' Has no Handles clause, so this declaration does not wire it to any ribbon event.
    ''' </summary>
    Private Sub AdxRibbonButton122_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean)
        Try
            CvO_Give_RessourceString("Test")
        Catch ex As Exception

            CvO_ErrorLog(ex)
        End Try
    End Sub 'Loyout Test (Properties)

    ''' <summary>
    ''' The Name argument is not read. The function shows the current UI culture name, for example
    ''' "de-DE", in a message box. With no Return it gives Nothing, the default for String.
    ''' </summary>
    Friend Function CvO_Give_RessourceString(Name As String) As String
        Try

            MsgBox(CultureInfo.CurrentUICulture.ToString())

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Function

#End Region 'Tab Space

#End Region 'Tab Start

#Region "Print Tab"
    ''' <summary>
    ''' Print previews are picked by key in CvO_Printing; this button passes "PreviewQuer".
    ''' </summary>
    Private Sub AdxRibbonButton124_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton124.OnClick

        Try
            CvO_Printing("PreviewQuer")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Preview Quer

    ''' <summary>
    ''' Passes the plain "Preview" key, with no orientation suffix.
    ''' </summary>
    Private Sub AdxRibbonButton123_OnClick_1(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton123.OnClick
        Try

            CvO_Printing("Preview")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Preview

    ''' <summary>
    ''' Passes "PreviewHoch", the third preview key next to "PreviewQuer" and "Preview".
    ''' </summary>
    Private Sub AdxRibbonButton125_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton125.OnClick
        Try

            CvO_Printing("PreviewHoch")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Preview Hoch

#End Region 'Print

#Region "Export Tab"

    ''' <summary>
    ''' CvO_Export takes a single key that picks the format; this button passes "mnuDruckPDF".
    ''' </summary>
    Private Sub AdxRibbonButton171_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton171.OnClick
        Try

            CvO_Export("mnuDruckPDF")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub 'Print to PDF

    ''' <summary>
    ''' Passes "Postscript" to the same export routine.
    ''' </summary>
    Private Sub AdxRibbonButton172_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton172.OnClick
        Try

            CvO_Export("Postscript") 'Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Print to PS

#Region "Import Tab"
    ''' <summary>
    ''' CvO_Import picks the source by key; "mnuImportDaten" is the general data import.
    ''' </summary>
    Private Sub AdxRibbonButton86_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton86.OnClick
        Try

            CvO_Import("mnuImportDaten")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub 'Import

    ''' <summary>
    ''' Passes "mnuImportDatenbanken", the database connection key.
    ''' </summary>
    Private Sub AdxRibbonButton87_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton87.OnClick
        Try

            CvO_Import("mnuImportDatenbanken")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'DB Connection

    ''' <summary>
    ''' Passes "mnuImportWeb", the web connection key.
    ''' </summary>
    Private Sub AdxRibbonButton88_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton88.OnClick
        Try

            CvO_Import("mnuImportWeb")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Webservices / Web Connection

#End Region ' Import

#Region "Export for Data"
    ''' <summary>
    ''' Data exports use CvO_Export with keys ending in "Dummy" or "DatenExport"; this button passes
    ''' "DatenExportDummy".
    ''' </summary>
    Private Sub AdxRibbonButton46_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton46.OnClick
        Try

            CvO_Export("DatenExportDummy") 'Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub 'Export

    ''' <summary>
    ''' Passes "XMLDatenExport" to CvO_Export.
    ''' </summary>
    Private Sub AdxRibbonButton47_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton47.OnClick
        Try

            CvO_Export("XMLDatenExport") 'Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Export to XML

    ''' <summary>
    ''' Passes "HTMLDatenExport" to CvO_Export.
    ''' </summary>
    Private Sub AdxRibbonButton48_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton48.OnClick
        Try

            CvO_Export("HTMLDatenExport") 'Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Export to HTML

    ''' <summary>
    ''' Passes "ExcelDatenExport" to CvO_Export.
    ''' </summary>
    Private Sub AdxRibbonButton77_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton77.OnClick
        Try

            CvO_Export("ExcelDatenExport") 'Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try

    End Sub 'Export to Excel

#End Region ' Export

#Region "Export for Image"
    ''' <summary>
    ''' Image exports also go through CvO_Export; "BildExportDummy" is the general image key.
    ''' </summary>
    Private Sub AdxRibbonButton163_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton163.OnClick
        Try

            CvO_Export("BildExportDummy") 'Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Export

    ''' <summary>
    ''' Passes "MetafileExportDummy" to CvO_Export.
    ''' </summary>
    Private Sub AdxRibbonButton164_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton164.OnClick
        Try

            CvO_Export("MetafileExportDummy") 'Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Export to Metafile

    ''' <summary>
    ''' Passes "JPEGExportDummy" to CvO_Export.
    ''' </summary>
    Private Sub AdxRibbonButton165_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton165.OnClick
        Try

            CvO_Export("JPEGExportDummy") ' Fast Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Export to JPEG

    ''' <summary>
    ''' Passes "PNGExportDummy" to CvO_Export.
    ''' </summary>
    Private Sub AdxRibbonButton166_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton166.OnClick
        Try

            CvO_Export("PNGExportDummy") 'Fast Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Export to PNG

    ''' <summary>
    ''' Passes "GIFFExportDummy", spelled with two Fs, so the receiving key must match that spelling
    ''' exactly.
    ''' </summary>
    Private Sub AdxRibbonButton167_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton167.OnClick
        Try

            CvO_Export("GIFFExportDummy") 'Fast Erledigt

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Export to GIFF

    ''' <summary>
    ''' Passes "TIFFExportDummy" to CvO_Export.
    ''' </summary>
    Private Sub AdxRibbonButton168_OnClick(sender As Object, control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRibbonButton168.OnClick
        Try

            CvO_Export("TIFFExportDummy")

        Catch ex As Exception

            CvO_ErrorLog(ex)

        End Try
    End Sub 'Export to TIFF

#End Region  'Export Image

#End Region 'Export Tab

End Class
