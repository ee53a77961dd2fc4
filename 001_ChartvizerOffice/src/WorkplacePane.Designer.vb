<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkplacePane
    Inherits AddinExpress.XL.ADXExcelTaskPane

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ChartListBox1 As Steema.TeeChart.ChartListBox
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SevButton1 As sevSoft.sevButton
    Friend WithEvents SevButton2 As sevSoft.sevButton
    Friend WithEvents SevButton3 As sevSoft.sevButton
    Friend WithEvents SevButton4 As sevSoft.sevButton
    Friend WithEvents SevButton5 As sevSoft.sevButton
    Friend WithEvents RadMainContext As Telerik.WinControls.UI.RadContextMenu

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WorkplacePane))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ChartListBox1 = New Steema.TeeChart.ChartListBox(Me.components)
        Me.SevButton1 = New sevSoft.sevButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SevButton2 = New sevSoft.sevButton()
        Me.SevButton3 = New sevSoft.sevButton()
        Me.SevButton4 = New sevSoft.sevButton()
        Me.SevButton5 = New sevSoft.sevButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OutBar1 = New sevSoft.OutBar()
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider()
        Me.RadMainContext = New Telerik.WinControls.UI.RadContextMenu(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.HelpProviderHG.SetHelpKeyword(Me.SplitContainer1, resources.GetString("SplitContainer1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.SplitContainer1, CType(resources.GetObject("SplitContainer1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.OutBar1)
        Me.HelpProviderHG.SetShowHelp(Me.SplitContainer1, CType(resources.GetObject("SplitContainer1.ShowHelp"), Boolean))
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.ChartListBox1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton3, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton4, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton5, 4, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'ChartListBox1
        '
        Me.ChartListBox1.AllowAddSeries = False
        Me.ChartListBox1.AllowDrop = True
        Me.ChartListBox1.AskDelete = False
        Me.TableLayoutPanel2.SetColumnSpan(Me.ChartListBox1, 5)
        resources.ApplyResources(Me.ChartListBox1, "ChartListBox1")
        Me.ChartListBox1.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ChartListBox1, resources.GetString("ChartListBox1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ChartListBox1, CType(resources.GetObject("ChartListBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ChartListBox1.MultiColumn = True
        Me.ChartListBox1.Name = "ChartListBox1"
        Me.ChartListBox1.OtherItems = Nothing
        Me.HelpProviderHG.SetShowHelp(Me.ChartListBox1, CType(resources.GetObject("ChartListBox1.ShowHelp"), Boolean))
        Me.ChartListBox1.ShowSeriesIcon = False
        '
        'SevButton1
        '
        Me.SevButton1.AlwaysShowPopUp = True
        Me.SevButton1.AutoEllipsis = True
        Me.SevButton1.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton1.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton1.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton1.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton1.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton1.BoldOnMouseMove = True
        Me.SevButton1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton1.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton1.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.RoundedShowBorder
        Me.SevButton1.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.SevButton1.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        resources.ApplyResources(Me.SevButton1, "SevButton1")
        Me.SevButton1.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton1.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton1.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.DownUp
        Me.SevButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton1.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.SevButton1.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.SevButton1.ImageList = Me.ImageList1
        Me.SevButton1.LoadDefaults = False
        Me.SevButton1.MenuBackColor = System.Drawing.SystemColors.Control
        Me.SevButton1.MenuBackColorChecked = System.Drawing.SystemColors.MenuBar
        Me.SevButton1.MenuBackColorHover = System.Drawing.SystemColors.Highlight
        Me.SevButton1.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.SevButton1.MenuCheckMarkColorFrom = System.Drawing.SystemColors.Control
        Me.SevButton1.MenuCheckMarkColorTo = System.Drawing.SystemColors.Control
        Me.SevButton1.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton1.MenuForeColor = System.Drawing.SystemColors.ControlText
        Me.SevButton1.MenuForeColorHover = System.Drawing.SystemColors.HighlightText
        Me.SevButton1.MenuSelectedBorderColor = System.Drawing.SystemColors.Highlight
        Me.SevButton1.MenuStyle = sevSoft.sevButton.MenuStyleEnum.Custom
        Me.SevButton1.Name = "SevButton1"
        Me.SevButton1.UnderlineOnMouseMove = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "EditTask_32x32.png")
        Me.ImageList1.Images.SetKeyName(1, "ShowRulerHS.png")
        Me.ImageList1.Images.SetKeyName(2, "126_Edit_32x32_72.png")
        Me.ImageList1.Images.SetKeyName(3, "Line01.bmp")
        Me.ImageList1.Images.SetKeyName(4, "IssueTracking_32x32.png")
        Me.ImageList1.Images.SetKeyName(5, "Datagrid.png")
        Me.ImageList1.Images.SetKeyName(6, "GraphHH.bmp")
        Me.ImageList1.Images.SetKeyName(7, "preferences.png")
        Me.ImageList1.Images.SetKeyName(8, "arrow-right-3.png")
        '
        'SevButton2
        '
        Me.SevButton2.AutoEllipsis = True
        Me.SevButton2.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton2.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton2.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton2.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton2.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton2.BoldOnMouseMove = True
        Me.SevButton2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton2.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton2.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.RoundedShowBorder
        Me.SevButton2.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.SevButton2.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        resources.ApplyResources(Me.SevButton2, "SevButton2")
        Me.SevButton2.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton2.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton2.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Large
        Me.SevButton2.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.DownUp
        Me.SevButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton2.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.SevButton2.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.SevButton2.LoadDefaults = False
        Me.SevButton2.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton2.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton2.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton2.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.SevButton2.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton2.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton2.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton2.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton2.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton2.MenuStyle = sevSoft.sevButton.MenuStyleEnum.Custom
        Me.SevButton2.Name = "SevButton2"
        Me.SevButton2.ShowFocusRect = False
        Me.SevButton2.UnderlineOnMouseMove = True
        '
        'SevButton3
        '
        Me.SevButton3.AutoEllipsis = True
        Me.SevButton3.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton3.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton3.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton3.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton3.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton3.BoldOnMouseMove = True
        Me.SevButton3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton3.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton3.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.RoundedShowBorder
        Me.SevButton3.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.SevButton3.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        resources.ApplyResources(Me.SevButton3, "SevButton3")
        Me.SevButton3.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton3.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton3.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Large
        Me.SevButton3.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.DownUp
        Me.SevButton3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton3.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.SevButton3.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.SevButton3.LoadDefaults = False
        Me.SevButton3.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton3.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton3.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton3.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.SevButton3.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton3.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton3.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton3.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton3.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton3.MenuStyle = sevSoft.sevButton.MenuStyleEnum.Custom
        Me.SevButton3.Name = "SevButton3"
        Me.SevButton3.ShowFocusRect = False
        Me.SevButton3.UnderlineOnMouseMove = True
        '
        'SevButton4
        '
        Me.SevButton4.AutoEllipsis = True
        Me.SevButton4.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton4.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton4.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton4.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton4.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton4.BoldOnMouseMove = True
        Me.SevButton4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton4.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton4.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.RoundedShowBorder
        Me.SevButton4.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.SevButton4.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        resources.ApplyResources(Me.SevButton4, "SevButton4")
        Me.SevButton4.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton4.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton4.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Large
        Me.SevButton4.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.DownUp
        Me.SevButton4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton4.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.SevButton4.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.SevButton4.LoadDefaults = False
        Me.SevButton4.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton4.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton4.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton4.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.SevButton4.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton4.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton4.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton4.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton4.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton4.MenuStyle = sevSoft.sevButton.MenuStyleEnum.Custom
        Me.SevButton4.Name = "SevButton4"
        Me.SevButton4.ShowFocusRect = False
        Me.SevButton4.UnderlineOnMouseMove = True
        '
        'SevButton5
        '
        Me.SevButton5.AutoEllipsis = True
        Me.SevButton5.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton5.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton5.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton5.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton5.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton5.BoldOnMouseMove = True
        Me.SevButton5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton5.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton5.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.RoundedShowBorder
        Me.SevButton5.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.SevButton5.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        resources.ApplyResources(Me.SevButton5, "SevButton5")
        Me.SevButton5.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton5.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton5.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Large
        Me.SevButton5.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.DownUp
        Me.SevButton5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton5.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.SevButton5.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.SevButton5.LoadDefaults = False
        Me.SevButton5.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton5.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton5.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton5.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.SevButton5.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton5.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SevButton5.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton5.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton5.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton5.MenuStyle = sevSoft.sevButton.MenuStyleEnum.Custom
        Me.SevButton5.Name = "SevButton5"
        Me.SevButton5.ShowFocusRect = False
        Me.SevButton5.UnderlineOnMouseMove = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'OutBar1
        '
        Me.OutBar1.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OutBar1.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.OutBar1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        resources.ApplyResources(Me.OutBar1, "OutBar1")
        Me.OutBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.GroupBackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OutBar1.GroupBackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.OutBar1.GroupBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupBackColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.OutBar1.GroupBorderColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupDownColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.OutBar1.GroupDownColorTo = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.OutBar1.GroupForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.GroupForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.OutBar1.GroupForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.GroupForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.GroupForeColorSelected = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.GroupHeight = 30
        Me.OutBar1.GroupHoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.OutBar1.GroupHoverColorTo = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.OutBar1.GroupSelectedColorFrom = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.OutBar1.GroupSelectedColorTo = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.OutBar1.GroupStartUp = 1
        Me.OutBar1.GroupTextAlignment = sevSoft.OutBar.GroupItem.TextAlignment.Near
        Me.HelpProviderHG.SetHelpKeyword(Me.OutBar1, resources.GetString("OutBar1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.OutBar1, CType(resources.GetObject("OutBar1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.OutBar1.ItemBackColorCheckedFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.OutBar1.ItemBackColorCheckedTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.ItemBackColorDownFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.OutBar1.ItemBackColorDownTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.ItemBackColorHoverFrom = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.OutBar1.ItemBackColorHoverTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.ItemBorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.OutBar1.ItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.ItemForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.ItemForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.OutBar1.ItemForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.ItemForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OutBar1.ItemSize = New System.Drawing.Size(40, 40)
        Me.OutBar1.LoadDefaults = False
        Me.OutBar1.Name = "OutBar1"
        Me.HelpProviderHG.SetShowHelp(Me.OutBar1, CType(resources.GetObject("OutBar1.ShowHelp"), Boolean))
        '
        'HelpProviderHG
        '
        resources.ApplyResources(Me.HelpProviderHG, "HelpProviderHG")
        '
        'WorkplacePane
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel1)
        Me.HelpProviderHG.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Name = "WorkplacePane"
        Me.HelpProviderHG.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = True
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents OutBar1 As sevSoft.OutBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
