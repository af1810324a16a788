' Stand-in for the ActiveLock 3.6 .NET licensing library, which no registry serves here.
' It holds only what the Register project calls. Register refuses every key: no key passes it.

Public Interface _IActiveLock
    Property SoftwareName As String
    Property SoftwareVersion As String
    Property KeyStorePath As String
    Function InstallationCode(ByVal User As String, ByVal poLicense As Object) As String
    Sub Register(ByVal LibKey As String, ByVal User As String)
    Sub ResetTrial()
    Sub Init()
End Interface

'Raises no events; the dialog only holds one.
Public Class ActiveLockEventNotifier
End Class

Public Class ActiveLock3
    Implements _IActiveLock

    Public Property SoftwareName As String Implements _IActiveLock.SoftwareName
    Public Property SoftwareVersion As String Implements _IActiveLock.SoftwareVersion
    Public Property KeyStorePath As String Implements _IActiveLock.KeyStorePath

    'The short-key serial: 8 hex digits hashed from the software, the user and this machine.
    Public Function InstallationCode(ByVal User As String, ByVal poLicense As Object) As String Implements _IActiveLock.InstallationCode
        Dim data As String = SoftwareName & "|" & SoftwareVersion & "|" & User & "|" & Environment.MachineName
        Using sha As SHA256 = SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(data)), 0, 4).Replace("-", "")
        End Using
    End Function

    Public Sub Register(ByVal LibKey As String, ByVal User As String) Implements _IActiveLock.Register
        Err.Raise(vbObjectError + 1, "ActiveLock3", "License key refused: " & LibKey)
    End Sub

    'Writes the trial's start date into the key store when no trial is recorded.
    Public Sub Init() Implements _IActiveLock.Init
        If File.Exists(KeyStorePath) Then Exit Sub
        Directory.CreateDirectory(Path.GetDirectoryName(KeyStorePath))
        File.WriteAllText(KeyStorePath, Date.Today.ToString("yyyy-MM-dd"))
    End Sub

    Public Sub ResetTrial() Implements _IActiveLock.ResetTrial
        File.Delete(KeyStorePath)
    End Sub
End Class
