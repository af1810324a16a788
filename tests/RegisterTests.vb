'Each job of the registration dialog, tried through frmRegister as the program joins it.
Public Class RegisterTests

    'Records what the dialog hands to a lock given through the second constructor.
    Private Class RecordingLock
        Implements _IActiveLock
        Public Property SoftwareName As String Implements _IActiveLock.SoftwareName
        Public Property SoftwareVersion As String Implements _IActiveLock.SoftwareVersion
        Public Property KeyStorePath As String Implements _IActiveLock.KeyStorePath
        ''' <summary>
        ''' The default is not eight characters long, and GenerateRules expects it back verbatim in
        ''' the site code box.
        ''' </summary>
        Public Code As String = "NOT-EIGHT-CHARS"
        ''' <summary>
        ''' Each InstallationCode or Register call appends one entry in call order, so a test can
        ''' compare the whole list at once.
        ''' </summary>
        Public Calls As New List(Of String)
        Public Function InstallationCode(User As String, poLicense As Object) As String Implements _IActiveLock.InstallationCode
            Calls.Add("InstallationCode " & User)
            Return Code
        End Function
        Public Sub Register(LibKey As String, User As String) Implements _IActiveLock.Register
            Calls.Add("Register " & LibKey & " " & User)
        End Sub
        Public Sub ResetTrial() Implements _IActiveLock.ResetTrial
        End Sub
        Public Sub Init() Implements _IActiveLock.Init
        End Sub
    End Class

    Private Shared Function Shown(Optional lock As _IActiveLock = Nothing) As frmRegister
        ' With no lock the parameterless constructor builds the dialog; otherwise the recording
        ' lock is passed in with a fresh notifier and a store name.
        Dim f = If(lock Is Nothing, New frmRegister(), New frmRegister(lock, New ActiveLockEventNotifier(), "keystore"))
        ' Show creates the controls, so their Visible values follow the form's settings instead of
        ' reading false.
        f.Show()
        Return f
    End Function

    'Clicks Apply License and returns the message box's caption and the error it shows.
    Private Shared Function Apply(f As frmRegister, code As String) As String
        Dim seen As String = Nothing
        ' PerformClick does not return while the message box is modal, so this timer inspects the
        ' box and closes it.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms
                                   ' Any open form other than the dialog is taken as the box, and
                                   ' its caption and the current Err state are joined as
                                   ' caption|number: description.
                                   If box IsNot f Then seen = box.Text & "|" & Err.Number & ": " & Err.Description : t.Stop() : box.Close() : Exit For
                               Next
                           End Sub
        f.txtLicenseCode.Text = code
        t.Start()
        f.btnRegister.PerformClick()
        ' Stays Nothing when no other form opened before the click returned.
        Return seen
    End Function

    <Fact>
    Public Sub OpensWithItsOwnLicensing()
        Using f = Shown()
            Assert.Contains("press Generate", f.TextBox1.Text)
            Assert.False(f.btnKill.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub GenerateShowsSiteCodePerUser()
        Using f = Shown()
            f.txtUserName.Text = "alice"
            f.btnGenerate.PerformClick()
            ' Splitting on vbCrLf alone means the site code must use CR LF breaks for the indexes
            ' below to line up.
            Dim lines = f.txtSiteCode.Text.Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal("You must send all of the following for authorization:", lines(0))
            ' Eight word characters match the eight hex digits InstallationCode takes from the
            ' first four hash bytes.
            Assert.Matches("^Serial Number: \w{8}$", lines(1))
            Assert.Equal("Application Name: Capability Architect - Version 1.0", lines(2))
            Assert.Equal("User Name: alice", lines(3))
            f.txtUserName.Text = "bob"
            f.btnGenerate.PerformClick()
            ' The user name is part of the hashed text, so alice and bob get different serials on
            ' one machine.
            Assert.NotEqual(lines(1), f.txtSiteCode.Text.Split({vbCrLf}, StringSplitOptions.None)(1))
        End Using
    End Sub

    <Fact>
    Public Sub ApplyShowsTheRefusal()
        Using f = Shown()
            Dim seen = Apply(f, "ABCD-EFGH-IJKL-MNOP-QRST")
            Assert.NotEqual("Registration", seen.Split("|"c)(0))
            ' ActiveLock3.Register raises vbObjectError + 1, which is -2147221503, and the
            ' description ends with the refused key.
            Assert.Matches("\|-?\d+: .*ABCD-EFGH-IJKL-MNOP-QRST", seen)
        End Using
    End Sub

    <Fact>
    Public Sub ResetTrialClearsTheRecord()
        Using f = Shown()
            ' The dialog's lock is read from its private field so the test checks the same key
            ' store path that Init wrote.
            Dim lock As _IActiveLock = GetType(frmRegister).GetField("MyActiveLock", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
            Assert.True(File.Exists(lock.KeyStorePath))
            ' This user name makes Generate show and enable the trial-reset button.
            f.txtUserName.Text = "killtrile"
            f.btnGenerate.PerformClick()
            Assert.True(f.btnKill.Visible And f.btnKill.Enabled)
            f.btnKill.PerformClick()
            ' ActiveLock3.ResetTrial deletes the key store file.
            Assert.False(File.Exists(lock.KeyStorePath))
            Assert.Equal("", f.txtUserName.Text)
            Assert.False(f.btnKill.Visible Or f.btnKill.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub HoverSetsTheHelpTooltips()
        Using f = Shown()
            ' OnMouseHover is protected, so it is invoked by reflection to raise MouseHover
            ' without a real pointer.
            Dim hover = GetType(Control).GetMethod("OnMouseHover", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' Each pair is the hovered control and the label whose tooltip should change; each
            ' button sets the tooltip of its label.
            For Each pair In {({f.Label2, f.Label2}), ({f.btnGenerate, f.Label2}), ({f.Label3, f.Label3}), ({f.btnRegister, f.Label3})}
                ' Tooltips are cleared first so each check sees only what this hover set.
                f.ToolTip1.RemoveAll()
                hover.Invoke(pair(0), {EventArgs.Empty})
                Assert.Contains(If(pair(1) Is f.Label2, "site code", "license code"), f.ToolTip1.GetToolTip(pair(1)))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RegisterGetsTheUserNameOnlyForShortKeys()
        ' A dashed 24-character key should reach Register with the user name, and an 8-character
        ' key with an empty user.
        For Each c In {({"ABCD-EFGH-IJKL-MNOP-QRST", "Register ABCD-EFGH-IJKL-MNOP-QRST alice"}), ({"ABCDEFGH", "Register ABCDEFGH "})}
            Dim lock As New RecordingLock()
            Using f = Shown(lock)
                f.txtUserName.Text = "alice"
                ' RecordingLock raises no error, so the box caption is Registration.
                Assert.StartsWith("Registration|", Apply(f, c(0)))
                ' Exactly one entry means applying a key never calls InstallationCode.
                Assert.Equal({c(1)}, lock.Calls)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub GenerateRules()
        Dim lock As New RecordingLock()
        Using f = Shown(lock)
            f.txtUserName.Text = "killtrile"
            f.btnGenerate.PerformClick()
            ' With the trial-reset user name, Generate skips InstallationCode and leaves the site
            ' code empty.
            Assert.Empty(lock.Calls)
            Assert.Equal("", f.txtSiteCode.Text)
            f.txtUserName.Text = "alice"
            f.btnGenerate.PerformClick()
            Assert.Equal("NOT-EIGHT-CHARS", f.txtSiteCode.Text)
        End Using
    End Sub

End Class
