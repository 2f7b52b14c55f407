' A password dialog that checks the typed password for the current login mode, sets the matching
' mode flag, logs the result and closes on success. Load clears the box and fills the caption and
' control text from the form's resource strings. OK_Click later shows the cached message strings,
' so Localize must run in Load before any click. The form reads and sets the shared values
' eLoginMode, bDesignMode, bSMMode and sSMPwd.
Imports AI_Aide.My
Imports System.Resources
Imports AICore_General

Public Class frmLogin
    ''' <summary>
    ''' Looks up strings under the base name AI_Aide.frmLoginStrings in frmMain's assembly;
    ''' GetString returns Nothing for a key that is not found.
    ''' </summary>
    Private ReadOnly _locRm As ResourceManager = New ResourceManager("AI_Aide.frmLoginStrings", GetType(frmMain).Assembly)

    Private _dmSuccess As String
    Private _dmFail As String
    Private _smSuccess As String
    Private _smFail As String

    Private _incPwd As String

    Private _pwdLabel As String
    Private _okBtnText As String
    Private _cancelBtnText As String
    Private _dmTitle As String
    Private _smTitle As String

    Private Sub Localize()
        ' localize form strings
        _dmSuccess = _locRm.GetString("[DM_SUCCESS]")
        _dmFail = _locRm.GetString("[DM_FAIL]")
        _incPwd = _locRm.GetString("[INC_PWD]")
        _smSuccess = _locRm.GetString("[SM_SUCCESS]")
        _smFail = _locRm.GetString("[SM_FAIL]")
        _pwdLabel = _locRm.GetString("[PASSWORD]")
        _okBtnText = _locRm.GetString("[BTN_OK]")
        _cancelBtnText = _locRm.GetString("[BTN_CANCEL]")
        _dmTitle = _locRm.GetString("[DM_TITLE]")
        _smTitle = _locRm.GetString("[SM_TITLE]")

    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' Stays True for any mode other than the two handled below, so the form then closes
        ' without changing either flag.
        Dim bDoClose As Boolean = True

        Select Case eLoginMode
            Case loginMode.DesignModeLogin
                If PasswordTextBox.Text = My.Resources.DesignModePWD Then
                    bDesignMode = True
                    WriteLog(_dmSuccess, logFiles.DebugLog, logLevel.verbose)
                Else
                    bDesignMode = False
                    WriteLog(_dmFail, logFiles.ErrorsLog, logLevel.normal)
                    MsgBox(_incPwd)
                    ' Keeps the dialog open for a retry; the failed attempt has already reset the
                    ' flag to False.
                    bDoClose = False
                End If
            Case loginMode.SMLogin
                If PasswordTextBox.Text = sSMPwd Then
                    bSMMode = True
                    WriteLog(_smSuccess, logFiles.DebugLog, logLevel.verbose)
                Else
                    bSMMode = False
                    WriteLog(_smFail, logFiles.DebugLog, logLevel.verbose)
                    MsgBox(_incPwd)
                    bDoClose = False
                End If
        End Select

        If bDoClose Then
            Me.Close()
        Else
            ' Selecting the text lets the next typed password replace the wrong one.
            PasswordTextBox.SelectAll()
            PasswordTextBox.Focus()
        End If
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub LoginForm1_Load(sender As Object, e As EventArgs) Handles Me.Load
        PasswordTextBox.Text = ""

        ' Must come before the assignments below, which read the fields it fills.
        Localize()
        ' set form label text (strings come from the form's resource file)
        PasswordLabel.Text = _pwdLabel
        OK.Text = _okBtnText
        Cancel.Text = _cancelBtnText

        ' For any other mode the caption keeps its designer text.
        Select Case eLoginMode
            Case loginMode.DesignModeLogin
                Me.Text = _dmTitle
            Case loginMode.SMLogin
                Me.Text = _smTitle
        End Select

    End Sub
End Class
