' Declares the fields of a Windows Forms form: its WithEvents controls, a registry key, lookup
' tables for sizes, date formats and text sizes, and numeric and Boolean settings with starting
' values. The constructor runs InitializeComponent, and Dispose releases the designer component
' container before passing disposal to the base form.
Imports Microsoft.Win32


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events, and assigning a
    ''' new object to a field moves those handlers to it. These fields are declared without New, so
    ''' each stays Nothing until assigned.
    ''' </summary>
    Friend WithEvents chkPodklad As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPodkladBarva As System.Windows.Forms.Button
    Friend WithEvents tabRotate As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbRotate As System.Windows.Forms.ComboBox
    Friend WithEvents chkSetRotate As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblInfoCreated As System.Windows.Forms.Label
    Friend WithEvents lblInfoSize As System.Windows.Forms.Label
    Friend WithEvents lblInfoRes As System.Windows.Forms.Label
    Friend WithEvents ToolFile As System.Windows.Forms.ToolStrip
    Friend WithEvents tbOnWdtHgt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpOnline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProgramEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbOpt As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tbARFront As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbARNot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbARBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdProfilSave As System.Windows.Forms.Button
    Friend WithEvents cmdProfilDelete As System.Windows.Forms.Button
    Friend WithEvents cbSizeProc As System.Windows.Forms.ComboBox

    Dim pth As String
    Dim lvPredchozi As String
    Private i As Integer = 0
    Private imgPos As Integer = 0
    ''' <summary>
    ''' The delegate fits the abort parameter of Image.GetThumbnailImage and is built once as a
    ''' field initializer, which runs before the constructor's InitializeComponent call.
    ''' </summary>
    Private myCallback As New System.Drawing.Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)

    ''' <summary>
    ''' Each row is width, height and an optional label, with an empty string when there is none.
    ''' The numbers become strings through implicit conversion, so pole_velikosti(1, 0) is "640" and
    ''' must be converted back before any arithmetic.
    ''' </summary>
    Dim pole_velikosti As String(,) = {{320, 240, ""}, {640, 480, "VGA Video"}, {720, 576, "PAL Video"}, {800, 600, ""}}
    ''' <summary>
    ''' These are .NET custom date patterns; in "M\/yyyy" the backslash makes the slash literal
    ''' instead of the culture's date separator.
    ''' </summary>
    Dim TextFormat As String() = {"d.MMMM yyyy", "d.M.yyyy", "MMMM yyyy", "M\/yyyy", "yyyy-MM-dd"}
    ''' <summary>
    ''' Each row pairs a label with a number stored as a string, such as "12" in the second row.
    ''' </summary>
    Dim TextSize As String(,) = {{"Malá", 10}, {"Střední", 12}, {"Velká", 16}}
    Dim zmensuje_se As Boolean = False
    Dim rozraduje_se As Boolean = False
    Dim reg As RegistryKey
    Private kvalita_vystupu As Integer = 75
    Private kvalita_uprav As Integer = 100
    Private podkladAlpha As Integer = 75
    Private anti_alias As Boolean = True
    Private file_overwrite As Boolean = False

    Private existujici_soubory As New ArrayList()

    ''' <summary>
    ''' profil starts as Nothing, so any read must follow an assignment.
    ''' </summary>
    Private profil As String()()
    Private cb_vlastni_od As Integer = 0
    Private profil_count As Integer = 0

    Private wdt As Integer = 0
    Private hgt As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are released only when disposing is True, and components may be Nothing
        ' if the form holds no non-visual components. The base Dispose call runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
