' Connects the Excel add-in's startup, shutdown and ribbon buttons to its task panes: the chart
' pane (item 1), workplace pane (item 2), property pane (item 4) and graph pane (item 5). On
' initialization it runs the CvO licence checks and undo cleanup, hides one ribbon tab, and
' switches the UI culture to English unless the culture is exactly de-DE. On shutdown it runs
' CvO's save reminder and then the same cleanup. Each ribbon handler reaches its panes through the
' shared CurrentInstance. It unhides and activates the pane, then selects an OutBar1 group or
' changes an axis on the series picked in the workplace list. Axis handlers treat the list index
' as an index into TChart1.Series, so the list and the series collection must stay in the same
' order.
Imports System.ComponentModel

Imports AddinExpress.MSO
Imports AddinExpress.XL
Imports AddinExpress.WD
Imports AddinExpress.XP
Imports AddinExpress.PPT
Imports AddinExpress.AC
Imports AddinExpress.OL

Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.Styles
Imports Telerik.WinControls.Enumerations

Partial Public Class AddinModule
    Inherits AddinExpress.MSO.ADXAddinModule

#Region " Add-in Express automatic code "

#Disable Warning BC42109 ' Functions without a "Return" statement will return Nothing. Consider adding a Return statement to the end of your function. If you want to return Nothing, consider adding an explicit 'Return Nothing' to avoid this warning.
    ''' <summary>
    ''' Lazily creates the designer component container on first request and hands back the same
    ''' instance on later calls, so components added by the designer share one container for the
    ''' module's lifetime.
    ''' </summary>
    Public Overrides Function GetContainer() As System.ComponentModel.IContainer
#Enable Warning BC42109 ' Functions without a "Return" statement will return Nothing. Consider adding a Return statement to the end of your function. If you want to return Nothing, consider adding an explicit 'Return Nothing' to avoid this warning.
        If components Is Nothing Then
            components = New System.ComponentModel.Container
        End If
        REM has to return any not nothing
        GetContainer = components
    End Function

    ''' <summary>
    ''' Runs when the assembly is registered for COM and delegates to Add-in Express, which records
    ''' the add-in with the Office host so it is loaded.
    ''' </summary>
    <System.Runtime.InteropServices.ComRegisterFunctionAttribute()> _
    Public Shared Sub AddinRegister(ByVal t As Type)
        AddinExpress.MSO.ADXAddinModule.ADXRegister(t)
    End Sub

    ''' <summary>
    ''' Mirror of AddinRegister: runs on COM unregistration and lets Add-in Express remove what
    ''' ADXRegister wrote.
    ''' </summary>
    <System.Runtime.InteropServices.ComUnregisterFunctionAttribute()> _
    Public Shared Sub AddinUnregister(ByVal t As Type)
        AddinExpress.MSO.ADXAddinModule.ADXUnregister(t)
    End Sub
    ''' <summary>
    ''' Overrides only to call the base removal of ribbon and command bar controls; any extra
    ''' cleanup for controls would go after this call.
    ''' </summary>
    Public Overrides Sub UninstallControls()
        MyBase.UninstallControls()
    End Sub
#End Region

    ''' <summary>
    ''' The base constructor must run before InitializeComponent, which builds the ribbon, tabs and
    ''' task pane collection items referenced by every handler below.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Typed access to the single running module. The base value is converted to AddinModule, so
    ''' the conversion fails if the running module is some other ADXAddinModule subclass.
    ''' </summary>
    Public Shared ReadOnly Property CurrentInstance() As AddinModule
        Get
            Return AddinExpress.MSO.ADXAddinModule.CurrentInstance
        End Get
    End Property
    ''' <summary>
    ''' Each host-specific property casts the same HostApplication object to one Office interface.
    ''' The cast succeeds only when that application is the host; under Excel, only ExcelApp is
    ''' usable.
    ''' </summary>
    Public ReadOnly Property AccessApp() As Microsoft.Office.Interop.Access._Application
        Get
            Return CType(Me.HostApplication, Microsoft.Office.Interop.Access._Application)
        End Get
    End Property

    Public ReadOnly Property WordApp() As Microsoft.Office.Interop.Word._Application
        Get
            Return CType(Me.HostApplication, Microsoft.Office.Interop.Word._Application)
        End Get
    End Property

    Public ReadOnly Property PowerPointApp() As Microsoft.Office.Interop.PowerPoint._Application
        Get
            Return CType(Me.HostApplication, Microsoft.Office.Interop.PowerPoint._Application)
        End Get
    End Property

    Public ReadOnly Property InfoPathApp() As Microsoft.Office.Interop.InfoPath._Application
        Get
            Return CType(Me.HostApplication, Microsoft.Office.Interop.InfoPath._Application)
        End Get
    End Property

    ''' <summary>
    ''' Shows the workplace task pane when its collection item is disabled. It reuses the existing
    ''' pane instance or creates one, then enables the pane control before calling Show. This method
    ''' has no Handles clause, so it runs only if it is attached elsewhere.
    ''' </summary>
    Private Sub AdxRibbonButton1_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean)
        Try
            ' When the item is already enabled, nothing happens and the pane is left as it is.
            If Not Me.AdxExcelTaskPanesCollectionItem2.Enabled Then
                Dim dialog As ADXExcelTaskPane = Me.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance
                If dialog Is Nothing Then
                    dialog = Me.AdxExcelTaskPanesCollectionItem2.CreateTaskPaneInstance()
                End If
                ' CreateTaskPaneInstance may still yield Nothing, so Show is only called on a real
                ' instance.
                If dialog IsNot Nothing Then
                    ' The pane is both an ADXExcelTaskPane and a WinForms Control. The DirectCast
                    ' reaches Control.Enabled so the pane accepts input before it is shown.
                    DirectCast(dialog, System.Windows.Forms.Control).Enabled = True
                    dialog.Show()
                End If
            End If
        Catch ex As Exception
            ' Failures are logged through CvO rather than raised into Excel's ribbon callback.
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    Public ReadOnly Property ExcelApp() As Microsoft.Office.Interop.Excel._Application
        Get
            Return CType(Me.HostApplication, Microsoft.Office.Interop.Excel._Application)
        End Get
    End Property

    ''' <summary>
    ''' Runs as the add-in starts shutting down, while panes still exist. The save reminder is
    ''' called before the cleanup, so it runs before any undo data is cleared.
    ''' </summary>
    Private Sub AddinModule_AddinBeginShutdown(sender As Object, e As System.EventArgs) Handles MyBase.AddinBeginShutdown
        Try
            ' This is read through the shared CurrentInstance, so an exception here, such as a
            ' Nothing module, skips both CvO calls below and goes to the log.
            Dim _myTaskpain = Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance
            CvO.CvO_ReminderForSave()
            CvO.CvO_SaveUndoCleanUp()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Startup order: both licence checks, then undo cleanup, then ribbon and culture setup. An
    ''' exception at any step skips the remaining steps and is only logged, so the culture may stay
    ''' unchanged.
    ''' </summary>
    Private Sub AddinModule_AddinInitialize(sender As Object, e As System.EventArgs) Handles MyBase.AddinInitialize
        Try
            CvO.CvO_Check_Rbx_Licens_Sytem()
            CvO.CvO_Check_Licens_System()
            CvO.CvO_SaveUndoCleanUp()

            ' The second ribbon tab is hidden at every start, whatever visibility the designer
            ' gave it.
            If (AdxRibbonTab2.Visible = True) Then
                AdxRibbonTab2.Visible = False
            End If

            ' The comparison is an exact match on the culture name. For example, "de-DE" keeps the
            ' thread's UI culture, while "de-AT", "de-CH" or "fr-FR" all switch it to "en-US".
            ' Only CurrentUICulture on the current thread changes; number and date formatting from
            ' CurrentCulture is left alone.
            If System.Globalization.CultureInfo.CurrentCulture.Name <> "de-DE" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Simple wrapper over the _languagesModeDE field, with no checks on get or set.
    ''' </summary>
    Protected Property LanguagesModeDE As Boolean
        Get
            Return _languagesModeDE
        End Get
        Set(value As Boolean)
            _languagesModeDE = value
        End Set
    End Property


    ''' <summary>
    ''' Each of the nine graph buttons below runs the same steps and differs only in the OutBar1
    ''' group it selects: Button2 to 6 select groups 2 to 6, and Button89, 90, 91 and 92 select
    ''' groups 7, 8, 9 and 10.
    ''' </summary>
    Private Sub AdxRibbonButton2_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton2.OnClick
        Try
            ' TryCast gives Nothing if the pane instance is missing or not a GraphenPane. The
            ' first member access then throws, and the Catch logs the exception without selecting
            ' a group.
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            ' The pane region is unhidden before Activate, so activation acts on a visible pane.
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            ' The group is set after activation, and Refresh redraws the bar so the newly selected
            ' group is displayed.
            _myGraphenEditor.OutBar1.Group = 2
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as Button2, selecting graph group 3.
    ''' </summary>
    Private Sub AdxRibbonButton3_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton3.OnClick
        Try
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            _myGraphenEditor.OutBar1.Group = 3
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, selecting graph group 4.
    ''' </summary>
    Private Sub AdxRibbonButton4_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton4.OnClick
        Try
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            _myGraphenEditor.OutBar1.Group = 4
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, selecting graph group 5.
    ''' </summary>
    Private Sub AdxRibbonButton5_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton5.OnClick
        Try
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            _myGraphenEditor.OutBar1.Group = 5
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, selecting graph group 6.
    ''' </summary>
    Private Sub AdxRibbonButton6_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton6.OnClick
        Try
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            _myGraphenEditor.OutBar1.Group = 6
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, selecting graph group 7.
    ''' </summary>
    Private Sub AdxRibbonButton89_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton89.OnClick
        Try
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            _myGraphenEditor.OutBar1.Group = 7
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, selecting graph group 8.
    ''' </summary>
    Private Sub AdxRibbonButton90_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton90.OnClick
        Try
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            _myGraphenEditor.OutBar1.Group = 8
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, selecting graph group 9.
    ''' </summary>
    Private Sub AdxRibbonButton91_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton91.OnClick
        Try
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            _myGraphenEditor.OutBar1.Group = 9
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, selecting graph group 10, the highest group these buttons select.
    ''' </summary>
    Private Sub AdxRibbonButton92_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton92.OnClick
        Try
            Dim _myGraphenEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem5.TaskPaneInstance, GraphenPane)
            If (_myGraphenEditor.RegionState = ADXRegionState.Hidden) Then
                _myGraphenEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myGraphenEditor.Active)) Then _myGraphenEditor.Activate()

            _myGraphenEditor.OutBar1.Group = 10
            _myGraphenEditor.OutBar1.Refresh()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The handler actually bound to AdxRibbonButton1. It only unhides the workplace pane if it is
    ''' hidden and activates it, without the Enabled check or instance creation done in
    ''' AdxRibbonButton1_OnClick.
    ''' </summary>
    Private Sub AdxRibbonButton1_OnClick_1(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton1.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If (_myWorkplaceEditor.RegionState = ADXRegionState.Hidden) Then
                _myWorkplaceEditor.RegionState = ADXRegionState.Normal
            End If
            If (Not (_myWorkplaceEditor.Active)) Then _myWorkplaceEditor.Activate()
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the chart pane, the workplace pane and the list's selected index without changing
    ''' anything. This method has no Handles clause; its only observable effect is logging an
    ''' exception, for example when the workplace pane is Nothing.
    ''' </summary>
    Private Sub AdxRibbonButton7_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean)
        Try
            Dim _myChartPane = Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            Dim _actualSeries = _myWorkplaceEditor.ChartListBox1.SelectedIndex
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the Left vertical axis button, but it has no Handles clause and no Try block,
    ''' so any exception, such as an invalid selected index, leaves the method unlogged.
    ''' </summary>
    Private Sub AdxRibbonCheckBox22_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean)
        Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
        ' With no series listed there is nothing to change, so only the CvO "NoSeries" info box is
        ' shown and no pane is touched.
        If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
            CvO.CvO_ShowInfoBoxen("NoSeries")
        Else
            Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
            If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

            Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
            ' SelectedIndex is used directly as the series index. With items present but none
            ' selected it is -1, and the series lookup fails.
            _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).VertAxis = Steema.TeeChart.Styles.VerticalAxis.Left

            _myPropertyEditor.Activate()
            _myPropertyEditor.OutBar1.Group = 1
        End If
    End Sub

    ''' <summary>
    ''' Axis handler pattern used down to the end of the class: with no listed series it shows the
    ''' "NoSeries" info box. Otherwise it unhides the property pane, sets an axis on the series
    ''' selected in ChartListBox1, activates the property pane and selects its OutBar1 group 1. This
    ''' button assigns the Left vertical axis.
    ''' </summary>
    Private Sub AdxRibbonButton7_OnClick_1(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton7.OnClick
        Try

            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                ' The property pane is unhidden before the chart change. Activation and group 1
                ' come after the change, so an exception from the series lookup leaves the pane
                ' visible but not activated.
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                ' List position n is taken as TChart1.Series(n). For example, selecting the third
                ' list entry (index 2) changes the third series. A selected index of -1, or one
                ' past the last series, throws, and the Catch logs it.
                _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).VertAxis = Steema.TeeChart.Styles.VerticalAxis.Left

                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, moving the selected series to the Right vertical axis.
    ''' </summary>
    Private Sub AdxRibbonButton85_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton85.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).VertAxis = Steema.TeeChart.Styles.VerticalAxis.Right

                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, plotting the selected series against both vertical axes (Both).
    ''' </summary>
    Private Sub AdxRibbonButton94_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton94.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).VertAxis = Steema.TeeChart.Styles.VerticalAxis.Both

                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, setting the selected series' horizontal axis to Bottom.
    ''' </summary>
    Private Sub AdxRibbonButton95_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton95.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).HorizAxis = Steema.TeeChart.Styles.HorizontalAxis.Bottom

                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, setting the horizontal axis to Top.
    ''' </summary>
    Private Sub AdxRibbonButton96_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton96.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).HorizAxis = Steema.TeeChart.Styles.HorizontalAxis.Top

                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, setting the horizontal axis to Both.
    ''' </summary>
    Private Sub AdxRibbonButton97_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton97.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).HorizAxis = Steema.TeeChart.Styles.HorizontalAxis.Both

                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, setting the horizontal axis to Custom; which custom axis is used is decided by
    ''' the series and chart, not here.
    ''' </summary>
    Private Sub AdxRibbonButton98_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton98.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).HorizAxis = Steema.TeeChart.Styles.HorizontalAxis.Custom

                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, setting the vertical axis to Custom.
    ''' </summary>
    Private Sub AdxRibbonButton99_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton99.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).VertAxis = Steema.TeeChart.Styles.VerticalAxis.Custom

                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Depth-axis variant: it changes the chart only when a series is selected and that series has
    ''' Z values. Otherwise it just activates the property pane on group 1.
    ''' </summary>
    Private Sub AdxRibbonButton100_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton100.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                ' AndAlso short-circuits, so with SelectedIndex -1 the series is never looked up.
                ' This handler therefore cannot fail on an empty selection the way the plain axis
                ' handlers do.
                If _myWorkplaceEditor.ChartListBox1.SelectedIndex > -1 AndAlso _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).HasZValues Then
                    ' A depth axis only appears in a 3D view, so View3D is switched on first.
                    _myChartPane.TChart1.Aspect.View3D = True
                    ' Depth and DepthTop are kept mutually exclusive here: DepthTop is hidden
                    ' before Depth is shown. AdxRibbonButton101 does the reverse.
                    If _myChartPane.TChart1.Axes.DepthTop.Visible Then _myChartPane.TChart1.Axes.DepthTop.Visible = False
                    _myChartPane.TChart1.Axes.Depth.Visible = True
                End If
                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of AdxRibbonButton100: for a selected series with Z values it turns on 3D, hides
    ''' Depth and shows DepthTop. It then activates the property pane on group 1 in every non-empty
    ''' case.
    ''' </summary>
    Private Sub AdxRibbonButton101_OnClick(sender As System.Object, control As AddinExpress.MSO.IRibbonControl, pressed As Boolean) Handles AdxRibbonButton101.OnClick
        Try
            Dim _myWorkplaceEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem2.TaskPaneInstance, WorkplacePane)
            If _myWorkplaceEditor.ChartListBox1.Items.Count = 0 Then
                CvO.CvO_ShowInfoBoxen("NoSeries")
            Else
                Dim _myPropertyEditor = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem4.TaskPaneInstance, PropertyPane)
                If _myPropertyEditor.RegionState = ADXRegionState.Hidden Then _myPropertyEditor.RegionState = ADXRegionState.Normal

                Dim _myChartPane = TryCast(Me.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane)
                If _myWorkplaceEditor.ChartListBox1.SelectedIndex > -1 AndAlso _myChartPane.TChart1.Series(_myWorkplaceEditor.ChartListBox1.SelectedIndex).HasZValues Then
                    _myChartPane.TChart1.Aspect.View3D = True
                    If _myChartPane.TChart1.Axes.Depth.Visible Then _myChartPane.TChart1.Axes.Depth.Visible = False
                    _myChartPane.TChart1.Axes.DepthTop.Visible = True
                End If
                _myPropertyEditor.Activate()
                _myPropertyEditor.OutBar1.Group = 1
            End If
        Catch ex As Exception
            CvO.CvO_ErrorLog(ex)
        End Try
    End Sub

End Class
