<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CvO_CustomAxisSelector
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CvO_CustomAxisSelector))
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.HelpProviderHG = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.HelpProviderHG.SetHelpKeyword(Me.ComboBox1, resources.GetString("ComboBox1.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me.ComboBox1, CType(resources.GetObject("ComboBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.ComboBox1.Name = "ComboBox1"
        Me.HelpProviderHG.SetShowHelp(Me.ComboBox1, CType(resources.GetObject("ComboBox1.ShowHelp"), Boolean))
        Me.ComboBox1.UseWaitCursor = True
        '
        'HelpProviderHG
        '
        resources.ApplyResources(Me.HelpProviderHG, "HelpProviderHG")
        '
        'CvO_CustomAxisSelector
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.ControlBox = False
        Me.Controls.Add(Me.ComboBox1)
        Me.HelpProviderHG.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProviderHG.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CvO_CustomAxisSelector"
        Me.HelpProviderHG.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.UseWaitCursor = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProviderHG As System.Windows.Forms.HelpProvider
End Class
