Imports Steema.TeeChart.Styles
Imports ChartvizerOffice.CvO
''' <summary>
''' Series list of the chart pane's chart above, digitizer and function steps in the lower OutBar
''' panel. Every handler logs exceptions instead of letting them reach the host.
''' </summary>
Public Class WorkplacePane
    Dim m_SelectedIndex As Integer
    Dim m_CvO_Selected_Series_Index As Integer
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Last index taken from the list. Setting it does not change the list's selection.
    ''' </summary>
    Public Property SelectedIndex() As Integer
        Get
            Return m_SelectedIndex
        End Get
        Set(ByVal value As Integer)
            m_SelectedIndex = value
        End Set
    End Property
    Private Sub ChartListBox1_ChangeActive(ByVal sender As Object, ByVal e As Steema.TeeChart.NotifySeriesEventArgs) Handles ChartListBox1.ChangeActive
        Try
            TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane).TChart1.Refresh()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartListBox1.Click
        Try
            ' A single click closes the editor that a double click opens.
            ChartListBox1.HideEditor()
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartListBox1.DoubleClick
        Try
            ChartListBox1.ShowEditor()
            Dim ch As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            If ch.Active And ch.OutBar1.Group = 5 Then
                Call CvO_Count_Legendes()
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub WorkplacePane_ADXAfterTaskPaneShow(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        Try
            If CvO_ToolMode = "Tool_Digitizer" Then
                SplitContainer1.Panel2Collapsed = False
                ' The pane is uncollapsed first so the splitter exists, then split in half. Height
                ' / 2 is a Double rounded to even on assignment: 301 gives 150, 303 gives 152.
                SplitContainer1.SplitterDistance = SplitContainer1.Height / 2
                SplitContainer1.Refresh()
            ElseIf CvO_ToolMode = "Funktionen" Then
                SplitContainer1.Panel2Collapsed = False
                SplitContainer1.SplitterDistance = SplitContainer1.Height / 2
                SplitContainer1.Refresh()
            ElseIf CvO_ToolMode = "Start" Then
                SplitContainer1.Panel2Collapsed = False
                SplitContainer1.SplitterDistance = SplitContainer1.Height / 2
                SplitContainer1.Refresh()
            ElseIf CvO_ToolMode = "" Then
                SplitContainer1.Panel2Collapsed = True
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub WorkplacePane_ADXBeforeTaskPaneShow(ByVal sender As Object, ByVal e As AddinExpress.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        Try
            ' The list is rebound to the chart pane's chart on every show, so it follows the
            ' current chart.
            AddinModule.CurrentInstance.AdxRibbonTab1.Activate()
            Dim Ch As ChartPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ChartListBox1.Chart = Ch.TChart1
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_EditSeries(ByVal sender As Steema.TeeChart.ChartListBox, ByVal s As Steema.TeeChart.Styles.Series) Handles ChartListBox1.EditSeries
        Try
            Dim p As PropertyPane = TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            If p.Active And p.OutBar1.Group = 5 Then
                Call CvO_Count_Legendes()
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChartListBox1.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The in-place editor is closed before the menu opens. SelectedIndex is -1 when no
                ' series is selected.
                ChartListBox1.HideEditor()
                CvO_ShowPopUp("Series_List", ChartListBox1.SelectedIndex, 0, 0)
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub OutBar1_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles OutBar1.ControlAdded
        Try
            ' Places the label table over OutBar1's item area once, while it is still hidden.
            ' ItemClientRect is relative to OutBar1, so its Left and Top are added to get
            ' coordinates in the shared parent panel.
            If CvO_ToolMode = "Funktionen" And TableLayoutPanel1.Visible = False Then
                With OutBar1
                    Dim pok As New Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    TableLayoutPanel1.Location = pok
                    TableLayoutPanel1.Size = New Size(.ItemClientRect.Width, .ItemClientRect.Height)
                    TableLayoutPanel1.Visible = True
                    TableLayoutPanel1.BringToFront()
                End With
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub OutBar1_ItemClick(ByVal sender As Object, ByVal e As sevSoft.OutBar.ItemClickEventArgs) Handles OutBar1.ItemClick
        Try
            Select Case e.Key
                Case "Digi_AchsenSelect"
                    CvO_SetAxisSelected("Bottom")
                Case "Digi_Achsen"
                    ' The bottom axis is selected before the axis definition starts, the same as a
                    ' plain axis selection.
                    CvO_SetAxisSelected("Bottom")
                    CvO_Digitizer_DefineAchsen()
                Case "Digi_Graphen"
                    ' Starting the graph step resets the point counter; continuing with
                    ' Digi_DigiWork keeps the count.
                    CvO_DigiCounter = 0
                    CvO_Digitizer_DigiWork()
                Case "Digi_DigiWork"
                    CvO_Digitizer_DigiWork()
                Case "Digi_Finish"
                    CvO_Digitizer_EndWork()
                Case "Collection_Base"

                Case "Collection_Add"

                Case "Collection_Position"

                Case "Collection_Edit"

            End Select
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        Try
            ' Moving the splitter resizes the lower panel, so the overlay is realigned, but its
            ' visibility is left unchanged.
            If OutBar1.Visible Then
                With OutBar1
                    Dim pok As New Point(.Left + .ItemClientRect.X, .Top + .ItemClientRect.Y)
                    TableLayoutPanel1.Location = pok
                    TableLayoutPanel1.Size = New Size(.ItemClientRect.Width, .ItemClientRect.Height)
                End With
            End If
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Private Sub ChartListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartListBox1.SelectedIndexChanged
        Try
            ' Stored before the notification so anything reading SelectedIndex during it sees the
            ' new value.
            Me.SelectedIndex = ChartListBox1.SelectedIndex
            Call CvO_ShowSeriesSelected(sender, e.ToString)
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
    Public Property CvO_Selected_Series_Index() As Integer
        Get
            Return m_CvO_Selected_Series_Index
        End Get
        Set(ByVal value As Integer)
            m_CvO_Selected_Series_Index = value
        End Set
    End Property
    Private Sub radMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub radMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            MsgBox("*****")
        Catch ex As Exception
            CvO_ErrorLog(ex)
        End Try
    End Sub
End Class
