'Sets up the licensing for the dialog's parameterless constructor.
Friend Module Activelock

    ''' <summary>
    ''' Both parameters are ByRef, so the caller's own variables receive the new lock and event
    ''' sink.
    ''' </summary>
    Public Sub ActiveLockInit(ByRef MyActiveLock As _IActiveLock, ByRef ActiveLockEventSink As ActiveLockEventNotifier)
        MyActiveLock = New ActiveLock3()
        MyActiveLock.SoftwareName = "Capability Architect"
        MyActiveLock.SoftwareVersion = "1.0"
        MyActiveLock.KeyStorePath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Capability Architect", "license.key")
        ActiveLockEventSink = New ActiveLockEventNotifier()
        ' Init comes last because it reads KeyStorePath, which is set above.
        MyActiveLock.Init()
    End Sub

End Module
