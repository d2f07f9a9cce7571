' Holds the help search form's shared state (window dimensions, category lists, counters and a
' public Tab string) and runs InitializeComponent when the form is constructed.
Imports System.Data.OleDb
Imports System.Deployment.Application
Imports System.Web.Mail
Partial Public Class frmHelpSearch

    Dim LoadList As List(Of ListViewItem) = New List(Of ListViewItem)
    ''' <summary>
    ''' Points serve as width/height pairs: startSize and InfoSize share width 495 and differ only
    ''' in height (603 vs 702), while maintSize keeps height 702 but widens to 1027.
    ''' </summary>
    Dim startSize As Point = New Point(495, 603)
    Dim InfoSize As Point = New Point(495, 702)
    Dim maintSize As Point = New Point(1027, 702)
    Dim videoUrl As String = "http://qe-creator.seldalia.com/Help/Video/"
    Dim categoryText As String = ""
    Dim videoCategories As String() = {"All", "Getting Started", "Atlantic", "Pacific", "QEP", "EuroGlide", "Gulf"}
    Dim DocumentCategories As String() = {"All", "", "QEC - General Info.", "Configuration Guides (How To)", "Hardware / Fabrication", "Transaction/Assembly Codes", "QEP"}
    Dim countdown As Single = 10
    Dim transitionCount As Integer = 0
    Public Tab As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
