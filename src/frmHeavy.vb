Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHeavy
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuDefaultReset As ToolStripMenuItem
    Friend WithEvents lblIsStock As Label
    Friend WithEvents lblPrice As Label
    Friend WithEvents Status1 As StatusStrip
    Friend WithEvents ssSerial As ToolStripStatusLabel
    Friend WithEvents ssStatus As ToolStripStatusLabel
    Friend WithEvents ssName As ToolStripStatusLabel
    Friend WithEvents ssRole As ToolStripStatusLabel
    Friend WithEvents ssEmail As ToolStripStatusLabel
    Friend WithEvents ssLocation As ToolStripStatusLabel
    Friend WithEvents ssAccount As ToolStripStatusLabel
    Friend WithEvents mnuSubmit As ToolStripMenuItem
    Friend WithEvents pnlInfo As Panel
    Friend WithEvents btnLoad As Button
    Friend WithEvents btnProd As Button
    Friend WithEvents btnGlass As Button
    Friend WithEvents btnLabel As Button
    Friend WithEvents btnCust As Button
    Friend WithEvents btnComb As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents btnMailDXF As Button
    Friend WithEvents txt3rd As DimensionBox
    Friend WithEvents btnMComplete As Button
    Friend WithEvents btnMailLogistics As Button

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their type defaults: False, an empty Point,
    ''' zero, or Nothing for Image, String, Label and Resizer.
    ''' </summary>
    Dim frmLoaded As Boolean

    Dim mouseD As Point
    Dim wheelP As Integer
    Dim counter As Integer

    Dim hoverimage As Image

    ''' <summary>
    ''' Starts as Nothing, so calling instance methods on it throws until it is first assigned.
    ''' </summary>
    Dim oldHeight As String

    ''' <summary>
    ''' Not declared WithEvents, so Handles clauses cannot bind to it; any event wiring for it has
    ''' to use AddHandler and RemoveHandler.
    ''' </summary>
    Dim PanelDelete As Label

    ''' <summary>
    ''' Public, so code outside this form can read and set it; it starts False.
    ''' </summary>
    Public OK_toMaintain As Boolean

    Dim rs As Resizer
End Class
