' Adds content to the TeeChart chart in the add-in's Excel task pane and copies that chart into
' the active worksheet. Each routine gets the pane through AddinModule.CurrentInstance and casts
' it to ChartPane, so each one needs the task pane to exist already. Any exception is passed to
' CvO_ErrorLog and is not thrown to the caller, including the one raised when the cast yields
' Nothing.
Imports Steema
Imports Steema.TeeChart
Imports Steema.TeeChart.Styles

Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient

Imports System.Reflection
Imports Microsoft.Office.Interop
Imports AddinExpress.XL
Imports AddinExpress.MSO

Partial Module CvO

#Region " Annotations "

    Public Function CvO_Annotations_Add(ByVal Typ As String) As Boolean
        Try
            'Create new annotation objects
            Dim ChartPane1 As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            Dim myAnnotation As New Tools.Annotation
            Dim myAnnotation2 As New Tools.Annotation


            ' Every Typ other than exactly "Digitizer" takes this branch, so unknown values also
            ' get the scroll annotation. Each call adds only one of the two annotations.
            If Typ = "Scroll" OrElse Typ <> "Digitizer" Then
                ChartPane1.TChart1.Tools.Add(myAnnotation)
                myAnnotation.Tag = "Scroll"

                'add a text to the annotation object
                myAnnotation.Position = Tools.AnnotationPositions.BottomRight
                myAnnotation.Text = "Scroll aktiviert!"

                ' clip text if it is large 
                myAnnotation.ClipText = True

                ' change the size of the annotation to fit its text
                myAnnotation.AutoSize = True
            Else
                ChartPane1.TChart1.Tools.Add(myAnnotation2)
                myAnnotation2.Tag = "Digitizer"

                myAnnotation2.Position = Tools.AnnotationPositions.BottomLeft
                myAnnotation2.Text = "Digitzer aktiviert!"

                ' clip text if it is large 
                myAnnotation2.ClipText = True

                ' change the size of the annotation to fit its text
                myAnnotation2.AutoSize = True
            End If
            ' Refresh redraws the chart so the new annotation shows at once.
            ChartPane1.TChart1.Refresh()

        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try

    End Function

#End Region

    Public Function CvO_AddxlsInternalChart(ByVal AddingRange As String) As Boolean
        Try
            Dim ActWS As Excel.Worksheet
            ActWS = ExcelApp.ActiveSheet

            ' The range's Left and Top, in points, later set where the picture's top-left corner
            ' goes.
            Dim R1 As Excel.Range = ActWS.Range(AddingRange, Missing.Value)
            R1.Select()

            ' The chart pane's chart as a picture at the range
            Dim Bild As String = IO.Path.Combine(IO.Path.GetTempPath(), "CvO_Chart.png")
            ' The temp file has a fixed name, so each call overwrites it.
            TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).TChart1.Export.Image.PNG.Save(Bild)
            ' LinkToFile False and SaveWithDocument True embed a copy of the image in the
            ' workbook, which is why the temp file can be deleted right after. Width and height of
            ' -1 keep the image's own size.
            ActWS.Shapes.AddPicture(Bild, False, True, R1.Left, R1.Top, -1, -1)
            IO.File.Delete(Bild)
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

    Public Function CvO_AddSubChart() As Boolean
        Try
            MessageBox.Show(My.Resources.CvO_Strings.ReminderForAlpha, "Chartvizer Office", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Dim ChartPane1 As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)

            ' When the chart has no tools at all, a new SubChart tool is built on the pane's chart
            ' and given its first chart, "Chart0".
            If ChartPane1.TChart1.Tools.Count = 0 Then
                Dim Sub1 As Tools.SubChartTool = New Tools.SubChartTool(ChartPane1.TChart1.Chart)
                Dim newChart As Steema.TeeChart.TChart
                newChart = CType(Sub1.Charts.AddChart("Chart0"), Steema.TeeChart.TChart)

            Else

                ' Each tool whose Description is "SubChart" gets one more chart. If the chart has
                ' tools but none of them matches, nothing is added.
                For NumberOfTools As Integer = 0 To ChartPane1.TChart1.Tools.Count - 1
                    If ChartPane1.TChart1.Tools(NumberOfTools).Description = "SubChart" Then
                        Dim Sub1 As Tools.SubChartTool = TryCast(ChartPane1.TChart1.Tools(NumberOfTools), Tools.SubChartTool)
                        Dim newChart As Steema.TeeChart.TChart
                        ' The name comes from the number of charts the tool already holds, e.g. a
                        ' SubChart tool holding 2 charts adds "Chart2".
                        Dim ChartIndex As Integer = Sub1.Charts.Count
                        Dim cName As String = "Chart" & ChartIndex
                        newChart = CType(Sub1.Charts.AddChart(cName), Steema.TeeChart.TChart)
                        ' Each new chart is offset 200 units per chart already in the tool. For
                        ' example, ChartIndex 2 gives Left 400.
                        newChart.Left = 200 * ChartIndex
                    End If

                Next
            End If


        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Function

End Module
