Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Security.Permissions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDefaults
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbBtmP As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The CheckBox type is named without a qualifier here, unlike the fully qualified declarations
    ''' above it.
    ''' </summary>
    Friend WithEvents ckTwoPoints As CheckBox

    ''' <summary>
    ''' Private and initially Nothing, so any use before assignment must allow for a missing value.
    ''' </summary>
    Private tempFile As String
    ''' <summary>
    ''' A plain public field, so nothing here checks that the value has three digits or is numeric.
    ''' Any caller may overwrite it, and part numbers use whatever string was last assigned,
    ''' including Nothing or an empty string.
    ''' </summary>
    Public CustomerNumber As String  'This is the 3 digit customer number used for every part number fabricated.
    ''' <summary>
    ''' In Visual Basic one As clause types every name listed before it, so all four are String. A
    ''' member of a different type needs its own declaration line rather than being appended here.
    ''' </summary>
    Private hinge, duty, model, plate As String 'Variables used to describe standard door for custom editor
    ''' <summary>
    ''' Both names are Boolean through the shared As clause and start as False until code in this
    ''' class assigns them.
    ''' </summary>
    Private adj, alt As Boolean 'Variables used to describe standard door for custom editor

End Class
