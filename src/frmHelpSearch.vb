' Declares the controls and state fields of a Windows Forms form and holds no methods. WithEvents
' lets any handler bind to these controls through Handles clauses. AxWMPLib brings in the Windows
' Media Player ActiveX interop types.
Imports AxWMPLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHelpSearch
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents lblVidCat As Label
    Friend WithEvents cmbSetCategory As ComboBox
    Friend WithEvents pnlProduct As Panel
    Friend WithEvents txtVideoDesc As TextBox
    Friend WithEvents btnCloseVideo As Button
    Friend WithEvents btnVideoReset As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents tabControl As TabControl
    Friend WithEvents lblVideoCount As Label
    Friend WithEvents lblCategoryAndSeq As Label
    Friend WithEvents btnNextVideo As Button
    Friend WithEvents btnPreviousVideo As Button
    Friend WithEvents pnlVideoCategories As Panel
    Friend WithEvents Label6 As Label
    ''' <summary>
    ''' NumericUpDown exposes its Value as Decimal, so numeric code must convert it.
    ''' </summary>
    Friend WithEvents numWatchOrder As NumericUpDown
    Friend WithEvents btnExternal As Button
    Friend WithEvents videoPopup As ContextMenuStrip
    Friend WithEvents mnuOpenExternally As ToolStripMenuItem
    Friend WithEvents pnlAutoPlay As Panel
    Friend WithEvents lblCountdown As Label
    Friend WithEvents lblNextVideo As Label
    Friend WithEvents btnStopAutoPlay As Button
    Friend WithEvents btnContinue As Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer2 As Windows.Forms.Timer
    Friend WithEvents btnReplay As Button
    Friend WithEvents lblAutoPlayCategory As Label
    Friend WithEvents watchTimer As Windows.Forms.Timer
    Friend WithEvents lblShowReport As Label
    Friend WithEvents pnlReport As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents endDt As DateTimePicker
    Friend WithEvents startDt As DateTimePicker
    Friend WithEvents lblVideoReports As Label
    Friend WithEvents btnCloseReport As Button
    Friend WithEvents lblTotalViews As Label
    Friend WithEvents lblAllTimeTotalViews As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblAllTimeVideoReports As Label
    Friend WithEvents cmbReportCategory As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label

    ''' <summary>
    ''' Defaults to False until assigned.
    ''' </summary>
    Private frmLoaded As Boolean
    ''' <summary>
    ''' Two-dimensional string array that stays Nothing until it is dimensioned, so indexing it
    ''' earlier throws.
    ''' </summary>
    Private files(,) As String
    Private videos(,) As String
    ''' <summary>
    ''' Remains Nothing until a hit test is stored, so readers must check for Nothing.
    ''' </summary>
    Private hit As ListViewHitTestInfo
    ''' <summary>
    ''' A Size structure, so it defaults to 0 by 0 rather than Nothing.
    ''' </summary>
    Private categoryandSeqSize As Size

    ''' <summary>
    ''' Defaults to 0.0 until assigned.
    ''' </summary>
    Private percentageWatched As Double
End Class
