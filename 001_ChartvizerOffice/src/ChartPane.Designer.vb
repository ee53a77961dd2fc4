Partial Class ChartPane
    Inherits AddinExpress.XL.ADXExcelTaskPane

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents Selector1 As Steema.TeeChart.Tools.Selector
    Friend WithEvents RadDesktopAlert1 As Telerik.WinControls.UI.RadDesktopAlert
    Friend WithEvents RadButtonElement1 As Telerik.WinControls.UI.RadButtonElement
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Protected Friend WithEvents RadMainContext As Telerik.WinControls.UI.RadContextMenu
    Friend WithEvents RadContextMenuManager1 As Telerik.WinControls.UI.RadContextMenuManager
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem4 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem6 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem5 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem11 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem12 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem13 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem14 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem7 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem8 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem9 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem10 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem15 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuHeaderItem1 As Telerik.WinControls.UI.RadMenuHeaderItem
    Friend WithEvents RadMenuSeparatorItem2 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents RadMenuItem16 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem17 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem18 As Telerik.WinControls.UI.RadMenuItem
    Private WithEvents Editor2 As Steema.TeeChart.Editor
    Friend WithEvents RadMenuItem19 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem3 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents RadMenuItem20 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem21 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem22 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem23 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem24 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem25 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem26 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem27 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem4 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents RadMenuItem28 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem29 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem30 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem31 As Telerik.WinControls.UI.RadMenuItem

    Friend WithEvents Editor1 As Steema.TeeChart.Editor
    Friend WithEvents AddSeriesDataSet As System.Data.DataSet
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TChart1 As Steema.TeeChart.TChart
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Annotation1 As Steema.TeeChart.Tools.Annotation
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChartPane))
        Me.TChart1 = New Steema.TeeChart.TChart()
        Me.Annotation1 = New Steema.TeeChart.Tools.Annotation()
        Me.Selector1 = New Steema.TeeChart.Tools.Selector()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataSet1 = New System.Data.DataSet()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider()
        Me.Editor2 = New Steema.TeeChart.Editor(Me.components)
        Me.DataSet2 = New System.Data.DataSet()
        Me.RadDesktopAlert1 = New Telerik.WinControls.UI.RadDesktopAlert(Me.components)
        Me.RadButtonElement1 = New Telerik.WinControls.UI.RadButtonElement()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadMainContext = New Telerik.WinControls.UI.RadContextMenu(Me.components)
        Me.RadMenuHeaderItem1 = New Telerik.WinControls.UI.RadMenuHeaderItem()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem5 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem4 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem6 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem11 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem12 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem13 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem14 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem7 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem8 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem9 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem10 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem15 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem2 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.RadMenuItem16 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem17 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem18 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem19 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem20 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem21 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem22 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem23 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem24 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem3 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.RadMenuItem25 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem26 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem27 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem4 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.RadMenuItem28 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem29 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem30 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem31 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadContextMenuManager1 = New Telerik.WinControls.UI.RadContextMenuManager()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TChart1
        '
        Me.TChart1.Aspect.View3D = False
        Me.TChart1.Axes.Bottom.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Bottom.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Bottom.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Bottom.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Depth.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Depth.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Depth.LabelsAsSeriesTitles = True
        Me.TChart1.Axes.Depth.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Depth.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.DepthTop.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.DepthTop.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.DepthTop.LabelsAsSeriesTitles = True
        Me.TChart1.Axes.DepthTop.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.DepthTop.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Left.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Left.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Left.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Left.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Right.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Right.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Right.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Right.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Top.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Top.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Top.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Top.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.TChart1, "TChart1")
        Me.TChart1.Footer.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Footer.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Header.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Header.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Header.Lines = New String() {""}
        Me.HelpProviderHG.SetHelpKeyword(Me.TChart1, resources.GetString("TChart1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.TChart1, CType(resources.GetObject("TChart1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.TChart1.Legend.Alignment = Steema.TeeChart.LegendAlignments.Bottom
        Me.TChart1.Legend.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Legend.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Legend.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Legend.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Name = "TChart1"
        Me.Editor1 = New Steema.TeeChart.Editor(Me.components)
        Me.Editor1.Chart = Me.TChart1
        Me.TChart1.Panel.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Panel.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Panel.Bevel.Outer = Steema.TeeChart.Drawing.BevelStyles.None
        Me.TChart1.Panel.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Panel.Brush.Gradient.Visible = False
        Me.HelpProviderHG.SetShowHelp(Me.TChart1, CType(resources.GetObject("TChart1.ShowHelp"), Boolean))
        Me.TChart1.SubFooter.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.SubFooter.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.SubHeader.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.SubHeader.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Tools.Add(Me.Annotation1)
        Me.TChart1.Tools.Add(Me.Selector1)
        Me.TChart1.Walls.Back.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Back.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Back.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Back.Visible = False
        Me.TChart1.Walls.Bottom.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Bottom.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Left.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Left.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Left.Visible = False
        Me.TChart1.Walls.Right.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Right.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Visible = False
        '
        'Annotation1
        '
        Me.Annotation1.AutoSize = True
        Me.Annotation1.Callout.ArrowHead = Steema.TeeChart.Styles.ArrowHeadStyles.None
        Me.Annotation1.Callout.ArrowHeadDirection = Steema.TeeChart.Styles.ArrowHeadDirection.Normal
        Me.Annotation1.Callout.ArrowHeadSize = 8
        Me.Annotation1.Callout.Brush.Color = System.Drawing.Color.Black
        Me.Annotation1.Callout.Distance = 0
        Me.Annotation1.Callout.Draw3D = False
        Me.Annotation1.Callout.XPosition = 0
        Me.Annotation1.Callout.YPosition = 0
        Me.Annotation1.Callout.ZPosition = 0
        Me.Annotation1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Annotation1.Position = Steema.TeeChart.Tools.AnnotationPositions.RightBottom
        Me.Annotation1.PositionUnits = Steema.TeeChart.PositionUnits.Percent
        Me.Annotation1.Shape.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Annotation1.Shape.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Annotation1.Shape.Font.Size = 6
        Me.Annotation1.Shape.Font.SizeFloat = 6.0!
        Me.Annotation1.Shape.Lines = New String() {"www.charting-addin.example"}
        Me.Annotation1.Shape.Transparent = True
        resources.ApplyResources(Me.Annotation1, "Annotation1")
        '
        'Selector1
        '
        Me.Selector1.Annotation = Nothing
        Me.Selector1.Brush.Color = System.Drawing.Color.Black
        Me.Selector1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Selector1.DrawHandles = True
        Me.Selector1.Pen.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Selector1.Pen.EndCap = System.Drawing.Drawing2D.LineCap.Round
        Me.Selector1.Pen.Transparency = 30
        Me.Selector1.Series = Nothing
        Me.Selector1.Wall = Nothing
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "AddSeriesDataSet"
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.HelpProviderHG.SetShowHelp(Me.ProgressBar1, CType(resources.GetObject("ProgressBar1.ShowHelp"), Boolean))
        '
        'HelpProviderHG
        '
        resources.ApplyResources(Me.HelpProviderHG, "HelpProviderHG")
        '
        'Editor2
        '
        Me.Editor2.Chart = Me.TChart1
        Me.Editor2.HighLightTabs = False
        resources.ApplyResources(Me.Editor2, "Editor2")
        Me.Editor2.Name = "Editor"
        Me.Editor2.Options = Nothing
        Me.HelpProviderHG.SetShowHelp(Me.Editor2, CType(resources.GetObject("Editor2.ShowHelp"), Boolean))
        '
        'DataSet2
        '
        Me.DataSet2.DataSetName = "AddSeriesDataSet"
        '
        'RadDesktopAlert1
        '
        Me.RadDesktopAlert1.AutoClose = False
        Me.RadDesktopAlert1.ButtonItems.AddRange(New Telerik.WinControls.RadItem() {Me.RadButtonElement1})
        Me.RadDesktopAlert1.CaptionText = "Chartvizer Office Update"
        Me.RadDesktopAlert1.ContentImage = My.Resources.Resources.view_right_new
        Me.RadDesktopAlert1.Opacity = 1.0!
        Me.RadDesktopAlert1.ScreenPosition = Telerik.WinControls.UI.AlertScreenPosition.BottomRight
        Me.RadDesktopAlert1.ThemeName = "ControlDefault"
        '
        'RadButtonElement1
        '
        Me.RadButtonElement1.AccessibleDescription = "Installiere Updaten jetzt!"
        Me.RadButtonElement1.AccessibleName = "Installiere Updaten jetzt!"
        resources.ApplyResources(Me.RadButtonElement1, "RadButtonElement1")
        Me.RadButtonElement1.AutoToolTip = True
        Me.RadButtonElement1.ClickMode = My.MySettings.Default.Click
        Me.RadButtonElement1.DataBindings.Add(New System.Windows.Forms.Binding("ClickMode", My.MySettings.Default, "Click", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadButtonElement1.Image = My.Resources.Resources.CvO
        Me.RadButtonElement1.Name = "RadButtonElement1"
        Me.RadButtonElement1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 120000
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Datagrid.png")
        Me.ImageList3.Images.SetKeyName(1, "Import.png")
        Me.ImageList3.Images.SetKeyName(2, "TableProperties_32x32.png")
        Me.ImageList3.Images.SetKeyName(3, "dbs.ico")
        Me.ImageList3.Images.SetKeyName(4, "UtilityText.ico")
        Me.ImageList3.Images.SetKeyName(5, "Disco.ico")
        Me.ImageList3.Images.SetKeyName(6, "base_charts.png")
        Me.ImageList3.Images.SetKeyName(7, "IssueTracking_32x32.png")
        Me.ImageList3.Images.SetKeyName(8, "ShowAllGridlines.png")
        Me.ImageList3.Images.SetKeyName(9, "EntityDataModel_NewEntityModelService.png")
        Me.ImageList3.Images.SetKeyName(10, "OpenHH.png")
        Me.ImageList3.Images.SetKeyName(11, "SaveHH.png")
        Me.ImageList3.Images.SetKeyName(12, "CopyHH.png")
        Me.ImageList3.Images.SetKeyName(13, "AddTableHH.png")
        Me.ImageList3.Images.SetKeyName(14, "WebPagePreviewHH.png")
        Me.ImageList3.Images.SetKeyName(15, "IssueTracking_32x32.png")
        Me.ImageList3.Images.SetKeyName(16, "PrintHH.png")
        Me.ImageList3.Images.SetKeyName(17, "EntityDataModel_NewEntityModelService.png")
        Me.ImageList3.Images.SetKeyName(18, "Gear.ico")
        Me.ImageList3.Images.SetKeyName(19, "Eport.png")
        Me.ImageList3.Images.SetKeyName(20, "1565_QuestionMarkBlue.png")
        Me.ImageList3.Images.SetKeyName(21, "Book_Green_48x48.png")
        Me.ImageList3.Images.SetKeyName(22, "Connect.png")
        Me.ImageList3.Images.SetKeyName(23, "PropertiesHH.png")
        Me.ImageList3.Images.SetKeyName(24, "CvO_32x32_CV.ico")
        Me.ImageList3.Images.SetKeyName(25, "preferences-system-2.png")
        Me.ImageList3.Images.SetKeyName(26, "draw-line-2.png")
        Me.ImageList3.Images.SetKeyName(27, "toggleaxisdescr.png")
        Me.ImageList3.Images.SetKeyName(28, "arrow-right-3.png")
        Me.ImageList3.Images.SetKeyName(29, "view-calendar-timeline.png")
        Me.ImageList3.Images.SetKeyName(30, "mail-forward.png")
        Me.ImageList3.Images.SetKeyName(31, "mail-queue-2.png")
        Me.ImageList3.Images.SetKeyName(32, "mail-reply-all.png")
        Me.ImageList3.Images.SetKeyName(33, "zoom-fit-best-2.png")
        Me.ImageList3.Images.SetKeyName(34, "update-product.png")
        Me.ImageList3.Images.SetKeyName(35, "EntityDataModel_OtherModelService.png")
        Me.ImageList3.Images.SetKeyName(36, "help.png")
        Me.ImageList3.Images.SetKeyName(37, "dialog-information-3.png")
        Me.ImageList3.Images.SetKeyName(38, "update-product.png")
        Me.ImageList3.Images.SetKeyName(39, "update_drivers.png")
        Me.ImageList3.Images.SetKeyName(40, "edit-redo-7.png")
        Me.ImageList3.Images.SetKeyName(41, "edit-undo-7.png")
        Me.ImageList3.Images.SetKeyName(42, "document-quickprint-2.png")
        Me.ImageList3.Images.SetKeyName(43, "kgpg_key3.png")
        Me.ImageList3.Images.SetKeyName(44, "help.png")
        Me.ImageList3.Images.SetKeyName(45, "Icon_32x32.png")
        Me.ImageList3.Images.SetKeyName(46, "view-calendar-month-2.ico")
        Me.ImageList3.Images.SetKeyName(47, "view-calendar-tasks.ico")
        Me.ImageList3.Images.SetKeyName(48, "zoompanning.png")
        Me.ImageList3.Images.SetKeyName(49, "zoompage.png")
        Me.ImageList3.Images.SetKeyName(50, "zoomtoolbox.png")
        Me.ImageList3.Images.SetKeyName(51, "document-new-6.ico")
        Me.ImageList3.Images.SetKeyName(52, "printer-3.png")
        Me.ImageList3.Images.SetKeyName(53, "application-pdf.ico")
        Me.ImageList3.Images.SetKeyName(54, "application-postscript.ico")
        Me.ImageList3.Images.SetKeyName(55, "configure-toolbars.png")
        Me.ImageList3.Images.SetKeyName(56, "tools-hammer_and_nails.png")
        Me.ImageList3.Images.SetKeyName(57, "screenruler.ico")
        Me.ImageList3.Images.SetKeyName(58, "view-list-details-4.png")
        Me.ImageList3.Images.SetKeyName(59, "transform-rotate-2.png")
        Me.ImageList3.Images.SetKeyName(60, "help-contents-5.png")
        Me.ImageList3.Images.SetKeyName(61, "documentation.png")
        Me.ImageList3.Images.SetKeyName(62, "preferences-desktop-user.png")
        Me.ImageList3.Images.SetKeyName(63, "multimedia-video.png")
        '
        'RadMainContext
        '
        Me.RadMainContext.ImageList = Me.ImageList3
        Me.RadMainContext.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuHeaderItem1, Me.RadMenuItem1, Me.RadMenuItem5, Me.RadMenuSeparatorItem1, Me.RadMenuItem2, Me.RadMenuItem6, Me.RadMenuItem7, Me.RadMenuSeparatorItem2, Me.RadMenuItem16, Me.RadMenuItem19, Me.RadMenuSeparatorItem3, Me.RadMenuItem25, Me.RadMenuSeparatorItem4, Me.RadMenuItem28})
        '
        'RadMenuHeaderItem1
        '
        resources.ApplyResources(Me.RadMenuHeaderItem1, "RadMenuHeaderItem1")
        Me.RadMenuHeaderItem1.Name = "RadMenuHeaderItem1"
        Me.RadMenuHeaderItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'RadMenuItem1
        '
        resources.ApplyResources(Me.RadMenuItem1, "RadMenuItem1")
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadMenuItem5
        '
        Me.RadMenuItem5.Name = "RadMenuItem5"
        resources.ApplyResources(Me.RadMenuItem5, "RadMenuItem5")
        '
        'RadMenuSeparatorItem1
        '
        resources.ApplyResources(Me.RadMenuSeparatorItem1, "RadMenuSeparatorItem1")
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        '
        'RadMenuItem2
        '
        resources.ApplyResources(Me.RadMenuItem2, "RadMenuItem2")
        Me.RadMenuItem2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem3, Me.RadMenuItem4})
        Me.RadMenuItem2.Name = "RadMenuItem2"
        '
        'RadMenuItem3
        '
        resources.ApplyResources(Me.RadMenuItem3, "RadMenuItem3")
        Me.RadMenuItem3.Name = "RadMenuItem3"
        '
        'RadMenuItem4
        '
        resources.ApplyResources(Me.RadMenuItem4, "RadMenuItem4")
        Me.RadMenuItem4.Name = "RadMenuItem4"
        '
        'RadMenuItem6
        '
        resources.ApplyResources(Me.RadMenuItem6, "RadMenuItem6")
        Me.RadMenuItem6.IsSharedImage = False
        Me.RadMenuItem6.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem11, Me.RadMenuItem12, Me.RadMenuItem13, Me.RadMenuItem14})
        Me.RadMenuItem6.Name = "RadMenuItem6"
        '
        'RadMenuItem11
        '
        Me.RadMenuItem11.Name = "RadMenuItem11"
        resources.ApplyResources(Me.RadMenuItem11, "RadMenuItem11")
        '
        'RadMenuItem12
        '
        Me.RadMenuItem12.Name = "RadMenuItem12"
        resources.ApplyResources(Me.RadMenuItem12, "RadMenuItem12")
        '
        'RadMenuItem13
        '
        Me.RadMenuItem13.Name = "RadMenuItem13"
        resources.ApplyResources(Me.RadMenuItem13, "RadMenuItem13")
        '
        'RadMenuItem14
        '
        Me.RadMenuItem14.Name = "RadMenuItem14"
        resources.ApplyResources(Me.RadMenuItem14, "RadMenuItem14")
        '
        'RadMenuItem7
        '
        Me.RadMenuItem7.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem8, Me.RadMenuItem9, Me.RadMenuItem10, Me.RadMenuItem15})
        Me.RadMenuItem7.Name = "RadMenuItem7"
        resources.ApplyResources(Me.RadMenuItem7, "RadMenuItem7")
        '
        'RadMenuItem8
        '
        Me.RadMenuItem8.Name = "RadMenuItem8"
        resources.ApplyResources(Me.RadMenuItem8, "RadMenuItem8")
        '
        'RadMenuItem9
        '
        Me.RadMenuItem9.Name = "RadMenuItem9"
        resources.ApplyResources(Me.RadMenuItem9, "RadMenuItem9")
        '
        'RadMenuItem10
        '
        Me.RadMenuItem10.Name = "RadMenuItem10"
        resources.ApplyResources(Me.RadMenuItem10, "RadMenuItem10")
        '
        'RadMenuItem15
        '
        Me.RadMenuItem15.Name = "RadMenuItem15"
        resources.ApplyResources(Me.RadMenuItem15, "RadMenuItem15")
        '
        'RadMenuSeparatorItem2
        '
        Me.RadMenuSeparatorItem2.Name = "RadMenuSeparatorItem2"
        resources.ApplyResources(Me.RadMenuSeparatorItem2, "RadMenuSeparatorItem2")
        '
        'RadMenuItem16
        '
        Me.RadMenuItem16.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem17, Me.RadMenuItem18})
        Me.RadMenuItem16.Name = "RadMenuItem16"
        resources.ApplyResources(Me.RadMenuItem16, "RadMenuItem16")
        '
        'RadMenuItem17
        '
        Me.RadMenuItem17.Name = "RadMenuItem17"
        resources.ApplyResources(Me.RadMenuItem17, "RadMenuItem17")
        '
        'RadMenuItem18
        '
        Me.RadMenuItem18.Name = "RadMenuItem18"
        resources.ApplyResources(Me.RadMenuItem18, "RadMenuItem18")
        '
        'RadMenuItem19
        '
        Me.RadMenuItem19.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem20, Me.RadMenuItem21, Me.RadMenuItem22, Me.RadMenuItem23, Me.RadMenuItem24})
        Me.RadMenuItem19.Name = "RadMenuItem19"
        resources.ApplyResources(Me.RadMenuItem19, "RadMenuItem19")
        '
        'RadMenuItem20
        '
        Me.RadMenuItem20.Name = "RadMenuItem20"
        resources.ApplyResources(Me.RadMenuItem20, "RadMenuItem20")
        '
        'RadMenuItem21
        '
        Me.RadMenuItem21.Name = "RadMenuItem21"
        resources.ApplyResources(Me.RadMenuItem21, "RadMenuItem21")
        '
        'RadMenuItem22
        '
        Me.RadMenuItem22.Name = "RadMenuItem22"
        resources.ApplyResources(Me.RadMenuItem22, "RadMenuItem22")
        '
        'RadMenuItem23
        '
        Me.RadMenuItem23.Name = "RadMenuItem23"
        resources.ApplyResources(Me.RadMenuItem23, "RadMenuItem23")
        '
        'RadMenuItem24
        '
        Me.RadMenuItem24.Name = "RadMenuItem24"
        resources.ApplyResources(Me.RadMenuItem24, "RadMenuItem24")
        '
        'RadMenuSeparatorItem3
        '
        Me.RadMenuSeparatorItem3.Name = "RadMenuSeparatorItem3"
        resources.ApplyResources(Me.RadMenuSeparatorItem3, "RadMenuSeparatorItem3")
        '
        'RadMenuItem25
        '
        Me.RadMenuItem25.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem26, Me.RadMenuItem27})
        Me.RadMenuItem25.Name = "RadMenuItem25"
        resources.ApplyResources(Me.RadMenuItem25, "RadMenuItem25")
        '
        'RadMenuItem26
        '
        Me.RadMenuItem26.Name = "RadMenuItem26"
        resources.ApplyResources(Me.RadMenuItem26, "RadMenuItem26")
        '
        'RadMenuItem27
        '
        Me.RadMenuItem27.Name = "RadMenuItem27"
        resources.ApplyResources(Me.RadMenuItem27, "RadMenuItem27")
        '
        'RadMenuSeparatorItem4
        '
        Me.RadMenuSeparatorItem4.Name = "RadMenuSeparatorItem4"
        resources.ApplyResources(Me.RadMenuSeparatorItem4, "RadMenuSeparatorItem4")
        '
        'RadMenuItem28
        '
        Me.RadMenuItem28.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem29, Me.RadMenuItem30, Me.RadMenuItem31})
        Me.RadMenuItem28.Name = "RadMenuItem28"
        resources.ApplyResources(Me.RadMenuItem28, "RadMenuItem28")
        '
        'RadMenuItem29
        '
        Me.RadMenuItem29.Name = "RadMenuItem29"
        resources.ApplyResources(Me.RadMenuItem29, "RadMenuItem29")
        '
        'RadMenuItem30
        '
        Me.RadMenuItem30.Name = "RadMenuItem30"
        resources.ApplyResources(Me.RadMenuItem30, "RadMenuItem30")
        '
        'RadMenuItem31
        '
        Me.RadMenuItem31.Name = "RadMenuItem31"
        resources.ApplyResources(Me.RadMenuItem31, "RadMenuItem31")
        '
        'ChartPane
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.TChart1)
        Me.HelpProviderHG.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Name = "ChartPane"
        Me.HelpProviderHG.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
