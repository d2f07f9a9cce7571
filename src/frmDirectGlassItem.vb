Option Strict On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDirectGlassItem
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on these control fields lets methods in the other parts of this partial class
    ''' handle their events with Handles clauses; assigning a different control to one of these
    ''' fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents lblLev3 As System.Windows.Forms.Label
    Friend WithEvents lblPlm1 As System.Windows.Forms.Label
    Friend WithEvents lblPlm2 As System.Windows.Forms.Label
    ''' <summary>
    ''' ColumnHeader7 through ColumnHeader10 are declared next to lv2, and ColumnHeader1, 2 and 11
    ''' to 14 next to lv3, so the header numbers do not follow the order of the lists.
    ''' </summary>
    Friend WithEvents lv2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' popupC carries only mnuDeleteC, just as popupE below carries only mnuDeleteE.
    ''' </summary>
    Friend WithEvents popupC As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbHingeFab As System.Windows.Forms.ComboBox
    Friend WithEvents cmbClampFab As System.Windows.Forms.ComboBox
    Friend WithEvents pnlHinge As System.Windows.Forms.Panel
    Friend WithEvents pnlClamp As System.Windows.Forms.Panel
    Friend WithEvents lblPanel As System.Windows.Forms.Label
    Friend WithEvents lblHngPiv As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnHinge As System.Windows.Forms.Button
    Friend WithEvents btnClamp As System.Windows.Forms.Button
    Friend WithEvents lblLevT As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbBug As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pnlEuro As System.Windows.Forms.Panel
    Friend WithEvents cmbEuroHoles As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lv3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' From here the types are written without the System.Windows.Forms prefix, so these
    ''' declarations compile only while that namespace stays imported for the project.
    ''' </summary>
    Friend WithEvents popupE As ContextMenuStrip
    Friend WithEvents mnuDeleteE As ToolStripMenuItem
    Friend WithEvents txtItemTag As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents btnhelper As Button
    ''' <summary>
    ''' popupD groups four menu items, mnuHi3, mnuHi2, mnuCL3 and mnuCl2, declared in that order.
    ''' </summary>
    Friend WithEvents popupD As ContextMenuStrip
    Friend WithEvents mnuHi3 As ToolStripMenuItem
    Friend WithEvents mnuHi2 As ToolStripMenuItem
    Friend WithEvents mnuCL3 As ToolStripMenuItem
    Friend WithEvents mnuCl2 As ToolStripMenuItem
    Friend WithEvents txtHelp As TextBox
    ''' <summary>
    ''' txtRad and tQty use the project's own control types DimensionBox and QE_Creator.cIntegerBox
    ''' rather than a plain TextBox.
    ''' </summary>
    Friend WithEvents txtRad As DimensionBox
    Friend WithEvents lblRad As Label
    Friend WithEvents ckNORREVO As CheckBox
    Friend WithEvents tQty As QE_Creator.cIntegerBox
    Friend WithEvents ckBypass As CheckBox
    Friend WithEvents lblQty As Label

    ''' <summary>
    ''' These fields are Public, so code outside the form can read or set them on an instance;
    ''' nothing in this part assigns them, and thisColor stays Nothing until something does.
    ''' </summary>
    Public thisColor As String
    Public thisType As mShowerUnit.gTypes
    ''' <summary>
    ''' Keeps the item as it was when the dialog opened, so edits can be cancelled. It must stay
    ''' unchanged while thisItem is edited, or a cancel has nothing to restore.
    ''' </summary>
    Public original As mShowerUnit.glsLite
    Public defaultGTW As mPacific.GTWFabOptions
    ''' <summary>
    ''' Dim at class level makes euro Private, so only code inside frmDirectGlassItem, including its
    ''' other partial parts, can reach it.
    ''' </summary>
    Dim euro As mShowerUnit.EuroParam

End Class
