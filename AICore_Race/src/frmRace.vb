' Declares the controls and private state of a Windows Forms form: trait check boxes, a color text
' box with a color picker dialog, a button, tabbed picture boxes and a name pattern field. A
' resource manager supplies localized text from this assembly's frmRaceStrings resources.
Imports AICore_General
Imports AICore_Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses,
    ''' and Friend lets other code in the assembly reach them.
    ''' </summary>
    Friend WithEvents txtColor As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents chkSparsePop As CheckBox
    Friend WithEvents chkPessimistic As CheckBox
    Friend WithEvents chkOffense As CheckBox
    Friend WithEvents chkHumane As CheckBox
    Friend WithEvents chkWar As CheckBox
    Friend WithEvents chkFragile2 As CheckBox
    Friend WithEvents chkFragile1 As CheckBox
    Friend WithEvents chkOptimistic As CheckBox
    Friend WithEvents chkCrowd As CheckBox
    Friend WithEvents chkOptDef As CheckBox
    Friend WithEvents chkDeadlyWpn As CheckBox
    Friend WithEvents chkStrongHull2 As CheckBox
    Friend WithEvents chkStrongHull1 As CheckBox
    Friend WithEvents dlgColor As ColorDialog
    Friend WithEvents btnRandom As Button
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents tabPicsRace As TabPage
    Friend WithEvents tabPicsShip As TabPage
    Friend WithEvents tabPicsFlag As TabPage
    Friend WithEvents picFlag As PictureBox
    Friend WithEvents picShip As PictureBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtNamePattern As TextBox
    Friend WithEvents chkDecreasedGrowth As CheckBox

    ''' <summary>
    ''' These integers hold zero until something assigns them, so any read before that sees zero.
    ''' </summary>
    Private _iArr As Integer
    Private _iAgg As Integer
    Private _iWil As Integer
    Private _iXen As Integer
    Private _iPoints As Integer
    Private _iRm As Integer
    Private _iIm As Integer
    Private _iGcm As Integer
    Private _iScm As Integer
    Private _iTax As Integer

    ''' <summary>
    ''' This starts as False, and _msgBoxTitle starts as Nothing until it is set.
    ''' </summary>
    Private _bRandom As Boolean
    Private _msgBoxTitle As String
    ''' <summary>
    ''' Looks up keys in frmRaceStrings using the thread's CurrentUICulture.
    ''' </summary>
    Private ReadOnly _locRm As Resources.ResourceManager = New Resources.ResourceManager("AICore_Race.frmRaceStrings", GetType(frmRace).Assembly)
End Class
