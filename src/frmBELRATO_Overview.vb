' Declares the controls of a Windows Forms form as the designer-generated half of a partial class:
' labels, text boxes, two combo boxes, two panels, a tooltip and several cOneDecmBox fields, plus
' eight day strings and a loading flag. Each control field is declared WithEvents, so handlers in
' the class can bind to it with Handles clauses. Assigning a different control to such a field
' moves those handlers to the new control. Every field starts as Nothing and holds a control only
' once one is assigned, so no code may touch a control before then.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmBELRATO_Overview
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents t14LiteT As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblToday As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmbFacility As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' tPO_0 through tPO_7 are eight text boxes told apart only by their suffixes 0 to 7, the same
    ''' suffixes used by tWJ_0 to tWJ_7 and by day0 to day7.
    ''' </summary>
    Friend WithEvents tPO_7 As System.Windows.Forms.TextBox
    Friend WithEvents tPO_6 As System.Windows.Forms.TextBox
    Friend WithEvents tPO_5 As System.Windows.Forms.TextBox
    Friend WithEvents tPO_4 As System.Windows.Forms.TextBox
    Friend WithEvents tPO_3 As System.Windows.Forms.TextBox
    Friend WithEvents tPO_2 As System.Windows.Forms.TextBox
    Friend WithEvents tPO_1 As System.Windows.Forms.TextBox
    Friend WithEvents tPO_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' This second row of eight text boxes repeats the 0 to 7 suffixes of the tPO_ row.
    ''' </summary>
    Friend WithEvents tWJ_7 As System.Windows.Forms.TextBox
    Friend WithEvents tWJ_6 As System.Windows.Forms.TextBox
    Friend WithEvents tWJ_5 As System.Windows.Forms.TextBox
    Friend WithEvents tWJ_4 As System.Windows.Forms.TextBox
    Friend WithEvents tWJ_3 As System.Windows.Forms.TextBox
    Friend WithEvents tWJ_2 As System.Windows.Forms.TextBox
    Friend WithEvents tWJ_1 As System.Windows.Forms.TextBox
    Friend WithEvents tWJ_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields come in groups of four that share a stem and differ by the prefix 14, 38, 12 or
    ''' Tot, for example t14PolTm, t38PolTm, t12PolTm and tTotPolTm.
    ''' </summary>
    Friend WithEvents tTotPolTm As System.Windows.Forms.TextBox
    Friend WithEvents t12PolTm As System.Windows.Forms.TextBox
    Friend WithEvents t38PolTm As System.Windows.Forms.TextBox
    Friend WithEvents t14PolTm As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tTotTmpTm As System.Windows.Forms.TextBox
    Friend WithEvents t12TmpTm As System.Windows.Forms.TextBox
    Friend WithEvents t38TmpTm As System.Windows.Forms.TextBox
    Friend WithEvents t14TmpTm As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tTotPolIn As System.Windows.Forms.TextBox
    Friend WithEvents t12PolIn As System.Windows.Forms.TextBox
    Friend WithEvents t38PolIn As System.Windows.Forms.TextBox
    Friend WithEvents t14PolIn As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are typed as cOneDecmBox rather than TextBox, and they come only with the 14, 38 and
    ''' 12 prefixes, never with Tot.
    ''' </summary>
    Friend WithEvents t12PolHr As cOneDecmBox
    Friend WithEvents t38PolHr As cOneDecmBox
    Friend WithEvents t14PolHr As cOneDecmBox
    Friend WithEvents t12TmpHr As cOneDecmBox
    Friend WithEvents t38TmpHr As cOneDecmBox
    Friend WithEvents t14TmpHr As cOneDecmBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbReviewDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' tTotJetTm is a plain TextBox, while its companion tJetHr is a cOneDecmBox.
    ''' </summary>
    Friend WithEvents tTotJetTm As System.Windows.Forms.TextBox
    Friend WithEvents tJetHr As cOneDecmBox
    Friend WithEvents Label22 As System.Windows.Forms.Label

    ''' <summary>
    ''' A Dim at class level makes these private instance fields. Each holds Nothing, not an empty
    ''' string, until it is assigned.
    ''' </summary>
    Dim day0 As String
    Dim day1 As String
    Dim day2 As String
    Dim day3 As String
    Dim day4 As String
    Dim day5 As String
    Dim day6 As String
    Dim day7 As String
    ''' <summary>
    ''' True until Load has set up the inputs; the form's change events refresh nothing before.
    ''' </summary>
    Dim loading As Boolean = True

End Class
