' Provides the add-in's digitizer, undo-snapshot, export and active-axis helpers. Each routine
' reaches the Excel task panes through AddinModule.CurrentInstance and casts them to ChartPane,
' WorkplacePane, PropertyPane and the like. The digitizer setup puts a stretched picture on the
' TeeChart back wall and sets the shared CvO_ToolMode flag, and axis definition then works on the
' axis selected in PropertyPane's ListBox2. Undo snapshots are chart templates written to the
' "tmp" folder and listed in a ribbon drop-down whose item Id is the file path; the clean-up
' deletes them and empties that list. Exceptions are passed to CvO_ErrorLog, not rethrown.
Imports AddinExpress.MSO
Imports Steema.TeeChart
Imports Steema.TeeChart.Drawing

Partial Module CvO



   ' Module to store all functions

   ' ------------------------------------------------------------------------------------------------------------------------
   '          Tools Functions 
   ' ------------------------------------------------------------------------------------------------------------------------
   Public Function CvO_Digitzer_AddPicture() As Boolean
      ' Works as a toggle. If a tool tagged "Digitizer" exists, it is removed and the digitizer UI
      ' is torn down; otherwise the chart is cleared, a picture is loaded onto the back wall and
      ' digitizer mode is switched on. The Boolean result is never assigned, so it is always
      ' False.
      Try
         Dim WS As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
         Dim chPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

         Dim i As Integer

         ' RemoveAt inside the loop does not disturb the iteration, because the jump to EndRoutine
         ' leaves the loop at once and no shifted index is visited.
         For i = 0 To chPane.TChart1.Tools.Count - 1
            If chPane.TChart1.Tools(i).Tag = "Digitizer" Then
               chPane.TChart1.Tools.RemoveAt(i)
               CvO_ToolMode = ""

               With WS
                  .OutBar1.Visible = False
                  .SplitContainer1.Panel2Collapsed = True
                  chPane.TChart1.Walls.Back.Visible = False

                  chPane.TChart1.Axes.Bottom.AxisPen.Color = Color.Black
                  chPane.TChart1.Axes.Left.AxisPen.Color = Color.Black

               End With
               GoTo EndRoutine
            End If
         Next i

         ' With no series the save prompt and the clearing are skipped. Otherwise both answers
         ' lead to RemoveAllSeries, so "No" discards the current series.
         Dim ang = chPane.TChart1.Series.Count
         If ang.ToString = 0 Then
         Else
            Select Case MessageBox.Show(My.Resources.CvO_Strings.DigitizerSaveBeforWork, "Chartvizer Office", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
               Case Windows.Forms.DialogResult.Yes
                  chPane.CvO_SaveFile("CvO_File")

               Case Windows.Forms.DialogResult.No
                  ' do nothing
            End Select
            chPane.TChart1.Series.RemoveAllSeries()
            chPane.TChart1.Refresh()
         End If

' Target of the "No" answer below: the file dialog is shown again until a picture is picked or the
' user chooses to exit.
strLoop:
         With chPane.OpenFileDialog1
            ' The ShowDialog result is not read. A cancel is recognised only by FileName staying
            ' empty, which is why it is cleared first.
            .FileName = ""
            .Title = "Grafik Datei öffnen"
            .Filter = "Grafik Datei (*.bmp;*.jpg)|*.bmp;*.jpg"
            .Multiselect = False
            .InitialDirectory = CvO_AppPath("Pics")
            .ShowDialog()
         End With

         ' Load Picture
         With chPane.TChart1
            .Walls.Back.ImageMode = ImageMode.Stretch
            .Walls.Back.Visible = True
            .Walls.Visible = True

            If chPane.OpenFileDialog1.FileName = "" Then

               ' With no picture, Yes turns off the wall brush and leaves without adding
               ' annotations or setting CvO_ToolMode; No loops back to strLoop.
               Select Case MessageBox.Show(My.Resources.CvO_Strings.ReminderNoPicture + vbCrLf + vbCrLf + My.Resources.CvO_Strings.AskForDigitizerExit, "Chartvizer Office Digitizer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                  Case Windows.Forms.DialogResult.Yes
                     ' Switch off Digitizer
                     chPane.TChart1.Walls.Back.Brush.Visible = False
                     chPane.TChart1.Walls.Back.Brush.Gradient.Visible = False

                     GoTo EndRoutine
                  Case Windows.Forms.DialogResult.No
                     GoTo strLoop
               End Select

            Else
               chPane.TChart1.Walls.Back.Brush.LoadImage(chPane.OpenFileDialog1.FileName)
            End If

            chPane.TChart1.Walls.Back.Brush.Visible = True
            chPane.TChart1.Walls.Back.Brush.Gradient.Visible = False
            chPane.TChart1.Refresh()

            ' Blue axis pens mark digitizer mode; the teardown branch above sets them back to
            ' black.
            .Axes.Bottom.AxisPen.Color = Color.Blue
            .Axes.Left.AxisPen.Color = Color.Blue

            CvO_Annotations_Add("Digitizer")
            CvO_ToolMode = "Tool_Digitizer"
            ' i is the For variable after the loop has run out, so it equals Tools.Count (3 with
            ' three tools, 0 with none) and is passed in both positions.
            CvO_Workbench_ShowFunctions("Digitizer", i, i, 1)
            WS.OutBar1.Visible = True
            CvO_Digitizer_ExpandSplitter()
         End With

' Reached from the teardown, from the "Yes, exit" answer and from normal completion, so every path
' ends with one repaint.
EndRoutine:
         chPane.TChart1.Refresh()
      Catch ex As Exception
         If Not ex.Message = "System.IO.FileNotFoundException*" Then
         End If
         CvO_ErrorLog(ex)
      End Try
   End Function

   ' Define Axis
   Public Function CvO_Digitizer_DefineAchsen() As Boolean
      ' Works only while the axis list in PropertyPane is visible. CvO_GetActiveAxis2 reads
      ' ListBox2's selection on every call. The bottom-axis maximum and minimum therefore use the
      ' axis selected on entry, and the selection is forced to index 0 before the left-axis calls.
      ' Afterwards the first menu item of outbar group 0 is hidden and the second is shown.
      Try
         Dim Rp As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
         Dim PP As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
         Dim WS As WorkplacePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)

         If PP.ListBox2.Visible = True Then
            ' Change Axis scale to "Custom"
            CvO_ChangeAxisScale("Maximum", CvO_GetActiveAxis2, "Bottom Axis")
            CvO_ChangeAxisScale("Minimum", CvO_GetActiveAxis2, "Bottom Axis")

            Dim i As Integer = 0
            PP.ListBox2.SelectedIndex = i

            CvO_ChangeAxisScale("Maximum", CvO_GetActiveAxis2, "Left Axis")
            CvO_ChangeAxisScale("Minimum", CvO_GetActiveAxis2, "Left Axis")

            WS.OutBar1.GroupItems.Item(0).MenuItems.Item(0).Visible = False
            WS.OutBar1.GroupItems.Item(0).MenuItems.Item(1).Visible = True

         Else
            CvO_ShowInfoBoxen("Axis")
         End If
      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try
   End Function


   ' ------------------------------------------------------------------------------------------------------------------------
   '          Database Functions 
   ' ------------------------------------------------------------------------------------------------------------------------


   Public Function CvO_Disable_Dataselector()
      ' Ticks the first menu item of the GraphenPane outbar's first group and switches the outbar
      ' to group 2. No return value is set, so the result is Nothing.
      Try

         Dim GP As GraphenPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
         GP.OutBar1.GroupItems.Item(0).MenuItems.Item(0).SetChecked(True)

         GP.OutBar1.Group = 2

      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try

   End Function
   ' ------------------------------------------------------------------------------------------------------------------------
   '          Workplace Functions 
   ' ------------------------------------------------------------------------------------------------------------------------

   Public Function CvO_SaveUndo()
      ' Saves the current chart as a template in the "tmp" folder. It is added to the undo
      ' drop-down only when CvO_SaveUndoFileCheck finds no other snapshot of the same length;
      ' otherwise the new file is deleted again.
      Try
         Dim cp As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

         ' Backslashes, slashes and colons in the date become underscores. The exact text of
         ' CStr(Today) depends on the current culture.
         Dim day As String = Replace(Replace(Replace(CStr(Today), "\", "_"), "/", "_"), ":", "_")
         Dim ddown As ADXRibbonDropDown = AddinModule.CurrentInstance.AdxRibbonDropDown1.AsRibbonDropDown

         ' Save Act file
         Dim Fname As String = Replace(Replace(Replace("\CvO_tmp_" + day + "_" + CType(TimeOfDay, String), "\", "_", 2), ".", "_"), ":", "_")

         ' Replace with a Start of 2 returns the text from the second character on, so the leading
         ' backslash of "\CvO_tmp_" is dropped. Dots and colons then become underscores: a time of
         ' 14:05:09 ends up as 14_05_09, giving tmp\CvO_tmp_<date>_14_05_09_.cvo.
         Dim tempFname As String = CvO_AppPath("tmp") + "\" + Replace(Fname, ".", "_") + "_.cvo"

         ' IncludeData makes the template hold the series values as well as the chart layout.
         cp.TChart1.Export.Template.IncludeData = True
         cp.TChart1.Export.Template.Save(tempFname)

         ' check if acutal file and the saved one are different (only then the item will be added to the list)
         If CvO_SaveUndoFileCheck(tempFname) = False Then
            ' add new item to list
            Dim ddi As New ADXRibbonItem
            ddown.Items.Add(ddi)

            ddi.Caption = "Undo: " + CStr(TimeOfDay)
            ' The item Id carries the snapshot path; this Id is what ties the drop-down entry to
            ' its file.
            ddi.Id = tempFname
         Else
            ' A snapshot with the same byte length as an earlier one is treated as unchanged, so
            ' the file is removed and no entry is added.
            Kill(tempFname)
         End If

      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try
   End Function

   ''' <summary>
   ''' Snapshots are compared by byte length only; True as soon as one earlier snapshot has the
   ''' length of this one.
   ''' </summary>
   Public Function CvO_SaveUndoFileCheck(ByVal FileName As String) As Boolean
      ' Files whose names lack "CvO_tmp" can never produce True. An empty folder, or an exception
      ' such as a missing folder, leaves the default False, so the caller keeps the new snapshot.
      Try
         Dim TempDir As New IO.DirectoryInfo(CvO_AppPath("tmp"))
         Dim ActFile As New IO.FileInfo(FileName)
         Dim f As IO.FileInfo

         For Each f In TempDir.GetFiles()
            ' The snapshot just written is compared with the others, not with itself.
            If f.Name = ActFile.Name Then Continue For
            If f.Name.Contains("CvO_tmp") Then
               If f.Length <> ActFile.Length Then
                  CvO_SaveUndoFileCheck = False
               Else
                  CvO_SaveUndoFileCheck = True
                  Exit For
               End If
            Else
               CvO_SaveUndoFileCheck = False
            End If
         Next f
      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try
   End Function

   ''' <summary>
   ''' Deletes every file in the tmp folder whose name contains "CvO_tmp" and empties the undo
   ''' drop-down. The list is cleared inside the loop, so when no snapshot file exists the drop-down
   ''' keeps its entries.
   ''' </summary>
   Public Function CvO_SaveUndoCleanUp()
      Try
         ' clean up temp directoy from Undo files
         Dim TempDir As New IO.DirectoryInfo(CvO_AppPath("tmp"))

         For Each f As IO.FileInfo In TempDir.GetFiles()
            If f.Name.Contains("CvO_tmp") Then
               Kill(f.FullName)
               Dim ddown As ADXRibbonDropDown = AddinModule.CurrentInstance.AdxRibbonDropDown1.AsRibbonDropDown
               ddown.Items.Clear()
            End If
         Next f
      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try
   End Function


   ''' <summary>
   ''' Dispatches on the menu key in Typ. Image formats are saved inside their own Case; PDF, EPS,
   ''' text, XML and HTML jump to labelled blocks below, and an unknown key goes to PDF.
   ''' "ExcelDatenExport" and "ThemeExportDummy" have empty cases and export nothing. Every path
   ''' shows SaveFileDialog1 and goes to EndRoutine unless the dialog returns OK.
   ''' </summary>
   Public Function CvO_Export(ByVal Typ As String) As Boolean
      Try
         Dim cP As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

         ' This data exporter is used only by the text, XML and HTML blocks.
         Dim exporter As New Export.DataExport(cP.TChart1.Chart)

         Select Case Typ

            Case "mnuDruckPDF"
               GoTo ExportPDF

            Case "Postscript"
               GoTo ExportEPS

            Case "DatenExportDummy"
               GoTo ExportText

            Case "XMLDatenExport"
               GoTo ExportXML

            Case "HTMLDatenExport"
               GoTo ExportHTML

            Case "ExcelDatenExport"

            Case "BildExportDummy"
               cP.SaveFileDialog1.Filter = "Bitmap (*.bmp)|*.bmp"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.Bitmap.Save(cP.SaveFileDialog1.FileName)

            Case "MetafileExportDummy"
               cP.SaveFileDialog1.Filter = "enhanced Metafile (*.emf)|*.emf"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.Metafile.Save(cP.SaveFileDialog1.FileName)

            Case "JPEGExportDummy"
               cP.SaveFileDialog1.Filter = "JPEG (*.jpg)|*.jpg"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.JPEG.Save(cP.SaveFileDialog1.FileName)

            Case "PNGExportDummy"
               cP.SaveFileDialog1.Filter = "PNG (*.png)|*.png"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.PNG.Save(cP.SaveFileDialog1.FileName)

            Case "GIFFExportDummy"
               cP.SaveFileDialog1.Filter = "GIFF (*.gif)|*.gif"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.GIF.Save(cP.SaveFileDialog1.FileName)

            Case "TIFFExportDummy"
               cP.SaveFileDialog1.Filter = "TIFF (*.tif)|*.tif"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.TIFF.Save(cP.SaveFileDialog1.FileName)

            Case "SVGExportDummy"
               cP.SaveFileDialog1.Filter = "SVG (*.svg)|*.svg"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.SVG.Save(cP.SaveFileDialog1.FileName)

            Case "VMLExportDummy"
               cP.SaveFileDialog1.Filter = "VML (*.vml)|*.vml"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.VML.Save(cP.SaveFileDialog1.FileName)

            Case "XAMLExportDummy"
               cP.SaveFileDialog1.Filter = "XAML (*.xaml)|*.xaml"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.XAML.Save(cP.SaveFileDialog1.FileName)

            Case "FlexExportDummy"
               cP.SaveFileDialog1.Filter = "FLEX (*.flx)|*.flx"
               If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
               cP.TChart1.Export.Image.Flex.Save(cP.SaveFileDialog1.FileName)

            Case "ThemeExportDummy"

            Case Else
               GoTo ExportPDF
         End Select
         ' Stops the Cases that saved inline from running on into the PDF block.
         GoTo EndRoutine
ExportPDF:
         cP.SaveFileDialog1.Filter = "PDF (*.pdf)|*.pdf"
         If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
         cP.TChart1.Export.Image.PDF.Save(cP.SaveFileDialog1.FileName)

         GoTo EndRoutine
ExportEPS:
         cP.SaveFileDialog1.Filter = "Postscript (*.eps)|*.eps"
         If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
         cP.TChart1.Export.Image.EPS.Save(cP.SaveFileDialog1.FileName)

         GoTo EndRoutine
ExportText:
         cP.SaveFileDialog1.Filter = "Text (*.txt)|*.txt"
         If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
         ' Writes a header, the point index, labels and series titles, with ";" between values and
         ' "-" set as the line separator.
         With exporter.Text
            .IncludeHeader = True
            .IncludeIndex = True
            .IncludeLabels = True
            .IncludeSeriesTitle = True
            .TextDelimiter = ";"
            .TextLineSeparator = "-"
            .Save(cP.SaveFileDialog1.FileName)
         End With

         GoTo EndRoutine
ExportXML:
         cP.SaveFileDialog1.Filter = "XML (*.xml)|*.xml"
         If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
         With exporter.XML
            .IncludeHeader = True
            .IncludeIndex = True
            .IncludeLabels = True
            .IncludeSeriesTitle = True
            ' Of the data exports, only XML includes point colours.
            .IncludeColors = True
            .Save(cP.SaveFileDialog1.FileName)
         End With

         GoTo EndRoutine
ExportHTML:
         cP.SaveFileDialog1.Filter = "HTML (*.html)|*.html"
         If cP.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then GoTo EndRoutine
         With exporter.HTML
            .IncludeHeader = True
            .IncludeIndex = True
            .IncludeLabels = True
            .IncludeSeriesTitle = True
            .Save(cP.SaveFileDialog1.FileName)
         End With

EndRoutine:
      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try
   End Function


   ' Get value of the active Axis
   Public Function CvO_GetActiveAxis() As Integer

      ' Returns the selected index of PropertyPane's ListBox2. With no selection it shows the axis
      ' info box and returns the Integer default 0, the same value as the first entry.
      Try
         Dim PP As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)

         If Not PP.ListBox2.SelectedIndex = -1 Then
            Dim i As Integer = PP.ListBox2.SelectedIndex
            Dim y As String = PP.ListBox2.Items.Item(i).ToString

            Return i
         Else
            CvO_ShowInfoBoxen("Axis")
         End If
      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try
   End Function

   Public Function CvO_GetActiveAxis2()
      ' Uses the ListBox2 index directly as an index into TChart1.Axes, so it depends on the list
      ' having the same order as the chart's axes. It returns that axis's TitleOrName, or Nothing
      ' after the info box when nothing is selected.
      Try

         Dim PP As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
         Dim CPane As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

         If Not PP.ListBox2.SelectedIndex = -1 Then
            Dim i As Integer = PP.ListBox2.SelectedIndex
            Dim y As String = PP.ListBox2.Items.Item(i).ToString

            Return CPane.TChart1.Axes(i).TitleOrName
         Else
            CvO_ShowInfoBoxen("Axis")
         End If
      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try
   End Function


   Public Function CvO_GetActiveChart()
   End Function

   Public Function CvO_GetActiveProject() As String
      ' Returns the Key of the selected group in the EigenePane outbar; if that fails, the error
      ' is logged and Nothing is returned.
      Try
         Dim EP As EigenePane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem7.TaskPaneInstance, EigenePane)
         Return EP.OutBar1.SelectedGroup.Key

      Catch ex As Exception
         CvO_ErrorLog(ex)
      End Try

   End Function


End Module
