<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.ComponentModel.DesignerCategory("Form")>
Partial Class MainForm
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    Private rootLayout As System.Windows.Forms.TableLayoutPanel
    Private headerPanel As System.Windows.Forms.Panel
    Private headerAccentPanel As System.Windows.Forms.Panel
    Private headerTextPanel As System.Windows.Forms.Panel
    Private titleLabel As System.Windows.Forms.Label
    Private subtitleLabel As System.Windows.Forms.Label
    Private contentHostPanel As System.Windows.Forms.Panel
    Private contentLayout As System.Windows.Forms.TableLayoutPanel
    Private toolbarPanel As System.Windows.Forms.Panel
    Private toolbarLayout As System.Windows.Forms.TableLayoutPanel
    Private fileTextBox As System.Windows.Forms.TextBox
    Private browseButton As System.Windows.Forms.Button
    Private startButton As System.Windows.Forms.Button
    Private cancelAnalysisButton As System.Windows.Forms.Button
    Private exportButton As System.Windows.Forms.Button
    Private progressPanel As System.Windows.Forms.Panel
    Private progressLayout As System.Windows.Forms.TableLayoutPanel
    Private detectedLabel As System.Windows.Forms.Label
    Private analysisProgressBar As System.Windows.Forms.ProgressBar
    Private progressLabel As System.Windows.Forms.Label
    Private cardsPanel As System.Windows.Forms.TableLayoutPanel
    Private totalCard As System.Windows.Forms.Panel
    Private totalCaptionLabel As System.Windows.Forms.Label
    Private totalValueLabel As System.Windows.Forms.Label
    Private parsedCard As System.Windows.Forms.Panel
    Private parsedCaptionLabel As System.Windows.Forms.Label
    Private parsedValueLabel As System.Windows.Forms.Label
    Private errorsCard As System.Windows.Forms.Panel
    Private errorsCaptionLabel As System.Windows.Forms.Label
    Private errorsValueLabel As System.Windows.Forms.Label
    Private uniqueIpCard As System.Windows.Forms.Panel
    Private uniqueIpCaptionLabel As System.Windows.Forms.Label
    Private uniqueIpValueLabel As System.Windows.Forms.Label
    Private trafficCard As System.Windows.Forms.Panel
    Private trafficCaptionLabel As System.Windows.Forms.Label
    Private trafficValueLabel As System.Windows.Forms.Label
    Private periodCard As System.Windows.Forms.Panel
    Private periodCaptionLabel As System.Windows.Forms.Label
    Private periodValueLabel As System.Windows.Forms.Label
    Private resultsTabs As System.Windows.Forms.TabControl
    Private summaryTab As System.Windows.Forms.TabPage
    Private urlsTab As System.Windows.Forms.TabPage
    Private endpointsTab As System.Windows.Forms.TabPage
    Private domainsTab As System.Windows.Forms.TabPage
    Private ipsTab As System.Windows.Forms.TabPage
    Private statusesTab As System.Windows.Forms.TabPage
    Private statusClassesTab As System.Windows.Forms.TabPage
    Private methodsTab As System.Windows.Forms.TabPage
    Private hostsTab As System.Windows.Forms.TabPage
    Private userAgentsTab As System.Windows.Forms.TabPage
    Private agentFamiliesTab As System.Windows.Forms.TabPage
    Private referrersTab As System.Windows.Forms.TabPage
    Private daysTab As System.Windows.Forms.TabPage
    Private hoursTab As System.Windows.Forms.TabPage
    Private formatsTab As System.Windows.Forms.TabPage
    Private extraFieldsTab As System.Windows.Forms.TabPage
    Private errorsTab As System.Windows.Forms.TabPage
    Private summaryGrid As System.Windows.Forms.DataGridView
    Private urlsGrid As System.Windows.Forms.DataGridView
    Private endpointsGrid As System.Windows.Forms.DataGridView
    Private domainsGrid As System.Windows.Forms.DataGridView
    Private ipsGrid As System.Windows.Forms.DataGridView
    Private statusesGrid As System.Windows.Forms.DataGridView
    Private statusClassesGrid As System.Windows.Forms.DataGridView
    Private methodsGrid As System.Windows.Forms.DataGridView
    Private hostsGrid As System.Windows.Forms.DataGridView
    Private userAgentsGrid As System.Windows.Forms.DataGridView
    Private agentFamiliesGrid As System.Windows.Forms.DataGridView
    Private referrersGrid As System.Windows.Forms.DataGridView
    Private daysGrid As System.Windows.Forms.DataGridView
    Private hoursGrid As System.Windows.Forms.DataGridView
    Private formatsGrid As System.Windows.Forms.DataGridView
    Private extraFieldsGrid As System.Windows.Forms.DataGridView
    Private errorsGrid As System.Windows.Forms.DataGridView
    Private statusLabel As System.Windows.Forms.Label
    Private analysisWorker As System.ComponentModel.BackgroundWorker
    Private interfaceToolTip As System.Windows.Forms.ToolTip
    Private gridContextMenu As System.Windows.Forms.ContextMenuStrip
    Private copyCellMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private copyRowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private copyColumnMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents linksPanel As FlowLayoutPanel
    Friend WithEvents siteLink As LinkLabel
    Friend WithEvents blogLink As LinkLabel
    Friend WithEvents androidGamesLink As LinkLabel
    Friend WithEvents androidAppsLink As LinkLabel
    Friend WithEvents webServicesLink As LinkLabel
    Friend WithEvents windowsAppsLink As LinkLabel

    Private ReadOnly grids As Dictionary(Of String, System.Windows.Forms.DataGridView)
    Private selectedFiles As String()
    Private currentResults As AnalysisResults
End Class
