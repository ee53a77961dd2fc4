' Hosts the chart property pane for the Excel add-in. An OutBar with three groups decides which of
' three views fills its item area: the property grid, the axis panel or the legend panel. The axis
' list (ListBox2) and the legend list (ListBox31) pass selections, double-clicks and right-clicks
' to shared CvO routines. Property grid handlers limit how deep the user can navigate and trigger
' custom axis assignment. Shared state is the OutBar's ItemCur and which of the three views is
' visible. Most handlers catch exceptions and pass them to CvO_ErrorLog.
Imports System.Drawing
Imports System.Windows.Forms
Imports sevSoft.Clipboard
Imports ADODB
Imports ChartvizerOfficeCore
Imports Steema.TeeChart.Drawing
Imports Steema.TeeChart
Imports Steema.TeeChart.Styles
Imports System.Runtime.InteropServices.Marshal
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports AddinExpress.XL
Public Class PropertyPane

    ''' <summary>
    ''' Handles a group click by hiding the other views, placing the chosen view over the OutBar's
    ''' item client rectangle and bringing it to the front. Any index other than 1, 2 or 3 changes
    ''' nothing, and exceptions here are swallowed without logging.
    ''' </summary>
    Private Sub OutBar1_GroupClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.GroupClickEventArgs) Handles OutBar1.GroupClick
        Try
            ' Index 1 is tested in its own If, while 2 and 3 share an If/ElseIf. Because the index
            ' is a single value, at most one branch runs.
            If e.Index = 1 Then
                ' Keeps the bar's current item in step with the clicked group.
                Me.OutBar1.ItemCur = 1
                Me.Panel_Axen.Visible = False
                Me.Panel_Legende.Visible = False
                Me.PropGrid1.Visible = False
                Dim g1 As sevSoft.OutBar = Me.OutBar1
                ' ItemClientRect is relative to the bar, so the bar's Left and Top are added to
                ' it. For example, a bar at (10, 20) with a client rect at (2, 40) sized 200x300
                ' puts the grid at (12, 60) with size 200x300.
                Me.PropGrid1.Location = New Point(CType(g1, Control).Left + g1.ItemClientRect.X, CType(g1, Control).Top + g1.ItemClientRect.Y)
                Me.PropGrid1.Size = New Size(g1.ItemClientRect.Width, g1.ItemClientRect.Height)
                Me.PropGrid1.Visible = True
                Me.PropGrid1.BringToFront()
                g1 = Nothing
            End If
            If e.Index = 2 Then
                Me.OutBar1.ItemCur = 2
                Me.Panel_Legende.Visible = False
                Me.Panel_Axen.Visible = True
                Me.PropGrid1.Visible = False
                Dim g2 As sevSoft.OutBar = Me.OutBar1
                Me.Panel_Axen.Location = New Point(CType(g2, Control).Left + g2.ItemClientRect.X, CType(g2, Control).Top + g2.ItemClientRect.Y)
                Me.Panel_Axen.Size = New Size(g2.ItemClientRect.Width, g2.ItemClientRect.Height)
                Me.Panel_Axen.Visible = True
                Me.Panel_Axen.BringToFront()
                ' Runs only after the axis panel is visible, so the axis list is refreshed while
                ' it is on screen.
                CvO.CvO_CountAxis()
                g2 = Nothing
            ElseIf e.Index = 3 Then
                Me.OutBar1.ItemCur = 3
                Me.Panel_Axen.Visible = False
                Me.Panel_Legende.Visible = True
                Me.PropGrid1.Visible = False
                Dim g3 As sevSoft.OutBar = Me.OutBar1
                Me.Panel_Legende.Location = New Point(CType(g3, Control).Left + g3.ItemClientRect.X, CType(g3, Control).Top + g3.ItemClientRect.Y)
                Me.Panel_Legende.Size = New Size(g3.ItemClientRect.Width, g3.ItemClientRect.Height)
                Me.Panel_Legende.Visible = True
                Me.Panel_Legende.BringToFront()

                ' Refreshes the legend list once its panel is shown, the same way the axis branch
                ' does.
                CvO.CvO_Count_Legendes()
                g3 = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets the pane to its starting state: all three views hidden and item 1 current.
    ''' </summary>
    Private Sub PropertyPane_Activated(ByVal sender As Object, ByVal e As System.EventArgs)
        Panel_Axen.Visible = False
        Panel_Legende.Visible = False
        PropGrid1.Visible = False
        OutBar1.ItemCur = 1
    End Sub

#Region "PropertyTableLayoutSOMPanels"
    ''' <summary>
    ''' Ignores the checkbox's own state and simply flips TChart1.Zoom.Allow on the chart pane. If
    ''' the task pane instance is not a ChartPane, TryCast yields Nothing, and the resulting
    ''' exception is swallowed without logging.
    ''' </summary>
    Private Sub Zoom_CheckBox_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Dim MyParentUserControl As Object = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance
            Dim myChartPane As ChartPane = TryCast(MyParentUserControl, ChartPane)

            If myChartPane.TChart1.Zoom.Allow = True Then
                myChartPane.TChart1.Zoom.Allow = False
            Else
                myChartPane.TChart1.Zoom.Allow = True
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Activates the add-in's ribbon tab before the task pane appears; failures are logged, not
    ''' shown.
    ''' </summary>
    Private Sub PropertyPane_ADXBeforeTaskPaneShow(ByVal sender As System.Object, ByVal e As AddinExpress.XL.ADXBeforeTaskPaneShowEventArgs)
        Try
            AddinModule.CurrentInstance.AdxRibbonTab1.Activate()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards to CvO_AddAxis.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            CvO.CvO_AddAxis()

        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' On a right mouse press, opens the "Axen" popup for the selected axis with zero offsets.
    ''' </summary>
    Private Sub ListBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseDown
        Try

            If e.Button = Windows.Forms.MouseButtons.Right Then
                CvO.CvO_ShowPopUp("Axen", Me.ListBox2.SelectedItem, 0, 0)
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes both the selected item and its text. If nothing is selected, ToString throws and the
    ''' error is logged.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Try
            CvO.CvO_ShowAxisSelected(Me.ListBox2.SelectedItem, Me.ListBox2.SelectedItem.ToString)
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Forwards to CvO_Series_Style_Color.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            CvO.CvO_Series_Style_Color()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does for the legend list what ListBox2_MouseDown does for axes, using the "Legend" popup.
    ''' </summary>
    Private Sub ListBox31_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox31.MouseDown

        Try

            If e.Button = Windows.Forms.MouseButtons.Right Then
                CvO.CvO_ShowPopUp("Legend", Me.ListBox31.SelectedItem, 0, 0)
            End If

        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does for legends what ListBox2_SelectedIndexChanged does for axes.
    ''' </summary>
    Private Sub ListBox31_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox31.SelectedIndexChanged
        Try
            CvO.CvO_ShowLegendSelected(Me.ListBox31.SelectedItem, Me.ListBox31.SelectedItem.ToString)
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Keeps the user near the top level of the grid. Assigning SelectedGridItem raises this event
    ''' again, so the checks below run once more for the newly selected entry.
    ''' </summary>
    Private Sub PropGrid1_SelectedGridItemChanged(ByVal sender As Object, ByVal e As SelectedGridItemChangedEventArgs) Handles PropGrid1.SelectedGridItemChanged

        Try
            Dim PropertyPaneInstance As Object = AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance
            ' The test matches the grid entry's full ToString text, which contains the internal
            ' entry type and the label, so the DataSource entry is always kept collapsed.
            If Me.PropGrid1.SelectedGridItem.ToString = "System.Windows.Forms.PropertyGridInternal.PropertyDescriptorGridEntry DataSource" Then Me.PropGrid1.SelectedGridItem.Expanded = False
            ' An entry whose parent text lacks "Root" is nested. Its expandable children are
            ' expanded if needed and the selection moves back to the parent.
            If Not Me.PropGrid1.SelectedGridItem.Parent.ToString.Contains("Root") Then
                Me.PropGrid1.VerticalScroll.Visible = False
                If Me.PropGrid1.SelectedGridItem.Expandable Then

                    If Me.PropGrid1.SelectedGridItem.Expanded Then
                        Me.PropGrid1.SelectedGridItem = Me.PropGrid1.SelectedGridItem.Parent
                    Else
                        Me.PropGrid1.SelectedGridItem.Expanded = True
                        Me.PropGrid1.SelectedGridItem = Me.PropGrid1.SelectedGridItem.Parent
                    End If
                End If
            End If

            ' With a Legend as the selected object, choosing an Items entry that holds a
            ' LegendItem sends the selection back to its parent.
            If Me.PropGrid1.SelectedObject.ToString() = "Steema.TeeChart.Legend" _
            AndAlso Me.PropGrid1.SelectedGridItem.ToString().Contains("Items") _
            AndAlso Me.PropGrid1.SelectedGridItem.Value.ToString().Contains("LegendItem") Then

                Me.PropGrid1.SelectedGridItem = Me.PropGrid1.SelectedGridItem.Parent

            End If

        Catch ex As Exception
            ' Unlike the other handlers, this one also shows the full exception text in a message
            ' box.
            MessageBox.Show(ex.ToString())
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Reacts only when the new value's text contains "Custom". The label then picks the direction:
    ''' for example, label "Vertical Axis" with value "Custom" calls
    ''' CvO_AssignCustomAxis("vertical"). A label containing both "Vert" and "Hori" triggers both
    ''' calls.
    ''' </summary>
    Private Sub PropGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) Handles PropGrid1.PropertyValueChanged

        Try
            If Me.PropGrid1.SelectedGridItem.Value.ToString.Contains("Custom") Then
                If Me.PropGrid1.SelectedGridItem.Label.Contains("Vert") = True Then
                    CvO.CvO_AssignCustomAxis("vertical")
                End If
                If Me.PropGrid1.SelectedGridItem.Label.Contains("Hori") = True Then
                    CvO.CvO_AssignCustomAxis("horizontal")
                End If

            End If


        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the selection forwarding on every click and opens the axis popup for the right
    ''' button.
    ''' </summary>
    Private Sub ListBox2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseClick
        Try
            CvO.CvO_ShowAxisSelected(Me.ListBox2.SelectedItem, Me.ListBox2.SelectedItem.ToString)
            If e.Button = Windows.Forms.MouseButtons.Right Then
                CvO.CvO_ShowPopUp("Axen", Me.ListBox2.SelectedItem, 0, 0)
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Acts only when the selected item does not compare equal to an empty string. It then shows
    ''' the axis and its properties, in that order.
    ''' </summary>
    Private Sub ListBox2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseDoubleClick
        Try
            If Not Me.ListBox2.SelectedItem = "" Then
                CvO.CvO_ShowAxisSelected(Me.ListBox2.SelectedItem, Me.ListBox2.SelectedItem.ToString)
                CvO.CvO_ShowAxisSelectedPropertys()
            End If

        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Legend counterpart of ListBox2_MouseClick.
    ''' </summary>
    Private Sub ListBox31_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox31.MouseClick

        Try
            CvO.CvO_ShowLegendSelected(Me.ListBox31.SelectedItem, Me.ListBox31.SelectedItem.ToString)
            If e.Button = Windows.Forms.MouseButtons.Right Then
                CvO.CvO_ShowPopUp("Legend", Me.ListBox31.SelectedItem, 0, 0)
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Legend counterpart of ListBox2_MouseDoubleClick: it selects the legend first, then shows its
    ''' properties.
    ''' </summary>
    Private Sub ListBox31_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox31.MouseDoubleClick
        Try
            If Not Me.ListBox31.SelectedItem = "" Then
                CvO.CvO_ShowLegendSelected(Me.ListBox31.SelectedItem, Me.ListBox31.SelectedItem.ToString)
                CvO.CvO_ShowLegendSelectedPropertys()

            End If


        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Attaches the double-click hint to whichever control raised the event. ToolTipTitle belongs
    ''' to ToolTip1 as a whole, so both lists share one title.
    ''' </summary>
    Private Sub ListBox2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.MouseHover
        Try
            With Me.ToolTip1
                .SetToolTip(sender, ("Doppelklick!"))
                .ToolTipTitle = "Details ansehen?"
                .Active = True
            End With
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Same tooltip setup as ListBox2_MouseHover, applied to the legend list.
    ''' </summary>
    Private Sub ListBox31_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox31.MouseHover
        Try
            With Me.ToolTip1
                .SetToolTip(sender, ("Doppelklick!"))
                .ToolTipTitle = "Details ansehen?"
                .Active = True
            End With
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

End Class
