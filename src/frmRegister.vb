Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports ActiveLock3_6NET

''' <summary>
''' Lets a user get an installation code for their name and register a license code, using a shared
''' licensing object and its event notifier. The parameterless constructor initializes both itself,
''' while the other takes them from the caller. Generate asks the licensing object for a code built
''' from the user name, and Register passes a license code back to it. Hover handlers show
''' instructions as tooltips. A hidden button, shown only after one specific user name is entered,
''' resets the trial.
''' </summary>
Public Class frmRegister

#Region "Variables"


    Private MyActiveLock As _IActiveLock

    Dim strKeyStorePath As String
    Dim license As String

#End Region


#Region "New"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        Activelock.ActiveLockInit(MyActiveLock, ActiveLockEventSink)

        btnKill.Visible = False

    End Sub

    ''' <summary>
    ''' Uses the caller's licensing object and notifier instead of initializing new ones; the key
    ''' store path is only stored.
    ''' </summary>
    Public Sub New(ByRef _myActivelock As _IActiveLock,
                    ByRef _ActiveLockEventSink As ActiveLockEventNotifier, _strKeyStorePath As String)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        MyActiveLock = _myActivelock
        ActiveLockEventSink = _ActiveLockEventSink
        strKeyStorePath = _strKeyStorePath

        ' Stays hidden until the matching user name is entered in btnGenerate_Click.
        btnKill.Visible = False
    End Sub
#End Region

    'THis is the one for WithEvents
    WithEvents ActiveLockEventSink As ActiveLockEventNotifier

#Region "Event Handlers"


    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        Dim strSiteCode As String

        ' This exact name reveals the trial reset button instead of generating a code.
        If txtUserName.Text = "killtrile" Then
            btnKill.Visible = True
            btnKill.Enabled = True
            Exit Sub

        End If


        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        strSiteCode = MyActiveLock.InstallationCode(txtUserName.Text, Nothing)


        ' An 8-character code is wrapped with the serial, software name, version and user name to
        ' send; any other result is shown unchanged.
        If Len(strSiteCode) = 8 Then
            strSiteCode = "You must send all of the following for authorization:" & vbCrLf _
                        & "Serial Number: " & strSiteCode & vbCrLf _
                        & "Application Name: " & MyActiveLock.SoftwareName _
                        & " - Version " & MyActiveLock.SoftwareVersion & vbCrLf _
                        & "User Name: " & txtUserName.Text
        End If

        txtSiteCode.Text = strSiteCode
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim strLicenseCode As String

        strLicenseCode = txtLicenseCode.Text

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try

            ' Dashes at positions 5, 10, 15 and 20, as in AAAA-BBBB-CCCC-DDDD-..., mark codes
            ' registered together with the user name; any other code is registered with an empty
            ' name.
            If Mid(strLicenseCode, 5, 1) = "-" And Mid(strLicenseCode, 10, 1) = "-" And Mid(strLicenseCode, 15, 1) = "-" And Mid(strLicenseCode, 20, 1) = "-" Then
                MyActiveLock.Register(strLicenseCode, txtUserName.Text)
            Else
                MyActiveLock.Register(strLicenseCode, "")
            End If

            MsgBox("Registration Successful!", MsgBoxStyle.Information, "Registration")

        Catch ex As Exception
            MsgBox(Err.Number & ": " & Err.Description)
        Finally
            ' Runs whether or not Register threw, dropping the form's licensing reference and
            ' restoring the cursor.
            MyActiveLock = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub


#End Region

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub Label2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        ToolTip1.SetToolTip(Label2, "Press Generate to create the site code." & vbCrLf & "Email the code to sitecode@licensing.example, including your name, organisation and the version of Capability Architect.")
    End Sub

    Private Sub Label3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseHover
        ToolTip1.SetToolTip(Label3, "To license this copy of Capability Architect paste your license code into the box and press Register. " & vbCrLf & "Email the code to license@licensing.example, including your name, organisation and the version of Capability Architect.")
    End Sub

    Private Sub btnGenerate_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerate.MouseHover
        ' Buttons reuse their label's tooltip text.
        Label2_MouseHover(sender, e)
    End Sub

    Private Sub btnRegister_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegister.MouseHover
        Label3_MouseHover(sender, e)
    End Sub

    Private Sub btnKill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKill.Click
        ' Clears the name and hides the button again, so another reset needs the trigger name once
        ' more.
        MyActiveLock.ResetTrial()
        txtUserName.Text = ""
        btnKill.Enabled = False
        btnKill.Visible = False
    End Sub
End Class
