' Connects UI events to the module's worker routines. Each handler in class k has the standard
' sender and EventArgs signature and ignores both arguments. A handler either passes a fixed
' string or number to a CvO_ routine, or calls a sibling Sub that works on the task panes. Those
' panes are looked up on every call from AddinModule.CurrentInstance through numbered collection
' items: item 1 is cast to ChartPane, 2 to WorkplacePane, 4 to PropertyPane and 5 to GraphenPane.
' The position of a series in the workplace list box is used as its index into the chart's series,
' so the two must stay in the same order.
Partial Module CvO

    <Serializable()>
    Partial Friend NotInheritable Class k

        ''' <summary>
        ''' The call passes no arguments, so the handler does the same thing whatever raised the
        ''' event.
        ''' </summary>
        Friend Sub nx(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_NewChart()
        End Sub

        ''' <summary>
        ''' CvO_Printing gets the key PreviewQuer here and PreviewHoch in the next handler, so the
        ''' string alone chooses the variant.
        ''' </summary>
        Friend Sub nz(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Printing("PreviewQuer")
        End Sub

        Friend Sub ob(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Printing("PreviewHoch")
        End Sub

        ''' <summary>
        ''' CvO_Export gets mnuDruckPDF here and Postscript below. Each key must match the value
        ''' that CvO_Export tests for, so both sides have to change together.
        ''' </summary>
        Friend Sub od(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Export("mnuDruckPDF")
        End Sub

        Friend Sub [of](ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Export("Postscript")
        End Sub

        ''' <summary>
        ''' The five handlers from here on differ only in the key given to CvO_Show_PropertysChart:
        ''' walls, panel, zoom, header and footer.
        ''' </summary>
        Friend Sub oh(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Show_PropertysChart("walls")
        End Sub

        Friend Sub oj(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Show_PropertysChart("panel")
        End Sub

        Friend Sub ol(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Show_PropertysChart("zoom")
        End Sub

        Friend Sub oo(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Show_PropertysChart("header")
        End Sub

        Friend Sub oq(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Show_PropertysChart("footer")
        End Sub

        Friend Sub ot(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Digitzer_AddPicture()
        End Sub

        ''' <summary>
        ''' CvO_OpenWeb is keyed by Doku, Fragen and Video in these three handlers.
        ''' </summary>
        Friend Sub ov(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_OpenWeb("Doku")
        End Sub

        Friend Sub ow(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_OpenWeb("Fragen")
        End Sub

        Friend Sub ox(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_OpenWeb("Video")
        End Sub

        ''' <summary>
        ''' The work is in oz, so it can also be started without event arguments.
        ''' </summary>
        Friend Sub oy(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call oz()
        End Sub

        ''' <summary>
        ''' Opens the series editor of the workplace list box, then recounts legends only when the
        ''' property pane is active and its bar is on item 4. Both panes must have the expected
        ''' types; otherwise TryCast yields Nothing and the first member access throws.
        ''' </summary>
        Friend Sub oz()

            Dim WP1_1 As WorkplacePane
            WP1_1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim pp As PropertyPane
            pp = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

            WP1_1.ChartListBox1.ShowEditor()

            ' And does not short-circuit, so ItemCur is read even when the pane is inactive.
            If pp.Active = True And pp.OutBar1.ItemCur = 4 Then
                Call CvO_Count_Legendes()
            End If

        End Sub

        ''' <summary>
        ''' Points the property grid at the series whose position equals the list box's selected
        ''' index, and sets group item 0's text to Einstellungen plus that series' title. For
        ''' example, selected index 2 shows Series(2) and its title. An index of -1 (no selection),
        ''' or one past the last series, makes the Series lookup fail.
        ''' </summary>
        Friend Sub pa(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Dim c1 As ChartPane
            c1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            Dim pp As PropertyPane
            pp = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            Dim WP1_1 As WorkplacePane
            WP1_1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

            pp.PropGrid1.SelectedObject = c1.TChart1.Series(WP1_1.ChartListBox1.SelectedIndex)
            pp.OutBar1.GroupItems(0).Text = "Einstellungen: " & c1.TChart1.Series(WP1_1.ChartListBox1.SelectedIndex).Title
            ' Runs only after the grid has its new object and label, so the detail view follows
            ' this selection.
            Call CvO_Show_PropertysDetail()

        End Sub

        Friend Sub pc(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Call CvO_Check_SeriesSource(0)

        End Sub

        Friend Sub pe(ByVal sender As System.Object, ByVal e As System.EventArgs)

            ' Unlike pc and pi, which only run the check with 0, this handler also calls
            ' CvO_SeriesDataSourceUpdate once the check returns.
            Call CvO_Check_SeriesSource(0)

            Call CvO_SeriesDataSourceUpdate()

        End Sub

        Friend Sub pg(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Call CvO_GetChartData(1)

        End Sub

        Friend Sub pi(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_Check_SeriesSource(0)
        End Sub

        Friend Sub pk(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call pl()
        End Sub

        ''' <summary>
        ''' Stops with the NoSeries info box when the list box is empty, because there is no series
        ''' to edit. Otherwise it brings the property pane back from minimized, activates it and
        ''' moves its bar to group 3.
        ''' </summary>
        Friend Sub pl()

            Dim WP1_1 As WorkplacePane
            WP1_1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If WP1_1.ChartListBox1.Items.Count = 0 Then
                Call CvO_ShowInfoBoxen("NoSeries")
                Exit Sub
            End If

            Dim pp As PropertyPane
            pp = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            If pp.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                pp.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If

            pp.Activate()
            ' Group is set to 1 and then to 3, so the final assignment always follows a different
            ' value, even when the bar was already on group 3. The end state is group 3.
            pp.OutBar1.Group = 1
            pp.OutBar1.Group = 3

        End Sub

        Friend Sub pm(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call pn()
        End Sub

        ''' <summary>
        ''' Each of these Subs follows the same steps: restore the graph pane if it is minimized,
        ''' activate it, select a group and make that group item visible. pn and pp both use index
        ''' 2, and pr through qd use 3 through 9 in turn.
        ''' </summary>
        Friend Sub pn()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            ' Only the minimized state is changed. A pane in any other region state keeps that
            ' state before Activate.
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            ' The group number and the GroupItems index are always equal, so choosing group n
            ' reveals item n.
            gp1.OutBar1.Group = 2
            gp1.OutBar1.GroupItems(2).Visible = True

        End Sub

        Friend Sub po(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call pp()
        End Sub

        ''' <summary>
        ''' Same steps and same index 2 as pn, so the two Subs give the same result.
        ''' </summary>
        Friend Sub pp()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            gp1.OutBar1.Group = 2
            gp1.OutBar1.GroupItems(2).Visible = True

        End Sub

        Friend Sub pq(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call pr()
        End Sub

        Friend Sub pr()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            ' The index rises by one per Sub from here on: pr 3, pt 4, pv 5, px 6, pz 7, qb 8, qd
            ' 9.
            gp1.OutBar1.Group = 3
            gp1.OutBar1.GroupItems(3).Visible = True

        End Sub

        Friend Sub ps(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call pt()
        End Sub

        Friend Sub pt()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            gp1.OutBar1.Group = 4
            gp1.OutBar1.GroupItems(4).Visible = True

        End Sub

        Friend Sub pu(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call pv()
        End Sub

        Friend Sub pv()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            gp1.OutBar1.Group = 5
            gp1.OutBar1.GroupItems(5).Visible = True

        End Sub

        Friend Sub pw(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call px()
        End Sub

        Friend Sub px()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            gp1.OutBar1.Group = 6
            gp1.OutBar1.GroupItems(6).Visible = True

        End Sub

        Friend Sub py(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call pz()
        End Sub

        Friend Sub pz()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            gp1.OutBar1.Group = 7
            gp1.OutBar1.GroupItems(7).Visible = True

        End Sub

        Friend Sub qa(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call qb()
        End Sub

        Friend Sub qb()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            gp1.OutBar1.Group = 8
            gp1.OutBar1.GroupItems(8).Visible = True

        End Sub

        Friend Sub qc(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call qd()
        End Sub

        Friend Sub qd()
            Dim gp1 As GraphenPane
            gp1 = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If gp1.RegionState = AddinExpress.XL.ADXRegionState.rsMinimized Then
                gp1.RegionState = AddinExpress.XL.ADXRegionState.rsNormal
            End If
            gp1.Activate()
            ' 9 is the highest index used, so GroupItems needs at least ten entries for this call
            ' to succeed.
            gp1.OutBar1.Group = 9
            gp1.OutBar1.GroupItems(9).Visible = True

        End Sub

        Friend Sub qe(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' CvO_AssignCustomAxis receives horizontal; the string chooses the axis direction
            ' there.
            Call CvO_AssignCustomAxis("horizontal")
        End Sub

        Friend Sub qg(ByVal sender As System.Object, ByVal e As System.EventArgs)

        End Sub

        ''' <summary>
        ''' The six handlers from here to the end pass SeriesPointCount, SeriesPointAverage,
        ''' SeriesPointMax, SeriesPointMin, SeriesPointMedian and SeriesPointExpAverage to
        ''' CvO_ApplySeriesFunction. The string is the only thing that tells them apart.
        ''' </summary>
        Friend Sub qi(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_ApplySeriesFunction("SeriesPointCount")
        End Sub

        Friend Sub qk(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_ApplySeriesFunction("SeriesPointAverage")
        End Sub

        Friend Sub qm(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_ApplySeriesFunction("SeriesPointMax")
        End Sub

        Friend Sub qo(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_ApplySeriesFunction("SeriesPointMin")
        End Sub

        Friend Sub qq(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Call CvO_ApplySeriesFunction("SeriesPointMedian")
        End Sub

        Friend Sub qs(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Last of the series-function handlers; its key must match the ExpAverage case tested
            ' inside CvO_ApplySeriesFunction.
            Call CvO_ApplySeriesFunction("SeriesPointExpAverage")
        End Sub

    End Class

End Module
