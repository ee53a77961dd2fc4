Partial Class CvO_AddSeries
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' Start: data by columns, the start gallery, no type chosen, the numbers of the data's columns
        If Not RadioButton1.Checked Then RadioButton2.Checked = True
        ChangeSeriesOffer("Back")
        ImportSeriesTyp = ""
        CvO_AddSeriesShowValues()
        CvO_AddSeriesFillColumns()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CvO_AddSeries))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ChartListBox1 = New Steema.TeeChart.ChartListBox(Me.components)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.RadButton3GraphenErstellen = New Telerik.WinControls.UI.RadButton()
        Me.RadButton5 = New Telerik.WinControls.UI.RadButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GalleryPanel5 = New Steema.TeeChart.GalleryPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.RadDropDownButton2Variablen = New Telerik.WinControls.UI.RadDropDownButton()
        Me.RadMenuButtonItem1 = New Telerik.WinControls.UI.RadMenuButtonItem()
        Me.RadMenuButtonItem2 = New Telerik.WinControls.UI.RadMenuButtonItem()
        Me.RadMenuButtonItem3 = New Telerik.WinControls.UI.RadMenuButtonItem()
        Me.RadMenuButtonItem4 = New Telerik.WinControls.UI.RadMenuButtonItem()
        Me.RadMenuButtonItem5 = New Telerik.WinControls.UI.RadMenuButtonItem()
        Me.RadButton3Variablen = New Telerik.WinControls.UI.RadButton()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton3 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton4 = New Telerik.WinControls.UI.RadButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.TChart1 = New Steema.TeeChart.TChart()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadContextMenuManager = New Telerik.WinControls.UI.RadContextMenuManager()
        Me.RadContextMenu = New Telerik.WinControls.UI.RadContextMenu(Me.components)
        Me.RadContextMenu1 = New Telerik.WinControls.UI.RadContextMenu(Me.components)
        Me.RadMainContext = New Telerik.WinControls.UI.RadContextMenu(Me.components)
        Me.ChartPaneBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChartPaneBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton3GraphenErstellen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownButton2Variablen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton3Variablen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageView1.SuspendLayout()
        Me.RadPageViewPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage2.SuspendLayout()
        CType(Me.ChartPaneBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartPaneBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox3, 1, 1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.HelpProviderHG.SetShowHelp(Me.TableLayoutPanel2, CType(resources.GetObject("TableLayoutPanel2.ShowHelp"), Boolean))
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel4)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.TableLayoutPanel2.SetRowSpan(Me.GroupBox1, 2)
        Me.HelpProviderHG.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        '
        'TableLayoutPanel4
        '
        resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
        Me.TableLayoutPanel4.Controls.Add(Me.RadioButton1, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.RadioButton2, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBox1, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.ChartListBox1, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label12, 2, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.Label11, 2, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.Label10, 2, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label9, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBox6, 3, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBox5, 3, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBox4, 3, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBox3, 3, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBox2, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label8, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.CheckBox1, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox3, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PictureBox2, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PictureBox4, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox4, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lbl1, 2, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBox7, 3, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.RadButton3GraphenErstellen, 2, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.RadButton5, 0, 11)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.HelpProviderHG.SetShowHelp(Me.TableLayoutPanel4, CType(resources.GetObject("TableLayoutPanel4.ShowHelp"), Boolean))
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.HelpProviderHG.SetHelpKeyword(Me.RadioButton1, resources.GetString("RadioButton1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.RadioButton1, CType(resources.GetObject("RadioButton1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.RadioButton1.Name = "RadioButton1"
        Me.HelpProviderHG.SetShowHelp(Me.RadioButton1, CType(resources.GetObject("RadioButton1.ShowHelp"), Boolean))
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.HelpProviderHG.SetHelpKeyword(Me.RadioButton2, resources.GetString("RadioButton2.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.RadioButton2, CType(resources.GetObject("RadioButton2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.RadioButton2.Name = "RadioButton2"
        Me.HelpProviderHG.SetShowHelp(Me.RadioButton2, CType(resources.GetObject("RadioButton2.ShowHelp"), Boolean))
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProviderHG.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ComboBox1, resources.GetString("ComboBox1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ComboBox1, CType(resources.GetObject("ComboBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ComboBox1.Name = "ComboBox1"
        Me.HelpProviderHG.SetShowHelp(Me.ComboBox1, CType(resources.GetObject("ComboBox1.ShowHelp"), Boolean))
        '
        'ChartListBox1
        '
        Me.ChartListBox1.AllowDrop = True
        Me.ChartListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TableLayoutPanel4.SetColumnSpan(Me.ChartListBox1, 2)
        resources.ApplyResources(Me.ChartListBox1, "ChartListBox1")
        Me.ChartListBox1.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ChartListBox1, resources.GetString("ChartListBox1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ChartListBox1, CType(resources.GetObject("ChartListBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ChartListBox1.MultiSelect = False
        Me.ChartListBox1.Name = "ChartListBox1"
        Me.ChartListBox1.OtherItems = Nothing
        Me.TableLayoutPanel4.SetRowSpan(Me.ChartListBox1, 8)
        Me.ChartListBox1.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.HelpProviderHG.SetShowHelp(Me.ChartListBox1, CType(resources.GetObject("ChartListBox1.ShowHelp"), Boolean))
        Me.ChartListBox1.ShowSeriesColor = False
        Me.ChartListBox1.ShowSeriesIcon = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProviderHG.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProviderHG.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProviderHG.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProviderHG.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'ComboBox6
        '
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ComboBox6, resources.GetString("ComboBox6.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ComboBox6, CType(resources.GetObject("ComboBox6.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ComboBox6.Name = "ComboBox6"
        Me.HelpProviderHG.SetShowHelp(Me.ComboBox6, CType(resources.GetObject("ComboBox6.ShowHelp"), Boolean))
        '
        'ComboBox5
        '
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ComboBox5, resources.GetString("ComboBox5.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ComboBox5, CType(resources.GetObject("ComboBox5.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ComboBox5.Name = "ComboBox5"
        Me.HelpProviderHG.SetShowHelp(Me.ComboBox5, CType(resources.GetObject("ComboBox5.ShowHelp"), Boolean))
        '
        'ComboBox4
        '
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ComboBox4, resources.GetString("ComboBox4.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ComboBox4, CType(resources.GetObject("ComboBox4.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ComboBox4.Name = "ComboBox4"
        Me.HelpProviderHG.SetShowHelp(Me.ComboBox4, CType(resources.GetObject("ComboBox4.ShowHelp"), Boolean))
        '
        'ComboBox3
        '
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ComboBox3, resources.GetString("ComboBox3.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ComboBox3, CType(resources.GetObject("ComboBox3.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ComboBox3.Name = "ComboBox3"
        Me.HelpProviderHG.SetShowHelp(Me.ComboBox3, CType(resources.GetObject("ComboBox3.ShowHelp"), Boolean))
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ComboBox2, resources.GetString("ComboBox2.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ComboBox2, CType(resources.GetObject("ComboBox2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ComboBox2.Name = "ComboBox2"
        Me.HelpProviderHG.SetShowHelp(Me.ComboBox2, CType(resources.GetObject("ComboBox2.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProviderHG.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.TableLayoutPanel4.SetColumnSpan(Me.CheckBox1, 2)
        Me.HelpProviderHG.SetHelpKeyword(Me.CheckBox1, resources.GetString("CheckBox1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.CheckBox1, CType(resources.GetObject("CheckBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.CheckBox1.Name = "CheckBox1"
        Me.HelpProviderHG.SetShowHelp(Me.CheckBox1, CType(resources.GetObject("CheckBox1.ShowHelp"), Boolean))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.AllowDrop = True
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TableLayoutPanel4.SetColumnSpan(Me.TextBox3, 2)
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.HelpProviderHG.SetShowHelp(Me.TextBox3, CType(resources.GetObject("TextBox3.ShowHelp"), Boolean))
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.HelpProviderHG.SetShowHelp(Me.PictureBox2, CType(resources.GetObject("PictureBox2.ShowHelp"), Boolean))
        Me.PictureBox2.TabStop = False
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.HelpProviderHG.SetShowHelp(Me.PictureBox4, CType(resources.GetObject("PictureBox4.ShowHelp"), Boolean))
        Me.PictureBox4.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TableLayoutPanel4.SetColumnSpan(Me.TextBox4, 2)
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.HelpProviderHG.SetShowHelp(Me.TextBox4, CType(resources.GetObject("TextBox4.ShowHelp"), Boolean))
        '
        'lbl1
        '
        resources.ApplyResources(Me.lbl1, "lbl1")
        Me.lbl1.Name = "lbl1"
        Me.HelpProviderHG.SetShowHelp(Me.lbl1, CType(resources.GetObject("lbl1.ShowHelp"), Boolean))
        '
        'ComboBox7
        '
        resources.ApplyResources(Me.ComboBox7, "ComboBox7")
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Name = "ComboBox7"
        Me.HelpProviderHG.SetShowHelp(Me.ComboBox7, CType(resources.GetObject("ComboBox7.ShowHelp"), Boolean))
        '
        'RadButton3GraphenErstellen
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.RadButton3GraphenErstellen, 2)
        resources.ApplyResources(Me.RadButton3GraphenErstellen, "RadButton3GraphenErstellen")
        Me.RadButton3GraphenErstellen.Name = "RadButton3GraphenErstellen"
        Me.TableLayoutPanel4.SetRowSpan(Me.RadButton3GraphenErstellen, 2)
        Me.HelpProviderHG.SetShowHelp(Me.RadButton3GraphenErstellen, CType(resources.GetObject("RadButton3GraphenErstellen.ShowHelp"), Boolean))
        '
        'RadButton5
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.RadButton5, 2)
        resources.ApplyResources(Me.RadButton5, "RadButton5")
        Me.RadButton5.Name = "RadButton5"
        Me.TableLayoutPanel4.SetRowSpan(Me.RadButton5, 2)
        Me.HelpProviderHG.SetShowHelp(Me.RadButton5, CType(resources.GetObject("RadButton5.ShowHelp"), Boolean))
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBox2, 3)
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel3)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.HelpProviderHG.SetShowHelp(Me.GroupBox2, CType(resources.GetObject("GroupBox2.ShowHelp"), Boolean))
        Me.GroupBox2.TabStop = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.GalleryPanel5, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox1, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox3, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.RadDropDownButton2Variablen, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.RadButton3Variablen, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.RadButton1, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.RadButton2, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.RadButton3, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.RadButton4, 5, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.HelpProviderHG.SetShowHelp(Me.TableLayoutPanel3, CType(resources.GetObject("TableLayoutPanel3.ShowHelp"), Boolean))
        '
        'GalleryPanel5
        '
        resources.ApplyResources(Me.GalleryPanel5, "GalleryPanel5")
        Me.GalleryPanel5.BackColor = System.Drawing.SystemColors.Window
        Me.GalleryPanel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel3.SetColumnSpan(Me.GalleryPanel5, 6)
        Me.GalleryPanel5.DisplaySub = False
        Me.GalleryPanel5.Name = "GalleryPanel5"
        Me.GalleryPanel5.NumCols = 6
        Me.GalleryPanel5.NumRows = 1
        Me.HelpProviderHG.SetShowHelp(Me.GalleryPanel5, CType(resources.GetObject("GalleryPanel5.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.GalleryPanel5, resources.GetString("GalleryPanel5.ToolTip"))
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TableLayoutPanel3.SetColumnSpan(Me.PictureBox1, 2)
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.TableLayoutPanel3.SetRowSpan(Me.PictureBox1, 2)
        Me.HelpProviderHG.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.AllowDrop = True
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.HelpProviderHG.SetShowHelp(Me.TextBox2, CType(resources.GetObject("TextBox2.ShowHelp"), Boolean))
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.TableLayoutPanel3.SetRowSpan(Me.PictureBox3, 2)
        Me.HelpProviderHG.SetShowHelp(Me.PictureBox3, CType(resources.GetObject("PictureBox3.ShowHelp"), Boolean))
        Me.PictureBox3.TabStop = False
        '
        'RadDropDownButton2Variablen
        '
        Me.RadDropDownButton2Variablen.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuButtonItem1, Me.RadMenuButtonItem2, Me.RadMenuButtonItem3, Me.RadMenuButtonItem4, Me.RadMenuButtonItem5})
        resources.ApplyResources(Me.RadDropDownButton2Variablen, "RadDropDownButton2Variablen")
        Me.RadDropDownButton2Variablen.Name = "RadDropDownButton2Variablen"
        Me.HelpProviderHG.SetShowHelp(Me.RadDropDownButton2Variablen, CType(resources.GetObject("RadDropDownButton2Variablen.ShowHelp"), Boolean))
        '
        'RadMenuButtonItem1
        '
        resources.ApplyResources(Me.RadMenuButtonItem1, "RadMenuButtonItem1")
        Me.RadMenuButtonItem1.AutoSize = True
        Me.RadMenuButtonItem1.ButtonElement.Alignment = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.Alignment"), System.Drawing.ContentAlignment)
        Me.RadMenuButtonItem1.ButtonElement.AngleTransform = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.AngleTransform"), Single)
        Me.RadMenuButtonItem1.ButtonElement.FlipText = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.FlipText"), Boolean)
        Me.RadMenuButtonItem1.ButtonElement.Image = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.Image"), System.Drawing.Image)
        Me.RadMenuButtonItem1.ButtonElement.ImageIndex = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.ImageIndex"), Integer)
        Me.RadMenuButtonItem1.ButtonElement.ImageKey = resources.GetString("RadMenuButtonItem1.ButtonElement.ImageKey")
        Me.RadMenuButtonItem1.ButtonElement.Margin = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.Margin"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem1.ButtonElement.Padding = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.Padding"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem1.ButtonElement.RightToLeft = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.RightToLeft"), Boolean)
        Me.RadMenuButtonItem1.ButtonElement.TextOrientation = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.TextOrientation"), System.Windows.Forms.Orientation)
        Me.RadMenuButtonItem1.Image = My.Resources.Resources.Bar3D
        Me.RadMenuButtonItem1.MinSize = New System.Drawing.Size(137, 15)
        Me.RadMenuButtonItem1.Name = "RadMenuButtonItem1"
        Me.RadMenuButtonItem1.StretchHorizontally = True
        Me.RadMenuButtonItem1.StretchVertically = True
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.Image1"), System.Drawing.Image)
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageIndex = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.ImageIndex1"), Integer)
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageKey = resources.GetString("RadMenuButtonItem1.ButtonElement.ImageKey1")
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).TextOrientation = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.TextOrientation1"), System.Windows.Forms.Orientation)
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).FlipText = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.FlipText1"), Boolean)
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Padding = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.Padding1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Margin = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.Margin1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Alignment = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.Alignment1"), System.Drawing.ContentAlignment)
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).RightToLeft = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.RightToLeft1"), Boolean)
        DirectCast(Me.RadMenuButtonItem1.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).AngleTransform = CType(resources.GetObject("RadMenuButtonItem1.ButtonElement.AngleTransform1"), Single)
        '
        'RadMenuButtonItem2
        '
        resources.ApplyResources(Me.RadMenuButtonItem2, "RadMenuButtonItem2")
        Me.RadMenuButtonItem2.ButtonElement.Alignment = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.Alignment"), System.Drawing.ContentAlignment)
        Me.RadMenuButtonItem2.ButtonElement.AngleTransform = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.AngleTransform"), Single)
        Me.RadMenuButtonItem2.ButtonElement.FlipText = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.FlipText"), Boolean)
        Me.RadMenuButtonItem2.ButtonElement.Image = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.Image"), System.Drawing.Image)
        Me.RadMenuButtonItem2.ButtonElement.ImageIndex = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.ImageIndex"), Integer)
        Me.RadMenuButtonItem2.ButtonElement.ImageKey = resources.GetString("RadMenuButtonItem2.ButtonElement.ImageKey")
        Me.RadMenuButtonItem2.ButtonElement.Margin = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.Margin"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem2.ButtonElement.Padding = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.Padding"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem2.ButtonElement.RightToLeft = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.RightToLeft"), Boolean)
        Me.RadMenuButtonItem2.ButtonElement.TextOrientation = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.TextOrientation"), System.Windows.Forms.Orientation)
        Me.RadMenuButtonItem2.Image = My.Resources.Resources.Line
        Me.RadMenuButtonItem2.Name = "RadMenuButtonItem2"
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.Image1"), System.Drawing.Image)
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageIndex = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.ImageIndex1"), Integer)
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageKey = resources.GetString("RadMenuButtonItem2.ButtonElement.ImageKey1")
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).TextOrientation = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.TextOrientation1"), System.Windows.Forms.Orientation)
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).FlipText = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.FlipText1"), Boolean)
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Padding = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.Padding1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Margin = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.Margin1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Alignment = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.Alignment1"), System.Drawing.ContentAlignment)
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).RightToLeft = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.RightToLeft1"), Boolean)
        DirectCast(Me.RadMenuButtonItem2.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).AngleTransform = CType(resources.GetObject("RadMenuButtonItem2.ButtonElement.AngleTransform1"), Single)
        '
        'RadMenuButtonItem3
        '
        resources.ApplyResources(Me.RadMenuButtonItem3, "RadMenuButtonItem3")
        Me.RadMenuButtonItem3.ButtonElement.Alignment = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.Alignment"), System.Drawing.ContentAlignment)
        Me.RadMenuButtonItem3.ButtonElement.AngleTransform = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.AngleTransform"), Single)
        Me.RadMenuButtonItem3.ButtonElement.FlipText = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.FlipText"), Boolean)
        Me.RadMenuButtonItem3.ButtonElement.Image = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.Image"), System.Drawing.Image)
        Me.RadMenuButtonItem3.ButtonElement.ImageIndex = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.ImageIndex"), Integer)
        Me.RadMenuButtonItem3.ButtonElement.ImageKey = resources.GetString("RadMenuButtonItem3.ButtonElement.ImageKey")
        Me.RadMenuButtonItem3.ButtonElement.Margin = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.Margin"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem3.ButtonElement.Padding = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.Padding"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem3.ButtonElement.RightToLeft = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.RightToLeft"), Boolean)
        Me.RadMenuButtonItem3.ButtonElement.TextOrientation = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.TextOrientation"), System.Windows.Forms.Orientation)
        Me.RadMenuButtonItem3.Image = My.Resources.Resources.office_chart_polar_stacked
        Me.RadMenuButtonItem3.Name = "RadMenuButtonItem3"
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.Image1"), System.Drawing.Image)
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageIndex = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.ImageIndex1"), Integer)
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageKey = resources.GetString("RadMenuButtonItem3.ButtonElement.ImageKey1")
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).TextOrientation = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.TextOrientation1"), System.Windows.Forms.Orientation)
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).FlipText = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.FlipText1"), Boolean)
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Padding = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.Padding1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Margin = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.Margin1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Alignment = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.Alignment1"), System.Drawing.ContentAlignment)
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).RightToLeft = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.RightToLeft1"), Boolean)
        DirectCast(Me.RadMenuButtonItem3.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).AngleTransform = CType(resources.GetObject("RadMenuButtonItem3.ButtonElement.AngleTransform1"), Single)
        '
        'RadMenuButtonItem4
        '
        resources.ApplyResources(Me.RadMenuButtonItem4, "RadMenuButtonItem4")
        Me.RadMenuButtonItem4.ButtonElement.Alignment = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.Alignment"), System.Drawing.ContentAlignment)
        Me.RadMenuButtonItem4.ButtonElement.AngleTransform = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.AngleTransform"), Single)
        Me.RadMenuButtonItem4.ButtonElement.FlipText = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.FlipText"), Boolean)
        Me.RadMenuButtonItem4.ButtonElement.Image = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.Image"), System.Drawing.Image)
        Me.RadMenuButtonItem4.ButtonElement.ImageIndex = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.ImageIndex"), Integer)
        Me.RadMenuButtonItem4.ButtonElement.ImageKey = resources.GetString("RadMenuButtonItem4.ButtonElement.ImageKey")
        Me.RadMenuButtonItem4.ButtonElement.Margin = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.Margin"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem4.ButtonElement.Padding = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.Padding"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem4.ButtonElement.RightToLeft = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.RightToLeft"), Boolean)
        Me.RadMenuButtonItem4.ButtonElement.TextOrientation = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.TextOrientation"), System.Windows.Forms.Orientation)
        Me.RadMenuButtonItem4.Image = My.Resources.Resources.Area
        Me.RadMenuButtonItem4.MinSize = New System.Drawing.Size(137, 0)
        Me.RadMenuButtonItem4.Name = "RadMenuButtonItem4"
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.Image1"), System.Drawing.Image)
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageIndex = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.ImageIndex1"), Integer)
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageKey = resources.GetString("RadMenuButtonItem4.ButtonElement.ImageKey1")
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).TextOrientation = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.TextOrientation1"), System.Windows.Forms.Orientation)
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).FlipText = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.FlipText1"), Boolean)
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Padding = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.Padding1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Margin = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.Margin1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Alignment = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.Alignment1"), System.Drawing.ContentAlignment)
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).RightToLeft = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.RightToLeft1"), Boolean)
        DirectCast(Me.RadMenuButtonItem4.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).AngleTransform = CType(resources.GetObject("RadMenuButtonItem4.ButtonElement.AngleTransform1"), Single)
        '
        'RadMenuButtonItem5
        '
        resources.ApplyResources(Me.RadMenuButtonItem5, "RadMenuButtonItem5")
        Me.RadMenuButtonItem5.ButtonElement.Alignment = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.Alignment"), System.Drawing.ContentAlignment)
        Me.RadMenuButtonItem5.ButtonElement.AngleTransform = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.AngleTransform"), Single)
        Me.RadMenuButtonItem5.ButtonElement.FlipText = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.FlipText"), Boolean)
        Me.RadMenuButtonItem5.ButtonElement.Image = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.Image"), System.Drawing.Image)
        Me.RadMenuButtonItem5.ButtonElement.ImageIndex = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.ImageIndex"), Integer)
        Me.RadMenuButtonItem5.ButtonElement.ImageKey = resources.GetString("RadMenuButtonItem5.ButtonElement.ImageKey")
        Me.RadMenuButtonItem5.ButtonElement.Margin = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.Margin"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem5.ButtonElement.Padding = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.Padding"), System.Windows.Forms.Padding)
        Me.RadMenuButtonItem5.ButtonElement.RightToLeft = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.RightToLeft"), Boolean)
        Me.RadMenuButtonItem5.ButtonElement.TextOrientation = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.TextOrientation"), System.Windows.Forms.Orientation)
        Me.RadMenuButtonItem5.Image = My.Resources.Resources.Donut
        Me.RadMenuButtonItem5.MinSize = New System.Drawing.Size(137, 0)
        Me.RadMenuButtonItem5.Name = "RadMenuButtonItem5"
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.Image1"), System.Drawing.Image)
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageIndex = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.ImageIndex1"), Integer)
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ImageKey = resources.GetString("RadMenuButtonItem5.ButtonElement.ImageKey1")
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).TextOrientation = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.TextOrientation1"), System.Windows.Forms.Orientation)
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).FlipText = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.FlipText1"), Boolean)
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Padding = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.Padding1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Margin = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.Margin1"), System.Windows.Forms.Padding)
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).Alignment = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.Alignment1"), System.Drawing.ContentAlignment)
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).RightToLeft = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.RightToLeft1"), Boolean)
        DirectCast(Me.RadMenuButtonItem5.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).AngleTransform = CType(resources.GetObject("RadMenuButtonItem5.ButtonElement.AngleTransform1"), Single)
        '
        'RadButton3Variablen
        '
        resources.ApplyResources(Me.RadButton3Variablen, "RadButton3Variablen")
        Me.RadButton3Variablen.Name = "RadButton3Variablen"
        Me.HelpProviderHG.SetShowHelp(Me.RadButton3Variablen, CType(resources.GetObject("RadButton3Variablen.ShowHelp"), Boolean))
        '
        'RadButton1
        '
        resources.ApplyResources(Me.RadButton1, "RadButton1")
        Me.RadButton1.Name = "RadButton1"
        Me.HelpProviderHG.SetShowHelp(Me.RadButton1, CType(resources.GetObject("RadButton1.ShowHelp"), Boolean))
        '
        'RadButton2
        '
        resources.ApplyResources(Me.RadButton2, "RadButton2")
        Me.RadButton2.Name = "RadButton2"
        Me.HelpProviderHG.SetShowHelp(Me.RadButton2, CType(resources.GetObject("RadButton2.ShowHelp"), Boolean))
        '
        'RadButton3
        '
        resources.ApplyResources(Me.RadButton3, "RadButton3")
        Me.RadButton3.Name = "RadButton3"
        Me.HelpProviderHG.SetShowHelp(Me.RadButton3, CType(resources.GetObject("RadButton3.ShowHelp"), Boolean))
        '
        'RadButton4
        '
        resources.ApplyResources(Me.RadButton4, "RadButton4")
        Me.RadButton4.Name = "RadButton4"
        Me.HelpProviderHG.SetShowHelp(Me.RadButton4, CType(resources.GetObject("RadButton4.ShowHelp"), Boolean))
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBox3, 2)
        Me.GroupBox3.Controls.Add(Me.RadPageView1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.TableLayoutPanel2.SetRowSpan(Me.GroupBox3, 2)
        Me.HelpProviderHG.SetShowHelp(Me.GroupBox3, CType(resources.GetObject("GroupBox3.ShowHelp"), Boolean))
        Me.GroupBox3.TabStop = False
        '
        'RadPageView1
        '
        Me.RadPageView1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage1)
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage2)
        resources.ApplyResources(Me.RadPageView1, "RadPageView1")
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.RootElement.ControlBounds = New System.Drawing.Rectangle(3, 16, 525, 301)
        Me.RadPageView1.SelectedPage = Me.RadPageViewPage1
        Me.HelpProviderHG.SetShowHelp(Me.RadPageView1, CType(resources.GetObject("RadPageView1.ShowHelp"), Boolean))
        '
        'RadPageViewPage1
        '
        Me.RadPageViewPage1.Controls.Add(Me.DataGridView1)
        Me.RadPageViewPage1.ItemSize = New System.Drawing.SizeF(42.0!, 22.0!)
        resources.ApplyResources(Me.RadPageViewPage1, "RadPageViewPage1")
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.HelpProviderHG.SetShowHelp(Me.RadPageViewPage1, CType(resources.GetObject("RadPageViewPage1.ShowHelp"), Boolean))
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.HelpProviderHG.SetHelpKeyword(Me.DataGridView1, resources.GetString("DataGridView1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.DataGridView1, CType(resources.GetObject("DataGridView1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.HelpProviderHG.SetShowHelp(Me.DataGridView1, CType(resources.GetObject("DataGridView1.ShowHelp"), Boolean))
        '
        'RadPageViewPage2
        '
        Me.RadPageViewPage2.Controls.Add(Me.TChart1)
        Me.RadPageViewPage2.ItemSize = New System.Drawing.SizeF(60.0!, 22.0!)
        resources.ApplyResources(Me.RadPageViewPage2, "RadPageViewPage2")
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.HelpProviderHG.SetShowHelp(Me.RadPageViewPage2, CType(resources.GetObject("RadPageViewPage2.ShowHelp"), Boolean))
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
        Me.TChart1.Header.AdjustFrame = False
        Me.TChart1.Header.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Header.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Header.Lines = New String() {""}
        Me.TChart1.Header.Visible = False
        Me.TChart1.Legend.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Legend.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Legend.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Legend.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Legend.Visible = False
        Me.TChart1.Name = "TChart1"
        Me.TChart1.Panel.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Panel.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Panel.Bevel.Outer = Steema.TeeChart.Drawing.BevelStyles.None
        Me.TChart1.Panel.Bevel.StringColorTwo = "FFFFFFFF"
        Me.TChart1.Panel.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Panel.Brush.Gradient.Visible = False
        Me.TChart1.Panel.MarginBottom = 2.0R
        Me.TChart1.Panel.MarginLeft = 2.0R
        Me.TChart1.Panel.MarginRight = 2.0R
        Me.TChart1.Panel.MarginTop = 3.0R
        Me.HelpProviderHG.SetShowHelp(Me.TChart1, CType(resources.GetObject("TChart1.ShowHelp"), Boolean))
        Me.TChart1.SubFooter.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.SubFooter.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.SubHeader.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.SubHeader.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Back.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Back.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Back.Visible = False
        Me.TChart1.Walls.Bottom.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Bottom.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Bottom.Visible = False
        Me.TChart1.Walls.Left.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Left.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Left.Pen.Visible = False
        Me.TChart1.Walls.Left.Visible = False
        Me.TChart1.Walls.Right.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Right.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Visible = False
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
        Me.ImageList3.Images.SetKeyName(25, "dialog-ok-apply-6.png")
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.StripAmpersands = True
        '
        'HelpProviderHG
        '
        resources.ApplyResources(Me.HelpProviderHG, "HelpProviderHG")
        '
        'RadMenuItem1
        '
        resources.ApplyResources(Me.RadMenuItem1, "RadMenuItem1")
        Me.RadMenuItem1.Name = "RadMenuItem1"
        '
        'RadMenuItem2
        '
        resources.ApplyResources(Me.RadMenuItem2, "RadMenuItem2")
        Me.RadMenuItem2.Name = "RadMenuItem2"
        '
        'RadMenuItem3
        '
        resources.ApplyResources(Me.RadMenuItem3, "RadMenuItem3")
        Me.RadMenuItem3.Name = "RadMenuItem3"
        '
        'ChartPaneBindingSource
        '
        Me.ChartPaneBindingSource.DataSource = GetType(ChartPane)
        '
        'ChartPaneBindingSource1
        '
        Me.ChartPaneBindingSource1.DataSource = GetType(ChartPane)
        '
        'CvO_AddSeries
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.HelpProviderHG.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.KeyPreview = True
        Me.Name = "CvO_AddSeries"
        Me.HelpProviderHG.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton3GraphenErstellen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownButton2Variablen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton3Variablen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageView1.ResumeLayout(False)
        Me.RadPageViewPage1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage2.ResumeLayout(False)
        CType(Me.ChartPaneBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartPaneBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton3 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton4 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton5 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton3Variablen As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadDropDownButton2Variablen As Telerik.WinControls.UI.RadDropDownButton
    Friend WithEvents RadMenuButtonItem1 As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents RadMenuButtonItem2 As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents RadMenuButtonItem3 As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents RadMenuButtonItem4 As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents RadMenuButtonItem5 As Telerik.WinControls.UI.RadMenuButtonItem
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadContextMenuManager As Telerik.WinControls.UI.RadContextMenuManager
    Friend WithEvents RadContextMenu As Telerik.WinControls.UI.RadContextMenu
    Friend WithEvents RadContextMenu1 As Telerik.WinControls.UI.RadContextMenu
    Friend WithEvents RadMainContext As Telerik.WinControls.UI.RadContextMenu
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider
    Friend WithEvents ChartPaneBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ChartPaneBindingSource1 As System.Windows.Forms.BindingSource

End Class
