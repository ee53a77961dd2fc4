Imports System.Windows.Forms

Partial Class ChartPaneWord
    Inherits AddinExpress.WD.ADXWordTaskPane

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TChart1 As Steema.TeeChart.TChart
    Friend WithEvents Editor1 As Steema.TeeChart.Editor
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChartPaneWord))
        Me.TChart1 = New Steema.TeeChart.TChart()
        Me.Editor1 = New Steema.TeeChart.Editor(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'TChart1
        '
        Me.TChart1.Aspect.View3D = False
        Me.TChart1.Axes.Bottom.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CType(Me.TChart1.Axes.Bottom.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Bottom.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Bottom.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Bottom.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Axes.Bottom.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Bottom.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Bottom.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Bottom.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Depth.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CType(Me.TChart1.Axes.Depth.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Depth.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Depth.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Depth.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Axes.Depth.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Depth.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Depth.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Depth.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.DepthTop.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CType(Me.TChart1.Axes.DepthTop.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.DepthTop.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.DepthTop.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.DepthTop.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Axes.DepthTop.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.DepthTop.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.DepthTop.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.DepthTop.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Left.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CType(Me.TChart1.Axes.Left.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Left.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Left.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Left.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Axes.Left.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Left.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Left.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Left.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Right.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CType(Me.TChart1.Axes.Right.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Right.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Right.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Right.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Axes.Right.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Right.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Right.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Right.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Top.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        CType(Me.TChart1.Axes.Top.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Top.Labels, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Top.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Top.Labels, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Axes.Top.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Axes.Top.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Axes.Top.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Axes.Top.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TChart1.Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.TChart1.Footer, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Footer, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Footer, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Footer, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Header, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Header, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Header, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Header, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Header, Steema.TeeChart.Drawing.TextShape).Font.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.TChart1.Header, Steema.TeeChart.Drawing.TextShape).Lines = New String() {""}
        CType(Me.TChart1.Header, Steema.TeeChart.Drawing.Shape).Visible = False
        Me.HelpProviderHG.SetHelpKeyword(Me.TChart1, "ADXWordTaskPane1.htm#TChart1")
        Me.HelpProviderHG.SetHelpNavigator(Me.TChart1, System.Windows.Forms.HelpNavigator.Topic)
        CType(Me.TChart1.Legend, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Legend, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Legend, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Legend, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Legend.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Legend.Title, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Legend.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Legend.Title, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Location = New System.Drawing.Point(0, 0)
        Me.TChart1.Name = "TChart1"
        CType(Me.TChart1.Panel, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Panel, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Panel, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Panel, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Panel, Steema.TeeChart.Drawing.Shape).Brush.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Panel, Steema.TeeChart.Drawing.Shape).Transparent = True
        Me.HelpProviderHG.SetShowHelp(Me.TChart1, True)
        Me.TChart1.Size = New System.Drawing.Size(698, 355)
        CType(Me.TChart1.SubFooter, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.SubFooter, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.SubFooter, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.SubFooter, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.SubHeader, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.SubHeader, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.SubHeader, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.SubHeader, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.TabIndex = 0
        CType(Me.TChart1.Walls.Back, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Walls.Back, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Walls.Back, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Walls.Back, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Walls.Bottom, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Walls.Bottom, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Walls.Bottom, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Walls.Bottom, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Walls.Left, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Walls.Left, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Walls.Left, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Walls.Left, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        CType(Me.TChart1.Walls.Right, Steema.TeeChart.Drawing.Shape).Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.TChart1.Walls.Right, Steema.TeeChart.Drawing.Shape).Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CType(Me.TChart1.Walls.Right, Steema.TeeChart.Drawing.Shape).Bevel.StringColorOne = "FFFFFFFF"
        CType(Me.TChart1.Walls.Right, Steema.TeeChart.Drawing.Shape).Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Walls.View3D = False
        Me.TChart1.Walls.Visible = False
        '
        'Editor1
        '
        Me.Editor1.Chart = Me.TChart1
        Me.Editor1.HighLightTabs = False
        Me.Editor1.Location = New System.Drawing.Point(0, 0)
        Me.Editor1.Name = "Editor1"
        Me.Editor1.Options = Nothing
        Me.Editor1.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'HelpProviderHG
        '
        Me.HelpProviderHG.HelpNamespace = "ChartvizerOffice.chm"
        '
        'ChartPaneWord
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(698, 355)
        Me.Controls.Add(Me.TChart1)
        Me.HelpProviderHG.SetHelpKeyword(Me, "ADXWordTaskPane1.htm")
        Me.HelpProviderHG.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "ChartPaneWord"
        Me.HelpProviderHG.SetShowHelp(Me, True)
        Me.Text = "Chartvizer"
        Me.ResumeLayout(False)

    End Sub
End Class
