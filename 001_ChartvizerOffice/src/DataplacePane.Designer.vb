<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataplacePane
    Inherits AddinExpress.XL.ADXExcelTaskPane

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents dataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataplacePane))
        Me.dataGrid1 = New System.Windows.Forms.DataGrid()
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider()
        CType(Me.dataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dataGrid1
        '
        Me.dataGrid1.DataMember = ""
        resources.ApplyResources(Me.dataGrid1, "dataGrid1")
        Me.dataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dataGrid1.Name = "dataGrid1"
        '
        'HelpProviderHG
        '
        resources.ApplyResources(Me.HelpProviderHG, "HelpProviderHG")
        '
        'DataplacePane
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.dataGrid1)
        Me.HelpProviderHG.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Name = "DataplacePane"
        Me.HelpProviderHG.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        CType(Me.dataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
