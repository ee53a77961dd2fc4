<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CvO_StartWizard
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CvO_StartWizard))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SevButton1 = New sevSoft.sevButton()
        Me.SevButton2 = New sevSoft.sevButton()
        Me.SevButton3 = New sevSoft.sevButton()
        Me.SevButton4 = New sevSoft.sevButton()
        Me.SevButton5 = New sevSoft.sevButton()
        Me.SevButton6 = New sevSoft.sevButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.35484!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.64516!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton4, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton5, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.SevButton6, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBox1, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.WebBrowser1, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(806, 587)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(657, 549)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 35)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HelpProviderHG.SetHelpKeyword(Me.OK_Button, "CvO_StartWizard.htm#OK_Button")
        Me.HelpProviderHG.SetHelpNavigator(Me.OK_Button, System.Windows.Forms.HelpNavigator.Topic)
        Me.OK_Button.Location = New System.Drawing.Point(3, 6)
        Me.OK_Button.Name = "OK_Button"
        Me.HelpProviderHG.SetShowHelp(Me.OK_Button, True)
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProviderHG.SetHelpKeyword(Me.Cancel_Button, "CvO_StartWizard.htm#Cancel_Button")
        Me.HelpProviderHG.SetHelpNavigator(Me.Cancel_Button, System.Windows.Forms.HelpNavigator.Topic)
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 6)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.HelpProviderHG.SetShowHelp(Me.Cancel_Button, True)
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'SevButton1
        '
        Me.SevButton1.AutoEllipsis = True
        Me.SevButton1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.SevButton1.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton1.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton1.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton1.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton1.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SevButton1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton1.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton1.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatStandard
        Me.SevButton1.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.OfficeLike2007New
        Me.SevButton1.ButtonType = sevSoft.sevButton.ButtonTypeEnum.Button
        Me.SevButton1.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton1.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.SevButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SevButton1.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton1.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton1.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Without
        Me.SevButton1.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.No
        Me.SevButton1.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.SevButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SevButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton1.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProviderHG.SetHelpKeyword(Me.SevButton1, "CvO_StartWizard.htm#SevButton1")
        Me.HelpProviderHG.SetHelpNavigator(Me.SevButton1, System.Windows.Forms.HelpNavigator.Topic)
        Me.SevButton1.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton1.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton1.LoadDefaults = False
        Me.SevButton1.Location = New System.Drawing.Point(3, 3)
        Me.SevButton1.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.SevButton1.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton1.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton1.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton1.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton1.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton1.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton1.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton1.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.SevButton1.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeLike2007New
        Me.SevButton1.Name = "SevButton1"
        Me.HelpProviderHG.SetShowHelp(Me.SevButton1, True)
        Me.SevButton1.Size = New System.Drawing.Size(150, 85)
        Me.SevButton1.TabIndex = 0
        Me.SevButton1.Text = "Direkt beginnen"
        Me.SevButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'SevButton2
        '
        Me.SevButton2.AutoEllipsis = True
        Me.SevButton2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.SevButton2.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton2.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton2.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton2.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton2.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SevButton2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton2.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton2.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatStandard
        Me.SevButton2.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.OfficeLike2007New
        Me.SevButton2.ButtonType = sevSoft.sevButton.ButtonTypeEnum.Button
        Me.SevButton2.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton2.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.SevButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SevButton2.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton2.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton2.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Without
        Me.SevButton2.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.No
        Me.SevButton2.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.SevButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SevButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton2.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProviderHG.SetHelpKeyword(Me.SevButton2, "CvO_StartWizard.htm#SevButton2")
        Me.HelpProviderHG.SetHelpNavigator(Me.SevButton2, System.Windows.Forms.HelpNavigator.Topic)
        Me.SevButton2.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton2.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton2.LoadDefaults = False
        Me.SevButton2.Location = New System.Drawing.Point(3, 94)
        Me.SevButton2.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.SevButton2.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton2.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton2.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton2.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton2.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton2.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton2.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton2.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.SevButton2.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeLike2007New
        Me.SevButton2.Name = "SevButton2"
        Me.HelpProviderHG.SetShowHelp(Me.SevButton2, True)
        Me.SevButton2.Size = New System.Drawing.Size(150, 85)
        Me.SevButton2.TabIndex = 1
        Me.SevButton2.Text = "Erste Schritte"
        Me.SevButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'SevButton3
        '
        Me.SevButton3.AutoEllipsis = True
        Me.SevButton3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.SevButton3.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton3.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton3.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton3.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton3.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SevButton3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton3.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton3.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatStandard
        Me.SevButton3.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.OfficeLike2007New
        Me.SevButton3.ButtonType = sevSoft.sevButton.ButtonTypeEnum.Button
        Me.SevButton3.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton3.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton3.Cursor = System.Windows.Forms.Cursors.Default
        Me.SevButton3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SevButton3.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton3.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton3.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Without
        Me.SevButton3.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.No
        Me.SevButton3.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.SevButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SevButton3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton3.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProviderHG.SetHelpKeyword(Me.SevButton3, "CvO_StartWizard.htm#SevButton3")
        Me.HelpProviderHG.SetHelpNavigator(Me.SevButton3, System.Windows.Forms.HelpNavigator.Topic)
        Me.SevButton3.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton3.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton3.LoadDefaults = False
        Me.SevButton3.Location = New System.Drawing.Point(3, 185)
        Me.SevButton3.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.SevButton3.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton3.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton3.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton3.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton3.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton3.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton3.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton3.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.SevButton3.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeLike2007New
        Me.SevButton3.Name = "SevButton3"
        Me.HelpProviderHG.SetShowHelp(Me.SevButton3, True)
        Me.SevButton3.Size = New System.Drawing.Size(150, 85)
        Me.SevButton3.TabIndex = 2
        Me.SevButton3.Text = "Handbuch"
        Me.SevButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'SevButton4
        '
        Me.SevButton4.AutoEllipsis = True
        Me.SevButton4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.SevButton4.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton4.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton4.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton4.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton4.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SevButton4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton4.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton4.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatStandard
        Me.SevButton4.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.OfficeLike2007New
        Me.SevButton4.ButtonType = sevSoft.sevButton.ButtonTypeEnum.Button
        Me.SevButton4.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton4.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton4.Cursor = System.Windows.Forms.Cursors.Default
        Me.SevButton4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SevButton4.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton4.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton4.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Without
        Me.SevButton4.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.No
        Me.SevButton4.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.SevButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SevButton4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton4.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProviderHG.SetHelpKeyword(Me.SevButton4, "CvO_StartWizard.htm#SevButton4")
        Me.HelpProviderHG.SetHelpNavigator(Me.SevButton4, System.Windows.Forms.HelpNavigator.Topic)
        Me.SevButton4.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton4.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton4.LoadDefaults = False
        Me.SevButton4.Location = New System.Drawing.Point(3, 276)
        Me.SevButton4.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.SevButton4.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton4.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton4.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton4.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton4.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton4.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton4.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton4.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.SevButton4.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeLike2007New
        Me.SevButton4.Name = "SevButton4"
        Me.HelpProviderHG.SetShowHelp(Me.SevButton4, True)
        Me.SevButton4.Size = New System.Drawing.Size(150, 85)
        Me.SevButton4.TabIndex = 3
        Me.SevButton4.Text = "Support Forum"
        Me.SevButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'SevButton5
        '
        Me.SevButton5.AutoEllipsis = True
        Me.SevButton5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.SevButton5.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton5.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton5.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton5.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton5.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SevButton5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton5.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton5.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatStandard
        Me.SevButton5.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.OfficeLike2007New
        Me.SevButton5.ButtonType = sevSoft.sevButton.ButtonTypeEnum.Button
        Me.SevButton5.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton5.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton5.Cursor = System.Windows.Forms.Cursors.Default
        Me.SevButton5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SevButton5.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton5.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton5.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Without
        Me.SevButton5.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.No
        Me.SevButton5.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.SevButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SevButton5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton5.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProviderHG.SetHelpKeyword(Me.SevButton5, "CvO_StartWizard.htm#SevButton5")
        Me.HelpProviderHG.SetHelpNavigator(Me.SevButton5, System.Windows.Forms.HelpNavigator.Topic)
        Me.SevButton5.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton5.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton5.LoadDefaults = False
        Me.SevButton5.Location = New System.Drawing.Point(3, 367)
        Me.SevButton5.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.SevButton5.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton5.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton5.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton5.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton5.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton5.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton5.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton5.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.SevButton5.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeLike2007New
        Me.SevButton5.Name = "SevButton5"
        Me.HelpProviderHG.SetShowHelp(Me.SevButton5, True)
        Me.SevButton5.Size = New System.Drawing.Size(150, 85)
        Me.SevButton5.TabIndex = 4
        Me.SevButton5.Text = "Videos"
        Me.SevButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'SevButton6
        '
        Me.SevButton6.AutoEllipsis = True
        Me.SevButton6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.SevButton6.BackColorDisabledFrom = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton6.BackColorDisabledTo = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.SevButton6.BackColorFrom = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton6.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SevButton6.BackColorTo = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SevButton6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SevButton6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton6.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.SevButton6.BorderColorFocus = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton6.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton6.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatStandard
        Me.SevButton6.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.OfficeLike2007New
        Me.SevButton6.ButtonType = sevSoft.sevButton.ButtonTypeEnum.Button
        Me.SevButton6.CheckedBackColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton6.CheckedBackColorTo = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton6.Cursor = System.Windows.Forms.Cursors.Default
        Me.SevButton6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SevButton6.DownColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton6.DownColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton6.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Without
        Me.SevButton6.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.No
        Me.SevButton6.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.SevButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SevButton6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton6.ForeColorChecked = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton6.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.SevButton6.ForeColorDown = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton6.ForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProviderHG.SetHelpKeyword(Me.SevButton6, "CvO_StartWizard.htm#SevButton6")
        Me.HelpProviderHG.SetHelpNavigator(Me.SevButton6, System.Windows.Forms.HelpNavigator.Topic)
        Me.SevButton6.HoverColorFrom = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton6.HoverColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.SevButton6.LoadDefaults = False
        Me.SevButton6.Location = New System.Drawing.Point(3, 458)
        Me.SevButton6.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.SevButton6.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.SevButton6.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.SevButton6.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.SevButton6.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton6.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SevButton6.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SevButton6.MenuForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton6.MenuForeColorHover = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SevButton6.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.SevButton6.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeLike2007New
        Me.SevButton6.Name = "SevButton6"
        Me.HelpProviderHG.SetShowHelp(Me.SevButton6, True)
        Me.SevButton6.Size = New System.Drawing.Size(150, 85)
        Me.SevButton6.TabIndex = 5
        Me.SevButton6.Text = "Beispiele"
        Me.SevButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.HelpProviderHG.SetHelpKeyword(Me.CheckBox1, "CvO_StartWizard.htm#CheckBox1")
        Me.HelpProviderHG.SetHelpNavigator(Me.CheckBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBox1.Location = New System.Drawing.Point(3, 549)
        Me.CheckBox1.Name = "CheckBox1"
        Me.HelpProviderHG.SetShowHelp(Me.CheckBox1, True)
        Me.CheckBox1.Size = New System.Drawing.Size(139, 35)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Beim Start nicht öffnen?"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpProviderHG.SetHelpKeyword(Me.WebBrowser1, "CvO_StartWizard.htm#WebBrowser1")
        Me.HelpProviderHG.SetHelpNavigator(Me.WebBrowser1, System.Windows.Forms.HelpNavigator.Topic)
        Me.WebBrowser1.Location = New System.Drawing.Point(159, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.TableLayoutPanel2.SetRowSpan(Me.WebBrowser1, 6)
        Me.HelpProviderHG.SetShowHelp(Me.WebBrowser1, True)
        Me.WebBrowser1.Size = New System.Drawing.Size(644, 540)
        Me.WebBrowser1.TabIndex = 6
        '
        'HelpProviderHG
        '
        Me.HelpProviderHG.HelpNamespace = "ChartvizerOffice.chm"
        '
        'CvO_StartWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 587)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.HelpProviderHG.SetHelpKeyword(Me, "CvO_StartWizard.htm")
        Me.HelpProviderHG.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "CvO_StartWizard"
        Me.HelpProviderHG.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Chartvizer Office Starter Wizard"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents SevButton1 As sevSoft.sevButton
    Friend WithEvents SevButton2 As sevSoft.sevButton
    Friend WithEvents SevButton3 As sevSoft.sevButton
    Friend WithEvents SevButton4 As sevSoft.sevButton
    Friend WithEvents SevButton5 As sevSoft.sevButton
    Friend WithEvents SevButton6 As sevSoft.sevButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider

End Class
